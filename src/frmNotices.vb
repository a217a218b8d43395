' Shows the product name and version with usage, disclaimer and support notices, and closes on the
' Close button. When blnIsOnCytarexDomain is set, the form acts as a timed splash. On its second
' Paint event it lets pending messages run, waits two seconds, then clicks Close itself.
' PaintCalls, reset on each Load, makes sure this happens only once per showing.
Option Strict On
Option Explicit On
Public Class frmNotices
    ''' <summary>
    ''' Counts Paint events since Load. Only the value 2 triggers the splash, so later repaints do
    ''' nothing.
    ''' </summary>
    Private PaintCalls As Integer

    Private Sub frmNotices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblTitle.Text = Application.ProductName & " - Version " & Application.ProductVersion
        Me.rtbUsage.Text = "USAGE" & vbCrLf & "This program is for use of projects of the Northwind Highway Authority (NHA) or any other political or governmental subdivision of Westmark State. Any other use is prohibited without the expressed written consent of NHA."
        Me.rtbDisclaimer.Text = "DISCLAIMER" & vbCrLf & "This software is provided AS IS without any warranty, expressed or implied by anyone using, distributing, copying or otherwise possessing this program. The entire risk as to the use, results and performance of this program is assumed by the user. NHA does not warrant, guarantee, or make any representations regarding the use of, merchantability or fitness for a particular use of this program. Should the program prove defective, the user assumes the entire cost of all necessary servicing, repair or correction.  Further, NHA does not warrant, quarantee, or make any representations regarding the use of, or the results of the use of the program in terms of correctness, accuracy, reliability, currentness, of otherwise has no obligation to correct errors, make changes, support the program or distribute updates. NHA will not be liable for any damages, service, repair, correction, loss of profit, lost savings, or any other incidental, consequential, or special damages of any nature whatsoever resulting from the use or inability to use this program."
        Me.rtbSupport.Text = "SUPPORT" & vbCrLf & "Trouble reporting and enhancement requests may be made to the appropriate NHA Design Bureau personnel."
        PaintCalls = 0
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sleep blocks the UI thread, so the form cannot respond during the two-second pause.
    ''' PerformClick then closes it through the same handler as a user click.
    ''' </summary>
    Private Sub MySplash()
        If blnIsOnCytarexDomain Then
            System.Threading.Thread.Sleep(2000) 'Give a chance to see the notice ( Milliseconds)
            Me.btnClose.PerformClick()
        End If
    End Sub


    Private Sub frmNotices_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintCalls += 1
        'When the form is first displayed, the paint event is fired more than once
        'So use the second fire to launch the splash screen.
        If PaintCalls = 2 Then
            ' Lets queued messages, such as the remaining drawing, run so the notices appear
            ' before the thread is blocked.
            System.Windows.Forms.Application.DoEvents()
            Call MySplash()
        End If
    End Sub
End Class
