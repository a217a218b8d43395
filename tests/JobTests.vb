<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of ../shared/JOBS.md, through the program's own forms.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after each test, since xUnit makes a new instance per test and disposes it; closing
    ''' every form keeps one test's windows from reaching the next, and the assembly attribute above
    ''' keeps tests from running at the same time against the shared forms and globals.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    <Fact>
    Public Sub StartShowsMainFormAndRestoresSavedInputs()
        ' StartMainForm's result must be the same object the program holds in fHydroMain; the
        ' other checks expect start-up to have finished, loaded the gage stations and made the
        ' print system.
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        Assert.False(InitializingProgram)
        Assert.Same(frmMain, fHydroMain)
        Assert.Equal(4, frmMain.tcMethod.TabCount)
        Assert.True(NumberGageStations > 0)
        Assert.NotNull(GlobalPrintSystem)
        ' The two values are typed before a close and read after a new start, so they survive only
        ' if closing the form stores them and starting reads them back.
        frmMain.ProjectNumber.Text = "START-1"
        frmMain.RmDrainageArea.Value = 42.5
        frmMain.Close()
        ' DoEvents lets the closing form's pending messages run before the second start.
        Application.DoEvents()

        frmMain = StartMainForm()
        Assert.Equal("START-1", frmMain.ProjectNumber.Text)
        Assert.Equal(42.5, frmMain.RmDrainageArea.Value)
    End Sub

    <Fact>
    Public Sub RationalMethodGivesReportAndIntensityChart()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        ' The worked figures in the comment below depend on the inputs SetRationalInputs sets, so
        ' change them together.
        SetRationalInputs(frmMain)
        With frmMain
            ' Index 4 is the factor type whose factor is typed in, the one that shows the factor
            ' box in the last test, so 2.25 is used as given and not replaced by a preset factor.
            .RmTcFactorType.SelectedItemIndex = 4
            .RmTcFactor.Value = 2.25
            .btnRmCalculate.PerformClick()
        End With
        ' Worked by hand: Tc = 0.0078 x 1080^0.77 x (1080/38)^0.385 = 6.13 min, x 2.25 = 13.79;
        ' the 2-year depth at 13.79 min is 0.933 in, i = 4.060 in/hr, Q = 0.35 x 4.060 x 9 = 12.79.
        Dim strReport As String = OpenForm(Of frmTextViewer)().rtbTextViewer.Text
        ' The report is expected to show the base Tc, the factored Tc, and a 2-year row of depth,
        ' intensity and discharge in that order, separated only by blanks.
        Assert.Contains("6.13", strReport)
        Assert.Contains("13.79", strReport)
        Assert.Matches("2-Year\s+0\.933\s+4\.060\s+12\.79", strReport)
        Dim frmChart As frmWinHydroChart = OpenForm(Of frmWinHydroChart)()
        Assert.Equal(6, frmChart.MyChart.Series.Count)
        ' The intensities keep their fixed 0 to 60 minute axis.
        Assert.Equal(0, frmChart.MyChart.ChartAreas(0).AxisX.Minimum)
        Assert.Equal(60, frmChart.MyChart.ChartAreas(0).AxisX.Maximum)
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
            ' Weighted discharges are off, so the expected 100-year discharge below is the plain
            ' regression value.
            .USGSUseWeightedDischarges = False
            .CreateHydrographs = True
            ' All years are checked first and only the 500-year one is cleared; the 8 expected
            ' series come from this state.
            .btnAllYears.PerformClick()
            .chkHydrographFor500YearFlood.Checked = False
            .btnUsgsCalculate.PerformClick()
        End With
        ' 50^0.63 is about 11.76, so Q100 is about 7525 cfs; the report must show it rounded to a
        ' whole number.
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
        ' The button is pressed on the USGS tab with weighted discharges on, the state in which
        ' the last test shows it visible.
        frmMain.btnGageStations.PerformClick()
        Dim frmGage As frmGageStations = OpenForm(Of frmGageStations)()

        ' PointAtStation puts the pointer on the map at these coordinates, and the label then has
        ' to name the station there.
        PointAtStation(frmGage, 120.7, 102.3)
        Assert.True(frmGage.lblGageStation.Visible)
        Assert.Contains("Osanappa Creek", frmGage.lblGageStation.Text)
        ' The Log Pearson menu item copies the station's record to the main form: drainage area,
        ' 100-year discharge and station name.
        frmGage.mnuLogPearsonDischarge.PerformClick()
        Assert.Equal(99.7, frmMain.UsgsGageDrainageArea.Value)
        Assert.Equal(15600, frmMain.UsgsGageDischarge100Year.Value)
        Assert.Equal("Osanappa Creek near Fairfax", frmMain.GageStationName)

        ' For small streams the station's small-stream record is copied.
        frmMain.UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX
        ' The region is switched while the gage form stays open, and the copy that follows gives
        ' the small-stream record, so the region is read at click time; this second point is
        ' another station.
        PointAtStation(frmGage, 118.5, 93.9)
        frmGage.mnuWeightedAverageDischarge.PerformClick()
        Assert.Equal(3890, frmMain.UsgsGageDischarge100Year.Value)
        Assert.Equal("Weighted Average or Best Estimate Discharge Data", frmMain.GageStationDischargeData)
        ' An edit of a discharge detaches the values from the station.
        frmMain.UsgsGageDischarge2Year.Value = 3000
        ' Joining the three strings checks in one assert that name, number and discharge-data
        ' label are all cleared by the edit.
        Assert.Equal("", frmMain.GageStationName & frmMain.GageStationNumber & frmMain.GageStationDischargeData)
    End Sub

    <Fact>
    Public Sub FloodDepthsTabShowsDepthsAndTheirReport()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.SiteLocation.SelectedItemIndex = 0
        frmMain.FloodDepthHydrologicArea.SelectedItemIndex = 0
        frmMain.FloodDepthDrainageArea.Value = 100
        ' Site, region and area are set before the tab opens, and the area is changed again with
        ' the tab open, so the depth must follow both a tab change and a value change.
        frmMain.tcMethod.SelectedIndex = 3
        Application.DoEvents()
        ' 5.4 x 100^0.19 is about 12.96, shown as "13.0"; after the change, 5.4 x 10^0.19 is about
        ' 8.36, shown as "8.4".
        Assert.Equal(Format(5.4 * 100 ^ 0.19, "0.0"), frmMain.txt100FloodDepthRecurrence.Text)
        frmMain.FloodDepthDrainageArea.Value = 10
        Assert.Equal(Format(5.4 * 10 ^ 0.19, "0.0"), frmMain.txt100FloodDepthRecurrence.Text)
        Assert.True(frmMain.btnFdShowFile.Enabled)
        frmMain.btnFdShowFile.PerformClick()
        ' The report holds a value the tab does not show: 5.8 x 10^0.19, about 8.98, printed as
        ' "9.0".
        Assert.Contains(Format(5.8 * 10 ^ 0.19, "0.0"), OpenForm(Of frmTextViewer)().rtbTextViewer.Text)
    End Sub

    <Fact>
    Public Sub AllRainfallMapClickFillsTheSixBoxes()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        frmMain.btnGetAllPrecipitation.PerformClick()
        Dim frmAll As frmRoutes = OpenForm(Of frmRoutes)()
        ' The transformation built on the map form converts design-file coordinates, in which the
        ' contour positions are given, to the form's pixels for the simulated click.
        Dim ct As New clsCoordinateTransformation(frmAll)
        ' Halfway between the 2-year 5-minute lines of 0.53 (y 143) and 0.57 (y 96) at x 84.
        RaiseMouse(frmAll, "OnMouseDown", ct.DgnToFormX(84), ct.DgnToFormY(119.5))
        ' 0.53 + 0.04 x (143 - 119.5) / 47 gives 0.55, and the range leaves room for rounding; the
        ' single click fills all six boxes, the 100-year 60-minute one checked only to a range.
        Assert.InRange(frmMain.Rm2Year5Minute.Value, 0.54, 0.56)
        Assert.InRange(frmMain.Rm100Year60Minute.Value, 3.33, 3.58)
        Assert.True(frmAll.lblPrecipitation.Visible)
    End Sub

    <Fact>
    Public Sub SingleRainfallMapOpensOnF1AndAClickSetsItsBox()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        ' The box is preset to 0.5 so that a click outside the state can be seen to leave it
        ' unchanged.
        frmMain.Rm2Year15Minute.Value = 0.5
        ' F1 raised in the box's own text box opens that box's map, reached through
        ' Map2Year15Minute.MapForm.
        RaiseEvent_(frmMain.txtRm2Year15Minute, "OnKeyDown", New KeyEventArgs(Keys.F1))
        Dim frmMap As frmPrecipitationMap = Map2Year15Minute.MapForm
        Assert.True(frmMap.Visible)
        Dim ct As New clsCoordinateTransformation(frmMap)

        ' Outside the state nothing is shown or set.
        RaiseMouse(frmMap, "OnMouseMove", ct.DgnToFormX(10), ct.DgnToFormY(100))
        ' Each click follows a move, as a real pointer's would; x 10 lies outside the state
        ' boundary (see MapRuleTests), where no intensity label shows.
        RaiseMouse(frmMap, "OnMouseDown", ct.DgnToFormX(10), ct.DgnToFormY(100))
        Assert.False(frmMap.lblIntensity.Visible)
        Assert.Equal(0.5, frmMain.Rm2Year15Minute.Value)

        RaiseMouse(frmMap, "OnMouseMove", ct.DgnToFormX(84), ct.DgnToFormY(130))
        RaiseMouse(frmMap, "OnMouseDown", ct.DgnToFormX(84), ct.DgnToFormY(130))
        ' A point inside the state sets the box to the 2-year 15-minute depth read from the map,
        ' expected between 0.94 and 1.0.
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
        ' Application.OpenForms keeps the order in which the forms opened, so the titles must come
        ' in the order the three buttons were pressed; tab 1 holds the first two buttons and tab 3
        ' the third.
        Dim strTitles() As String = Application.OpenForms.OfType(Of frmAreaMap)().Select(Function(f) f.Text).ToArray()
        Assert.Equal({"North-South Fall Line", "USGS Flood Regions", "Flood Depth Areas"}, strTitles)
        ' A map opens where it was closed, after a restart too.
        OpenForm(Of frmAreaMap)().Location = New Point(700, 100)
        ' Closing every form and starting again is the restart, so the moved position has to be
        ' stored when the map closes and read when it opens.
        CloseAllForms()
        frmMain = StartMainForm()
        frmMain.tcMethod.SelectedIndex = 3
        frmMain.btnFloodDepthAreaMap.PerformClick()
        Assert.Equal(New Point(700, 100), OpenForm(Of frmAreaMap)().Location)
    End Sub

    <Fact>
    Public Sub TextViewerEditsTheTextAndChangesItsFontAndBars()
        StartMainForm()
        ' The main form is started first, as in every test, before the viewer is made and shown on
        ' its own.
        Dim frmViewer As New frmTextViewer
        frmViewer.Show()
        Application.DoEvents()
        Dim rtb As RichTextBox = frmViewer.rtbTextViewer
        rtb.Text = "alpha beta"
        ' Each command as the Edit menu offers it, which it enables when it opens.
        Dim Edit = Sub(mnuItem As ToolStripMenuItem)
                       ' Opening the menu before each click lets it enable its items, and hiding
                       ' the drop-down afterwards makes the next opening enable them afresh.
                       frmViewer.tsmiEdit.PerformClick()
                       mnuItem.PerformClick()
                       frmViewer.tsmiEdit.HideDropDown()
                   End Sub
        ' Selecting 6 characters cuts "alpha " with its space, leaving "beta".
        rtb.Select(0, 6)
        Edit(frmViewer.tsmiEditCut)
        Assert.Equal("beta", rtb.Text)
        rtb.Select(rtb.TextLength, 0)
        ' Paste is offered once the viewer's timer has seen text on the clipboard.
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmViewer.ViewerTimer, {EventArgs.Empty})
        ' With the caret at the end, the pasted "alpha " is appended, giving "betaalpha ".
        Edit(frmViewer.tsmiEditPaste)
        Assert.Equal("betaalpha ", rtb.Text)
        Edit(frmViewer.tsmiEditUndo)
        ' Undo only has to change the text; the redo that follows must bring back "betaalpha ".
        Assert.NotEqual("betaalpha ", rtb.Text)
        Edit(frmViewer.tsmiEditRedo)
        Assert.Equal("betaalpha ", rtb.Text)
        Edit(frmViewer.tsmiEditSelectAll)
        Edit(frmViewer.tsmiEditDelete)
        Assert.Equal("", rtb.Text)

        Dim sngSize As Single = rtb.Font.SizeInPoints
        frmViewer.tsbIncreaseFontSize.PerformClick()
        ' The tool button raises the whole text by one point; the comparison is to one decimal
        ' place.
        Assert.Equal(sngSize + 1, rtb.Font.SizeInPoints, 1)
        ' A size chosen for a selection of two fonts applies to the whole text.
        rtb.Text = "abcd"
        rtb.Select(2, 2)
        rtb.SelectionFont = New Font("Arial", 12)
        rtb.Select(1, 2)
        ' Selection (1, 2) covers "bc", one character in the default font and one in Arial 12;
        ' index 0 is the first size in the list, and the whole box is expected to take it.
        frmViewer.tscboFontSizeInpoints.SelectedIndex = 0
        Assert.Equal(CSng(frmViewer.tscboFontSizeInpoints.Text), rtb.Font.SizeInPoints, 1)
        ' The text sits below the menu and tool bars, and takes the tool bar's room when it hides.
        Assert.Equal(frmViewer.ViewerToolStrip.Bottom, rtb.Top)
        frmViewer.tsmiViewToolBar.PerformClick()
        Assert.Equal(frmViewer.ViewerMenuStrip.Bottom, rtb.Top)
    End Sub

    <Fact>
    Public Sub ChartWindowShowsItsSeriesCopiesSavesAndPrintsThem()
        StartMainForm()
        ' strHeading is set before the chart is made and must appear as the chart title named
        ' "Heading".
        strHeading = "Chart heading"
        Dim frmChart As New frmWinHydroChart
        frmChart.InitForHydrographs()
        ' The series has three points, (0, 0), (1, 37) and (2, 0): a peak of 37 cfs at hour 1.
        frmChart.AddSeries("2-Year", "2-Year", 3, {0, 1, 2}, {0, 37, 0})
        frmChart.Show()
        ' Ten steps of 0.2 cover the 2 hours, eight of 5 the 37 cfs.
        With frmChart.MyChart.ChartAreas(0)
            Assert.Equal(2, .AxisX.Maximum, 6)
            Assert.Equal(0.2, .AxisX.MajorGrid.Interval, 6)
            Assert.Equal(40, .AxisY.Maximum, 6)
            Assert.Equal(5, .AxisY.MajorGrid.Interval, 6)
        End With
        Assert.Equal("Chart heading", frmChart.MyChart.Titles("Heading").Text)

        Dim strImage As String = IO.Path.GetTempFileName() & ".png"
        ' Saving the chart as PNG and searching every pixel for exact Color.Blue proves the series
        ' is drawn, not just added.
        frmChart.MyChart.SaveImage(strImage, Imaging.ImageFormat.Png)
        Using bmpSaved As New Bitmap(strImage)
            ' The first series is drawn in blue.
            Assert.True(Enumerable.Range(0, bmpSaved.Width).Any(Function(x) Enumerable.Range(0, bmpSaved.Height).Any(Function(y) bmpSaved.GetPixel(x, y).ToArgb() = Color.Blue.ToArgb())))
        End Using

        ' The copy is expected to show a message, which AnswerMessageBox answers; its text must
        ' not be empty, and the clipboard must then hold an image.
        Assert.NotEqual("", AnswerMessageBox(Sub() frmChart.CopyChartToClipboard()))
        Assert.True(Clipboard.ContainsImage())
        ' PagesPrinted runs the chart's print document, and the chart must fit on one page.
        Assert.Single(PagesPrinted(frmChart.MyPrintDocument))
    End Sub

    <Fact>
    Public Sub MainWindowMenuCopiesAndPrintsTheForm()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        ' Eight W's give a run of dark pixels wide enough to find in the field's image.
        frmMain.ProjectNumber.Text = "WWWWWWWW"
        ' An image of the form, here from this left edge, shows the typed field: dark text on its
        ' white box.
        Dim ShowsTypedField = Sub(bmpImage As Bitmap, intLeft As Integer)
                                  ' The field's rectangle in image coordinates is its screen
                                  ' position less the form's screen location, moved right by
                                  ' intLeft and sized as its client area.
                                  Dim rctField As New Rectangle(frmMain.txtProjectNumber.PointToScreen(Point.Empty) - CType(frmMain.Location, Size) + New Size(intLeft, 0), frmMain.txtProjectNumber.ClientSize)
                                  Dim sngBrightness() As Single = Enumerable.Range(rctField.Left, rctField.Width).SelectMany(Function(x) Enumerable.Range(rctField.Top, rctField.Height).Select(Function(y) bmpImage.GetPixel(x, y).GetBrightness())).ToArray()
                                  ' The field counts as shown when its darkest pixel is below 0.3
                                  ' brightness (the text) and its brightest above 0.9 (the box).
                                  Assert.True(sngBrightness.Min() < 0.3 And sngBrightness.Max() > 0.9)
                              End Sub
        Dim CopiesTypedField = Sub()
                                   ' Clearing first means an image already on the clipboard cannot
                                   ' pass the check.
                                   Clipboard.Clear()
                                   frmMain.mnuCopyToClipboard.PerformClick()
                                   ShowsTypedField(ClipboardImage(), 0)
                               End Sub
        ' Printed through the menu and its dialog, the page shows the form centred, with no status
        ' window over it. At 100 dots an inch, a dot of the page is a pixel of the form.
        Dim rctScreen As Rectangle = Screen.FromControl(frmMain).Bounds
        ' Placing the form 100 pixels inside the screen's corner keeps it on screen for the first
        ' print and copy.
        frmMain.Location = New Point(rctScreen.Left + 100, rctScreen.Top + 100)
        Dim strPng As String = IO.Path.Combine(IO.Path.GetTempPath(), "MainForm")
        ' The print dialog is answered OK, exactly one PDF must result, and pdftoppm renders it at
        ' 100 dpi to MainForm.png in the temp folder.
        RunCommand("pdftoppm", "-r 100 -singlefile -png """ & PrintedPdfs(Sub() AnswerDialog(Sub() frmMain.mnuPrintForm.PerformClick(), "OK")).Single() & """ " & strPng)
        Using bmpPage As New Bitmap(strPng & ".png")
            ' Columns of row 50 darker than 0.99 brightness are the drawn ones; the first and last
            ' give the form's left and right edges on the page.
            Dim intDrawn() As Integer = Enumerable.Range(0, bmpPage.Width).Where(Function(x) bmpPage.GetPixel(x, 50).GetBrightness() < 0.99).ToArray()
            ' Margins equal within 2 pixels mean the form is centred across the page.
            Assert.InRange(intDrawn.First() - (bmpPage.Width - 1 - intDrawn.Last()), -2, 2)
            ShowsTypedField(bmpPage, intDrawn.First())
        End Using
        CopiesTypedField()

        ' Partly off the screen, the part on it is copied and printed.
        frmMain.Location = New Point(rctScreen.Right - 300, rctScreen.Bottom - 200)
        ' Near the bottom-right corner only about 300 by 200 pixels of the form are on screen; the
        ' copy must still show the typed field, and the print must yield one page.
        CopiesTypedField()
        Assert.Single(PagesPrinted(frmMain.PrintMainFormDocument))
    End Sub

    <Fact>
    Public Sub SiteAndRegionRulesOfTheMainWindow()
        Dim frmMain As frmLansatixHydroMain = StartMainForm()
        With frmMain
            .tcMethod.SelectedIndex = 1
            ' Small streams force a rural site; an urban site then resets the region.
            .SiteLocation.SelectedItemIndex = 1
            .UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX
            ' Choosing the small-stream region while the site is urban (index 1) switches the site
            ' to rural (index 0) and shows the small-stream limits.
            Assert.Equal(0, .SiteLocation.SelectedItemIndex)
            Assert.Equal("Drainage Areas < 15 Sq. Miles", .lblUsgsHydrologicAreaLimits.Text)
            .SiteLocation.SelectedItemIndex = 1
            ' Choosing urban again moves the region back to index 0, whose limits differ from the
            ' flood depth area's only in the lower bound, 0.31 against 0.16.
            Assert.Equal(0, .UsgsHydrologicArea.SelectedItemIndex)
            Assert.Equal("0.31 < Drainage Area < 83.50", .lblUsgsHydrologicAreaLimits.Text)
            Assert.Equal("0.16 < Drainage Area < 83.50", .lblFdDrainageAreaLimits.Text)
            Assert.True(.txtPercentImperviousness.Visible)

            ' The gage items show only with weighted discharges, the 1.5-year not for small streams.
            .USGSUseWeightedDischarges = False
            Assert.False(.txtUsgsGageDrainageArea.Visible)
            .SiteLocation.SelectedItemIndex = 0
            .USGSUseWeightedDischarges = True
            ' On the rural site with weighted discharges on, the gage drainage area, the stations
            ' button and the 1.5-year gage discharge all show; picking small streams hides only
            ' the last.
            Assert.True(.txtUsgsGageDrainageArea.Visible And .btnGageStations.Visible And .txtUsgsGageDischarge1_5Year.Visible)
            .UsgsHydrologicArea.SelectedItemIndex = RURALSMALLSTREAM_INDEX
            Assert.False(.txtUsgsGageDischarge1_5Year.Visible)

            ' The custom Tc factor box shows only for type 5; the others set their factor.
            .tcMethod.SelectedIndex = 0
            ' Type index 4 (type 5) shows the factor box; index 2 hides it and sets the factor to
            ' 0.4.
            .RmTcFactorType.SelectedItemIndex = 4
            Assert.True(.txtRmTcFactor.Visible)
            .RmTcFactorType.SelectedItemIndex = 2
            Assert.False(.txtRmTcFactor.Visible)
            Assert.Equal(0.4, .RmTcFactor.Value)
            .USGSUseWeightedDischarges = False
        End With
    End Sub
End Class
