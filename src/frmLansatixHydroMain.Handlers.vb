' Keeps the main hydrology form's dependent controls in step with the chosen site location,
' hydrologic area and method tab, and routes user actions to calculations, maps and file viewers.
' Selection and value-change handlers call the Synch routines. These toggle visibility and rewrite
' the drainage-area limit labels from RalroLorMain's limit tables, and many handlers then call
' RalroLorMain.ComputeFloodDepths so results follow the inputs. SynchSite ends by calling
' SynchWeightedDischarges and SynchFloodDepthArea, so one site change refreshes all three. Each
' calculate button advances a shared file counter, builds TempFilePath from it, runs the
' computation and opens the file only on success. The flood-depth Show File button reopens
' whatever TempFilePath last held.
Option Compare Text
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmLansatixHydroMain
    Inherits System.Windows.Forms.Form

#Region "Methods"
    ''' <summary>
    ''' Chooses a limits pair and writes it into the label as "low &lt; Drainage Area &lt; high". An
    ''' urban site uses the two-element urban table. Any other site uses row i of the region table,
    ''' where i is the flood-depth hydrologic area selection. Both limits start at zero, so a
    ''' selection outside rows 0–5 gives "0.00 &lt; Drainage Area &lt; 0.00".
    ''' </summary>
    Private Sub SynchFloodDepthArea()
        '*****  This verifies the Flood Depth definitions in case the user
        'changed the drainage area.

        Dim dblDrainageAreaLow As Double
        Dim dblDrainageAreaHigh As Double
        Dim i

        dblDrainageAreaLow = 0
        dblDrainageAreaHigh = 0

        If SiteLocation.SelectedItemIndex = URBAN_SITE_INDEX Then
            dblDrainageAreaLow = RalroLorMain.dblFloodDepthUrbanAreaLimits(0)
            dblDrainageAreaHigh = RalroLorMain.dblFloodDepthUrbanAreaLimits(1)
        Else
            i = FloodDepthHydrologicArea.SelectedItemIndex
            ' Only rows 0 through 5 of the region table are read, so a negative index or one of 6
            ' and above never reaches the array.
            If i >= 0 And i < 6 Then
                dblDrainageAreaLow = RalroLorMain.dblFloodDepthRegionAreaLimits(i, 0)
                dblDrainageAreaHigh = RalroLorMain.dblFloodDepthRegionAreaLimits(i, 1)
            End If
        End If

        Me.lblFdDrainageAreaLimits.Text = DoubleToPrintString(dblDrainageAreaLow, "0.00", 0, 1) + " < " + "Drainage Area" + " < " + DoubleToPrintString(dblDrainageAreaHigh, "0.00", 0, 1)

    End Sub

    ''' <summary>
    ''' Maps the factor-type selection to RmTcFactor.Value: 0 gives 1.0, 1 gives 2.0, 2 gives 0.4
    ''' and 3 gives 0.2.
    ''' </summary>
    Private Sub SynchTcFactor()
        '*****  This verifies the Rational Method Tc Factor, including enabling
        'the text box used to enter a custom factor.  It also assigns the
        'factor.
        Dim OtherCustomFactor As Boolean

        OtherCustomFactor = (RmTcFactorType.SelectedItemIndex = 4)

        ' The custom entry box is shown only for selection 4. No Case handles 4 or any index
        ' outside 0–3, so for those RmTcFactor.Value keeps whatever value it already had.
        Me.txtRmTcFactor.Visible = OtherCustomFactor
        Select Case RmTcFactorType.SelectedItemIndex
            Case 0
                RmTcFactor.Value = 1.0
            Case 1
                RmTcFactor.Value = 2.0
            Case 2
                RmTcFactor.Value = 0.4
            Case 3
                RmTcFactor.Value = 0.2
        End Select

    End Sub

    Private Sub SynchForHydrographs()

    End Sub

    ''' <summary>
    ''' Every USGS gage label, text box and the gage-station button follow one flag taken from the
    ''' weighted-discharges checkbox. The 1.5-year label and box are also hidden when the hydrologic
    ''' area is the rural small stream selection. It runs from the checkbox click, from the
    ''' USGSUseWeightedDischarges setter and at the end of SynchSite.
    ''' </summary>
    Private Sub SynchWeightedDischarges()
        '*****  This would verify that the USGS discharge gage values are
        'disabled unless the User selects the Use Weighted Methods
        'checkbox.  However, for now, any text boxes outside of this
        'form are disabled (to avoid making two modal forms, with each
        'one initiating programming code) and we're always using
        'weighted discharges.  This verifies that when this form is
        'first revealed, the USGS items are hidden.
        'However, it should be noted that all the USGS values are
        'disabled if the gage site is NOT enabled.

        Dim blnUSGSItemsEnabled As Boolean

        ' The property is declared without a type and returns an Object, so CBool turns it back
        ' into a Boolean.
        blnUSGSItemsEnabled = CBool(USGSUseWeightedDischarges)

        Me.lblGageSite.Visible = blnUSGSItemsEnabled

        Me.lblUsgsGageDrainageArea.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDrainageArea.Visible = blnUSGSItemsEnabled

        Me.lblUsgsGageDischarges.Visible = blnUSGSItemsEnabled

        ''changed on 8-10-2009                      
        'dont show the 1.5 year discharge for rural small streams
        Me.lblUsgsGage1_5YearDischarge.Visible = blnUSGSItemsEnabled And Not IsRuralSmallStream()
        Me.lblUsgsGage2YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage5YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage10YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage25YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage50YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage100YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage200YearDischarge.Visible = blnUSGSItemsEnabled
        Me.lblUsgsGage500YearDischarge.Visible = blnUSGSItemsEnabled

        Me.lblGageStationName.Visible = blnUSGSItemsEnabled
        Me.lblGageStationNumber.Visible = blnUSGSItemsEnabled
        Me.lblGageStationDischargeData.Visible = blnUSGSItemsEnabled

        ''changed on 8-10-2009                      
        'dont show the 1.5 year discharge for rural small streams
        Me.txtUsgsGageDischarge1_5Year.Visible = blnUSGSItemsEnabled And Not IsRuralSmallStream()
        Me.txtUsgsGageDischarge2Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge5Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge10Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge25Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge50Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge100Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge200Year.Visible = blnUSGSItemsEnabled
        Me.txtUsgsGageDischarge500Year.Visible = blnUSGSItemsEnabled

        ' With the button hidden, a gage station can only be picked while weighted discharges are
        ' in use.
        Me.btnGageStations.Visible = blnUSGSItemsEnabled

    End Sub

    ''' <summary>
    ''' The limits label text is picked in three cases. A rural small stream gets a fixed message. A
    ''' rural site uses row i of the rural region table, or zeros when nothing is selected. Any
    ''' other site index, urban included, uses the two urban limits.
    ''' </summary>
    Private Sub SynchSite()
        '*****  This synchronizes the site location information between forms.
        'It also leaves out information not appropriate to the site location
        'such as site percent imperviousness for rural locations.

        Dim blnIsUrbanSite As Boolean
        Dim LowArea As Double
        Dim HighArea As Double
        Dim i As Integer

        LowArea = 0.0#
        HighArea = 0.0#

        blnIsUrbanSite = IsUrbanSite()

        Me.lblPercentImperviousness.Visible = blnIsUrbanSite
        Me.txtPercentImperviousness.Visible = blnIsUrbanSite

        Me.lblUsgsHydrologicAreaLimits.Visible = False

        ''changed on 8-7-2009
        'Display a specific message if going for a rural small stream
        If (IsRuralSmallStream()) Then
            Me.lblUsgsHydrologicAreaLimits.Visible = True
            Me.lblUsgsHydrologicAreaLimits.Text = "Drainage Areas < 15 Sq. Miles"

        Else
            i = Me.UsgsHydrologicArea.SelectedItemIndex
            Me.lblUsgsHydrologicAreaLimits.Visible = True
            If IsRuralSite() Then
                Me.lblUsgsHydrologicAreaLimits.Text = ""
                ' A negative selection index leaves both limits at 0.0, so the label reads "0.00 <
                ' Drainage Area < 0.00".
                If i >= 0 Then
                    LowArea = RalroLorMain.dblRuralFloodRegionAreaLimits(i, 0)
                    HighArea = RalroLorMain.dblRuralFloodRegionAreaLimits(i, 1)
                End If
            Else
                ' This branch covers every site that is not rural, not only the urban index.
                LowArea = RalroLorMain.dblUrbanAreaLimits(0)
                HighArea = RalroLorMain.dblUrbanAreaLimits(1)
                ''changed on 8-7-2009
                'RuralSmallStream and UrbanSite are mutually exclusive items
                'urban always takes preference
                If IsRuralSmallStream() Then
                    Me.UsgsHydrologicArea.SelectedItemIndex = HYDROLOGICAREA1_INDEX
                End If
            End If
            Me.lblUsgsHydrologicAreaLimits.Text = DoubleToPrintString(LowArea, "0.00", 0, 1) + " < " + "Drainage Area" + " < " + DoubleToPrintString(HighArea, "0.00", 0, 1)

        End If
        '   *****  Disable the Fall Line only if the Methods tab
        'is active and it's an Urban site.  Otherwise, we disable
        'the item on the hydrology area form.

        If Me.tcMethod.SelectedTab Is Me.tpUSGSRegressionEquations Then
            Me.lblFallLine.Visible = Not blnIsUrbanSite
            Me.lblFallLine2.Visible = Not blnIsUrbanSite
            Me.btnViewFallLineMap.Visible = Not blnIsUrbanSite
            Me.cboFallLineLocation.Visible = Not blnIsUrbanSite
        End If
        ' Flood-depth hydrologic area controls show for non-urban sites and the impervious limits
        ' label for urban ones. This matches the table SynchFloodDepthArea reads for each case.
        Me.lblFdHydrologicArea.Visible = Not blnIsUrbanSite
        Me.lblFdImperviousLimits.Visible = blnIsUrbanSite
        Me.cboFdHydrologicArea.Visible = Not blnIsUrbanSite
        Me.btnFloodDepthAreaMap.Visible = Not blnIsUrbanSite

        ' Runs last so both routines read the site and hydrologic area state settled above. The
        ' 1.5-year items depend on IsRuralSmallStream, and the flood-depth label depends on
        ' IsUrbanSite.
        SynchWeightedDischarges()
        SynchFloodDepthArea()
    End Sub
#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Each map button first checks for an open form with the same title. That title string must
    ''' match the one passed to Display, or repeated clicks would open another copy.
    ''' </summary>
    Private Sub btnViewFallLineMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFallLineMap.Click
        If Not modMisc.IsFormOpen("North-South Fall Line") Then
            Call New frmAreaMap().Display("North-South Fall Line", My.Resources.FallLine_Color)
        End If
    End Sub

    Private Sub btnRegionsMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegionsMap.Click
        If Not modMisc.IsFormOpen("USGS Flood Regions") Then
            Call New frmAreaMap().Display("USGS Flood Regions", My.Resources.USGSFloodRegions2003_Color)
        End If
    End Sub

    Private Sub btnFloodDepthAreaMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFloodDepthAreaMap.Click
        If Not modMisc.IsFormOpen("Flood Depth Areas") Then
            Call New frmAreaMap().Display("Flood Depth Areas", My.Resources.FloodDepthAreas_Color)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same open-form check as the map buttons, keyed on the "Gage Stations" title.
    ''' </summary>
    Private Sub btnGageStations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGageStations.Click

        If Not modMisc.IsFormOpen("Gage Stations") Then
            Call New frmGageStations().Display("Gage Stations", My.Resources.GageStations2003)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same open-form check for the rainfall intensities viewer.
    ''' </summary>
    Private Sub btnGetAllPrecipitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAllPrecipitation.Click
        If Not modMisc.IsFormOpen("All Rainfall Intensities") Then
            Call New frmRoutes().Display("All Rainfall Intensities", My.Resources.Routes)
        End If

    End Sub

    ''' <summary>
    ''' F1 in a rainfall-intensity box loads the matching contour map. Setting Handled marks the key
    ''' as consumed so the text box does not process it further.
    ''' </summary>
    Private Sub txtRm2Year5Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm2Year5Minute.KeyDown

        If e.KeyCode = Keys.F1 Then
            Call modContours.Load2Year5MinuteMap()
            e.Handled = True
        End If

    End Sub

    Private Sub txtRm2Year15Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm2Year15Minute.KeyDown

        If e.KeyCode = Keys.F1 Then
            Call modContours.Load2Year15MinuteMap()
            e.Handled = True
        End If

    End Sub

    Private Sub txtRm2Year60Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm2Year60Minute.KeyDown

        If e.KeyCode = Keys.F1 Then
            Call modContours.Load2Year60MinuteMap()
            e.Handled = True
        End If

    End Sub

    Private Sub txtRm100Year5Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm100Year5Minute.KeyDown
        If e.KeyCode = Keys.F1 Then
            Call modContours.Load100Year5MinuteMap()
            e.Handled = True
        End If

    End Sub

    Private Sub txtRm100Year15Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm100Year15Minute.KeyDown
        If e.KeyCode = Keys.F1 Then
            Call modContours.Load100Year15MinuteMap()
            e.Handled = True
        End If

    End Sub

    Private Sub txtRm100Year60Minute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRm100Year60Minute.KeyDown
        If e.KeyCode = Keys.F1 Then
            Call modContours.Load100Year60MinuteMap()
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' A double-click on each rainfall-intensity box loads the same contour map as F1 does.
    ''' </summary>
    Private Sub txtRm2Year5Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm2Year5Minute.MouseDoubleClick
        Call modContours.Load2Year5MinuteMap()
    End Sub

    Private Sub txtRm2Year15Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm2Year15Minute.MouseDoubleClick
        Call modContours.Load2Year15MinuteMap()
    End Sub

    Private Sub txtRm2Year60Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm2Year60Minute.MouseDoubleClick
        Call modContours.Load2Year60MinuteMap()
    End Sub

    Private Sub txtRm100Year5Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm100Year5Minute.MouseDoubleClick
        Call modContours.Load100Year5MinuteMap()
    End Sub

    Private Sub txtRm100Year15Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm100Year15Minute.MouseDoubleClick
        Call modContours.Load100Year15MinuteMap()
    End Sub

    Private Sub txtRm100Year60Minute_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRm100Year60Minute.MouseDoubleClick
        Call modContours.Load100Year60MinuteMap()
    End Sub

    ''' <summary>
    ''' Setting Checked from code does not raise the checkbox's Click event, so the setter calls
    ''' SynchForHydrographs itself to match a user click.
    ''' </summary>
    Public Property CreateHydrographs() As Boolean
        Get
            CreateHydrographs = Me.chkCreateHydrographs.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkCreateHydrographs.Checked = Value
            Call SynchForHydrographs()
        End Set
    End Property

    ''' <summary>
    ''' A new flood-depth area changes which region row supplies the limits, so the label is
    ''' refreshed before the depths are recomputed.
    ''' </summary>
    Private Sub FloodDepthHydrologicArea_SelectionChanged(ByVal SelectionIndex As Integer, ByRef Cancel As Boolean) Handles FloodDepthHydrologicArea.SelectionChanged
        Call SynchFloodDepthArea()
        Call RalroLorMain.ComputeFloodDepths()
    End Sub

    Private Sub FloodDepthDrainageArea_ValueChanged(ByVal NewValue As Double, ByRef Cancel As Boolean) Handles FloodDepthDrainageArea.ValueChanged
        Call SynchFloodDepthArea()
        Call RalroLorMain.ComputeFloodDepths()
    End Sub

    ''' <summary>
    ''' Reassigns the Tc factor and updates the custom box's visibility whenever the factor type
    ''' changes.
    ''' </summary>
    Private Sub RmTcFactorType_SelectionChanged(ByVal SelectionIndex As Integer, ByRef Cancel As Boolean) Handles RmTcFactorType.SelectionChanged
        Call SynchTcFactor()
    End Sub

    ''' <summary>
    ''' These tests compare a selection index with one constant each. For a site index that is
    ''' neither urban nor rural, both IsUrbanSite and IsRuralSite return False.
    ''' </summary>
    Public Function IsUrbanSite() As Boolean
        IsUrbanSite = (Me.SiteLocation.SelectedItemIndex = URBAN_SITE_INDEX)
    End Function

    Public Function IsRuralSite() As Boolean
        IsRuralSite = (Me.SiteLocation.SelectedItemIndex = RURAL_SITE_INDEX)

    End Function

    ''' <summary>
    ''' Determine if this is a rural small stream.
    ''' </summary>
    ''' <remarks>changed 8-7-2009</remarks>
    Public Function IsRuralSmallStream() As Boolean
        IsRuralSmallStream = (Me.UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX)
    End Function

    Public Function IsNorthOfFallLine() As Boolean
        IsNorthOfFallLine = (Me.FallLineLocation.SelectedItemIndex = NORTH_OF_FALLLINE_INDEX)
    End Function

    Public Function IsSouthOfFallLine() As Boolean
        IsSouthOfFallLine = (Me.FallLineLocation.SelectedItemIndex = SOUTH_OF_FALLLINE_INDEX)

    End Function

    ''' <summary>
    ''' Picking the rural small stream forces the site to rural. SiteLocation_SelectionChanged
    ''' enforces the other side, so urban site and rural small stream are never selected together.
    ''' SynchFloodDepthArea is called here and again inside SynchSite.
    ''' </summary>
    Private Sub UsgsHydrologicArea_SelectionChanged(ByVal SelectionIndex As Integer, ByRef Cancel As Boolean) Handles UsgsHydrologicArea.SelectionChanged
        ''changed on 8-7-2009
        'if a Rural Small Stream is selected
        'Urban Site cannot be
        'Make the Site as Rural if its a Rural Small Stream
        If (IsRuralSmallStream()) Then
            Me.SiteLocation.SelectedItemIndex = RURAL_SITE_INDEX
        End If
        Call SynchFloodDepthArea()
        Call SynchSite()
    End Sub

    ''' <summary>
    ''' When urban is chosen while the small stream area is selected, the hydrologic area is moved
    ''' to HYDROLOGICAREA1_INDEX before the controls are refreshed. Flood depths are recomputed
    ''' after SynchSite so they use the settled selections.
    ''' </summary>
    Private Sub SiteLocation_SelectionChanged(ByVal SelectionIndex As Integer, ByRef Cancel As Boolean) Handles SiteLocation.SelectionChanged
        ''changed on 8-7-2009
        'RuralSmallStream and UrbanSite are mutually exclusive items
        'urban always takes preference
        If IsUrbanSite() And IsRuralSmallStream() Then
            Me.UsgsHydrologicArea.SelectedItemIndex = HYDROLOGICAREA1_INDEX
        End If
        Call SynchSite()
        Call RalroLorMain.ComputeFloodDepths()
    End Sub

    Private Sub chkCreateHydrographs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateHydrographs.Click
        Call SynchForHydrographs()
    End Sub

    Private Sub chkUSGSUseWeightedDischarges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUSGSUseWeightedDischarges.Click
        Call SynchWeightedDischarges()
    End Sub

    ''' <summary>
    ''' Sets all nine hydrograph return-period checkboxes to one value, for the All and None
    ''' buttons.
    ''' </summary>
    Private Sub SetAllFloodYears(ByVal blnValue As Boolean)
        Me.chkHydrographFor1_5YearFlood.Checked = blnValue
        Me.chkHydrographFor2YearFlood.Checked = blnValue
        Me.chkHydrographFor5YearFlood.Checked = blnValue
        Me.chkHydrographFor10YearFlood.Checked = blnValue
        Me.chkHydrographFor25YearFlood.Checked = blnValue
        Me.chkHydrographFor50YearFlood.Checked = blnValue
        Me.chkHydrographFor100YearFlood.Checked = blnValue
        Me.chkHydrographFor200YearFlood.Checked = blnValue
        Me.chkHydrographFor500YearFlood.Checked = blnValue

    End Sub

    Private Sub btnNoYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoYears.Click
        Call SetAllFloodYears(False)
    End Sub

    Private Sub btnAllYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllYears.Click
        Call SetAllFloodYears(True)
    End Sub

    ''' <summary>
    ''' The picture's Tag holds the path to open and must be set, since ToString is called on it. If
    ''' OpenSystemFile reports failure, the picture is hidden so the link is not offered again.
    ''' </summary>
    Private Sub picUserGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUserGuide.Click

        If OpenSystemFile(Me.picUserGuide.Tag.ToString()) = False Then
            Me.picUserGuide.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The property has no declared type, so it is an Object. The setter converts with CBool, and
    ''' callers such as SynchWeightedDischarges convert the result back.
    ''' </summary>
    Public Property USGSUseWeightedDischarges()
        Get
            USGSUseWeightedDischarges = Me.chkUSGSUseWeightedDischarges.Checked
        End Get
        Set(ByVal Value)
            Me.chkUSGSUseWeightedDischarges.Checked = CBool(Value)

            Call SynchWeightedDischarges()

        End Set
    End Property

    Public Property GageStationName() As String
        Get
            GageStationName = Me.lblGageStationName.Text
        End Get
        Set(ByVal Value As String)
            Me.lblGageStationName.Text = Value
        End Set
    End Property

    Public Property GageStationNumber() As String
        Get
            GageStationNumber = Me.lblGageStationNumber.Text
        End Get
        Set(ByVal Value As String)
            Me.lblGageStationNumber.Text = Value
        End Set
    End Property

    Public Property GageStationDischargeData() As String
        Get
            GageStationDischargeData = Me.lblGageStationDischargeData.Text
        End Get
        Set(ByVal Value As String)
            Me.lblGageStationDischargeData.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The identifiers are cleared through the string properties, which only rewrite label text and
    ''' trigger no synch or recalculation.
    ''' </summary>
    Private Sub GageStationData_ValueChanged(ByVal NewValue As Double, ByRef Cancel As Boolean) Handles UsgsGageDrainageArea.ValueChanged, UsgsGageDischarge1_5Year.ValueChanged, UsgsGageDischarge2Year.ValueChanged, UsgsGageDischarge5Year.ValueChanged, UsgsGageDischarge10Year.ValueChanged, UsgsGageDischarge25Year.ValueChanged, UsgsGageDischarge50Year.ValueChanged, UsgsGageDischarge100Year.ValueChanged, UsgsGageDischarge200Year.ValueChanged, UsgsGageDischarge500Year.ValueChanged
        'The currently assigned gage data no longer applies.  
        'Just reset the gage data identifiers.
        Me.GageStationName = ""
        Me.GageStationNumber = ""
        Me.GageStationDischargeData = ""
    End Sub

    ''' <summary>
    ''' Sets the mode flags so exactly one computation mode is on, then names a new output file. For
    ''' example, a counter of 4 becomes 5 and Format gives "005", so the path is the base name, then
    ''' "005", then the extension. The counter advances even when the computation fails, so file
    ''' numbers can skip. The viewer opens only when ComputeUSGSDischarges returns True.
    ''' </summary>
    Private Sub btnUsgsCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUsgsCalculate.Click
        Dim frmTextViewer1 As frmTextViewer

        ComputingRationalDischarges = False
        ComputingUsgsDischarges = True

        intNumberDischargeFilesCreated = intNumberDischargeFilesCreated + 1
        TempFilePath = strBaseDischargeFilename & Format(intNumberDischargeFilesCreated, "000") & strBaseFilenameExtension
        If RalroLorMain.ComputeUSGSDischarges() Then
            frmTextViewer1 = New frmTextViewer
            frmTextViewer1.OpenFile(TempFilePath)
            frmTextViewer1.Show()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the USGS button with the flags reversed, sharing the same counter and TempFilePath.
    ''' </summary>
    Private Sub btnRmCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRmCalculate.Click
        Dim frmTextViewer1 As frmTextViewer

        ComputingRationalDischarges = True
        ComputingUsgsDischarges = False

        intNumberDischargeFilesCreated = intNumberDischargeFilesCreated + 1
        TempFilePath = strBaseDischargeFilename & Format(intNumberDischargeFilesCreated, "000") & strBaseFilenameExtension
        If RalroLorMain.ComputeRationalDischarges() Then
            frmTextViewer1 = New frmTextViewer
            frmTextViewer1.OpenFile(TempFilePath)
            frmTextViewer1.Show()
        End If

    End Sub
    ''' <summary>
    ''' Maps the selected tab to fall-line visibility. Only the USGS tab with a rural site shows the
    ''' controls, and any index outside 0–3 leaves them hidden. Entering the flood-depth tab also
    ''' disables Show File and recomputes flood depths before the controls are hidden.
    ''' </summary>
    Private Sub SetFallLineItemsVisible()
        Dim blnVisible As Boolean

        Select Case Me.tcMethod.SelectedIndex
            Case 0  '  Floodplain data
                blnVisible = False  'Initialize always disabled
            Case 1  '  USGS discharges
                blnVisible = Me.IsRuralSite
            Case 2  '  Rational method
                blnVisible = False  'Initialize always disabled
            Case 3  '  Flood depths
                blnVisible = False
                Me.btnFdShowFile.Enabled = False
                Call RalroLorMain.ComputeFloodDepths()
        End Select
        Me.lblFallLine.Visible = blnVisible
        Me.cboFallLineLocation.Visible = blnVisible
        Me.lblFallLine2.Visible = blnVisible
        Me.btnViewFallLineMap.Visible = blnVisible

    End Sub
    Private Sub tcMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcMethod.SelectedIndexChanged
        Call SetFallLineItemsVisible()
    End Sub
    Private Sub tpFloodDepths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpFloodDepths.Click

    End Sub

    ''' <summary>
    ''' Opens whatever TempFilePath currently holds, which may be the last discharge file written.
    ''' </summary>
    Private Sub btnFdShowFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFdShowFile.Click
        Dim frmTextViewer1 As frmTextViewer

        frmTextViewer1 = New frmTextViewer
        frmTextViewer1.OpenFile(TempFilePath)
        frmTextViewer1.Show()
    End Sub

    ''' <summary>
    ''' A change to percent imperviousness reruns the flood-depth computation straight away.
    ''' </summary>
    Private Sub PercentImperviousness_ValueChanged(ByVal NewValue As Double, ByRef Cancel As Boolean) Handles PercentImperviousness.ValueChanged
        Call RalroLorMain.ComputeFloodDepths()
    End Sub

    ''' <summary>
    ''' The document is printed only when the dialog returns OK. Its PrintPage handler draws the
    ''' captured form image.
    ''' </summary>
    Private Sub mnuPrintForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintForm.Click
        PrintMainFormDialog.UseEXDialog = True
        PrintMainFormDialog.Document = PrintMainFormDocument


        If PrintMainFormDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Mono's dialog has the page printed under a status window, and the form's image is
            ' copied from the screen, so that window would be printed over the form.
            Me.PrintMainFormDocument.PrintController = New System.Drawing.Printing.StandardPrintController
            Me.PrintMainFormDocument.Print()
        End If
        'Do Nothing on Cancel (DialogResult.Cancel)
    End Sub

    ''' <summary>
    ''' Prints a single page, because HasMorePages is never set. The image is drawn at the top edge
    ''' and disposed after drawing.
    ''' </summary>
    Private Sub PrintMainFormDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintMainFormDocument.PrintPage
        Dim PageImage As Bitmap
        Dim StartX As Integer

        PageImage = modMisc.GetFormImage(Me, True)

        ' Centres the image across the page, whose printable area Mono gives as 0 wide. For example,
        ' width 850 and image 650 give (850 − 650) / 2 = 100. CInt rounds a half to even, so 100.5
        ' becomes 100.
        StartX = CInt((e.PageBounds.Width - PageImage.Size.Width) / 2)
        ' An image wider than the page gives a negative StartX, so both sides are cut off. For
        ' example, a page of 850 and an image of 900 give −25.
        e.Graphics.DrawImage(PageImage, StartX, 0)
        PageImage.Dispose()
    End Sub

    Private Sub mnuCopyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyToClipboard.Click
        Dim FormImage As Bitmap

        FormImage = modMisc.GetFormImage(Me, True)
        ' The clipboard may keep the bitmap itself rather than a copy (Mono does), so it is not
        ' disposed here.
        My.Computer.Clipboard.SetImage(FormImage)
    End Sub

#End Region
End Class
