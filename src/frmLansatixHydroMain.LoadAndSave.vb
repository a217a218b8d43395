' Sets up the main hydrology form, restores its inputs from the last session and saves them again
' on exit. The constructor sets two computing flags, builds the designer controls and calls
' InitProgram. The Load handler then wraps each input control in a combo box or text box helper
' object, applies default selections, optionally fills sample data, and calls LoadValues to pull
' stored values into those helpers. When the form closes, FormClosing deletes the numbered
' temporary output files and releases the print system. FormClosed then saves the window position
' and calls SaveValues, which writes back under the same sections and keys that LoadValues reads.
Option Compare Text
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Point
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization

Partial Public Class frmLansatixHydroMain
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' These two flags are set before InitializeComponent, so any code that reads them while
        ' the designer builds the controls already sees these values.
        ComputingRationalDischarges = False
        ComputingUsgsDischarges = True

        ' This call is required by the designer.

        InitializeComponent()

        ' InitProgram runs only after InitializeComponent, so it can use the designer's controls.
        InitProgram()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The order here matters. The helpers must exist before defaults are assigned through them,
    ''' the defaults must be set before LoadValues replaces them with stored values, and
    ''' InitializingProgram is cleared only at the very end.
    ''' </summary>
    Private Sub frmCytarexHydroMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strProgramName As String

        RalroLorMain.fHydroMain = Me
        ' The location is captured before RestoreFormLocation moves the form, so ptFormLocation
        ' holds the position the form had before any saved position was applied.
        RalroLorMain.ptFormLocation = Me.Location

        RestoreFormLocation(Me, False)

        ' Each combo box helper is given its fixed item list right after creation. The order of
        ' those strings is what SelectedItemIndex counts against further down.
        SiteLocation = New clsComboBox(Nothing, cboSiteLocation)
        SiteLocation.StringItems(New String() {"Rural", "Urban"})

        RmTcFactorType = New clsComboBox(Nothing, cboRmTcFactor)
        ' The text of each entry starts with its number and a colon, which is how
        ' SelectedItemString "5" in the sample block matches the last entry.
        RmTcFactorType.StringItems(New String() {"1: Nomograph", _
                                                 "2: Tc x 2.0", _
                                                 "3: Tc x 0.4", _
                                                 "4: Tc x 0.2", _
                                                 "5: Tc x ?"})

        UsgsHydrologicArea = New clsComboBox(Nothing, cboUsgsHydrologicArea)
        UsgsHydrologicArea.StringItems(New String() {"1", "2", "3", "4", "Small Streams"})

        FloodDepthHydrologicArea = New clsComboBox(Nothing, cboFdHydrologicArea)
        FloodDepthHydrologicArea.StringItems(New String() {"1", "2", "3", "4", "5", "6"})

        FallLineLocation = New clsComboBox(Nothing, cboFallLineLocation)
        FallLineLocation.StringItems(New String() {"North", "South"})

        ProjectNumber = New clsStringTextBox(Nothing, txtProjectNumber, Nothing, Nothing)
        County = New clsStringTextBox(Nothing, txtCounty, Nothing, Nothing)
        StreamName = New clsStringTextBox(Nothing, txtNameOfStream, Nothing, Nothing)
        ProjectLocation = New clsStringTextBox(Nothing, txtLocation, Nothing, Nothing)

        ' Every numeric input gets its own clsDoubleTextBox with a display format string such as
        ' "0.00" and several limit and default arguments. The Rm precipitation boxes and
        ' RmTcFactor differ from the rest by passing True and a finite number (10 or 5) where the
        ' others pass False and 1.0E+50.
        PercentImperviousness = New clsDoubleTextBox(Nothing, txtPercentImperviousness, "0.00", True, 0.001, False, 1.0E+50, 1)

        ChannelSlope = New clsDoubleTextBox(Nothing, txtChannelSlope, "0.000", True, 0.0001, False, 1.0E+50, 0.001)

        FloodDepthDrainageArea = New clsDoubleTextBox(Nothing, txtFdDrainageArea, "0.00", True, 0.001, False, 1.0E+50, 0)

        RmDrainageArea = New clsDoubleTextBox(Nothing, txtRmDrainageArea, "0.00", True, 0.001, False, 1.0E+50, 10)
        RmChannelLength = New clsDoubleTextBox(Nothing, txtRmChannelLength, "0.0", True, 0.001, False, 1.0E+50, 100)
        RmElevationDifference = New clsDoubleTextBox(Nothing, txtRmDifferenceInElevation, "0.0", True, 0.01, False, 1.0E+50, 1)
        RmRunoffCoefficient = New clsDoubleTextBox(Nothing, txtRmRunoffCoefficient, "0.000", True, 0.0001, False, 1.0E+50, 0.1)
        Rm2Year5Minute = New clsDoubleTextBox(Nothing, txtRm2Year5Minute, "0.000", True, 0.0001, True, 10, 0)
        Rm2Year15Minute = New clsDoubleTextBox(Nothing, txtRm2Year15Minute, "0.000", True, 0.0001, True, 10, 0)
        Rm2Year60Minute = New clsDoubleTextBox(Nothing, txtRm2Year60Minute, "0.000", True, 0.0001, True, 10, 0)
        Rm100Year5Minute = New clsDoubleTextBox(Nothing, txtRm100Year5Minute, "0.000", True, 0.0001, True, 10, 0)
        Rm100Year15Minute = New clsDoubleTextBox(Nothing, txtRm100Year15Minute, "0.000", True, 0.0001, True, 10, 0)
        Rm100Year60Minute = New clsDoubleTextBox(Nothing, txtRm100Year60Minute, "0.000", True, 0.0001, True, 10, 0)
        RmTcFactor = New clsDoubleTextBox(Nothing, txtRmTcFactor, "0.00", True, 0.001, True, 5, 1)

        ' Writing 1 / 1000 and 1 / 100 gives the same Double values as 0.001 and 0.01 in the lines
        ' above.
        UsgsDrainageArea = New clsDoubleTextBox(Nothing, txtUsgsDrainageArea, "0.00", True, 1 / 1000, False, 1.0E+50, 0)

        UsgsGageDrainageArea = New clsDoubleTextBox(Nothing, txtUsgsGageDrainageArea, "0.00", True, 1 / 1000, False, 1.0E+50, 0)
        ' The format "0." shows these gage discharges as whole numbers with no decimal digits.
        UsgsGageDischarge1_5Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge1_5Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge2Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge2Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge5Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge5Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge10Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge10Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge25Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge25Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge50Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge50Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge100Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge100Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge200Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge200Year, "0.", True, 1 / 100, False, 1.0E+50, 0)
        UsgsGageDischarge500Year = New clsDoubleTextBox(Nothing, txtUsgsGageDischarge500Year, "0.", True, 1 / 100, False, 1.0E+50, 0)

        ' needs to go here after all the controls are initialized.
        PercentImperviousness.blnCalculateFloodDepths = True
        FloodDepthDrainageArea.blnCalculateFloodDepths = True

        ' Option Compare Text makes string comparisons in this file ignore case, so "N" and "n"
        ' are treated the same by every = test written here.
        FallLineLocation.SelectedItemString = "N"
        SiteLocation.SelectedItemString = "R"
        CreateHydrographs = True
        ' These defaults apply on every start. Any key that LoadValues finds in the settings store
        ' replaces them a few lines later.
        SetAllFloodYears(True)
        ' If the helper's index is zero-based like a ComboBox index, index 1 selects "2: Tc x 2.0"
        ' and index 0 selects the first area.
        RmTcFactorType.SelectedItemIndex = 1
        UsgsHydrologicArea.SelectedItemIndex = 0
        FloodDepthHydrologicArea.SelectedItemIndex = 0
        USGSUseWeightedDischarges = False
        ' The three gage station strings start out empty. They are not restored by LoadValues, so
        ' they never carry over from a previous session.
        GageStationName = ""
        GageStationNumber = ""
        GageStationDischargeData = ""

        SetFallLineItemsVisible()

        ' SynchSite runs after SetFallLineItemsVisible and after every default above is in place,
        ' so it works from the finished default state.
        SynchSite()

        ' Set the User Guide picture and the tag
        ' according to whether the file is there.
        strProgramName = My.Computer.FileSystem.GetParentPath(Application.ExecutablePath) _
                         & "\UsersGuide.pdf"

        ' The Tag carries the guide's full path when the file sits beside the executable, and an
        ' empty string when it does not, so Tag and Visible always change together.
        If My.Computer.FileSystem.FileExists(strProgramName) Then
            Me.picUserGuide.Visible = True
            Me.picUserGuide.Tag = strProgramName
        Else
            Me.picUserGuide.Visible = False
            Me.picUserGuide.Tag = ""
        End If

        ' Environ("username") returns the Windows login name. UCase makes the match independent of
        ' letter case, so any spelling of TESTUSER fills the form with the sample project below.
        If UCase(Environ("username")) = "TESTUSER" Then
            Me.ProjectNumber.Text = "412(12)"
            Me.County.Text = "Shelby"
            Me.StreamName.Text = "Unknown"
            Me.ProjectLocation.Text = "105+44"
            Me.SiteLocation.SelectedItemString = "r"
            Me.FallLineLocation.SelectedItemString = "n"

            ' LoadValues is called after this block, so any value it writes into these controls
            ' replaces the sample one given here.
            Me.RmDrainageArea.Value = 9
            Me.RmChannelLength.Value = 1080
            Me.RmElevationDifference.Value = 38
            Me.RmRunoffCoefficient.Value = 0.35

            Me.Rm2Year5Minute.Value = 0.554
            Me.Rm2Year15Minute.Value = 0.975
            Me.Rm2Year60Minute.Value = 1.684

            Me.Rm100Year5Minute.Value = 0.822
            Me.Rm100Year15Minute.Value = 1.772
            Me.Rm100Year60Minute.Value = 3.471
            ' Choosing entry "5" is paired with an explicit RmTcFactor value of 2.25, because that
            ' entry's label carries no fixed multiplier.
            Me.RmTcFactorType.SelectedItemString = "5"
            Me.RmTcFactor.Value = 2.25
            Me.ChannelSlope.Value = 185.8


        End If

        LoadValues()

        ' The print system object is created on each load and set to Nothing again in FormClosing.
        GlobalPrintSystem = New clsPrintSystem


        ' This is cleared as the last step, so everything done earlier in Load, including
        ' LoadValues, runs while InitializingProgram still has the value it had before this line.
        InitializingProgram = False

    End Sub

    Private Sub frmLansatixHydroMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        ' The two loops below rebuild each temporary file name from its base name, a three-digit
        ' counter and the extension. For a counter of 7, Format gives "007". Values of 1000 or
        ' more yield four digits. A count of zero skips the loop entirely.
        Dim intLoop As Integer

        For intLoop = 1 To intNumberDischargeFilesCreated
            TempFilePath = strBaseDischargeFilename & Format(intLoop, "000") & strBaseFilenameExtension

            ' DeleteFile throws when the file is already gone, so each file is checked first. A
            ' file still open in another program stays, and the rest are still deleted.
            If My.Computer.FileSystem.FileExists(TempFilePath) = True Then
                Try
                    ' Only IOException is caught here. Any other exception type raised by
                    ' DeleteFile passes out of the handler.
                    My.Computer.FileSystem.DeleteFile(TempFilePath)
                Catch ex As IO.IOException
                End Try
            End If
        Next intLoop

        ' This loop follows the same naming and deletion rules as the discharge files, using the
        ' flood depth base name and its own counter.
        For intLoop = 1 To intNumberFloodDepthFilesCreated
            TempFilePath = strBaseFloodDepthFilename & Format(intLoop, "000") & strBaseFilenameExtension

            If My.Computer.FileSystem.FileExists(TempFilePath) = True Then
                Try
                    My.Computer.FileSystem.DeleteFile(TempFilePath)
                Catch ex As IO.IOException
                End Try
            End If
        Next intLoop

        ' The print system is released here, before FormClosed runs, because WinForms raises
        ' FormClosing before FormClosed.
        GlobalPrintSystem = Nothing

    End Sub

    Private Sub frmCytarexHydroMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The window position is stored before the input values. Both steps run only once the form
        ' has actually closed, so a closing that is cancelled saves nothing.
        SaveFormLocation(Me)
        SaveValues()

    End Sub

    ''' <summary>
    ''' Each value is read from the per-user store named by the product name, in five sections:
    ''' General, RationalMethod, USGSRegressionEquations, Hydrographs and FloodDepths. Every section
    ''' and key string here must match the ones in SaveValues exactly, or a value will be saved but
    ''' never restored.
    ''' </summary>
    Private Sub LoadValues()

        ' GetSetting and SaveSetting use this product name as the application key in the Visual
        ' Basic per-user registry store, so changing the product name starts from an empty store.
        Dim ProgramSettingName As String = My.Application.Info.ProductName

        ProjectNumber.GetValueFromRegistry("", "General", "ProjectNumber", Nothing)
        County.GetValueFromRegistry("", "General", "County", Nothing)
        StreamName.GetValueFromRegistry("", "General", "StreamName", Nothing)
        ProjectLocation.GetValueFromRegistry("", "General", "ProjectLocation", Nothing)

        SiteLocation.GetValueFromRegistry("", "General", "SiteLocation", Nothing)
        PercentImperviousness.GetValueFromRegistry("", "General", "PercentImPerviousness", 0.00000000000000000001)

        FallLineLocation.GetValueFromRegistry("", "General", "FallLineLocation", Nothing)

        ' GetSetting returns a String. Assigning it to a Boolean converts the stored "True" or
        ' "False" back, and the last argument True is used when the key does not exist yet.
        CreateHydrographs = GetSetting(ProgramSettingName, "General", "CreateHydrographs", True)

        RmDrainageArea.GetValueFromRegistry("", "RationalMethod", "DrainageArea", 0.00000000000000000001)
        RmChannelLength.GetValueFromRegistry("", "RationalMethod", "ChannelLength", 0.00000000000000000001)
        RmElevationDifference.GetValueFromRegistry("", "RationalMethod", "DifferenceInElevation", 0.00000000000000000001)
        RmRunoffCoefficient.GetValueFromRegistry("", "RationalMethod", "RunoffCoefficient", 0.00000000000000000001)
        Rm2Year5Minute.GetValueFromRegistry("", "RationalMethod", "2Year5MinutePrecipitation", 0.00000000000000000001)
        Rm2Year15Minute.GetValueFromRegistry("", "RationalMethod", "2Year15MinutePrecipitation", 0.00000000000000000001)
        Rm2Year60Minute.GetValueFromRegistry("", "RationalMethod", "2Year60MinutePrecipitation", 0.00000000000000000001)
        Rm100Year5Minute.GetValueFromRegistry("", "RationalMethod", "100Year5MinutePrecipitation", 0.00000000000000000001)
        Rm100Year15Minute.GetValueFromRegistry("", "RationalMethod", "100Year15MinutePrecipitation", 0.00000000000000000001)
        Rm100Year60Minute.GetValueFromRegistry("", "RationalMethod", "100Year60MinutePrecipitation", 0.00000000000000000001)

        RmTcFactorType.GetValueFromRegistry("", "RationalMethod", "TcFactorType", Nothing)
        RmTcFactor.GetValueFromRegistry("", "RationalMethod", "TcFactor", 0.00000000000000000001)

        UsgsDrainageArea.GetValueFromRegistry("", "USGSRegressionEquations", "DrainageArea", 0.00000000000000000001)
        UsgsHydrologicArea.GetValueFromRegistry("", "USGSRegressionEquations", "HydrologicArea", Nothing)

        ' With no stored key, weighted discharges stay off, matching the default assigned in the
        ' Load handler.
        USGSUseWeightedDischarges = GetSetting(ProgramSettingName, "USGSRegressionEquations", "UseWeightedDischarges", False)

        UsgsGageDrainageArea.GetValueFromRegistry("", "USGSRegressionEquations", "GageStationDrainageArea", 0.00000000000000000001)

        UsgsGageDischarge1_5Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation1_5YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge2Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation2YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge5Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation5YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge10Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation10YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge25Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation25YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge50Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation50YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge100Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation100YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge200Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation200YearDischarge", 0.00000000000000000001)
        UsgsGageDischarge500Year.GetValueFromRegistry("", "USGSRegressionEquations", "GageStation500YearDischarge", 0.00000000000000000001)

        ' On a first run with no stored keys, every hydrograph check box comes up checked because
        ' each default is True.
        chkHydrographFor1_5YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "1_5YearHydrograph", True)
        chkHydrographFor2YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "2YearHydrograph", True)
        chkHydrographFor5YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "5YearHydrograph", True)
        chkHydrographFor10YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "10YearHydrograph", True)
        chkHydrographFor25YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "25YearHydrograph", True)
        chkHydrographFor50YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "50YearHydrograph", True)
        chkHydrographFor100YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "100YearHydrograph", True)
        chkHydrographFor200YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "200YearHydrograph", True)
        chkHydrographFor500YearFlood.Checked = GetSetting(ProgramSettingName, "Hydrographs", "500YearHydrograph", True)

        ' ChannelSlope is stored under the Hydrographs section, not with the other inputs in
        ' RationalMethod or General.
        ChannelSlope.GetValueFromRegistry("", "Hydrographs", "ChannelSlope", 0.00000000000000000001)

        FloodDepthDrainageArea.GetValueFromRegistry("", "FloodDepths", "DrainageArea", 0.00000000000000000001)
        FloodDepthHydrologicArea.GetValueFromRegistry("", "FloodDepths", "HydrologicArea", Nothing)

    End Sub

    ''' <summary>
    ''' Each write mirrors a read in LoadValues, with the same section and key, and uses the same
    ''' product name as the application key.
    ''' </summary>
    Private Sub SaveValues()

        Dim ProgramSettingName As String = My.Application.Info.ProductName

        ' The running program's version is written on every save, next to the other General
        ' values.
        SaveSetting(ProgramSettingName, "General", "ProgramVersion", Application.ProductVersion)

        ProjectNumber.SaveValueToRegistry("", "General", "ProjectNumber")
        County.SaveValueToRegistry("", "General", "County")
        StreamName.SaveValueToRegistry("", "General", "StreamName")
        ProjectLocation.SaveValueToRegistry("", "General", "ProjectLocation")

        SiteLocation.SaveValueToRegistry("", "General", "SiteLocation")

        PercentImperviousness.SaveValueToRegistry("", "General", "PercentImPerviousness")

        FallLineLocation.SaveValueToRegistry("", "General", "FallLineLocation")

        ' SaveSetting stores the Boolean as the string "True" or "False", which is the form
        ' LoadValues converts back.
        SaveSetting(ProgramSettingName, "General", "CreateHydrographs", CreateHydrographs)

        RmDrainageArea.SaveValueToRegistry("", "RationalMethod", "DrainageArea")
        RmChannelLength.SaveValueToRegistry("", "RationalMethod", "ChannelLength")
        RmElevationDifference.SaveValueToRegistry("", "RationalMethod", "DifferenceInElevation")
        RmRunoffCoefficient.SaveValueToRegistry("", "RationalMethod", "RunoffCoefficient")
        Rm2Year5Minute.SaveValueToRegistry("", "RationalMethod", "2Year5MinutePrecipitation")
        Rm2Year15Minute.SaveValueToRegistry("", "RationalMethod", "2Year15MinutePrecipitation")
        Rm2Year60Minute.SaveValueToRegistry("", "RationalMethod", "2Year60MinutePrecipitation")
        Rm100Year5Minute.SaveValueToRegistry("", "RationalMethod", "100Year5MinutePrecipitation")
        Rm100Year15Minute.SaveValueToRegistry("", "RationalMethod", "100Year15MinutePrecipitation")
        Rm100Year60Minute.SaveValueToRegistry("", "RationalMethod", "100Year60MinutePrecipitation")

        RmTcFactorType.SaveValueToRegistry("", "RationalMethod", "TcFactorType")
        RmTcFactor.SaveValueToRegistry("", "RationalMethod", "TcFactor")

        UsgsDrainageArea.SaveValueToRegistry("", "USGSRegressionEquations", "DrainageArea")
        UsgsHydrologicArea.SaveValueToRegistry("", "USGSRegressionEquations", "HydrologicArea")

        SaveSetting(ProgramSettingName, "USGSRegressionEquations", "UseWeightedDischarges", USGSUseWeightedDischarges)

        UsgsGageDrainageArea.SaveValueToRegistry("", "USGSRegressionEquations", "GageStationDrainageArea")

        UsgsGageDischarge1_5Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation1_5YearDischarge")
        UsgsGageDischarge2Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation2YearDischarge")
        UsgsGageDischarge5Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation5YearDischarge")
        UsgsGageDischarge10Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation10YearDischarge")
        UsgsGageDischarge25Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation25YearDischarge")
        UsgsGageDischarge50Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation50YearDischarge")
        UsgsGageDischarge100Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation100YearDischarge")
        UsgsGageDischarge200Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation200YearDischarge")
        UsgsGageDischarge500Year.SaveValueToRegistry("", "USGSRegressionEquations", "GageStation500YearDischarge")

        ' The check box states are written directly from the controls, not through helpers, so
        ' they are stored exactly as the user left them, whatever SetAllFloodYears set at load.
        SaveSetting(ProgramSettingName, "Hydrographs", "1_5YearHydrograph", chkHydrographFor1_5YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "2YearHydrograph", chkHydrographFor2YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "5YearHydrograph", chkHydrographFor5YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "10YearHydrograph", chkHydrographFor10YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "25YearHydrograph", chkHydrographFor25YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "50YearHydrograph", chkHydrographFor50YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "100YearHydrograph", chkHydrographFor100YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "200YearHydrograph", chkHydrographFor200YearFlood.Checked)
        SaveSetting(ProgramSettingName, "Hydrographs", "500YearHydrograph", chkHydrographFor500YearFlood.Checked)

        ChannelSlope.SaveValueToRegistry("", "Hydrographs", "ChannelSlope")

        ' FloodDepthHydrologicArea is saved through its combo box helper, matching the helper call
        ' that restores it in LoadValues.
        FloodDepthDrainageArea.SaveValueToRegistry("", "FloodDepths", "DrainageArea")
        FloodDepthHydrologicArea.SaveValueToRegistry("", "FloodDepths", "HydrologicArea")

    End Sub


End Class
