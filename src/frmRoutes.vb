' Shows a map form that reports six rainfall intensities at the cursor in a floating label: 2-year
' and 100-year, each for 5, 15 and 60 minutes. Load sets up the coordinate transformation ct and
' loads six contour sets under a wait cursor. Display then sets the title, restores the saved
' location and shows the given bitmap as background. Mouse moves and clicks both go through
' ProcessMouse, which maps form pixels to design coordinates with ct and samples each intensity
' map. Only a click also writes the values into fields on fHydroMain.
Option Compare Text
Option Explicit On
Option Strict Off
Public Class frmRoutes
  Private ct As clsCoordinateTransformation = Nothing
  Private Sub frmRoutes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The label stays hidden until ProcessMouse finds a positive intensity under the cursor.
    Me.lblPrecipitation.Visible = False

    ' The six contour loads run under a wait cursor, after which the cross cursor is set for
    ' picking points.
    Me.UseWaitCursor = True
    ct = New clsCoordinateTransformation(Me)
    Call InitMapForm(Me)
    Call InitCoordinateLabel(Me.lblCoordinates)
    Call ConvertStateBoundaryToForm(Me)
    Call Load2Year5MinuteContours()
    Call Load2Year15MinuteContours()
    Call Load2Year60MinuteContours()
    Call Load100Year5MinuteContours()
    Call Load100Year15MinuteContours()
    Call Load100Year60MinuteContours()
    Me.UseWaitCursor = False
    Me.Cursor = System.Windows.Forms.Cursors.Cross
  End Sub
  Private Sub frmRoutes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    Call SaveFormLocation(Me)
    ptFormLocation = Me.Location
  End Sub
  Public Sub Display(ByVal strTitle As String, ByRef bmpImage As System.Drawing.Bitmap)
    Me.Text = strTitle
    Call RestoreFormLocation(Me, False)
    Me.BackgroundImage = bmpImage
    Me.BringToFront()
    Me.Show()
  End Sub
  ''' <summary>
  ''' intX and intY are form pixels; blnSendToTextBox is True only when called from MouseDown.
  ''' </summary>
  Private Sub ProcessMouse(ByVal intX As Integer, ByVal intY As Integer, ByVal blnSendToTextBox As Boolean)
    Dim X As Double, Y As Double
    Dim Rm2Year5Minute As Double
    Dim Rm2Year15Minute As Double
    Dim Rm2Year60Minute As Double
    Dim Rm100Year5Minute As Double
    Dim Rm100Year15Minute As Double
    Dim Rm100Year60Minute As Double

    Dim strLabel As String
    Dim intX2 As Integer, intY2 As Integer
    '
    Call DisplayFormCoordinate(Me.lblCoordinates, intX, intY)
    Me.UseWaitCursor = True

    ' FormToDgnXY fills X and Y by reference with the design coordinates of the pixel.
    Call ct.FormToDgnXY(intX, intY, X, Y)
    ' dont use bicubic contours since it does not handle zero bounderies correctly
    Rm2Year5Minute = Map2Year5Minute.GetIntensity(X, Y, False)
    If Rm2Year5Minute > 0 Then
      Rm2Year15Minute = Map2Year15Minute.GetIntensity(X, Y, False)
      Rm2Year60Minute = Map2Year60Minute.GetIntensity(X, Y, False)
      Rm100Year5Minute = Map100Year5Minute.GetIntensity(X, Y, False)
      Rm100Year15Minute = Map100Year15Minute.GetIntensity(X, Y, False)
      Rm100Year60Minute = Map100Year60Minute.GetIntensity(X, Y, False)

      strLabel = "  2 Year- 5 Min:" & Format(Rm2Year5Minute, "0.000") & vbCrLf _
                 & "  2 Year-15 Min:" & Format(Rm2Year15Minute, "0.000") & vbCrLf _
                 & "  2 Year-60 Min:" & Format(Rm2Year60Minute, "0.000") & vbCrLf _
                 & "100 Year- 5 Min:" & Format(Rm100Year5Minute, "0.000") & vbCrLf _
                 & "100 Year-15 Min:" & Format(Rm100Year15Minute, "0.000") & vbCrLf _
                 & "100 Year-60 Min:" & Format(Rm100Year60Minute, "0.000") & vbCrLf
      lblPrecipitation.Text = strLabel
      intY2 = intY
      ' Places the label 10 pixels right of the cursor unless it would cross the right edge, in
      ' which case it goes 10 pixels left of it. For example, X=700, width 150 and form width 800
      ' give 700+150+20=870>800, so X2=700-10-150=540.
      If intX + lblPrecipitation.Width + 20 > Me.Width Then
        lblPrecipitation.TextAlign = ContentAlignment.TopRight
        intX2 = intX - 10 - lblPrecipitation.Width
        ' If the label would also run past the bottom, it is lifted so its bottom edge sits at the
        ' cursor, and the alignment switches to a bottom corner.
        If intY + lblPrecipitation.Height + 10 > Me.Height Then
          intY2 = intY - lblPrecipitation.Height
          lblPrecipitation.TextAlign = ContentAlignment.BottomRight
        End If
      Else
        lblPrecipitation.TextAlign = ContentAlignment.TopLeft
        intX2 = intX + 10
        If intY + lblPrecipitation.Height + 10 > Me.Height Then
          intY2 = intY - lblPrecipitation.Height
          lblPrecipitation.TextAlign = ContentAlignment.BottomLeft
        End If
      End If
      lblPrecipitation.Location = New Point(intX2, intY2)
      lblPrecipitation.Visible = True
      ' Only a click copies the six values into fHydroMain; plain mouse moves just update the
      ' label.
      If blnSendToTextBox Then
        With fHydroMain
          .Rm2Year5Minute.Value = Rm2Year5Minute
          .Rm2Year15Minute.Value = Rm2Year15Minute
          .Rm2Year60Minute.Value = Rm2Year60Minute
          .Rm100Year5Minute.Value = Rm100Year5Minute
          .Rm100Year15Minute.Value = Rm100Year15Minute
          .Rm100Year60Minute.Value = Rm100Year60Minute
        End With
      End If
    Else
      'this eliminates warning that reported lblPrecipitation.visible = false(??) not set before
      'used
      lblPrecipitation.Visible = False
    End If
    Me.UseWaitCursor = False
  End Sub
  Private Sub frmRoutes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    Call ProcessMouse(e.Location.X, e.Location.Y, True)
  End Sub
  Private Sub frmRoutes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    Call ProcessMouse(e.Location.X, e.Location.Y, False)
  End Sub
  Private Sub frmRoutes_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    Call ResizeForm()
  End Sub
  Public Sub ResizeForm()
    ' Resize can fire before Load has created ct, so it is built here when missing.
    If ct Is Nothing Then
      ct = New clsCoordinateTransformation(Me)
    End If
    ct.ScalesFromForm(Me)
    Call ConvertStateBoundaryToForm(Me)
  End Sub
  Public Function ScaleHeight() As Double
    Return Me.ct.FormScaleHeight
  End Function
  Public Function ScaleWidth() As Double
    Return Me.ct.FormScaleWidth
  End Function
End Class
