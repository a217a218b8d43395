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
End Module
