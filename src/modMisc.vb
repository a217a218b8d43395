' Shared helpers for a Windows Forms application: numeric extremes, plane geometry on doubles,
' saving and restoring form positions through VB's SaveSetting/GetSetting store, setting up map
' forms and labels, launching files, and capturing a form's on-screen image. LineAngle and
' SqrtSumOfSquares turn two points into a direction and a length, and LineAngle hands its quadrant
' handling to aTan2. SaveFormLocation and RestoreFormLocation both key on the form's caption, so a
' form must have the same Text when restored as when saved. Option Compare Text makes string tests
' here, such as IsFormOpen's InStr, ignore case.
Option Compare Text
Option Explicit On
Option Strict On

Module modMisc
    ''' <summary>
    ''' Returns the largest argument, starting from Double.MinValue, so a call with no arguments
    ''' returns Double.MinValue. NaN values are skipped because every comparison with them is false.
    ''' For example, dMax(2, 7, -1) gives 7.
    ''' </summary>
    Public Function dMax(ByVal ParamArray dValues() As Double) As Double
        Dim i As Integer
        dMax = System.Double.MinValue
        For i = dValues.GetLowerBound(0) To dValues.GetUpperBound(0)
            If dValues(i) > dMax Then dMax = dValues(i)
        Next i
    End Function
    ''' <summary>
    ''' Mirror of dMax: it starts from Double.MaxValue, which is returned when no values are passed,
    ''' and it skips NaN values the same way.
    ''' </summary>
    Public Function dMin(ByVal ParamArray dValues() As Double) As Double
        Dim i As Integer
        dMin = System.Double.MaxValue
        For i = dValues.GetLowerBound(0) To dValues.GetUpperBound(0)
            If dValues(i) < dMin Then dMin = dValues(i)
        Next i
    End Function
    ''' <summary>
    ''' True when some open form's caption matches the start of strTitle; for example, a form
    ''' captioned "Map" counts for strTitle "Map 2". The loop goes on after a match, so the result
    ''' only says whether any form matched.
    ''' </summary>
    Public Function IsFormOpen(ByVal strTitle As String) As Boolean
        Dim thisform As System.Windows.Forms.Form, fIsOpen As Boolean

        fIsOpen = False
        For Each thisform In System.Windows.Forms.Application.OpenForms
            If InStr(1, strTitle, thisform.Text) = 1 Then fIsOpen = True
        Next
        Return fIsOpen
    End Function
    ''' <summary>
    ''' Stores position and size as the string "X,Y,Height,Width" in the product name's "Forms"
    ''' section, keyed by the caption; RestoreFormLocation reads the fields in that order. Errors
    ''' are shown in a message box, not thrown.
    ''' </summary>
    Public Sub SaveFormLocation(ByRef MyForm As System.Windows.Forms.Form)
        Dim strSectionName As String, strValues As String, strKeyValue As String
        Try
            strSectionName = My.Application.Info.ProductName
            With MyForm
                strValues = .Location.X & "," & .Location.Y _
                            & "," & .Height & "," & .Width
                strKeyValue = .Text
                SaveSetting(strSectionName, "Forms", strKeyValue, strValues)
            End With
        Catch excError As Exception
            MsgBox("Error Saving Form Location (" & MyForm.Name & " SaveFormLocation)")
        End Try
    End Sub
    ''' <summary>
    ''' Always sets the location, but applies the size only when blnRestoreSize is set and the
    ''' stored string has at least four fields. With nothing stored, the default "300,300" puts the
    ''' form at (300,300) and, having two fields, leaves the size alone.
    ''' </summary>
    Public Sub RestoreFormLocation(ByRef MyForm As System.Windows.Forms.Form, Optional ByVal blnRestoreSize As Boolean = False)
        Dim strSectionName As String, strValues As String, strKeyValue As String
        Dim intLeft As Integer, intTop As Integer
        Dim ptLocation As System.Drawing.Point
        Dim astrTemp() As String
        Dim intHeight As Integer, intWidth As Integer
        Try
            strSectionName = My.Application.Info.ProductName
            With MyForm
                strKeyValue = .Text
                strValues = GetSetting(strSectionName, "Forms", strKeyValue, "300,300") ' Location X,Y Height, Width
                astrTemp = Split(strValues, ",")
                intLeft = CInt(astrTemp(0))
                intTop = CInt(astrTemp(1))
                ptLocation = New System.Drawing.Point(intLeft, intTop)
                .Location = ptLocation
                ' UBound above 2 means four or more fields. Saved sizes of zero or less are
                ' ignored, so no dimension is set to a non-positive value.
                If blnRestoreSize And UBound(astrTemp) > 2 Then
                    intHeight = CInt(astrTemp(2)) : intWidth = CInt(astrTemp(3))
                    If intHeight > 0 Then .Height = intHeight
                    If intWidth > 0 Then .Width = intWidth
                End If
            End With
        Catch excError As Exception
            ' A non-numeric field makes CInt throw; by then the location may already have been
            ' applied.
            MsgBox("Error Restoring Form Location (" & MyForm.Name & " RestoreFormLocation)")
        End Try
    End Sub
    ''' <summary>
    ''' Hides the form and fixes its look: stretched background, single fixed border, no minimize or
    ''' maximize box, a size from MAP_FORM_HEIGHT and MAP_FORM_WIDTH, and a place at
    ''' RalroLorMain.ptFormLocation. Showing it is left to the caller.
    ''' </summary>
    Public Sub InitMapForm(ByRef MyForm As System.Windows.Forms.Form)
        Try
            With MyForm
                .Visible = False
                .Location = RalroLorMain.ptFormLocation
                .MinimizeBox = False
                .MaximizeBox = False
                .BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
                .FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                .Height = CInt(MAP_FORM_HEIGHT)
                .Width = MAP_FORM_WIDTH
            End With
        Catch excError As Exception
            MsgBox("Error Initialing Map Form (" & MyForm.Name & " InitMapForm)")
        End Try
    End Sub
    ''' <summary>
    ''' Places the label at the client origin, transparent and sized to its text, disabled and
    ''' hidden until something shows it.
    ''' </summary>
    Public Sub InitCoordinateLabel(ByRef MyLabel As Label)
        With MyLabel
            .BackColor = System.Drawing.Color.Transparent
            .AutoSize = True
            .Top = 0
            .Left = 0
            .Enabled = False
            .Visible = False
        End With
    End Sub
    Public Sub DisplayFormCoordinate(ByRef MyLabel As Label, ByVal intX As Integer, ByVal intY As Integer)
    End Sub
    ''' <summary>
    ''' Spins the calling thread until the clock reaches the target, so no window messages are
    ''' processed during the wait. The clock counts seconds in ticks, which, unlike Timer, do not go
    ''' back to 0 at midnight.
    ''' </summary>
    Public Sub Sleep(ByVal Seconds As Single)
        Dim dblTime As Double
        ' Ticks are converted to seconds as a Double. For example, Seconds = 0.5 sets the target
        ' half a second past now, while zero or a negative value ends the loop on its first check.
        dblTime = Date.UtcNow.Ticks / TimeSpan.TicksPerSecond + Seconds
        Do Until Date.UtcNow.Ticks / TimeSpan.TicksPerSecond >= dblTime
        Loop
    End Sub
    ''' <summary>
    ''' Returns True only when the file exists and Start did not throw; otherwise the user sees a
    ''' message box and the result is False. Nothing waits for the started process.
    ''' </summary>
    Public Function OpenSystemFile(ByVal strFilename As String) As Boolean
        Dim objProcess As Process
        OpenSystemFile = False
        If My.Computer.FileSystem.FileExists(strFilename) Then
            Try
                objProcess = New Process()
                With objProcess
                    .StartInfo.FileName = strFilename
                    .Start()
                End With
                ' The started program runs on; only the handle to it is released.
                objProcess.Dispose()
                OpenSystemFile = True
            Catch excError As Exception
                MsgBox("Unable to open " & strFilename)
            End Try
        Else
            MsgBox("File " & strFilename & " Does Not Exist")
        End If
    End Function
    Public Function OpenFileWithNotepad(ByVal strFilename As String) As Boolean
        OpenFileWithNotepad = False
        If My.Computer.FileSystem.FileExists(strFilename) Then
            Try
                ' The quotes keep a path with spaces as one argument to Notepad, and Shell returns
                ' without waiting for Notepad to close.
                Shell("Notepad.exe """ & strFilename & """", AppWinStyle.NormalFocus)
                OpenFileWithNotepad = True
            Catch excError As Exception
                MsgBox("Unable to open " & strFilename)
            End Try
        Else
            MsgBox("File " & strFilename & " Does Not Exist")
        End If
    End Function
    ''' <summary>
    ''' CType throws InvalidCastException when sender is not a CheckBox; the TextBox and Form
    ''' versions below behave the same way.
    ''' </summary>
    Public Function SenderObjectCheckBoxName(ByVal sender As Object) As String
        Return CType(sender, CheckBox).Name
    End Function
    Public Function SenderObjectTextBoxName(ByVal sender As Object) As String
        Return CType(sender, TextBox).Name
    End Function
    Public Function SenderObjectFormName(ByVal sender As Object) As String
        Return CType(sender, Form).Name
    End Function
    ''' <summary>
    ''' Gives the angle of the point (dblAdjacent, dblOpposite) in radians. The axis cases come
    ''' first, so the division below never has a zero adjacent side, and when both inputs are zero
    ''' the result is 0.
    ''' </summary>
    Public Function aTan2(ByVal dblOpposite As Double, ByVal dblAdjacent As Double) As Double
        Dim dblAngle As Double
        aTan2 = 0.0#
        If (dblAdjacent = 0.0#) Then
            If (dblOpposite = 0.0#) Then
                Exit Function    ' Result %(0)
            ElseIf (dblOpposite > 0) Then
                aTan2 = PIoverTwo
                Exit Function
            Else
                aTan2 = MinusPIoverTwo
                Exit Function
            End If
        End If
        ' The reference angle from the absolute ratio lies in the first quadrant, and the branches
        ' move it into the point's quadrant. For example, opposite 1 with adjacent -1 gives
        ' Atan(1) = π/4, and quadrant 2 turns that into PI minus π/4.
        dblAngle = Math.Atan(Math.Abs(dblOpposite / dblAdjacent))
        If (dblOpposite > 0) Then   ' Quad 1 or 2
            If (dblAdjacent < 0) Then
                dblAngle = PI - dblAngle ' Quad 2
            End If
        ElseIf (dblAdjacent > 0) Then
            dblAngle = -dblAngle    ' Quad 4
        Else   ' dblOpposite <= 0, dblAdjacent <0; quad 3
            ' Opposite 0 with a negative adjacent side also lands here: the reference angle is 0,
            ' so the result is -PI.
            dblAngle = -(PI - dblAngle)    ' Quad 3
        End If
        Return dblAngle
    End Function
    ''' <summary>
    ''' Euclidean distance between two points; for example, (0,0) to (3,4) gives 5.
    ''' </summary>
    Public Function SqrtSumOfSquares(ByVal dblFromX As Double, ByVal dblFromY As Double, ByVal dblToX As Double, ByVal dblToY As Double) As Double
        Dim dblTemp0 As Double, dblTemp1 As Double
        dblTemp0 = dblToX - dblFromX
        dblTemp1 = dblToY - dblFromY
        Return Math.Sqrt(dblTemp0 * dblTemp0 + dblTemp1 * dblTemp1)
    End Function
    ''' <summary>
    ''' Direction from the first point to the second, with the Y difference as the opposite side;
    ''' for example, (1,1) to (1,3) gives PIoverTwo.
    ''' </summary>
    Public Function LineAngle(ByVal dblFromX As Double, ByVal dblFromY As Double, ByVal dblToX As Double, ByVal dblToY As Double) As Double
        Dim dblTemp0 As Double, dblTemp1 As Double
        dblTemp0 = dblToX - dblFromX
        dblTemp1 = dblToY - dblFromY
        Return (aTan2(dblTemp1, dblTemp0))
    End Function
    ''' <summary>
    ''' Even-odd ray test: each edge that straddles the horizontal line through the test point and
    ''' crosses it to the point's right flips blnInside, so an odd number of crossings means inside.
    ''' Both arrays must share the bounds taken from dblPolygonX.
    ''' </summary>
    Public Function IsPointInsidePolygon(ByVal dblTestX As Double, ByVal dblTestY As Double, _
                                         ByVal intPolygonPoints As Integer, ByVal dblPolygonX() As Double, ByVal dblPolygonY() As Double) As Boolean
        Dim intPoints01 As Integer, intPoly00 As Integer, intPoint As Integer, blnInside As Boolean
        blnInside = False
        ' This is the last vertex index: intPolygonPoints - 1 for zero-based arrays and
        ' intPolygonPoints for one-based ones. For example, 4 points in a zero-based array run
        ' from index 0 to 3.
        intPoints01 = CInt(IIf(LBound(dblPolygonX) = 0, intPolygonPoints - 1, intPolygonPoints))
        ' Starting the previous-vertex index at the last vertex makes the first edge tested the
        ' closing edge, from the last vertex back to the first.
        intPoly00 = intPoints01
        For intPoint = LBound(dblPolygonX) To intPoints01
            ' The half-open test counts a vertex shared by two edges only once, and no horizontal
            ' edge ever passes it, so the denominator below is never zero.
            If (dblPolygonY(intPoint) <= dblTestY And dblTestY < dblPolygonY(intPoly00)) Or _
                    (dblPolygonY(intPoly00) <= dblTestY And dblTestY < dblPolygonY(intPoint)) Then
                ' The right side is the X where the edge meets the test point's Y, found by linear
                ' interpolation between the edge's two ends.
                If dblTestX < (dblPolygonX(intPoly00) - dblPolygonX(intPoint)) * (dblTestY - dblPolygonY(intPoint)) / _
                                        (dblPolygonY(intPoly00) - dblPolygonY(intPoint)) + dblPolygonX(intPoint) Then
                    blnInside = Not blnInside
                End If
            End If
            intPoly00 = intPoint
        Next
        Return blnInside
    End Function
    ''' <summary>
    ''' Returns a new bitmap that the caller owns; with include_borders False it holds only the
    ''' client area.
    ''' </summary>
    Public Function GetFormImage(ByRef MyForm As System.Windows.Forms.Control, ByVal include_borders As Boolean) As Bitmap
        Dim bm_all As Bitmap
        Dim wid As Integer, hgt As Integer

        ' Find the display's upper left corner.
        Dim pt As New Point(0, 0)
        pt = MyForm.PointToScreen(pt)
        ' dx and dy are the offsets from the window's outer corner to its on-screen client origin:
        ' the side border width, and the caption plus top border height.
        Dim dx As Integer = pt.X - MyForm.Left
        Dim dy As Integer = pt.Y - MyForm.Top

        ' The window as seen: the client area within borders of dx and below a caption of dy. With
        ' no window manager to draw a frame, both are 0.
        wid = MyForm.ClientSize.Width + 2 * dx
        hgt = MyForm.ClientSize.Height + dy + dx

        ' Copy the window from the screen into the bitmap, as Mono's DrawToBitmap paints only the
        ' form's background. It is repainted first, so that a menu or dialog just closed over it
        ' is gone. Only the part on the screen is copied, as Mono refuses a region beyond it; the
        ' rest of the bitmap stays blank.
        bm_all = New Bitmap(wid, hgt)
        MyForm.Refresh()
        Application.DoEvents()
        Dim rctSeen As Rectangle = Rectangle.Intersect(New Rectangle(MyForm.Left, MyForm.Top, wid, hgt), Screen.FromControl(MyForm).Bounds)
        Using gr_all As Graphics = Graphics.FromImage(bm_all)
            ' The destination offset puts the seen part where it sits in the window. For example,
            ' a form at Left -50 whose seen part starts at screen X 0 is drawn from bitmap X 50,
            ' leaving the first 50 columns blank.
            gr_all.CopyFromScreen(rctSeen.X, rctSeen.Y, rctSeen.X - MyForm.Left, rctSeen.Y - MyForm.Top, rctSeen.Size)
        End Using

        ' If we want to include the borders,
        ' just return the bitmap.
        If include_borders Then Return bm_all

        ' We don't want to include the borders.
        ' Return a smaller bitmap cropped to
        ' include just the display surface.

        ' Make the result bitmap.
        wid = MyForm.ClientSize.Width
        hgt = MyForm.ClientSize.Height
        Dim bm_small As New Bitmap(wid, hgt)

        ' Cut out what we want.
        Dim gr_small As Graphics = Graphics.FromImage(bm_small)
        ' The source rectangle starts at (dx, dy), skipping the left border and the caption, so
        ' only the client area is copied.
        gr_small.DrawImage(bm_all, 0, 0,
            New Rectangle(dx, dy, wid, hgt),
            GraphicsUnit.Pixel)
        gr_small.Dispose()
        bm_all.Dispose()

        ' Return the result.
        Return bm_small
    End Function
End Module
