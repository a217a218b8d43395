''' <summary>
''' Shows a map bitmap and lets the user point at gage stations and copy a station's flood discharge
''' values into fHydroMain. Each mouse move finds the nearest station within a fixed pixel radius,
''' sets the shared SelectedGageStation, and shows a floating name label beside it. Clicking the
''' label opens a context menu whose two discharge items are enabled only when the chosen data set
''' has values. A chosen item copies drainage area and nine return-period discharges from either the
''' station itself or its small-stream record. ResizeForm must run before hit-testing works, because
''' it sets the coordinate scales and the locate radius in map units.
''' </summary>
Public Class frmGageStations
    ''' <summary>
    ''' Hit-test radius in form pixels, converted to map (Dgn) units whenever the form is resized.
    ''' </summary>
    Const LOCATE_REGION As Integer = 15
    ''' <summary>
    ''' Holds 0 until ResizeForm runs, so before then only a station at distance zero can match in
    ''' GetStationFromPoint.
    ''' </summary>
    Dim dblDgnLocateRegion As Double

    ''' <summary>
    ''' One-based index into GageStations from the last hit test, with 0 meaning no station is near.
    ''' </summary>
    Dim intGageStationIndex As Integer
    Dim SelectedGageStation As clsGageStation
    ''' <summary>
    ''' Number of the station whose texts and menu state were last built, so repeated moves over the
    ''' same station skip the rebuild.
    ''' </summary>
    Dim lngLastStationNumber As Long = 0
    ''' <summary>
    ''' Created in Load, or earlier by ResizeForm if a resize arrives first.
    ''' </summary>
    Dim ct As clsCoordinateTransformation = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub frmGageStations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ct = New clsCoordinateTransformation(Me)

            InitMapForm(Me)

            RestoreFormLocation(Me, False)

            InitCoordinateLabel(lblCoordinates)

            lblGageStation.Visible = False

        Catch ex As Exception

            MsgBox("Error Loading Form (frmGageStations:frmGageStations_Load)")

        End Try
    End Sub

    ''' <summary>
    ''' The location goes both to SaveFormLocation and to ptFormLocation, which is read elsewhere.
    ''' </summary>
    Private Sub frmGageStations_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormLocation(Me)

        ptFormLocation = Me.Location
    End Sub


    Private Sub frmGageStations_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeForm()
    End Sub

    ''' <summary>
    ''' IsPointNearGageStation must run before the With block, since it sets SelectedGageStation and
    ''' the label text that the placement below relies on.
    ''' </summary>
    Private Sub frmGageStations_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim dblX As Double
        Dim dblY As Double

        DisplayFormCoordinate(lblCoordinates, e.Location.X, e.Location.Y)

        With lblGageStation
            If IsPointNearGageStation(e.Location.X, e.Location.Y) Then
                With SelectedGageStation
                    dblX = ct.DgnToFormX(.DgnX)
                    dblY = ct.DgnToFormY(.DgnY)
                    ct.DgnToFormXY(.DgnX, .DgnY, dblX, dblY)
                End With

                ' Stations right of the form's centre get a right-aligned label to their left so
                ' it stays on the form. With a scale width of 800, a station at x 600 and a label
                ' 120 wide, Left becomes 600 - 5 - 120 = 475, while a station at x 200 gets Left
                ' 205.
                If dblX > (ct.FormScaleWidth() / 2) Then
                    .TextAlign = ContentAlignment.MiddleRight
                    dblX = dblX - 5 - .Width
                Else
                    .TextAlign = ContentAlignment.MiddleLeft
                    dblX = dblX + 5
                End If

                .Left = CInt(dblX)
                ' Centres the label on the station vertically: at y 300 with a label height of 20,
                ' Top is 290.
                .Top = CInt(dblY - (.Height / 2))

                .Visible = True
            Else
                .Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rescales the transformation to the form's current size and rebuilds the locate radius. If
    ''' FormToDgnScaleX returns 2, the radius becomes 15 * 2 = 30 map units.
    ''' </summary>
    Private Sub ResizeForm()

        Try
            If ct Is Nothing Then
                ct = New clsCoordinateTransformation(Me)
            End If

            ct.ScalesFromForm(Me)

            dblDgnLocateRegion = ct.FormToDgnScaleX() * LOCATE_REGION


        Catch ex As Exception
            MsgBox("Error Resizing Form (frmGageStations:ResizeForm)")
        End Try
    End Sub


    ''' <summary>
    ''' The bitmap becomes the form background that the station coordinates are drawn against, so
    ''' the transformation scales must match its extent.
    ''' </summary>
    Public Sub Display(ByVal strTitle As String, ByRef bmpImage As System.Drawing.Bitmap)
        Me.Text = strTitle
        Me.BackgroundImage = bmpImage
        Me.BringToFront()
        Me.Show()
    End Sub


    ''' <summary>
    ''' Scans every station from index 1 and keeps the closest one within the locate radius,
    ''' converting the form point to map units on each pass. Because the test is strictly less than,
    ''' a tie keeps the lower index. Returns 0 when nothing is in range or there are no stations.
    ''' </summary>
    Private Function GetStationFromPoint(ByVal dblX As Double, ByVal dblY As Double) As Integer
        Dim GageStationIndex As Integer = 0
        Dim lastdistance As Double = 1.0E+20
        Dim thisdistance As Double

        For i As Integer = 1 To NumberGageStations
            thisdistance = GageStations(i).DistanceToDgnPoint(ct.FormToDgnX(dblX), ct.FormToDgnY(dblY))

            If thisdistance <= dblDgnLocateRegion And thisdistance < lastdistance Then
                GageStationIndex = i
                lastdistance = thisdistance
            End If
        Next i

        GetStationFromPoint = GageStationIndex
    End Function

    ''' <summary>
    ''' Besides answering the hit test, updates intGageStationIndex, SelectedGageStation, the menu
    ''' and label texts, and the enabled state of both discharge items.
    ''' </summary>
    Private Function IsPointNearGageStation(ByVal sngX As Single, ByVal sngY As Single) As Boolean
        Dim strMenuName As String
        Dim strMenuText As String
        Dim bIsPointNearGageStation As Boolean = False

        intGageStationIndex = GetStationFromPoint(sngX, sngY)

        If intGageStationIndex > 0 Then
            SelectedGageStation = GageStations(intGageStationIndex)

            ' Texts and item states are rebuilt only when the station changes, so moving within
            ' one station's radius does no repeat formatting.
            If lngLastStationNumber <> SelectedGageStation.StationNumber Then
                With SelectedGageStation
                    mnuLogPearsonDischarge.Enabled = False
                    mnuWeightedAverageDischarge.Enabled = False

                    ' Numbers are padded to eight digits, so 1234567 shows as 01234567.
                    strMenuName = Format(.StationNumber, "00000000")
                    strMenuText = Format(.StationNumber, "00000000")

                    ' In rural small-stream mode the items follow the linked small-stream record
                    ' and stay disabled for stations without one. The name is also used only when
                    ' that record exists.
                    If IsRuralSmallStream() Then
                        If .HasSmallStreamData Then
                            With SmallStreamGageStations(.SmallStreamDataIndex)
                                mnuLogPearsonDischarge.Enabled = .HasLogPearsonDischarge()
                                mnuWeightedAverageDischarge.Enabled = .HasWeightedAverageDischarge()
                            End With

                            If .StationName.Length > 0 Then
                                strMenuName = .StationName
                                strMenuText = .StationName & " (" & Format(.StationNumber, "00000000") & ")"
                            End If
                        End If
                    Else
                        mnuLogPearsonDischarge.Enabled = .HasLogPearsonDischarge()
                        mnuWeightedAverageDischarge.Enabled = .HasWeightedAverageDischarge()

                        If .StationName.Length > 0 Then
                            strMenuName = .StationName
                            strMenuText = .StationName & " (" & Format(.StationNumber, "00000000") & ")"
                        End If
                    End If

                    cmsGageStation.Text = strMenuName
                    lblGageStation.Text = strMenuText
                    lngLastStationNumber = SelectedGageStation.StationNumber
                End With
            End If

            bIsPointNearGageStation = True
        Else
            ' Resetting the cached number makes the next hit on a station rebuild its texts, even
            ' if it is the one just left.
            lngLastStationNumber = 0

            cmsGageStation.Text = "Gage Station"
            lblGageStation.Text = "Gage Station"

            mnuLogPearsonDischarge.Enabled = False
            mnuWeightedAverageDischarge.Enabled = False
        End If

        IsPointNearGageStation = bIsPointNearGageStation
    End Function

    Private Sub lblGageStation_Click(sender As System.Object, e As System.EventArgs) Handles lblGageStation.Click
        Dim ptLocation As Point
        ptLocation = Me.PointToScreen(lblGageStation.Location)
        ' The menu opens before the label hides: under Mono the form at once gets a mouse move
        ' from the pointer the label uncovers, which finds no station and disables the items.
        cmsGageStation.Show(ptLocation)
        lblGageStation.Visible = False
    End Sub

    ''' <summary>
    ''' Hides both menu and label so the label does not linger after the menu closes.
    ''' </summary>
    Private Sub cmsGageStation_Click(sender As System.Object, e As System.EventArgs) Handles cmsGageStation.Click
        cmsGageStation.Visible = False
        lblGageStation.Visible = False
    End Sub

    ''' <summary>
    ''' Copies only when the station has a name, so picking an unnamed station changes nothing in
    ''' fHydroMain.
    ''' </summary>
    Private Sub mnuLogPearsonDischarge_Click(sender As System.Object, e As System.EventArgs) Handles mnuLogPearsonDischarge.Click
        cmsGageStation.Visible = False
        lblGageStation.Visible = False

        If SelectedGageStation.StationName.Length > 0 Then
            Dim SmallStreamStation As clsSmallStreamGageStation
            With fHydroMain
                ' Outside rural small-stream mode the values come from the station itself.
                ' Otherwise they come from the small-stream record at SmallStreamDataIndex, which
                ' the menu enabling in IsPointNearGageStation checked exists.
                If Not IsRuralSmallStream() Then
                    .UsgsGageDrainageArea.Value = SelectedGageStation.DrainageArea
                    .UsgsGageDischarge1_5Year.Value = SelectedGageStation.LogPearsonDischargeYear1_5
                    .UsgsGageDischarge2Year.Value = SelectedGageStation.LogPearsonDischargeYear2
                    .UsgsGageDischarge5Year.Value = SelectedGageStation.LogPearsonDischargeYear5
                    .UsgsGageDischarge10Year.Value = SelectedGageStation.LogPearsonDischargeYear10
                    .UsgsGageDischarge25Year.Value = SelectedGageStation.LogPearsonDischargeYear25
                    .UsgsGageDischarge50Year.Value = SelectedGageStation.LogPearsonDischargeYear50
                    .UsgsGageDischarge100Year.Value = SelectedGageStation.LogPearsonDischargeYear100
                    .UsgsGageDischarge200Year.Value = SelectedGageStation.LogPearsonDischargeYear200
                    .UsgsGageDischarge500Year.Value = SelectedGageStation.LogPearsonDischargeYear500
                Else
                    SmallStreamStation = SmallStreamGageStations(SelectedGageStation.SmallStreamDataIndex)
                    .UsgsGageDrainageArea.Value = SmallStreamStation.DrainageArea
                    .UsgsGageDischarge1_5Year.Value = SmallStreamStation.LogPearsonDischargeYear1_5
                    .UsgsGageDischarge2Year.Value = SmallStreamStation.LogPearsonDischargeYear2
                    .UsgsGageDischarge5Year.Value = SmallStreamStation.LogPearsonDischargeYear5
                    .UsgsGageDischarge10Year.Value = SmallStreamStation.LogPearsonDischargeYear10
                    .UsgsGageDischarge25Year.Value = SmallStreamStation.LogPearsonDischargeYear25
                    .UsgsGageDischarge50Year.Value = SmallStreamStation.LogPearsonDischargeYear50
                    .UsgsGageDischarge100Year.Value = SmallStreamStation.LogPearsonDischargeYear100
                    .UsgsGageDischarge200Year.Value = SmallStreamStation.LogPearsonDischargeYear200
                    .UsgsGageDischarge500Year.Value = SmallStreamStation.LogPearsonDischargeYear500
                    SmallStreamStation = Nothing
                End If

                .GageStationName = SelectedGageStation.StationName
                ' Unlike the menu text, the number is not zero-padded here, so 1234567 is passed
                ' as "1234567".
                .GageStationNumber = CStr(SelectedGageStation.StationNumber)
                .GageStationDischargeData = "log-Pearson Type III Discharge Data"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the log-Pearson handler, but copies the weighted average values and labels the
    ''' data set accordingly.
    ''' </summary>
    Private Sub mnuWeightedAverageDischarge_Click(sender As System.Object, e As System.EventArgs) Handles mnuWeightedAverageDischarge.Click
        cmsGageStation.Visible = False
        lblGageStation.Visible = False

        ' The name check reads the main station record even when the values come from the
        ' small-stream record.
        If SelectedGageStation.StationName.Length > 0 Then
            Dim SmallStreamStation As clsSmallStreamGageStation
            With fHydroMain
                If Not IsRuralSmallStream() Then
                    .UsgsGageDrainageArea.Value = SelectedGageStation.DrainageArea
                    .UsgsGageDischarge1_5Year.Value = SelectedGageStation.WeightedAverageDischargeYear1_5
                    .UsgsGageDischarge2Year.Value = SelectedGageStation.WeightedAverageDischargeYear2
                    .UsgsGageDischarge5Year.Value = SelectedGageStation.WeightedAverageDischargeYear5
                    .UsgsGageDischarge10Year.Value = SelectedGageStation.WeightedAverageDischargeYear10
                    .UsgsGageDischarge25Year.Value = SelectedGageStation.WeightedAverageDischargeYear25
                    .UsgsGageDischarge50Year.Value = SelectedGageStation.WeightedAverageDischargeYear50
                    .UsgsGageDischarge100Year.Value = SelectedGageStation.WeightedAverageDischargeYear100
                    .UsgsGageDischarge200Year.Value = SelectedGageStation.WeightedAverageDischargeYear200
                    .UsgsGageDischarge500Year.Value = SelectedGageStation.WeightedAverageDischargeYear500
                Else
                    SmallStreamStation = SmallStreamGageStations(SelectedGageStation.SmallStreamDataIndex)
                    .UsgsGageDrainageArea.Value = SmallStreamStation.DrainageArea
                    .UsgsGageDischarge1_5Year.Value = SmallStreamStation.WeightedAverageDischargeYear1_5
                    .UsgsGageDischarge2Year.Value = SmallStreamStation.WeightedAverageDischargeYear2
                    .UsgsGageDischarge5Year.Value = SmallStreamStation.WeightedAverageDischargeYear5
                    .UsgsGageDischarge10Year.Value = SmallStreamStation.WeightedAverageDischargeYear10
                    .UsgsGageDischarge25Year.Value = SmallStreamStation.WeightedAverageDischargeYear25
                    .UsgsGageDischarge50Year.Value = SmallStreamStation.WeightedAverageDischargeYear50
                    .UsgsGageDischarge100Year.Value = SmallStreamStation.WeightedAverageDischargeYear100
                    .UsgsGageDischarge200Year.Value = SmallStreamStation.WeightedAverageDischargeYear200
                    .UsgsGageDischarge500Year.Value = SmallStreamStation.WeightedAverageDischargeYear500
                    SmallStreamStation = Nothing
                End If

                .GageStationName = SelectedGageStation.StationName
                .GageStationNumber = CStr(SelectedGageStation.StationNumber)
                .GageStationDischargeData = "Weighted Average or Best Estimate Discharge Data"
            End With
        End If
    End Sub

    Public Sub GetGageStationFormCoordinates()

        For i As Integer = 1 To NumberGageStations
            With GageStations(i)

            End With
        Next

    End Sub
End Class
