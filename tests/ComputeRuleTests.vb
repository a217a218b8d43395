''' <summary>
''' The branches and checks of the computations, through the main form as the program joins them.
''' </summary>
Public Class ComputeRuleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for every test and disposes it afterwards, so each test starts
    ''' from a freshly started main form and CloseAllForms shuts every form it opened.
    ''' </summary>
    Private ReadOnly frmMain As frmLansatixHydroMain = StartMainForm()

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    Private Function Report() As String
        ' Each computation's report is read back from TempFilePath, so Report must be called after
        ' the computation it checks and reflects only the latest one.
        Return IO.File.ReadAllText(TempFilePath)
    End Function

    <Fact>
    Public Sub TcFactorTypesAndTheShortestDuration()
        SetRationalInputs(frmMain)
        frmMain.RmTcFactorType.SelectedItemIndex = 0
        Assert.True(ComputeRationalDischarges())
        Assert.Matches("Tc, Modified \(Min\)\s+6\.13", Report())
        ' x 0.2 gives 1.23 minutes, under 5: the 5-minute depth, 0.554 / (5/60) = 6.648 in/hr.
        frmMain.RmTcFactorType.SelectedItemIndex = 3
        Assert.True(ComputeRationalDischarges())
        Assert.Matches("2-Year\s+0\.554\s+6\.648\s+20\.94", Report())
    End Sub

    <Fact>
    Public Sub ZeroRainfallDepthWritesNoReport()
        SetRationalInputs(frmMain)
        frmMain.Rm100Year60Minute.Value = 0
        intNumberDischargeFilesCreated = 900
        ' A zero 100-year 60-minute depth must stop the click with a message, leaving neither a
        ' report file nor an open text viewer.
        Assert.NotEqual("", AnswerMessageBox(Sub() frmMain.btnRmCalculate.PerformClick()))
        Assert.False(IO.File.Exists(TempFilePath))
        Assert.Null(OpenForm(Of frmTextViewer)())
    End Sub

    <Fact>
    Public Sub UrbanAndSmallStreamEquationsStartAtTwoYears()
        frmMain.CreateHydrographs = False
        frmMain.USGSUseWeightedDischarges = False
        frmMain.SiteLocation.SelectedItemIndex = 1
        frmMain.UsgsHydrologicArea.SelectedItemIndex = 0
        frmMain.PercentImperviousness.Value = 25
        frmMain.UsgsDrainageArea.Value = 2
        Assert.True(ComputeUSGSDischarges())
        ' Urban site, 2 sq mi and 25 percent impervious: 110 x 2^0.73 x 25^0.4 gives about 661,
        ' and the table must begin at 2 years, with no 1.5-year row.
        Assert.Contains(Format(110 * 2 ^ 0.73 * 25 ^ 0.4, "0"), Report())
        Assert.DoesNotContain("1.5-Year", Report())
        frmMain.UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX
        frmMain.UsgsDrainageArea.Value = 5
        Assert.True(ComputeUSGSDischarges())
        Assert.Contains(Format(180 * 5 ^ 0.72, "0"), Report())
        Assert.DoesNotContain("1.5-Year", Report())
    End Sub

    <Fact>
    Public Sub WeightingWithAGageInsideAndOutsideItsRange()
        frmMain.CreateHydrographs = False
        frmMain.SiteLocation.SelectedItemIndex = 0
        frmMain.UsgsHydrologicArea.SelectedItemIndex = 0
        frmMain.USGSUseWeightedDischarges = True
        For Each clsGage As clsDoubleTextBox In {frmMain.UsgsGageDischarge1_5Year, frmMain.UsgsGageDischarge2Year, frmMain.UsgsGageDischarge5Year, frmMain.UsgsGageDischarge10Year, frmMain.UsgsGageDischarge25Year, _
                                                 frmMain.UsgsGageDischarge50Year, frmMain.UsgsGageDischarge100Year, frmMain.UsgsGageDischarge200Year, frmMain.UsgsGageDischarge500Year}
            clsGage.Value = 1000
        Next
        frmMain.UsgsGageDischarge100Year.Value = 9000
        frmMain.UsgsGageDrainageArea.Value = 60
        frmMain.UsgsDrainageArea.Value = 50
        Assert.True(ComputeUSGSDischarges())
        Dim dblRegression As Double = 640 * 50 ^ 0.63, dblR As Double = 9000 / (640 * 60 ^ 0.63)
        Assert.Contains("Weighted", Report())
        ' This is the 100-year row: R is the gage's 9000 over the regression at its own 60 sq mi,
        ' and 2 x 10 / 60 pulls R one third of the way toward 1.
        Assert.Contains(Format(dblRegression * (dblR - 2 * 10 * (dblR - 1) / 60), "0"), Report())

        frmMain.UsgsDrainageArea.Value = 100
        ' At 100 sq mi the site lies too far from the gage's 60 sq mi, so the report must state
        ' that the values are not weighted.
        Assert.True(ComputeUSGSDischarges())
        Assert.Contains("not weighted", Report())

        frmMain.UsgsGageDrainageArea.Value = 0
        Dim blnResult As Boolean = True
        ' A gage drainage area of zero must raise a message and make the computation return False.
        Assert.NotEqual("", AnswerMessageBox(Sub() blnResult = ComputeUSGSDischarges()))
        Assert.False(blnResult)
        frmMain.USGSUseWeightedDischarges = False
    End Sub

    <Fact>
    Public Sub FloodDepthsOfUrbanSitesAndNoneWhileStarting()
        frmMain.SiteLocation.SelectedItemIndex = 1
        frmMain.PercentImperviousness.Value = 25
        frmMain.FloodDepthDrainageArea.Value = 5
        ' The flood depth changes as soon as the area is set, with no button click: 2.4 x 5^0.18 x
        ' 25^0.12, to one decimal place.
        Assert.Equal(Format(2.4 * 5 ^ 0.18 * 25 ^ 0.12, "0.0"), frmMain.txt100FloodDepthRecurrence.Text)
        frmMain.FloodDepthDrainageArea.Value = 500
        Assert.Contains("outside the equations' limits", Report())

        Dim intFiles As Integer = intNumberFloodDepthFilesCreated
        ' While InitializingProgram is set, a change of area must write no flood-depth file, so
        ' the count stays the same.
        InitializingProgram = True
        frmMain.FloodDepthDrainageArea.Value = 7
        InitializingProgram = False
        Assert.Equal(intFiles, intNumberFloodDepthFilesCreated)
    End Sub
End Class
