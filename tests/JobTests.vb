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

    <Fact>
    Public Sub UsgsRegressionGivesReportAndHydrographsOfCheckedYears()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        With frmMain
            .tcMethod.SelectedIndex = 1
            .SiteLocation.SelectedItemIndex = 0
            .UsgsHydrologicArea.SelectedItemIndex = 0
            .FallLineLocation.SelectedItemIndex = 0
            .UsgsDrainageArea.Value = 50
            .ChannelSlope.Value = 20
            .USGSUseWeightedDischarges = False
            .CreateHydrographs = True
            .btnAllYears.PerformClick()
            .chkHydrographFor500YearFlood.Checked = False
            .btnUsgsCalculate.PerformClick()
        End With
        Dim dblQ100 As Double = 640 * 50 ^ 0.63
        Assert.Contains(Format(dblQ100, "0"), OpenForm(Of frmTextViewer)().rtbTextViewer.Text)
        Dim frmChart As frmWinHydroChart = OpenForm(Of frmWinHydroChart)()
        Assert.Equal(8, frmChart.MyChart.Series.Count)
        ' A hydrograph's peak is its year's discharge.
        Assert.Equal(dblQ100, frmChart.MyChart.Series("100-Year").Points.Max(Function(p) p.Y), 6)
    End Sub

    <Fact>
    Public Sub GageStationsMapNamesStationAndCopiesItsDischarges()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.tcMethod.SelectedIndex = 1
        frmMain.UsgsHydrologicArea.SelectedItemIndex = 0
        frmMain.USGSUseWeightedDischarges = True
        frmMain.btnGageStations.PerformClick()
        Dim frmGage As frmGageStations = OpenForm(Of frmGageStations)()

        PointAtStation(frmGage, 120.7, 102.3)
        Assert.True(frmGage.lblGageStation.Visible)
        Assert.Contains("Osanappa Creek", frmGage.lblGageStation.Text)
        frmGage.mnuLogPearsonDischarge.PerformClick()
        Assert.Equal(99.7, frmMain.UsgsGageDrainageArea.Value)
        Assert.Equal(15600, frmMain.UsgsGageDischarge100Year.Value)
        Assert.Equal("Osanappa Creek near Fairfax", frmMain.GageStationName)

        ' For small streams the station's small-stream record is copied.
        frmMain.UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX
        PointAtStation(frmGage, 118.5, 93.9)
        frmGage.mnuWeightedAverageDischarge.PerformClick()
        Assert.Equal(3890, frmMain.UsgsGageDischarge100Year.Value)
        Assert.Equal("Weighted Average or Best Estimate Discharge Data", frmMain.GageStationDischargeData)
    End Sub

    <Fact>
    Public Sub FloodDepthsTabShowsDepthsAndTheirReport()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.SiteLocation.SelectedItemIndex = 0
        frmMain.FloodDepthHydrologicArea.SelectedItemIndex = 0
        frmMain.FloodDepthDrainageArea.Value = 100
        frmMain.tcMethod.SelectedIndex = 3
        Application.DoEvents()
        Assert.Equal(Format(5.4 * 100 ^ 0.19, "0.0"), frmMain.txt100FloodDepthRecurrence.Text)
        frmMain.FloodDepthDrainageArea.Value = 10
        Assert.Equal(Format(5.4 * 10 ^ 0.19, "0.0"), frmMain.txt100FloodDepthRecurrence.Text)
        Assert.True(frmMain.btnFdShowFile.Enabled)
        frmMain.btnFdShowFile.PerformClick()
        Assert.Contains(Format(5.8 * 10 ^ 0.19, "0.0"), OpenForm(Of frmTextViewer)().rtbTextViewer.Text)
    End Sub

    <Fact>
    Public Sub AllRainfallMapClickFillsTheSixBoxes()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.btnGetAllPrecipitation.PerformClick()
        Dim frmAll As frmRoutes = OpenForm(Of frmRoutes)()
        Dim ct As New clsCoordinateTransformation(frmAll)
        ' Halfway between the 2-year 5-minute lines of 0.53 (y 143) and 0.57 (y 96) at x 84.
        RaiseMouse(frmAll, "OnMouseDown", ct.DgnToFormX(84), ct.DgnToFormY(119.5))
        Assert.InRange(frmMain.Rm2Year5Minute.Value, 0.54, 0.56)
        Assert.InRange(frmMain.Rm100Year60Minute.Value, 3.33, 3.58)
        Assert.True(frmAll.lblPrecipitation.Visible)
    End Sub

    <Fact>
    Public Sub SingleRainfallMapOpensOnF1AndAClickSetsItsBox()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.Rm2Year15Minute.Value = 0.5
        RaiseEvent_(frmMain.txtRm2Year15Minute, "OnKeyDown", New KeyEventArgs(Keys.F1))
        Dim frmMap As frmPrecipitationMap = Map2Year15Minute.MapForm
        Assert.True(frmMap.Visible)
        Dim ct As New clsCoordinateTransformation(frmMap)

        ' Outside the state nothing is shown or set.
        RaiseMouse(frmMap, "OnMouseMove", ct.DgnToFormX(10), ct.DgnToFormY(100))
        RaiseMouse(frmMap, "OnMouseDown", ct.DgnToFormX(10), ct.DgnToFormY(100))
        Assert.False(frmMap.lblIntensity.Visible)
        Assert.Equal(0.5, frmMain.Rm2Year15Minute.Value)

        RaiseMouse(frmMap, "OnMouseMove", ct.DgnToFormX(84), ct.DgnToFormY(130))
        RaiseMouse(frmMap, "OnMouseDown", ct.DgnToFormX(84), ct.DgnToFormY(130))
        Assert.InRange(frmMain.Rm2Year15Minute.Value, 0.94, 1.0)
    End Sub

    <Fact>
    Public Sub AreaMapButtonsOpenTheirMaps()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.SiteLocation.SelectedItemIndex = 0
        frmMain.tcMethod.SelectedIndex = 1
        frmMain.btnViewFallLineMap.PerformClick()
        frmMain.btnRegionsMap.PerformClick()
        frmMain.tcMethod.SelectedIndex = 3
        frmMain.btnFloodDepthAreaMap.PerformClick()
        Dim strTitles() As String = Application.OpenForms.OfType(Of frmAreaMap)().Select(Function(f) f.Text).ToArray()
        Assert.Equal({"North-South Fall Line", "USGS Flood Regions", "Flood Depth Areas"}, strTitles)
    End Sub
End Class
