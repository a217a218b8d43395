Option Compare Text

''' <summary>
''' Holds one contour line of constant rainfall intensity as a densified point list in design
''' coordinates, and measures how far a location lies from it. DGNPoints must run before any
''' distance query; with no points stored, the queries read an empty slot and throw.
''' </summary>
Public Class clsContourLine

    Private m_dblIntensity As Double
    Private m_intNumberOfPoints As Integer
    Private m_clsFormLongChordAngle As New clsAngle(0)
    Private m_dblFormLongChordDistance As Double
    Private m_clsDgnLongChordAngle As New clsAngle(0)
    Private m_dblDgnLongChordDistance As Double
    ''' <summary>
    ''' DGNPoints only widens these bounds and never resets them, so a second call keeps the extent
    ''' of the first line.
    ''' </summary>
    Private m_dblDgnMaxX, m_dblDgnMinX, m_dblDgnMaxY, m_dblDgnMinY As Double
    ''' <summary>
    ''' Slot 0 holds the backward extension and the points start at slot 1. The forward extension
    ''' follows the last point, so input points, inserted points and both extensions must all fit
    ''' within index 50.
    ''' </summary>
    Private m_stcPoints(50) As clsContourPoint
    '=========================================================================
    Public Sub New(Optional ByVal dblIntensity As Double = 0.0)
        '=========================================================================
        'sets up the basic elements of the clsContourLine Class
        '
        'Version Date
        '   7.0     12/02/2007  handles angle class instead of individual angles
        '=========================================================================
        '
        '-------------------------------------------------------------------------

        m_intNumberOfPoints = 0
        Me.Intensity = dblIntensity
        ' Each maximum starts at -1e8 and each minimum at +1e8, so the first stored point replaces
        ' all four.
        m_dblDgnMaxX = -100000000
        m_dblDgnMinX = 100000000
        m_dblDgnMaxY = -100000000
        m_dblDgnMinY = 100000000

    End Sub
    '=========================================================================
    Public Function NumberOfPoints() As Integer
        '=========================================================================
        'gets the number of points in the contour line
        '-------------------------------------------------------------------------

        Return m_intNumberOfPoints

    End Function
    '=========================================================================
    Public Function DgnMaxX() As Double
        '=========================================================================
        'gets the maximum x intercept of the contour
        '-------------------------------------------------------------------------

        Return m_dblDgnMaxX

    End Function
    '=========================================================================
    Public Function DgnMinX() As Double
        '=========================================================================
        'gets the minimum x intercept of the contour
        '-------------------------------------------------------------------------

        Return m_dblDgnMinX

    End Function
    '=========================================================================
    Public Function DgnMaxY() As Double
        '=========================================================================
        'gets the maximum y intercept of the contour
        '-------------------------------------------------------------------------

        Return m_dblDgnMaxY

    End Function
    '=========================================================================
    Public Function DgnMinY() As Double
        '=========================================================================
        'gets the minimum y intercept of the contour
        '-------------------------------------------------------------------------

        Return m_dblDgnMinY

    End Function
    '=========================================================================
    Public Function DgnPoint(ByVal intIndex As Integer) As clsContourPoint
        '=========================================================================
        'gets a coordinate point
        '-------------------------------------------------------------------------

        Return m_stcPoints(intIndex)

    End Function
    '=========================================================================
    Public Property Intensity() As Double
        '=========================================================================
        'gets or sets the intensity of the contour line
        '-------------------------------------------------------------------------
        Get
            Return m_dblIntensity
        End Get
        Set(ByVal dblNewIntensity As Double)
            m_dblIntensity = dblNewIntensity
        End Set
    End Property
    '=========================================================================
    Public Sub DGNPoints(ByVal ParamArray paDgnPoints As Double())
        '=========================================================================
        'builds a contour line from a series of X-Y coordinate points
        '-------------------------------------------------------------------------
        Dim intPoint As Integer
        ' Takes X, Y pairs in order along the line and needs at least one pair and an even count
        ' of values. Gaps over 5.01 units get evenly spaced points inserted. Then each point gets
        ' the angle and distance to the next, the line is extended 5 units at both ends, and the
        ' bounds and long chord are updated.
        Dim intAddedPoint As Integer
        Dim intNumberOfNewPoints As Integer
        Dim clsNewAngle As New clsAngle(0)
        Dim dblBaseDistance As Double
        Dim dblAddedDistance As Double
        Dim dblX, dblY As Double
        Dim clsCurrentPoint As clsContourPoint, clsNextPoint As clsContourPoint
        Dim intLowPt As Integer = LBound(paDgnPoints)
        Dim intHighPt As Integer = UBound(paDgnPoints)

        '------------------------------------------------------------------------

        '------------------------------------------------------------------------
        'build a contour line from a series of X-Y points
        '------------------------------------------------------------------------
        intPoint = 1
        ' Each pair and its inserted points go into consecutive slots from 1. After the loop,
        ' intPoint is one past the last stored slot.
        For intX = intLowPt To intHighPt Step 2

            'build the contour point
            clsCurrentPoint = New clsContourPoint(paDgnPoints(intX), paDgnPoints(intX + 1))

            'add it to the contour line
            m_stcPoints(intPoint) = clsCurrentPoint

            'see if it's the last point
            If intX >= intHighPt - 1 Then
                'it's the last point, do nothing
                'add points between it and the next one
            Else
                'find the distance between the new point and the next one
                dblBaseDistance = SqrtSumOfSquares(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, paDgnPoints(intX + 2), paDgnPoints(intX + 3))

                'see if more than five units away
                If dblBaseDistance > 5.01 Then

                    'find the number of new points to add
                    intNumberOfNewPoints = CInt(dblBaseDistance / 5.0) + 1

                    'find the angle between the test point and the new point
                    clsNewAngle.Value = LineAngle(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, paDgnPoints(intX + 2), paDgnPoints(intX + 3))

                    'adds points along this angle, starting at 1 to allow room for the current point
                    For intAddedPoint = 1 To intNumberOfNewPoints - 1 Step 1

                        'finds the distance to advance the line and the coordinates where the new point will be added
                        intPoint += 1
                        ' Dividing the gap into intNumberOfNewPoints equal parts keeps every piece
                        ' under 5 units. For a 12-unit gap, CInt(2.4) + 1 = 3, so points go in at
                        ' 4 and 8 units. CInt rounds halves to even, so a 12.5-unit gap also gives
                        ' 3 parts of about 4.17.
                        dblAddedDistance = intAddedPoint * dblBaseDistance / intNumberOfNewPoints
                        ' New points lie on the straight segment toward the next input pair,
                        ' measured from the current point along clsNewAngle.
                        dblX = dblAddedDistance * clsNewAngle.Cosine() + clsCurrentPoint.DgnX
                        dblY = dblAddedDistance * clsNewAngle.Sine() + clsCurrentPoint.DgnY
                        clsNextPoint = New clsContourPoint(dblX, dblY)
                        ' Inserted points get no angle or distance here; the pass after the loop
                        ' sets them with the rest.
                        m_stcPoints(intPoint) = clsNextPoint

                    Next ' intAddedPoint
                End If
            End If

            'increment the point number
            intPoint += 1

        Next

        'get the number of points in the contour line
        m_intNumberOfPoints = intPoint

        'find the coordinate angle and distance between the points
        For intPoint = 1 To m_intNumberOfPoints - 2

            ' Each pass also gives the following point the same angle and a distance of 10000.
            ' Later passes overwrite that, so only the last real point keeps the copied angle and
            ' 10000. With a single input pair this loop does not run, and the point keeps angle 0
            ' and distance 0.
            clsCurrentPoint = m_stcPoints(intPoint)
            clsNextPoint = m_stcPoints(intPoint + 1)
            clsCurrentPoint.DgnAngleToNext.Value = LineAngle(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, clsNextPoint.DgnX, clsNextPoint.DgnY)
            clsCurrentPoint.DgnDistanceToNext = SqrtSumOfSquares(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, clsNextPoint.DgnX, clsNextPoint.DgnY)
            clsNextPoint.DgnAngleToNext.Value = clsCurrentPoint.DgnAngleToNext.Value
            clsNextPoint.DgnDistanceToNext = 10000

        Next

        'extend the first point backwards by 5 units
        clsCurrentPoint = m_stcPoints(1)
        ' Point 0 sits 5 units behind point 1, against point 1's angle to the next, and its
        ' distance to next is those 5 units. The nearest-point searches scan this extension too.
        dblAddedDistance = -5
        dblX = dblAddedDistance * clsCurrentPoint.DgnAngleToNext.Cosine() + clsCurrentPoint.DgnX
        dblY = dblAddedDistance * clsCurrentPoint.DgnAngleToNext.Sine() + clsCurrentPoint.DgnY
        clsNextPoint = New clsContourPoint(dblX, dblY)
        clsNextPoint.DgnAngleToNext.Value = clsCurrentPoint.DgnAngleToNext.Value
        clsNextPoint.DgnDistanceToNext = 5
        m_stcPoints(0) = clsNextPoint

        'extend the last one forwards by 5 units
        clsCurrentPoint = m_stcPoints(m_intNumberOfPoints - 1)
        ' At this point m_intNumberOfPoints - 1 is still the last real point. The extension goes
        ' in the slot after it, 5 units ahead along that point's angle, and the last real point's
        ' 10000 becomes the real 5.
        dblAddedDistance = 5
        dblX = dblAddedDistance * clsCurrentPoint.DgnAngleToNext.Cosine() + clsCurrentPoint.DgnX
        dblY = dblAddedDistance * clsCurrentPoint.DgnAngleToNext.Sine() + clsCurrentPoint.DgnY
        clsNextPoint = New clsContourPoint(dblX, dblY)
        clsNextPoint.DgnAngleToNext.Value = clsCurrentPoint.DgnAngleToNext.Value
        clsCurrentPoint.DgnDistanceToNext = 5
        clsNextPoint.DgnDistanceToNext = 10000
        ' After this and the increment that follows, the valid slots are 0 to m_intNumberOfPoints
        ' - 1, both extensions included.
        m_stcPoints(m_intNumberOfPoints) = clsNextPoint

        'recognizes the extra points
        m_intNumberOfPoints += 1

        'find the maximum and minimum X intecept of the line
        For intPoint = 0 To m_intNumberOfPoints - 1

            ' The bounds include both 5-unit extensions, not only the input points.
            With m_stcPoints(intPoint)

                If .DgnX > m_dblDgnMaxX Then
                    m_dblDgnMaxX = .DgnX
                End If
                If .DgnX < m_dblDgnMinX Then
                    m_dblDgnMinX = .DgnX
                End If
                If .DgnY > m_dblDgnMaxY Then
                    m_dblDgnMaxY = .DgnY
                End If
                If .DgnY < m_dblDgnMinY Then
                    m_dblDgnMinY = .DgnY
                End If

            End With 'm_stcPoints(intPoint)

        Next ' intPoint
        'find long chord length and angle
        clsCurrentPoint = m_stcPoints(1)
        ' After the increment, m_intNumberOfPoints - 2 is the last real point. The long chord
        ' therefore runs from the first to the last real point and leaves out the extensions.
        clsNextPoint = m_stcPoints(m_intNumberOfPoints - 2)
        m_dblDgnLongChordDistance = SqrtSumOfSquares(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, clsNextPoint.DgnX, clsNextPoint.DgnY)
        m_clsDgnLongChordAngle.Value = LineAngle(clsCurrentPoint.DgnX, clsCurrentPoint.DgnY, clsNextPoint.DgnX, clsNextPoint.DgnY)

    End Sub
    '=========================================================================
    Public Function ClosestTwoPoints( _
        ByVal dblPtX As Double, _
        ByVal dblPtY As Double, _
        ByRef dblClosestPoint1 As Double, _
        ByRef dblClosestPoint2 As Double, _
        ByRef intClosestPoint1 As Integer, _
        ByRef intClosestPoint2 As Integer) _
            As Double
        '=========================================================================
        'finds the two closest points on a line of a given point
        '-------------------------------------------------------------------------
        Dim i As Integer
        ' Returns the offset of (dblPtX, dblPtY) normal to the line, with the sign reversed from
        ' PointRelativeToContourPoint. The ByRef outputs give the nearest point and its nearer
        ' neighbour, with their straight-line distances.
        Dim dblNewDistance As Double, dblAlong As Double, dblNormal As Double
        '-------------------------------------------------------------------------

        'set distance to a number which is sure to be beaten
        dblClosestPoint1 = 1.0E+20
        dblClosestPoint2 = 1.0E+20

        'initialize the closest points
        intClosestPoint1 = 0
        intClosestPoint2 = 1

        'find the closest point on the closest line
        For i = 0 To m_intNumberOfPoints - 1
            ' The scan includes both extension points. Because the test is a strict less-than, the
            ' lower index wins on equal distances.
            With m_stcPoints(i)

                'find the distance between the point and the given coordinates
                dblNewDistance = SqrtSumOfSquares(.DgnX, .DgnY, dblPtX, dblPtY)

                'see if it's closest so far
                If dblNewDistance < dblClosestPoint1 Then

                    dblClosestPoint1 = dblNewDistance
                    intClosestPoint1 = i

                End If

            End With 'clsContourPoint
        Next 'i

        'make sure we got a good point
        If intClosestPoint1 = 0 Then

            'this is the first point on the contour line
            intClosestPoint2 = 1
            ' At either end only one neighbour exists, so it is taken whatever its distance.
            dblClosestPoint2 = SqrtSumOfSquares(m_stcPoints(intClosestPoint2).DgnX, m_stcPoints(intClosestPoint2).DgnY, dblPtX, dblPtY)

        ElseIf intClosestPoint1 = m_intNumberOfPoints - 1 Then

            'this is the last point on the contour line
            intClosestPoint2 = intClosestPoint1 - 1
            dblClosestPoint2 = SqrtSumOfSquares(m_stcPoints(intClosestPoint2).DgnX, m_stcPoints(intClosestPoint2).DgnY, dblPtX, dblPtY)

        Else

            'some point in the middle of the line
            intClosestPoint2 = intClosestPoint1 - 1
            dblClosestPoint2 = SqrtSumOfSquares(m_stcPoints(intClosestPoint2).DgnX, m_stcPoints(intClosestPoint2).DgnY, dblPtX, dblPtY)
            dblNewDistance = SqrtSumOfSquares(m_stcPoints(intClosestPoint1 + 1).DgnX, m_stcPoints(intClosestPoint1 + 1).DgnY, dblPtX, dblPtY)
            ' The later neighbour replaces the earlier one only when strictly closer, so a tie
            ' keeps intClosestPoint1 - 1.
            If dblNewDistance < dblClosestPoint2 Then

                intClosestPoint2 = intClosestPoint1 + 1
                dblClosestPoint2 = dblNewDistance

            End If

        End If

        'get the normal and along distances from the closest point
        If intClosestPoint1 < intClosestPoint2 Then
            'the current point is before the next one
            PointRelativeToContourPoint(intClosestPoint1, dblPtX, dblPtY, dblNormal, dblAlong)
            'return a negative value if on the high side of the contour
        Else
            'the current point is after the next one
            PointRelativeToContourPoint(intClosestPoint2, dblPtX, dblPtY, dblNormal, dblAlong)
        End If

        'return a positive value if on the outside of the contour
        dblNormal *= -1

        ' The normal always comes from the lower index of the pair, so it is measured against the
        ' direction of the segment between them before its sign is reversed.
        Return dblNormal

    End Function
    '=========================================================================
    Public Function PointOffset(ByVal dblOffX As Double, ByVal dblOffY As Double, ByRef intPoint As Integer, ByRef dblAngle As Double) As Double
        '=========================================================================
        ' finds the relative displacement and angle of a contour line from
        ' a point off the line.  Offset is negative if the point is closer
        ' to an adjacent point
        '-------------------------------------------------------------------------
        Dim dblNewDistance As Double, dblClosestDistance As Double
        ' Measures against the nearest point only, using that point's direction to the next, and
        ' returns the normal without the sign reversal that ClosestTwoPoints applies. The normal
        ' and along values are the offset rotated into that direction: when Cosine() is 1 and
        ' Sine() is 0, an offset of (3, 4) gives along 3 and normal 4.
        Dim intClosestPoint As Integer
        Dim intLastPoint As Integer
        Dim dblNormal As Double, dblAlong As Double
        Dim intPt As Integer
        '------------------------------------------------------------------------

        'set distance to a number which is sure to be beaten
        dblClosestDistance = 1.0E+20

        'initialize the closest point
        intClosestPoint = 0
        intLastPoint = 0

        'find the closest point on the closest line
        For intPt = 0 To m_intNumberOfPoints - 1
            With m_stcPoints(intPt)

                'find the distance between the point and the given coordinates
                dblNewDistance = SqrtSumOfSquares(.DgnX, .DgnY, dblOffX, dblOffY)

                'see if it's closest so far
                If dblNewDistance < dblClosestDistance Then

                    dblClosestDistance = dblNewDistance
                    intClosestPoint = intPt

                End If

            End With 'clsContourPoint
        Next 'intPt

        'get the normal and along distances from the closest
        'point to the off point
        PointRelativeToContourPoint(intClosestPoint, dblOffX, dblOffY, dblNormal, dblAlong)

        'return the other closest point and the angle follow the closest line
        intPoint = intClosestPoint
        ' At the last real point and at the forward extension, this angle repeats the direction of
        ' the final segment.
        dblAngle = m_stcPoints(intClosestPoint).DgnAngleToNext.Value

        'return the normal to the next points
        'negative value if point is on the high side of the line
        'positive value if the point is on the low side
        Return dblNormal

    End Function
    '=========================================================================
    Public Sub PointRelativeToContourPoint(ByVal intContourPoint As Integer, ByVal dblOffX As Double, ByVal dblOffY As Double, ByRef dblNormal As Double, ByRef dblAlong As Double)
        '=========================================================================
        'determines the normal and along line distance between a point and a contour line point
        'calling arguments:
        '   intContourPoint - the contour point
        '   dblOffX   - x coordinate to compare to the line
        '   dblOffY   - y coordinate to compare to the line
        '   dblNormal - the normal distance between the point and the line
        '               positive if the point is below the line
        '               negative if the point is above the line
        '   dblAlong  - is positive if the point lies ahead of the reference point
        '               negative if it lies behind the reference point
        '-------------------------------------------------------------------------
        Dim objContourPoint As clsContourPoint
        '--------------------------------------------------------------

        'get an instance of the contour point
        objContourPoint = m_stcPoints(intContourPoint)

        'find the relative normal and transverse coordinates of that point
        dblNormal = ((dblOffY - objContourPoint.DgnY) _
                    * objContourPoint.DgnAngleToNext.Cosine()) _
                    - ((dblOffX - objContourPoint.DgnX) _
                    * objContourPoint.DgnAngleToNext.Sine())

        'get the along distance of the off point
        dblAlong = ((dblOffX - objContourPoint.DgnX) _
                    * objContourPoint.DgnAngleToNext.Cosine()) _
                    + ((dblOffY - objContourPoint.DgnY) _
                    * objContourPoint.DgnAngleToNext.Sine())

    End Sub
End Class
