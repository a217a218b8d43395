Option Compare Text
Option Explicit On

''' <summary>
''' The six rainfall maps (2- and 100-year depths for 5, 15 and 60 minutes) and the state boundary
''' they are drawn in, all in design coordinates (x 6.38 to 141.38, y 1.7456 to 189.7456, y growing
''' upward; see clsCoordinateTransformation).
''' PLACEHOLDER DATA: the published rainfall contours and the state outline were not available.
''' The lines below cross the state west to east, rising toward the south, with depths (inches) of
''' the size of the program's own sample inputs; the outline encloses most of modGageStation's
''' stations.
''' </summary>
Module modContours

    Public Map2Year5Minute As clsPrecipitationMap
    Public Map2Year15Minute As clsPrecipitationMap
    Public Map2Year60Minute As clsPrecipitationMap
    Public Map100Year5Minute As clsPrecipitationMap
    Public Map100Year15Minute As clsPrecipitationMap
    Public Map100Year60Minute As clsPrecipitationMap
    ''' <summary>
    ''' Cleared by a map's MouseDown while it reads the point under the pointer.
    ''' </summary>
    Public blnTraceMapPoint As Boolean = False

    ''' <summary>
    ''' PLACEHOLDER state outline, in design coordinates; the last vertex joins the first.
    ''' </summary>
    Private ReadOnly dblStateBoundaryX() As Double = {36, 114, 126, 134, 139, 137, 122, 124, 70, 64, 38, 36}
    Private ReadOnly dblStateBoundaryY() As Double = {186, 186, 140, 100, 60, 34, 32, 12, 14, 4, 6, 100}

    Public Function IsDgnPointInState(ByVal dblDgnX As Double, ByVal dblDgnY As Double) As Boolean
        Return IsPointInsidePolygon(dblDgnX, dblDgnY, dblStateBoundaryX.Length, dblStateBoundaryX, dblStateBoundaryY)
    End Function

    ''' <summary>
    ''' The outline is converted and drawn in the form's Paint, so it follows every later resize.
    ''' The handler is removed first so that the calls from Load and each Resize attach it once.
    ''' </summary>
    Public Sub ConvertStateBoundaryToForm(ByVal fForm As Form)
        RemoveHandler fForm.Paint, AddressOf PaintStateBoundary
        AddHandler fForm.Paint, AddressOf PaintStateBoundary
        fForm.Invalidate()
    End Sub

    Private Sub PaintStateBoundary(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ct As New clsCoordinateTransformation(CType(sender, Form))
        Dim ptForm(dblStateBoundaryX.Length - 1) As PointF
        Dim i As Integer

        For i = 0 To ptForm.Length - 1
            ptForm(i) = New PointF(CSng(ct.DgnToFormX(dblStateBoundaryX(i))), CSng(ct.DgnToFormY(dblStateBoundaryY(i))))
        Next i
        e.Graphics.DrawPolygon(Pens.Black, ptForm)
    End Sub

    ''' <summary>
    ''' Shows a single map and points its form at the main form's box, so a click sets that box.
    ''' </summary>
    Private Sub ShowMap(ByVal clsMap As clsPrecipitationMap, ByVal clsTarget As clsDoubleTextBox)
        clsMap.ShowForm()
        clsMap.MapForm.IntensityTarget = clsTarget
        clsMap.MapForm.BringToFront()
    End Sub

    Public Sub Load2Year5MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map2Year5Minute IsNot Nothing Then Exit Sub
        Map2Year5Minute = New clsPrecipitationMap("2-Year 5-Minute Rainfall (Inches)", My.Resources.P2Year5Minute)
        With Map2Year5Minute
            .AddContourLine(0.50).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(0.53).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(0.57).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(0.61).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(0.66).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load2Year5MinuteMap()
        Load2Year5MinuteContours()
        ShowMap(Map2Year5Minute, fHydroMain.Rm2Year5Minute)
    End Sub

    Public Sub Load2Year15MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map2Year15Minute IsNot Nothing Then Exit Sub
        Map2Year15Minute = New clsPrecipitationMap("2-Year 15-Minute Rainfall (Inches)", My.Resources.P2Year15Minute)
        With Map2Year15Minute
            .AddContourLine(0.88).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(0.94).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(1.00).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(1.07).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(1.16).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load2Year15MinuteMap()
        Load2Year15MinuteContours()
        ShowMap(Map2Year15Minute, fHydroMain.Rm2Year15Minute)
    End Sub

    Public Sub Load2Year60MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map2Year60Minute IsNot Nothing Then Exit Sub
        Map2Year60Minute = New clsPrecipitationMap("2-Year 60-Minute Rainfall (Inches)", My.Resources.P2Year60Minute)
        With Map2Year60Minute
            .AddContourLine(1.52).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(1.62).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(1.73).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(1.85).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(2.00).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load2Year60MinuteMap()
        Load2Year60MinuteContours()
        ShowMap(Map2Year60Minute, fHydroMain.Rm2Year60Minute)
    End Sub

    Public Sub Load100Year5MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map100Year5Minute IsNot Nothing Then Exit Sub
        Map100Year5Minute = New clsPrecipitationMap("100-Year 5-Minute Rainfall (Inches)", My.Resources.P100Year5Minute)
        With Map100Year5Minute
            .AddContourLine(0.74).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(0.79).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(0.85).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(0.90).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(0.98).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load100Year5MinuteMap()
        Load100Year5MinuteContours()
        ShowMap(Map100Year5Minute, fHydroMain.Rm100Year5Minute)
    End Sub

    Public Sub Load100Year15MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map100Year15Minute IsNot Nothing Then Exit Sub
        Map100Year15Minute = New clsPrecipitationMap("100-Year 15-Minute Rainfall (Inches)", My.Resources.P100Year15Minute)
        With Map100Year15Minute
            .AddContourLine(1.59).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(1.70).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(1.83).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(1.95).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(2.11).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load100Year15MinuteMap()
        Load100Year15MinuteContours()
        ShowMap(Map100Year15Minute, fHydroMain.Rm100Year15Minute)
    End Sub

    Public Sub Load100Year60MinuteContours()
        ' Each map is made once; its contour lines go in intensity order.
        If Map100Year60Minute IsNot Nothing Then Exit Sub
        Map100Year60Minute = New clsPrecipitationMap("100-Year 60-Minute Rainfall (Inches)", My.Resources.P100Year60Minute)
        With Map100Year60Minute
            .AddContourLine(3.12).DGNPoints(28, 194, 84, 190, 144, 186)
            .AddContourLine(3.33).DGNPoints(28, 147, 84, 143, 144, 139)
            .AddContourLine(3.58).DGNPoints(28, 100, 84, 96, 144, 92)
            .AddContourLine(3.82).DGNPoints(28, 53, 84, 49, 144, 45)
            .AddContourLine(4.13).DGNPoints(28, 6, 84, 2, 144, -2)
        End With
    End Sub

    Public Sub Load100Year60MinuteMap()
        Load100Year60MinuteContours()
        ShowMap(Map100Year60Minute, fHydroMain.Rm100Year60Minute)
    End Sub

End Module
