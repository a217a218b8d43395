''' <summary>
''' The rules the map jobs rest on: the interpolation between contour lines, the state boundary,
''' the contour line's own geometry, the coordinate transformation.
''' </summary>
Public Class MapRuleTests

    <Fact>
    Public Sub IntensityIsInterpolatedBetweenNeighbouringLinesInsideTheState()
        Load2Year5MinuteContours()
        ' Lines 0.53 at y 143 and 0.57 at y 96 cross x 84.
        Assert.Equal(0.55, Map2Year5Minute.GetIntensity(84, 119.5, False), 4)
        Assert.Equal(0.53 + 0.04 * 43 / 47, Map2Year5Minute.GetIntensity(84, 100, False), 4)
        Assert.Equal(0.5 + 0.03 * 5 / 47, Map2Year5Minute.GetIntensity(84, 185, False), 4)
        Assert.True(IsDgnPointInState(84, 100))
        Assert.False(IsDgnPointInState(10, 100))
        Assert.Equal(-1, Map2Year5Minute.GetIntensity(10, 100, False))
        Assert.Equal(0, New clsPrecipitationMap("Empty", Nothing).GetIntensity(84, 100, False))
        ' A single line has no neighbour: its own intensity holds.
        Dim clsOneLine As New clsPrecipitationMap("One line", Nothing)
        clsOneLine.AddContourLine(0.5).DGNPoints(28, 147, 84, 143, 144, 139)
        Assert.Equal(0.5, clsOneLine.GetIntensity(84, 100, False))
    End Sub

    <Fact>
    Public Sub ContourLineInsertsPointsEveryFiveUnitsAndExtendsItsEnds()
        Dim clsLine As New clsContourLine(1.5)
        clsLine.DGNPoints(0, 0, 12, 0)
        ' 12 units make 3 parts: points at 0, 4, 8, 12, and the extensions at -5 and 17.
        Assert.Equal(6, clsLine.NumberOfPoints())
        Assert.Equal(4, clsLine.DgnPoint(2).DgnX, 6)
        Assert.Equal(-5, clsLine.DgnMinX(), 6)
        Assert.Equal(17, clsLine.DgnMaxX(), 6)
        Dim dblD1 As Double, dblD2 As Double, intP1 As Integer, intP2 As Integer
        ' Below the line (south of an eastward line) is positive, above negative.
        Assert.Equal(-3, clsLine.ClosestTwoPoints(6, 3, dblD1, dblD2, intP1, intP2), 6)
        Assert.Equal(2, intP1)
        Assert.Equal(3, clsLine.ClosestTwoPoints(6, -3, dblD1, dblD2, intP1, intP2), 6)
        Assert.Equal(3, clsLine.PointOffset(6, 3, intP1, dblD1), 6)
    End Sub

    <Fact>
    Public Sub CoordinateTransformationFlipsYAndScalesToTheForm()
        Dim ct As New clsCoordinateTransformation()
        Assert.Equal(DESIGNFILE_MAP_LEFT_X, ct.FormToDgnX(0), 6)
        Assert.Equal(DESIGNFILE_MAP_UPPER_Y, ct.FormToDgnY(0), 6)
        ct.ScalesFromSize(270, 94)
        Assert.Equal(270, ct.DgnToFormX(DESIGNFILE_MAP_RIGHT_X), 6)
        Assert.Equal(94, ct.DgnToFormY(DESIGNFILE_MAP_LOWER_Y), 6)
        Dim dblX As Double, dblY As Double
        ct.FormToDgnXY(100, 20, dblX, dblY)
        Assert.Equal(20, ct.DgnToFormY(dblY), 6)
        Assert.Equal(100, ct.DgnToFormX(dblX), 6)
    End Sub
End Class
