''' <summary>
''' Starts the main form as the program does and works its controls as a user would.
''' </summary>
Module TestHelpers

    Public Function StartMainForm() As frmLansatixHydroMain
        Dim frmMain As New frmLansatixHydroMain
        frmMain.Show()
        Application.DoEvents()
        Return frmMain
    End Function

    ''' <summary>
    ''' Closes every open form, the main form last, so that its closing saves the inputs.
    ''' </summary>
    Public Sub CloseAllForms()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            ' An edited text would ask whether to save it.
            If TypeOf frmOpen Is frmTextViewer Then CType(frmOpen, frmTextViewer).rtbTextViewer.Modified = False
            frmOpen.Close()
        Next
        Application.DoEvents()
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Runs the action and answers the first message box it shows; returns that box's text, or ""
    ''' when none was shown.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal actRun As Action) As String
        Dim strText As String = ""
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If frmOpen.GetType().Name.Contains("MessageBox") Then
                                               strText = String.Join(" ", frmOpen.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                                               tmrAnswer.Stop()
                                               frmOpen.Close()
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
        actRun()
        tmrAnswer.Stop()
        Return strText
    End Function

    ''' <summary>
    ''' Runs the action and answers the modal dialog that it shows: checks or clicks the controls
    ''' of these texts, in order, and closes the dialog if it is still open.
    ''' </summary>
    Public Sub AnswerDialog(ByVal actRun As Action, ByVal ParamArray strControls() As String)
        Dim tmrAnswer As New Timer With {.Interval = 500}
        AddHandler tmrAnswer.Tick, Sub()
                                       Dim frmDialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal And f.Visible)
                                       If frmDialog Is Nothing Then Exit Sub
                                       tmrAnswer.Stop()
                                       frmDialog.Refresh()
                                       Application.DoEvents()
                                       For Each strText As String In strControls
                                           Dim ctlFound As Control = FindControl(frmDialog, strText)
                                           If TypeOf ctlFound Is RadioButton Then CType(ctlFound, RadioButton).Checked = True Else CType(ctlFound, Button).PerformClick()
                                       Next
                                       If frmDialog.Visible Then frmDialog.Close()
                                   End Sub
        tmrAnswer.Start()
        actRun()
        tmrAnswer.Stop()
    End Sub

    Private Function FindControl(ByVal ctlParent As Control, ByVal strText As String) As Control
        For Each ctlChild As Control In ctlParent.Controls
            Dim ctlFound As Control = If(ctlChild.Text = strText, ctlChild, FindControl(ctlChild, strText))
            If ctlFound IsNot Nothing Then Return ctlFound
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The image on the clipboard. Mono's Clipboard.GetImage gives Nothing for an image, so it is
    ''' read where Mono's X11 driver keeps it.
    ''' </summary>
    Public Function ClipboardImage() As Bitmap
        Dim objClipboard As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Clipboard", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return objClipboard.GetType().GetField("image_source", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(objClipboard)
    End Function

    ''' <summary>
    ''' Raises a control's protected event method, as the window system would. No events are
    ''' processed after it, so the real pointer of the display does not move over the form.
    ''' </summary>
    Public Sub RaiseEvent_(ByVal ctlTarget As Control, ByVal strMethod As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctlTarget, New Object() {e})
    End Sub

    Public Sub RaiseMouse(ByVal ctlTarget As Control, ByVal strMethod As String, ByVal dblX As Double, ByVal dblY As Double)
        RaiseEvent_(ctlTarget, strMethod, New MouseEventArgs(MouseButtons.Left, 1, CInt(dblX), CInt(dblY), 0))
    End Sub

    Public Sub PointAtStation(ByVal frmGage As frmGageStations, ByVal dblDgnX As Double, ByVal dblDgnY As Double)
        Dim ct As New clsCoordinateTransformation(frmGage)
        RaiseMouse(frmGage, "OnMouseMove", ct.DgnToFormX(dblDgnX), ct.DgnToFormY(dblDgnY))
    End Sub

    ''' <summary>
    ''' The program's own sample inputs of the rational method (its TESTUSER block).
    ''' </summary>
    Public Sub SetRationalInputs(ByVal frmMain As frmLansatixHydroMain)
        With frmMain
            .RmDrainageArea.Value = 9
            .RmChannelLength.Value = 1080
            .RmElevationDifference.Value = 38
            .RmRunoffCoefficient.Value = 0.35
            .Rm2Year5Minute.Value = 0.554
            .Rm2Year15Minute.Value = 0.975
            .Rm2Year60Minute.Value = 1.684
            .Rm100Year5Minute.Value = 0.822
            .Rm100Year15Minute.Value = 1.772
            .Rm100Year60Minute.Value = 3.471
        End With
    End Sub

    ''' <summary>
    ''' Prints the document, as its dialog's OK would, to a print controller that keeps the pages;
    ''' returns them.
    ''' </summary>
    Public Function PagesPrinted(ByVal docPrint As Printing.PrintDocument) As Printing.PreviewPageInfo()
        Dim pcPages As New Printing.PreviewPrintController
        docPrint.PrintController = pcPages
        docPrint.Print()
        Return pcPages.GetPreviewPageInfo()
    End Function

    ''' <summary>
    ''' Runs the print or preview; returns the PDFs that the CUPS PDF printer wrote for it.
    ''' </summary>
    Public Function PrintedPdfs(ByVal actPrint As Action) As String()
        Dim strFolder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(strFolder)
        Dim strBefore() As String = IO.Directory.GetFiles(strFolder)
        actPrint()
        ' The printer has written its files once its queue is empty.
        Do While RunCommand("lpstat", "-o") <> ""
            Threading.Thread.Sleep(200)
        Loop
        Return IO.Directory.GetFiles(strFolder).Except(strBefore).ToArray()
    End Function

    Public Function RunCommand(ByVal strCommand As String, ByVal strArguments As String) As String
        Using prcRun As Process = Process.Start(New ProcessStartInfo(strCommand, strArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return prcRun.StandardOutput.ReadToEnd()
        End Using
    End Function
End Module
