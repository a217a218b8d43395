''' <summary>
''' The text viewer's printing through modPrinting, as its Print starts it, to a print controller
''' that keeps the pages; its page setup; its files.
''' </summary>
Public Class PrintingTests
    Implements IDisposable

    Private ReadOnly frmViewer As frmTextViewer

    Public Sub New()
        StartMainForm()
        frmViewer = New frmTextViewer
        frmViewer.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' Prints the viewer's text as its Print does once the dialog is answered; returns the pages.
    ''' </summary>
    Private Function PrintedPages(ByVal strText As String) As Integer
        frmViewer.rtbTextViewer.Text = strText
        GlobalPrintingFromTextbox = frmViewer.rtbTextViewer
        Return PagesPrinted(GlobalPrintDocument)
    End Function

    <Fact>
    Public Sub LastLineWithoutLineBreakIsPrinted()
        ' The page break ends page 1; the one-character last line, with no line break after it, is
        ' all of page 2.
        Assert.Equal(2, PrintedPages("Line 1" & vbCrLf & vbFormFeed & "X"))
        GlobalPageSetup.IgnorePageBreaks = True
        Assert.Equal(1, PrintedPages("Line 1" & vbCrLf & vbFormFeed & "X"))
    End Sub

    <Fact>
    Public Sub LongTextFillsPagesAndWrapsWhenAsked()
        Dim strLong As String = String.Join(vbCrLf, Enumerable.Range(1, 90).Select(Function(i) i & New String("x"c, 200)))
        GlobalPageSetup.PrintLineNumbers = False
        GlobalPageSetup.WordWrap = False
        Dim intCut As Integer = PrintedPages(strLong)
        GlobalPageSetup.WordWrap = True
        Dim intWrapped As Integer = PrintedPages(strLong)
        GlobalPageSetup.PrintLineNumbers = True
        Dim intNumbered As Integer = PrintedPages(strLong)
        Assert.True(intCut >= 2)
        Assert.True(intWrapped > intCut)
        Assert.True(intNumbered >= intWrapped)
    End Sub

    <Fact>
    Public Sub PageSetupIsKeptBetweenRuns()
        Dim dblMargin As Double = GlobalPageSetup.MarginLeft, blnHeader As Boolean = GlobalPageSetup.HeaderInclude, strCenter As String = GlobalPageSetup.HeaderTextCenter
        GlobalPageSetup.MarginLeft = 0.75
        GlobalPageSetup.HeaderInclude = True
        GlobalPageSetup.HeaderTextCenter = "Page &p of &P"
        GlobalPageSetup.SavePageSetupSettings()
        GlobalPrintSystem = New clsPrintSystem
        Assert.Equal(0.75, GlobalPageSetup.MarginLeft)
        Assert.True(GlobalPageSetup.HeaderInclude)
        Assert.Equal("Page &p of &P", GlobalPageSetup.HeaderTextCenter)
        Assert.Equal(1, PrintedPages("One page"))
        GlobalPageSetup.MarginLeft = dblMargin
        GlobalPageSetup.HeaderInclude = blnHeader
        GlobalPageSetup.HeaderTextCenter = strCenter
        GlobalPageSetup.SavePageSetupSettings()
    End Sub

    <Fact>
    Public Sub ViewerOpensAndSavesFiles()
        Dim strIn As String = IO.Path.GetTempFileName(), strOut As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(strIn, "first" & vbLf & "second")
        Assert.True(frmViewer.OpenFile(strIn))
        Assert.Equal("first" & vbLf & "second", frmViewer.rtbTextViewer.Text.Replace(vbCr, ""))
        frmViewer.rtbTextViewer.AppendText(vbLf & "third")
        frmViewer.SaveFile(strOut)
        Assert.Equal("first" & vbLf & "second" & vbLf & "third", IO.File.ReadAllText(strOut).Replace(vbCr, ""))
        Assert.Equal(IO.Path.GetDirectoryName(strOut), ImageDirectory)
    End Sub
End Class
