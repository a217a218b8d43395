' Shows a bitmap as the form's background under a given title and reports the mouse coordinates in
' lblCoordinates as the pointer moves. Its location is restored on load and saved on closing, and
' it is also copied into RalroLorMain.ptFormLocation.
Option Compare Text
Public Class frmAreaMap

    Private Sub frmAreaMap_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormLocation(Me)
        RalroLorMain.ptFormLocation = Me.Location
    End Sub

    Private Sub frmAreaMap_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        InitMapForm(Me)
        RestoreFormLocation(Me, False)
        InitCoordinateLabel(lblCoordinates)
    End Sub

    Public Sub Display(ByVal strTitle As String, ByRef bmpImage As Bitmap)
        Me.Text = strTitle
        Me.BackgroundImage = bmpImage
        Me.BringToFront()
        Me.Show()
    End Sub

    Private Sub frmAreaMap_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        DisplayFormCoordinate(lblCoordinates, e.Location.X, e.Location.Y)
    End Sub

End Class
