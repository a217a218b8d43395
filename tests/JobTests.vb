<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of ../shared/JOBS.md, through the program's own forms.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    <Fact>
    Public Sub StartShowsMainFormAndRestoresSavedInputs()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        Assert.False(InitializingProgram)
        Assert.Same(frmMain, fHydroMain)
        Assert.Equal(4, frmMain.tcMethod.TabCount)
        Assert.True(NumberGageStations > 0)
        Assert.NotNull(GlobalPrintSystem)
        frmMain.ProjectNumber.Text = "START-1"
        frmMain.RmDrainageArea.Value = 42.5
        frmMain.Close()
        Application.DoEvents()

        frmMain = StartMainForm()
        Assert.Equal("START-1", frmMain.ProjectNumber.Text)
        Assert.Equal(42.5, frmMain.RmDrainageArea.Value)
    End Sub

    <Fact>
    Public Sub RationalMethodGivesReportAndIntensityChart()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        With frmMain
            .RmDrainageArea.Value = 9
            .RmChannelLength.Value = 1080
            .RmElevationDifference.Value = 38
            .RmRunoffCoefficient.Value = 0.35
            .Rm2Year5Minute.Value = 0.554
            .Rm2Year15Minute.Value = 0.975
            .Rm2Year60Minute.Value = 1.684
            .Rm100Year5Minute.Value = 0.822
            .Rm100Year15Minute.Value = 1.772
            .Rm100Year60Minute.Value = 3.471
            .RmTcFactorType.SelectedItemIndex = 4
            .RmTcFactor.Value = 2.25
            .btnRmCalculate.PerformClick()
        End With
        ' Worked by hand: Tc = 0.0078 x 1080^0.77 x (1080/38)^0.385 = 6.13 min, x 2.25 = 13.79;
        ' the 2-year depth at 13.79 min is 0.933 in, i = 4.060 in/hr, Q = 0.35 x 4.060 x 9 = 12.79.
        Dim strReport As String = OpenForm(Of frmTextViewer)().rtbTextViewer.Text
        Assert.Contains("6.13", strReport)
        Assert.Contains("13.79", strReport)
        Assert.Matches("2-Year\s+0\.933\s+4\.060\s+12\.79", strReport)
        Assert.Equal(6, OpenForm(Of frmWinHydroChart)().MyChart.Series.Count)
    End Sub
End Class
