Option Compare Text
Option Explicit On

''' <summary>
''' The program's own start and shared state, and the routines that compute its results: the
''' rational method, the USGS regression discharges with their hydrographs, and the flood depths.
''' Each routine reads its inputs from the main form (fHydroMain) and writes a plain-text report
''' to TempFilePath, which the main form opens in the text viewer.
''' </summary>
Module RalroLorMain

#Region "Shared State"

    ''' <summary>
    ''' True from InitProgram until the main form's Load ends. The Load raises the same events that
    ''' a user's edits raise, and nothing is computed for them.
    ''' </summary>
    Public InitializingProgram As Boolean = True
    Public fHydroMain As frmLansatixHydroMain
    ''' <summary>
    ''' The last location a map form had; the next map form opens there.
    ''' </summary>
    Public ptFormLocation As Point
    ''' <summary>
    ''' The heading that frmWinHydroChart.New puts at the foot of a chart.
    ''' </summary>
    Public strHeading As String = ""
    Public ImageDirectory As String = ""
    ''' <summary>
    ''' Reports are named base + three-digit counter + extension in the user's temp folder. The main
    ''' form's FormClosing deletes every one that the counters say was made.
    ''' </summary>
    Public TempFilePath As String = ""
    Public strBaseDischargeFilename As String = ""
    Public strBaseFloodDepthFilename As String = ""
    Public strBaseFilenameExtension As String = ".txt"
    Public intNumberDischargeFilesCreated As Integer = 0
    Public intNumberFloodDepthFilesCreated As Integer = 0
    ''' <summary>
    ''' Only on the CYTAREX domain does the splash screen close itself.
    ''' </summary>
    Public blnIsOnCytarexDomain As Boolean = False

    ''' <summary>
    ''' Drainage area limits in square miles, (row, 0) low and (row, 1) high, as the main form's
    ''' limit labels show them. Rural regions 1 to 4 have no published figure here: their rows are
    ''' placeholders. Urban discharges: 200 acres to 83.5 sq mi. Flood depths (USGS WRI 85-4296):
    ''' 0.44 to 1,344 sq mi in each rural hydrologic area, 0.16 to 83.5 sq mi urban.
    ''' </summary>
    Public dblRuralFloodRegionAreaLimits(,) As Double = {{1, 10000}, {1, 10000}, {1, 10000}, {1, 10000}}
    Public dblUrbanAreaLimits() As Double = {0.3125, 83.5}
    Public dblFloodDepthRegionAreaLimits(,) As Double = {{0.44, 1344}, {0.44, 1344}, {0.44, 1344}, {0.44, 1344}, {0.44, 1344}, {0.44, 1344}}
    Public dblFloodDepthUrbanAreaLimits() As Double = {0.16, 83.5}
    Private ReadOnly dblFloodDepthImperviousLimits() As Double = {8.3, 42.9}

#End Region

#Region "Coefficient Tables"

    ''' <summary>
    ''' Return periods of the regression tables. Rural regions use all nine; small streams and urban
    ''' sites start at index 1 (2 years).
    ''' </summary>
    Private ReadOnly dblReturnPeriods() As Double = {1.5, 2, 5, 10, 25, 50, 100, 200, 500}

    ''' <summary>
    ''' PLACEHOLDER VALUES, not the published ones: Q = a A^b for rural regions 1 to 4, rows (a, b)
    ''' per region, one column per return period 1.5 to 500 years.
    ''' </summary>
    Private ReadOnly dblRuralRegionA(,) As Double = { _
        {95, 130, 230, 310, 430, 530, 640, 760, 930}, _
        {85, 115, 205, 280, 385, 475, 575, 685, 840}, _
        {105, 145, 255, 345, 475, 585, 705, 835, 1020}, _
        {75, 100, 180, 245, 340, 420, 510, 605, 745}}
    Private ReadOnly dblRuralRegionB(,) As Double = { _
        {0.7, 0.69, 0.67, 0.66, 0.65, 0.64, 0.63, 0.62, 0.61}, _
        {0.72, 0.71, 0.69, 0.68, 0.67, 0.66, 0.65, 0.64, 0.63}, _
        {0.68, 0.67, 0.65, 0.64, 0.63, 0.62, 0.61, 0.6, 0.59}, _
        {0.74, 0.73, 0.71, 0.7, 0.69, 0.68, 0.67, 0.66, 0.65}}
    ''' <summary>
    ''' PLACEHOLDER VALUES: Q = a A^b for rural small streams, 2 to 500 years.
    ''' </summary>
    Private ReadOnly dblSmallStreamA() As Double = {180, 320, 430, 590, 720, 860, 1010, 1230}
    Private ReadOnly dblSmallStreamB() As Double = {0.72, 0.7, 0.69, 0.68, 0.67, 0.66, 0.65, 0.64}
    ''' <summary>
    ''' PLACEHOLDER VALUES: Q = a A^b IA^c for urban sites, 2 to 500 years, IA in percent.
    ''' </summary>
    Private ReadOnly dblUrbanA() As Double = {110, 180, 240, 320, 390, 460, 530, 640}
    Private ReadOnly dblUrbanB() As Double = {0.73, 0.71, 0.7, 0.69, 0.68, 0.67, 0.66, 0.65}
    Private ReadOnly dblUrbanC() As Double = {0.4, 0.36, 0.33, 0.3, 0.28, 0.26, 0.25, 0.23}

    ''' <summary>
    ''' PLACEHOLDER VALUES: lag time TL (hours) = a A^b S^c (IA^d for urban sites), with S the
    ''' channel slope in ft/mi. Rows: rural north and south of the fall line, then urban.
    ''' </summary>
    Private ReadOnly dblLagTimeCoefficients(,) As Double = { _
        {4.6, 0.3, -0.28, 0}, _
        {6.0, 0.3, -0.28, 0}, _
        {3.0, 0.3, -0.25, -0.3}}
    ''' <summary>
    ''' The SCS dimensionless unit hydrograph (NEH-4): time / TL against discharge / peak.
    ''' </summary>
    Private ReadOnly dblHydrographTimeRatio() As Double = {0, 0.1, 0.2, 0.3, 0.4, 0.5, 0.6, 0.7, 0.8, 0.9, 1.0, 1.1, 1.2, 1.3, 1.4, 1.5, 1.6, 1.8, 2.0, 2.2, 2.4, 2.6, 2.8, 3.0, 3.2, 3.4, 3.6, 3.8, 4.0, 4.5, 5.0}
    Private ReadOnly dblHydrographFlowRatio() As Double = {0, 0.03, 0.1, 0.19, 0.31, 0.47, 0.66, 0.82, 0.93, 0.99, 1.0, 0.99, 0.93, 0.86, 0.78, 0.68, 0.56, 0.39, 0.28, 0.207, 0.147, 0.107, 0.077, 0.055, 0.04, 0.029, 0.021, 0.015, 0.011, 0.005, 0}

    ''' <summary>
    ''' Flood depth return periods, 2 to 200 years.
    ''' </summary>
    Private ReadOnly intFloodDepthYears() As Integer = {2, 5, 10, 25, 50, 100, 200}
    ''' <summary>
    ''' PLACEHOLDER VALUES for the form of USGS WRI 85-4296: depth (ft) = a A^b, one row per rural
    ''' hydrologic area 1 to 6; urban depth = a A^b IA^c.
    ''' </summary>
    Private ReadOnly dblFloodDepthA(,) As Double = { _
        {2.9, 3.6, 4.1, 4.6, 5.0, 5.4, 5.8}, _
        {2.6, 3.3, 3.8, 4.3, 4.7, 5.1, 5.5}, _
        {3.1, 3.9, 4.4, 5.0, 5.4, 5.8, 6.2}, _
        {2.4, 3.0, 3.5, 4.0, 4.4, 4.8, 5.1}, _
        {2.2, 2.8, 3.2, 3.7, 4.1, 4.4, 4.8}, _
        {2.7, 3.4, 3.9, 4.4, 4.8, 5.2, 5.6}}
    Private ReadOnly dblFloodDepthB() As Double = {0.22, 0.21, 0.21, 0.2, 0.2, 0.19, 0.19}
    Private ReadOnly dblUrbanFloodDepthA() As Double = {1.3, 1.6, 1.8, 2.0, 2.2, 2.4, 2.5}
    Private ReadOnly dblUrbanFloodDepthB() As Double = {0.2, 0.2, 0.19, 0.19, 0.18, 0.18, 0.18}
    Private ReadOnly dblUrbanFloodDepthC() As Double = {0.15, 0.14, 0.14, 0.13, 0.13, 0.12, 0.12}

#End Region

    ''' <summary>
    ''' Called by the main form's constructor, before its Load.
    ''' </summary>
    Public Sub InitProgram()
        Dim strTempFolder As String = My.Computer.FileSystem.SpecialDirectories.Temp

        InitializingProgram = True
        strBaseDischargeFilename = IO.Path.Combine(strTempFolder, "HydroDischarges")
        strBaseFloodDepthFilename = IO.Path.Combine(strTempFolder, "HydroFloodDepths")
        ImageDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        blnIsOnCytarexDomain = (UCase(Environ("userdomain")) = "CYTAREX")
        ' The tables are loaded once: a second load would append the small-stream records again.
        If NumberGageStations = 0 Then LoadGageStations()
    End Sub

    ''' <summary>
    ''' The main form's answer, for the forms that ask without naming it.
    ''' </summary>
    Public Function IsRuralSmallStream() As Boolean
        Return fHydroMain.IsRuralSmallStream()
    End Function

    ''' <summary>
    ''' The report's and the chart's heading: the project fields and today's date.
    ''' </summary>
    Private Function ProjectHeading() As String
        With fHydroMain
            Return "Project: " & .ProjectNumber.Text & "   County: " & .County.Text & "   Stream: " & .StreamName.Text _
                   & "   Location: " & .ProjectLocation.Text & "   Date: " & Format(Now, "MM/dd/yyyy")
        End With
    End Function

    Private Function ReportHeading(ByVal strTitle As String) As String
        Return Application.ProductName & " - " & strTitle & LF2 & ProjectHeading() & LF2
    End Function

