' Shows a map form with a floating intensity label that follows the cursor. On a left click, it
' copies the label's number into the clsDoubleTextBox held in IntensityTarget. The coordinate
' transformation ct is built on Load, or when missing by ResizeForm. ResizeForm also pins the
' label near the top-right corner and redraws the state boundary. ScaleHeight and ScaleWidth read
' their values from ct, so they need ct to exist first.
Option Compare Text
Option Explicit On
Option Strict Off
Public Class frmPrecipitationMap
  Public ct As clsCoordinateTransformation = Nothing
  Public IntensityTarget As clsDoubleTextBox
  Private Sub frmPrecipitationMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ct = New clsCoordinateTransformation(Me)

    Me.Hide()
    Call InitMapForm(Me)
    Call RestoreFormLocation(Me, False)
    Call InitCoordinateLabel(Me.lblCoordinates)
    Call ConvertStateBoundaryToForm(Me)
  End Sub
  Private Sub frmPrecipitationMap_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ptFormLocation = Me.Location
    Call SaveFormLocation(Me)
  End Sub
  Private Sub frmPrecipitationMap_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    DisplayFormCoordinate(Me.lblCoordinates, e.Location.X, e.Location.Y)
    If e.Button = System.Windows.Forms.MouseButtons.Left Then
      '  select this point
      If Me.IntensityTarget IsNot Nothing Then
        If Me.lblIntensity.Visible Then 'dont screw up the calling txtbox
          Try
            ' CDbl parses the label text; if that fails, the exception is swallowed and the target
            ' keeps its previous value.
            Me.IntensityTarget.Value = CDbl(lblIntensity.Text)
          Catch
          End Try
        End If
      End If
    End If
  End Sub
  Private Sub frmPrecipitationMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    Dim intXpos As Integer, intYpos As Integer
    Me.Cursor = Cursors.Cross
    intYpos = e.Location.Y

    ' Flips the label to the cursor's left when it would run past the right edge. For example,
    ' with X=500, label width 100 and form width 600, 500+20+100=620 exceeds 600, so the label
    ' goes at 500-10-100=390, right aligned.
    If e.Location.X + 20 + Me.lblIntensity.Width > Me.Width Then
      Me.lblIntensity.TextAlign = ContentAlignment.TopRight
      intXpos = e.Location.X - 10 - Me.lblIntensity.Width
    Else
      Me.lblIntensity.TextAlign = ContentAlignment.TopLeft
      intXpos = e.Location.X + 10
    End If
    lblIntensity.Location = New Point(intXpos, intYpos)

    DisplayFormCoordinate(Me.lblCoordinates, e.Location.X, e.Location.Y)

  End Sub
  Private Sub frmPrecipitationMap_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    Call ResizeForm()
  End Sub
  Public Sub ResizeForm()
    ' Resize can fire before Load has created ct, so it is built here when still Nothing.
    If ct Is Nothing Then
      ct = New clsCoordinateTransformation(Me)
    End If
    ct.ScalesFromForm(Me)
    With Me.lblIntensity

      .Top = 2
      .Left = CInt(ct.FormScaleWidth - .Width - 2)
    End With
    Call ConvertStateBoundaryToForm(Me)
  End Sub
  Public Function ScaleHeight() As Double
    Return Me.ct.FormScaleHeight
  End Function
  Public Function ScaleWidth() As Double
    Return Me.ct.FormScaleWidth
  End Function
  Public Sub Display(ByVal strTitle As String, ByRef bmpImage As System.Drawing.Bitmap)
    Me.Show()
  End Sub

End Class
