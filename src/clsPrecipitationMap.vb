' Keeps an ordered list of intensity contour lines over a map bitmap, shows that bitmap on a form
' created on demand, and reports the intensity under the mouse. Lines are appended with
' AddContourLine, and GetIntensity interpolates only between a line and the next one in the list,
' so results depend on the order the lines were added in. Form coordinates are converted through
' the form, so calls that pass them need ShowForm to have run and the form to still be open.
' GenerateDgnGrid passes drawing coordinates instead and writes a grid of intensities to a text
' file.
Option Compare Text

Public Class clsPrecipitationMap
    Private WithEvents m_frmMap As frmPrecipitationMap
    ''' <summary>
    ''' Room for 51 lines (indexes 0 to 50). AddContourLine does no bounds check, so a 52nd call
    ''' would index past the array and throw.
    ''' </summary>
    Private m_Contours(50) As clsContourLine
    ''' <summary>
    ''' Number of filled slots; every slot at or above this count is Nothing.
    ''' </summary>
    Private m_intNumberOfContourLines As Int32
    Private m_strFormTitle As String
    Private m_bmpImage As Bitmap
    Private NormalToContour(50) As Double
    Private NormalToContourPoint(50) As Int32
    Private NormalToContourAngle(50) As Double

    Public Sub New(ByVal strTitle As String, ByRef bmpImage As Bitmap)
        m_intNumberOfContourLines = 0
        m_strFormTitle = strTitle
        m_bmpImage = bmpImage
    End Sub

    ''' <summary>
    ''' Appends after the existing lines, so lines must be added in the order they lie across the
    ''' map. The new line is returned to the caller.
    ''' </summary>
    Public Function AddContourLine(ByVal dblIntensity As Double) As clsContourLine
        m_Contours(m_intNumberOfContourLines) = New clsContourLine(dblIntensity)
        m_intNumberOfContourLines = m_intNumberOfContourLines + 1
        Return m_Contours(m_intNumberOfContourLines - 1)
    End Function

    ''' <summary>
    ''' An out-of-range index returns Nothing rather than throwing.
    ''' </summary>
    Public Function ContourLine(ByVal intIndex As Int32) As clsContourLine
        If intIndex >= 0 And intIndex < m_intNumberOfContourLines Then
            Return m_Contours(intIndex)
        End If
        Return Nothing
    End Function

    Public Function NumberOfContourLines() As Int32
        Return m_intNumberOfContourLines
    End Function

    Public Function MapForm() As frmPrecipitationMap
        Return m_frmMap
    End Function

    ''' <summary>
    ''' Builds the form on the first call, or again after the user has closed it. Passing False
    ''' configures the form without showing it, which still gives GetIntensity's form-coordinate
    ''' path a form to convert through.
    ''' </summary>
    Public Sub ShowForm(Optional ByVal blnMakeVisible As Boolean = True)
        If m_frmMap Is Nothing Then
            m_frmMap = New frmPrecipitationMap

            With m_frmMap
                .Hide()
                .Text = m_strFormTitle
                .BackgroundImage = m_bmpImage
            End With
        End If

        If blnMakeVisible Then
            m_frmMap.Show()
        End If
    End Sub

    ''' <summary>
    ''' Dropping the reference lets the next ShowForm build a fresh form; until then MapForm returns
    ''' Nothing.
    ''' </summary>
    Private Sub m_frmMap_FormClosed(sender As Object, e As FormClosedEventArgs) Handles m_frmMap.FormClosed
        m_frmMap = Nothing
    End Sub

    Private Sub m_frmMap_MouseDown(sender As Object, e As MouseEventArgs) Handles m_frmMap.MouseDown
        blnTraceMapPoint = False

        Dim dblIntensity As Double

        dblIntensity = GetIntensity(e.Location.X, e.Location.Y)
        ' Any result of zero or less hides the label, so "no contour lines" (0) and "outside the
        ' state" (-1) look the same to the user.
        If dblIntensity > 0 Then
            m_frmMap.lblIntensity.Visible = True
            m_frmMap.lblIntensity.Text = Format(dblIntensity, "0.000")
        Else
            m_frmMap.lblIntensity.Visible = False
            m_frmMap.lblIntensity.Text = "Not In State -"
        End If
        blnTraceMapPoint = False
    End Sub

    Private Sub m_frmMap_MouseMove(sender As Object, e As MouseEventArgs) Handles m_frmMap.MouseMove
        Dim dblIntensity As Double = 0

        dblIntensity = GetIntensity(e.Location.X, e.Location.Y)
        If dblIntensity > 0 Then
            m_frmMap.lblIntensity.Visible = True
            m_frmMap.lblIntensity.Text = Format(dblIntensity, "0.000")
        Else
            m_frmMap.lblIntensity.Visible = False
            m_frmMap.lblIntensity.Text = "Not In State -"
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when no lines exist and -1 when the point fails IsDgnPointInState. Otherwise it
    ''' returns an intensity interpolated between two adjacent lines. With blnIsFormCoordinates
    ''' True, the point goes through the form's ct.FormToDgnXY, which needs m_frmMap to exist.
    ''' </summary>
    Public Function GetIntensity(ByVal dblFormX As Double, ByVal dblFormY As Double, Optional ByVal blnIsFormCoordinates As Boolean = True) As Double
        Dim dblRealDistance As Double
        Dim dblLastNormInterp As Double
        Dim dblLastNorm As Double
        Dim dblDgnX As Double
        Dim dblDgnY As Double
        Dim dblDistance1 As Double
        Dim dblDistance2 As Double
        Dim dblDistance3 As Double
        Dim dblDistance As Double
        Dim dblDistance4 As Double
        Dim dblDistance5 As Double
        Dim dblInterp As Double
        Dim dblIntensity As Double
        Dim dblUpperX As Double
        Dim dblUpperY As Double
        Dim dblLowerX As Double
        Dim dblLowerY As Double
        Dim iLine As Int32
        Dim iLine1 As Int32
        Dim iLine2 As Int32
        Dim iPoint1 As Int32
        Dim iPoint2 As Int32
        Dim iPoint3 As Int32
        Dim iPoint4 As Int32
        Dim iLineFirst As Int32
        Dim iPoint As Int32
        Dim iPointNormal As Int32
        Dim clsLine As clsContourLine
        Dim clsNextLine As clsContourLine

        If m_intNumberOfContourLines <= 0 Then
            Return 0
        End If

        If blnIsFormCoordinates Then
            m_frmMap.ct.FormToDgnXY(dblFormX, dblFormY, dblDgnX, dblDgnY)
        Else
            dblDgnX = dblFormX
            dblDgnY = dblFormY
        End If

        If Not IsDgnPointInState(dblDgnX, dblDgnY) Then
            Return -1
        End If

        ' A single line has no neighbour to interpolate to, so its own intensity holds
        ' everywhere.
        If m_intNumberOfContourLines = 1 Then
            Return m_Contours(0).Intensity
        End If

        iLineFirst = 0

        clsLine = m_Contours(iLine)
        If dblDgnX <= clsLine.DgnMaxX Or dblDgnY <= clsLine.DgnMaxY Then
            iLineFirst = m_intNumberOfContourLines - 2

            For iLine = 0 To m_intNumberOfContourLines - 2
                clsLine = m_Contours(iLine)
                clsNextLine = m_Contours(iLine + 1)
                dblUpperX = Math.Max(clsLine.DgnMaxX, clsNextLine.DgnMaxX)
                dblLowerX = Math.Min(clsLine.DgnMinX, clsNextLine.DgnMinX)
                dblUpperY = Math.Max(clsLine.DgnMaxY, clsNextLine.DgnMaxY)
                dblLowerY = Math.Min(clsLine.DgnMinY, clsNextLine.DgnMinY)

                If dblDgnX <= dblUpperX And dblDgnX >= dblLowerX And dblDgnY <= dblUpperY And dblDgnY >= dblLowerY Then
                    iLineFirst = iLine
                    Exit For
                End If
            Next iLine
        End If

        ' Clamp so that iLine1 + 1 is always a valid line index.
        If iLineFirst >= m_intNumberOfContourLines - 2 Then
            iLineFirst = m_intNumberOfContourLines - 2
        End If

        iLine1 = iLineFirst

        dblDistance1 = m_Contours(iLine1).ClosestTwoPoints(dblDgnX, dblDgnY, dblDistance2, dblDistance3, iPoint1, iPoint2)
        dblDistance = m_Contours(iLine1 + 1).ClosestTwoPoints(dblDgnX, dblDgnY, dblDistance4, dblDistance5, iPoint3, iPoint4)

        ' While the second line's returned distance is positive, the pair slides one line further
        ' on. The walk stops at the first line returning a negative value, or at the last line.
        ' Afterwards the distances and point indexes held belong to lines iLine1 and iLine1 + 1.
        If dblDistance > 0 Then
            For iLine = iLineFirst + 2 To m_intNumberOfContourLines - 1
                iPoint1 = iPoint3
                iPoint2 = iPoint4
                dblDistance2 = dblDistance4
                dblDistance3 = dblDistance5
                dblDistance1 = dblDistance
                dblDistance = m_Contours(iLine).ClosestTwoPoints(dblDgnX, dblDgnY, dblDistance4, dblDistance5, iPoint3, iPoint4)

                If dblDistance < 0 Or iLine = m_intNumberOfContourLines - 1 Then
                    iLine1 = iLine - 1
                    Exit For
                End If
            Next iLine
        End If

        ' Whichever line has the nearer of its two closest points becomes the base. The result
        ' moves from the base intensity toward the other line's by real distance over spacing.
        ' Example: base 2.0, other 2.5, real distance 3 and spacing 12 give 2.0 + 0.5 × 3 / 12 =
        ' 2.125.
        If Math.Min(dblDistance2, dblDistance3) < Math.Min(dblDistance4, dblDistance5) Then
            iLine2 = iLine1 + 1
            iPoint = Math.Min(iPoint1, iPoint2)
            iPointNormal = IIf(dblDistance4 < dblDistance5, iPoint3, iPoint4)
            dblRealDistance = dblDistance1
            With m_Contours(iLine2).DgnPoint(iPointNormal)
                ' The spacing is the negated PointOffset from the other line's nearest point to
                ' the base line. A spacing of zero makes the Double division give Infinity or NaN
                ' rather than throw.
                dblLastNormInterp = -1 * m_Contours(iLine1).PointOffset(.DgnX, .DgnY, iPoint, dblLastNorm)
            End With

            dblInterp = m_Contours(iLine2).Intensity - m_Contours(iLine1).Intensity
            dblIntensity = m_Contours(iLine1).Intensity + dblInterp * dblRealDistance / dblLastNormInterp
        Else
            ' Mirror case: the second line is nearer, so the two lines swap roles.
            iLine2 = iLine1 + 1
            iPoint = Math.Min(iPoint3, iPoint4)
            iPointNormal = IIf(dblDistance2 < dblDistance3, iPoint1, iPoint2)
            dblRealDistance = dblDistance
            With m_Contours(iLine1).DgnPoint(iPointNormal)
                dblLastNormInterp = -1 * m_Contours(iLine2).PointOffset(.DgnX, .DgnY, iPoint, dblLastNorm)
            End With

            dblInterp = m_Contours(iLine1).Intensity - m_Contours(iLine2).Intensity
            dblIntensity = m_Contours(iLine2).Intensity + dblInterp * dblRealDistance / dblLastNormInterp
        End If

        Return (dblIntensity)
    End Function

    ''' <summary>
    ''' Overwrites (append is False) a text file named after the form title in the application
    ''' folder. It writes three header lines, then one "intensity;xy=x,y" line per grid point, for
    ''' example 1.234;xy=15.00,5.00, with Format using the current culture's decimal separator.
    ''' Coordinates are drawing units, so no form is needed.
    ''' </summary>
    Public Sub GenerateDgnGrid()
        Dim dblIntensity As Double
        Dim sw As IO.StreamWriter
        Dim strFile As String
        Dim strLine As String
        Dim dblX As Double
        Dim dblY As Double

        strFile = My.Application.Info.DirectoryPath & "\" & m_strFormTitle & ".txt"

        sw = My.Computer.FileSystem.OpenTextFileWriter(strFile, False)

        sw.WriteLine("active txj cc")
        sw.WriteLine("tx=.33333")
        sw.WriteLine("place text")

        ' The grid step is 2.5 drawing units: 49 columns (15 to 135) by 73 rows (5 to 185).
        ' Only points inside the state are written.
        ' The file is closed even when an intensity cannot be worked out.
        Try
            For dblY = 5 To 185 Step 2.5

                For dblX = 15 To 135 Step 2.5

                    If IsDgnPointInState(dblX, dblY) Then
                        ' A point inside the state still gets 0 here when no contour lines are
                        ' loaded, because GetIntensity checks the line count first.
                        dblIntensity = GetIntensity(dblX, dblY, False)
                        strLine = Format(dblIntensity, "0.000") + ";" + "xy=" + Format(dblX, "0.00") + "," + Format(dblY, "0.00")
                        sw.WriteLine(strLine)
                    End If
                Next dblX

            Next dblY
        Finally
            sw.Close()
        End Try
    End Sub
End Class