#Region "Rational Method"

    Public Function ComputeRationalDischarges() As Boolean
        Dim dblDurations() As Double = {5, 10, 15, 30, 60}
        Dim intYears() As Integer = {2, 5, 10, 25, 50, 100}
        ' HYDRO-35 weights (2-year, 100-year) for each return period above.
        Dim dblWeights(,) As Double = {{1, 0}, {0.674, 0.278}, {0.496, 0.449}, {0.293, 0.669}, {0.146, 0.835}, {0, 1}}
        Dim dblP2() As Double, dblP100() As Double, dblDepth(4) As Double, dblIntensity(4) As Double
        Dim dblTc As Double, dblTcUsed As Double, dblDuration As Double, dblDepthAtTc As Double, dblI As Double, dblQ As Double
        Dim dblArea As Double, dblRunoff As Double, dblLength As Double, dblHeight As Double
        Dim intYear As Integer, intD As Integer
        Dim sb As New System.Text.StringBuilder
        Dim frmChart As frmWinHydroChart

        With fHydroMain
            ' A depth left at zero sits at its box's lower limit and gives no intensity.
            Dim clsDepths() As clsDoubleTextBox = {.Rm2Year5Minute, .Rm2Year15Minute, .Rm2Year60Minute, .Rm100Year5Minute, .Rm100Year15Minute, .Rm100Year60Minute}
            Dim strDepthNames() As String = {"2-Year 5-Minute", "2-Year 15-Minute", "2-Year 60-Minute", "100-Year 5-Minute", "100-Year 15-Minute", "100-Year 60-Minute"}
            For intD = 0 To 5
                If clsDepths(intD).Value <= clsDepths(intD).LowerLimit Then
                    MsgBox("The " & strDepthNames(intD) & " rainfall is zero: no intensity can be computed.", MsgBoxStyle.Exclamation)
                    Return False
                End If
            Next intD
            dblArea = .RmDrainageArea.Value
            dblLength = .RmChannelLength.Value
            dblHeight = .RmElevationDifference.Value
            dblRunoff = .RmRunoffCoefficient.Value
            ' 10 and 30 minutes come from the neighbouring durations (HYDRO-35).
            dblP2 = New Double() {.Rm2Year5Minute.Value, 0, .Rm2Year15Minute.Value, 0, .Rm2Year60Minute.Value}
            dblP100 = New Double() {.Rm100Year5Minute.Value, 0, .Rm100Year15Minute.Value, 0, .Rm100Year60Minute.Value}
            For Each dblP() As Double In {dblP2, dblP100}
                dblP(1) = 0.41 * dblP(0) + 0.59 * dblP(2)
                dblP(3) = 0.51 * dblP(2) + 0.49 * dblP(4)
            Next

            ' Kirpich nomograph, then the factor picked on the tab.
            dblTc = 0.0078 * Math.Pow(dblLength, 0.77) * Math.Pow(dblLength / dblHeight, 0.385)
            dblTcUsed = dblTc * .RmTcFactor.Value
            dblDuration = Math.Min(Math.Max(dblTcUsed, dblDurations(0)), dblDurations(4))

            sb.Append(ReportHeading("Rational Method Peak Discharges"))
            sb.Append("Drainage Area (Acres)            " & DoubleToPrintString(dblArea, "0.00", 12) & LF)
            sb.Append("Total Flow Length (Ft)           " & DoubleToPrintString(dblLength, "0.0", 12) & LF)
            sb.Append("Difference in Elevation (Ft)     " & DoubleToPrintString(dblHeight, "0.0", 12) & LF)
            sb.Append("Runoff Coefficient C             " & DoubleToPrintString(dblRunoff, "0.000", 12) & LF)
            sb.Append("Rainfall (In)      5 Min   15 Min   60 Min" & LF)
            sb.Append("  2 Year      " & DoubleToPrintString(dblP2(0), "0.000", 9) & DoubleToPrintString(dblP2(2), "0.000", 9) & DoubleToPrintString(dblP2(4), "0.000", 9) & LF)
            sb.Append("100 Year      " & DoubleToPrintString(dblP100(0), "0.000", 9) & DoubleToPrintString(dblP100(2), "0.000", 9) & DoubleToPrintString(dblP100(4), "0.000", 9) & LF2)
            sb.Append("Tc, Nomograph (Min)              " & DoubleToPrintString(dblTc, "0.00", 12) & LF)
            sb.Append("Tc Factor                        " & DoubleToPrintString(.RmTcFactor.Value, "0.00", 12) & LF)
            sb.Append("Tc, Modified (Min)               " & DoubleToPrintString(dblTcUsed, "0.00", 12) & LF2)
            sb.Append("Return Period   Depth (In)   Intensity (In/Hr)   Discharge (Cfs)" & LF)

            strHeading = ProjectHeading()
            frmChart = New frmWinHydroChart
            frmChart.InitForRainfallIntensities()
            For intYear = 0 To intYears.Length - 1
                For intD = 0 To 4
                    dblDepth(intD) = dblWeights(intYear, 0) * dblP2(intD) + dblWeights(intYear, 1) * dblP100(intD)
                    dblIntensity(intD) = dblDepth(intD) / (dblDurations(intD) / 60)
                Next intD
                ' Linear between the durations that bracket Tc.
                intD = 0
                Do While intD < 3 AndAlso dblDuration > dblDurations(intD + 1)
                    intD += 1
                Loop
                dblDepthAtTc = dblDepth(intD) + (dblDepth(intD + 1) - dblDepth(intD)) * (dblDuration - dblDurations(intD)) / (dblDurations(intD + 1) - dblDurations(intD))
                dblI = dblDepthAtTc / (dblDuration / 60)
                dblQ = dblRunoff * dblI * dblArea
                sb.Append(DoubleToPrintString(intYears(intYear), "0", 8) & "-Year" & DoubleToPrintString(dblDepthAtTc, "0.000", 13) _
                          & DoubleToPrintString(dblI, "0.000", 20) & DoubleToPrintString(dblQ, "0.00", 18) & LF)
                frmChart.AddSeries(intYears(intYear) & "-Year", intYears(intYear) & "-Year", 5, dblDurations, dblIntensity)
            Next intYear
        End With

        IO.File.WriteAllText(TempFilePath, sb.ToString())
        frmChart.Show()
        Return True
    End Function

#End Region

#Region "USGS Regression Equations"

    ''' <summary>
    ''' The regression discharge for the return period index (0 = 1.5 years) at drainage area
    ''' dblArea, for the site and region picked on the main form. Periods an equation set lacks
    ''' give 0.
    ''' </summary>
    Private Function RegressionDischarge(ByVal intPeriod As Integer, ByVal dblArea As Double) As Double
        Dim intRegion As Integer = fHydroMain.UsgsHydrologicArea.SelectedItemIndex

        If fHydroMain.IsUrbanSite() Then
            If intPeriod = 0 Then Return 0
            Return dblUrbanA(intPeriod - 1) * Math.Pow(dblArea, dblUrbanB(intPeriod - 1)) * Math.Pow(fHydroMain.PercentImperviousness.Value, dblUrbanC(intPeriod - 1))
        ElseIf intRegion = RURALSMALLSTREAM_INDEX Then
            If intPeriod = 0 Then Return 0
            Return dblSmallStreamA(intPeriod - 1) * Math.Pow(dblArea, dblSmallStreamB(intPeriod - 1))
        End If
        Return dblRuralRegionA(intRegion, intPeriod) * Math.Pow(dblArea, dblRuralRegionB(intRegion, intPeriod))
    End Function

    ''' <summary>
    ''' Fills dblTime with the hydrograph's times (hours) and returns the lag time TL. A year's
    ''' hydrograph is its peak times the dimensionless discharge at each of these times.
    ''' </summary>
    Public Function GetHydrographs(ByVal intSiteIndex As Integer, ByVal intFallLineIndex As Integer, ByVal dblArea As Double, _
                                   ByVal dblSlope As Double, ByVal dblImpervious As Double, ByRef dblTime() As Double) As Double
        Dim intRow As Integer = CInt(IIf(intSiteIndex = URBAN_SITE_INDEX, 2, intFallLineIndex))
        Dim dblLagTime As Double
        Dim i As Integer

        dblLagTime = dblLagTimeCoefficients(intRow, 0) * Math.Pow(dblArea, dblLagTimeCoefficients(intRow, 1)) * Math.Pow(dblSlope, dblLagTimeCoefficients(intRow, 2))
        If intSiteIndex = URBAN_SITE_INDEX Then
            dblLagTime *= Math.Pow(dblImpervious, dblLagTimeCoefficients(intRow, 3))
        End If
        ReDim dblTime(dblHydrographTimeRatio.Length - 1)
        For i = 0 To dblTime.Length - 1
            dblTime(i) = dblHydrographTimeRatio(i) * dblLagTime
        Next i
        Return dblLagTime
    End Function

    Public Function ComputeUSGSDischarges() As Boolean
        Dim clsGage() As clsDoubleTextBox
        Dim chkYears() As CheckBox
        Dim dblQ(8) As Double, dblQWeighted(8) As Double, dblTime() As Double = Nothing, dblFlow() As Double
        Dim dblArea As Double, dblGageArea As Double, dblR As Double, dblLagTime As Double
        Dim blnWeighted As Boolean, blnInRange As Boolean
        Dim intFirst As Integer, intPeriod As Integer, i As Integer
        Dim strYear As String
        Dim sb As New System.Text.StringBuilder
        Dim frmChart As frmWinHydroChart = Nothing

        With fHydroMain
            clsGage = New clsDoubleTextBox() {.UsgsGageDischarge1_5Year, .UsgsGageDischarge2Year, .UsgsGageDischarge5Year, .UsgsGageDischarge10Year, _
                                              .UsgsGageDischarge25Year, .UsgsGageDischarge50Year, .UsgsGageDischarge100Year, .UsgsGageDischarge200Year, .UsgsGageDischarge500Year}
            chkYears = New CheckBox() {.chkHydrographFor1_5YearFlood, .chkHydrographFor2YearFlood, .chkHydrographFor5YearFlood, .chkHydrographFor10YearFlood, _
                                       .chkHydrographFor25YearFlood, .chkHydrographFor50YearFlood, .chkHydrographFor100YearFlood, .chkHydrographFor200YearFlood, .chkHydrographFor500YearFlood}
            ' Small streams and urban sites have no 1.5-year equation.
            intFirst = CInt(IIf(.IsUrbanSite() Or .IsRuralSmallStream(), 1, 0))
            dblArea = .UsgsDrainageArea.Value
            dblGageArea = .UsgsGageDrainageArea.Value
            blnWeighted = CBool(.USGSUseWeightedDischarges)

            If blnWeighted Then
                ' An empty box sits at its lower limit.
                Dim blnEmpty As Boolean = (dblGageArea <= .UsgsGageDrainageArea.LowerLimit)
                For intPeriod = intFirst To 8
                    If clsGage(intPeriod).Value <= clsGage(intPeriod).LowerLimit Then blnEmpty = True
                Next intPeriod
                If blnEmpty Then
                    MsgBox("Weighted discharges need the gage's drainage area and its discharges.", MsgBoxStyle.Exclamation)
                    Return False
                End If
            End If
            blnInRange = blnWeighted AndAlso dblArea >= 0.5 * dblGageArea AndAlso dblArea <= 1.5 * dblGageArea

            sb.Append(ReportHeading("USGS Regression Equations Peak Discharges"))
            sb.Append("Site                          " & .SiteLocation.SelectedItemString & LF)
            sb.Append("Hydrologic Region             " & .UsgsHydrologicArea.SelectedItemString & LF)
            If .IsUrbanSite() Then
                sb.Append("Percent Impervious            " & DoubleToPrintString(.PercentImperviousness.Value, "0.00") & LF)
            End If
            sb.Append("Drainage Area (Sq. Miles)     " & DoubleToPrintString(dblArea, "0.00") & LF)
            If blnWeighted Then
                If .GageStationNumber <> "" Then
                    sb.Append("Gage Station                  " & .GageStationNumber & " " & .GageStationName & LF)
                    sb.Append("                              " & .GageStationDischargeData & LF)
                End If
                sb.Append("Gage Drainage Area (Sq. Mi.)  " & DoubleToPrintString(dblGageArea, "0.00", 10, -1) & LF)
                If Not blnInRange Then
                    sb.Append("Drainage area is outside 0.5 to 1.5 times the gage's: regression discharges are not weighted." & LF)
                End If
            End If
            sb.Append(LF & "Return Period   Regression (Cfs)" & IIf(blnInRange, "   Weighted (Cfs)", "") & LF)

            For intPeriod = intFirst To 8
                dblQ(intPeriod) = RegressionDischarge(intPeriod, dblArea)
                dblQWeighted(intPeriod) = dblQ(intPeriod)
                If blnInRange Then
                    ' USGS weighting for a site on a gaged stream.
                    dblR = clsGage(intPeriod).Value / RegressionDischarge(intPeriod, dblGageArea)
                    dblQWeighted(intPeriod) = dblQ(intPeriod) * (dblR - 2 * Math.Abs(dblArea - dblGageArea) * (dblR - 1) / dblGageArea)
                End If
                sb.Append(DoubleToPrintString(dblReturnPeriods(intPeriod), "0.#", 8) & "-Year" & DoubleToPrintString(dblQ(intPeriod), "0", 19) _
                          & IIf(blnInRange, DoubleToPrintString(dblQWeighted(intPeriod), "0", 17), "") & LF)
            Next intPeriod

            If .CreateHydrographs Then
                dblLagTime = GetHydrographs(CInt(IIf(.IsUrbanSite(), URBAN_SITE_INDEX, RURAL_SITE_INDEX)), .FallLineLocation.SelectedItemIndex, _
                                            dblArea, .ChannelSlope.Value, .PercentImperviousness.Value, dblTime)
                sb.Append(LF & "Flood Hydrographs, Lag Time (Hours) " & DoubleToPrintString(dblLagTime, "0.00") & LF & "Time (Hr)")
                strHeading = ProjectHeading()
                frmChart = New frmWinHydroChart
                frmChart.InitForHydrographs()
                For intPeriod = intFirst To 8
                    If chkYears(intPeriod).Checked Then
                        strYear = Format(dblReturnPeriods(intPeriod), "0.#") & "-Year"
                        sb.Append(DoubleToPrintString(dblReturnPeriods(intPeriod), "0.#", 9) & "-Yr")
                        dblFlow = New Double(dblTime.Length - 1) {}
                        For i = 0 To dblTime.Length - 1
                            dblFlow(i) = dblHydrographFlowRatio(i) * dblQWeighted(intPeriod)
                        Next i
                        frmChart.AddSeries(strYear, strYear, dblTime.Length, dblTime, dblFlow)
                    End If
                Next intPeriod
                sb.Append(LF)
                For i = 0 To dblTime.Length - 1
                    sb.Append(DoubleToPrintString(dblTime(i), "0.00", 9))
                    For intPeriod = intFirst To 8
                        If chkYears(intPeriod).Checked Then
                            sb.Append(DoubleToPrintString(dblHydrographFlowRatio(i) * dblQWeighted(intPeriod), "0", 12))
                        End If
                    Next intPeriod
                    sb.Append(LF)
                Next i
            End If
        End With

        IO.File.WriteAllText(TempFilePath, sb.ToString())
        If frmChart IsNot Nothing Then frmChart.Show()
        Return True
    End Function

#End Region

#Region "Flood Depths"

    Public Sub ComputeFloodDepths()
        Dim txtDepths() As TextBox
        Dim dblDepth As Double, dblArea As Double, dblImpervious As Double
        Dim intArea As Integer, i As Integer
        Dim blnUrban As Boolean
        Dim dblLimits() As Double
        Dim sb As New System.Text.StringBuilder

        ' The main form's Load raises the same events while it fills the inputs.
        If InitializingProgram Then Exit Sub

        With fHydroMain
            txtDepths = New TextBox() {.txt2FloodDepthRecurrence, .txt5FloodDepthRecurrence, .txt10FloodDepthRecurrence, .txt25FloodDepthRecurrence, _
                                       .txt50FloodDepthRecurrence, .txt100FloodDepthRecurrence, .txt200FloodDepthRecurrence}
            blnUrban = .IsUrbanSite()
            dblArea = .FloodDepthDrainageArea.Value
            dblImpervious = .PercentImperviousness.Value
            intArea = Math.Max(.FloodDepthHydrologicArea.SelectedItemIndex, 0)

            sb.Append(ReportHeading("Flood Depths"))
            sb.Append("Drainage Area (Sq. Miles)     " & DoubleToPrintString(dblArea, "0.00") & LF)
            If blnUrban Then
                dblLimits = dblFloodDepthUrbanAreaLimits
                sb.Append("Urban Site, Percent Impervious " & DoubleToPrintString(dblImpervious, "0.00") & LF)
                If dblImpervious < dblFloodDepthImperviousLimits(0) Or dblImpervious > dblFloodDepthImperviousLimits(1) Then
                    sb.Append("Percent impervious is outside the equations' limits, " & dblFloodDepthImperviousLimits(0) & " to " & dblFloodDepthImperviousLimits(1) & "." & LF)
                End If
            Else
                dblLimits = New Double() {dblFloodDepthRegionAreaLimits(intArea, 0), dblFloodDepthRegionAreaLimits(intArea, 1)}
                sb.Append("Rural Site, Hydrologic Area   " & (intArea + 1) & LF)
            End If
            If dblArea < dblLimits(0) Or dblArea > dblLimits(1) Then
                sb.Append("Drainage area is outside the equations' limits, " & dblLimits(0) & " to " & dblLimits(1) & " Sq. Miles." & LF)
            End If
            sb.Append(LF & "Return Period   Flood Depth (Ft)" & LF)

            For i = 0 To intFloodDepthYears.Length - 1
                If blnUrban Then
                    dblDepth = dblUrbanFloodDepthA(i) * Math.Pow(dblArea, dblUrbanFloodDepthB(i)) * Math.Pow(dblImpervious, dblUrbanFloodDepthC(i))
                Else
                    dblDepth = dblFloodDepthA(intArea, i) * Math.Pow(dblArea, dblFloodDepthB(i))
                End If
                txtDepths(i).Text = Format(dblDepth, "0.0")
                sb.Append(DoubleToPrintString(intFloodDepthYears(i), "0", 8) & "-Year" & DoubleToPrintString(dblDepth, "0.0", 19) & LF)
            Next i

            intNumberFloodDepthFilesCreated += 1
            TempFilePath = strBaseFloodDepthFilename & Format(intNumberFloodDepthFilesCreated, "000") & strBaseFilenameExtension
            IO.File.WriteAllText(TempFilePath, sb.ToString())
            .btnFdShowFile.Enabled = True
        End With
    End Sub

#End Region

End Module
