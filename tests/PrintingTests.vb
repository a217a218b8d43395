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
        Return PagesPrinted(GlobalPrintDocument).Length
    End Function

    ''' <summary>
    ''' The PDF's text, read with pdftotext and these options; pages end in form feeds.
    ''' </summary>
    Private Function PdfText(ByVal strPdf As String, ByVal strOptions As String) As String
        Return RunCommand("pdftotext", strOptions & " """ & strPdf & """ -")
    End Function

    Private Function PrintedLineNumbers(ByVal strText As String) As Integer()
        Return Regex.Matches(strText, "Line (\d{3})").Cast(Of Match)().Select(Function(m) CInt(m.Groups(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ViewerPrintsEveryLineOnceInsideTheMarginsAndPreviewsAfterPrinting()
        Dim rtb As RichTextBox = frmViewer.rtbTextViewer
        rtb.Text = String.Join(vbCrLf, Enumerable.Range(1, 180).Select(Function(i) "Line " & Format(i, "000") & " " & New String("x"c, If(i Mod 17 = 0, 120, 30))))
        With GlobalPageSetup
            .HeaderInclude = True : .HeaderDrawLineSeparator = True
            .HeaderTextLeft = "&f" : .HeaderTextCenter = "Page &p of &P" : .HeaderTextRight = "&d"
            .FooterInclude = True : .FooterFontSize = 6 : .FooterTextLeft = "Left" : .FooterTextCenter = "Centre" : .FooterTextRight = "Right"
            .PrintLineNumbers = True : .WordWrap = True
            .MarginLeft = 0.75 : .MarginRight = 0.75 : .MarginTop = 0.75 : .MarginBottom = 0.75
        End With
        Dim ClickPrint = Sub()
                             frmViewer.tsmiFile.PerformClick()
                             frmViewer.tsmiFilePrint.PerformClick()
                         End Sub
        ' Lines 10 to 20, selected through the line break of line 20, print as lines 10 to 20 on
        ' their one page.
        rtb.Select(rtb.GetFirstCharIndexFromLine(9), rtb.GetFirstCharIndexFromLine(20) - rtb.GetFirstCharIndexFromLine(9))
        Dim strSelection As String = PdfText(PrintedPdfs(Sub() AnswerDialog(ClickPrint, "&Selection", "OK")).Single(), "-layout")
        Assert.Equal(Enumerable.Range(10, 11), PrintedLineNumbers(strSelection))
        Assert.Contains("Page 1 of 1", strSelection)

        Dim strPdf As String = PrintedPdfs(Sub() AnswerDialog(ClickPrint, "OK")).Single()
        Dim strText As String = PdfText(strPdf, "-layout")
        Assert.Equal(Enumerable.Range(1, 180), PrintedLineNumbers(strText))
        Dim strPages() As String = strText.TrimEnd(vbFormFeed).Split(vbFormFeed)
        For intPage As Integer = 1 To strPages.Length
            Assert.Matches("Unnamed +Page " & intPage & " of " & strPages.Length & " +\d\d/\d\d/\d{4}", strPages(intPage - 1))
            Assert.Matches("Left +Centre +Right", strPages(intPage - 1))
        Next

        ' Every word lies inside the margins of 0.75 inch (54 points), less the hard margin.
        Dim strBoxes As String = PdfText(strPdf, "-bbox")
        Dim mPage As Match = Regex.Match(strBoxes, "<page width=""([\d.]+)"" height=""([\d.]+)""")
        Dim dblWidth As Double = Val(mPage.Groups(1).Value), dblHeight As Double = Val(mPage.Groups(2).Value)
        For Each mBox As Match In Regex.Matches(strBoxes, "xMin=""([\d.]+)"" yMin=""([\d.]+)"" xMax=""([\d.]+)"" yMax=""([\d.]+)""")
            Assert.InRange(Val(mBox.Groups(1).Value), 52, dblWidth - 54)
            Assert.InRange(Val(mBox.Groups(2).Value), 52, dblHeight - 54)
            Assert.InRange(Val(mBox.Groups(3).Value), 54, dblWidth - 53)
            Assert.InRange(Val(mBox.Groups(4).Value), 54, dblHeight - 53)
        Next
        ' On each page the body rows, spaced by the body font's height and not the smaller footer
        ' font's, do not overlap, and the last row of a full page ends above the footer's row.
        For Each strPage As String In strBoxes.Split({"<page "}, StringSplitOptions.None).Skip(1)
            Dim mWords() As Match = Regex.Matches(strPage, "yMin=""([\d.]+)"" xMax=""[\d.]+"" yMax=""([\d.]+)"">([^<]*)</word>").Cast(Of Match)().ToArray()
            Dim dblFooterTop As Double = Val(mWords.Single(Function(m) m.Groups(3).Value = "Left").Groups(1).Value)
            Dim dblRows() As Double = mWords.Select(Function(m) Val(m.Groups(1).Value)).Where(Function(d) d < dblFooterTop).Distinct().OrderBy(Function(d) d).ToArray()
            Dim dblPitch As Double = dblRows.Last() - dblRows(dblRows.Length - 2)
            Assert.InRange(dblPitch, mWords.Max(Function(m) Val(m.Groups(2).Value) - Val(m.Groups(1).Value)), dblHeight)
            Assert.InRange(dblFooterTop - dblRows.Last(), dblPitch, dblHeight)
        Next

        ' A preview after a print lays the pages out for the screen and prints none.
        Dim intPreviewPages As Integer = 0
        AddHandler GlobalPrintDocument.PrintPage, Sub() intPreviewPages += 1
        Assert.Empty(PrintedPdfs(Sub() AnswerDialog(Sub() frmViewer.tsmiFilePrintPreview.PerformClick())))
        Assert.Equal(strPages.Length, intPreviewPages)

    End Sub

    <Fact>
    Public Sub LastLineWithoutLineBreakIsPrinted()
        ' The page break ends page 1; the one-character last line, with no line break after it, is
        ' all of page 2.
        GlobalPageSetup.IgnorePageBreaks = False
        Assert.Equal(2, PrintedPages("Line 1" & vbCrLf & vbFormFeed & "X"))
        ' So does a page break inside a line.
        Assert.Equal(2, PrintedPages("Line 1" & vbFormFeed & "X"))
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
    Public Sub ViewerOpensAndSavesFilesInTheFontOfTheFirst()
        Dim strIn As String = IO.Path.GetTempFileName(), strOut As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(strIn, "first" & vbLf & "second")
        ' The edits of the text before are not undone on the opened file.
        frmViewer.rtbTextViewer.Text = "earlier text"
        frmViewer.rtbTextViewer.Select(0, 7)
        frmViewer.rtbTextViewer.SelectedText = "later"
        Assert.True(frmViewer.OpenFile(strIn))
        Assert.False(frmViewer.tsbUndo.Enabled Or frmViewer.cmsiUndo.Enabled)
        frmViewer.tsmiEdit.PerformClick()
        frmViewer.tsmiEditUndo.PerformClick()
        Assert.Equal("first" & vbLf & "second", frmViewer.rtbTextViewer.Text.Replace(vbCr, ""))
        frmViewer.rtbTextViewer.AppendText(vbLf & "third")
        frmViewer.SaveFile(strOut)
        Assert.Equal("first" & vbLf & "second" & vbLf & "third", IO.File.ReadAllText(strOut).Replace(vbCr, ""))
        Assert.Equal(IO.Path.GetDirectoryName(strOut), ImageDirectory)

        ' A second viewer shows its text in the first one's font, and names it.
        Dim frmSecond As New frmTextViewer
        frmSecond.Show()
        Assert.Equal("Courier New", frmSecond.tscboFont.Text)
        Assert.Equal(frmViewer.rtbTextViewer.Font.Name, frmSecond.rtbTextViewer.Font.Name)
    End Sub

    <Fact>
    Public Sub ViewerLeavesTheOpenedFileOnNewOrCloseAndAsksBeforeLosingText()
        Dim strIn As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(strIn, "kept")
        ' Close and New leave no file behind, so a later Save asks for a name.
        frmViewer.OpenFile(strIn)
        frmViewer.tsmiFileClose.PerformClick()
        Assert.Equal("", frmViewer.ViewFile)
        frmViewer.OpenFile(strIn)
        frmViewer.rtbTextViewer.Modified = True
        Assert.NotEqual("", AnswerMessageBox(Sub() frmViewer.tsmiFileNew.PerformClick()))
        Assert.Equal("", frmViewer.ViewFile)
        ' A close whose question is cancelled keeps the viewer open with its changed text.
        frmViewer.rtbTextViewer.Text = "unsaved"
        frmViewer.rtbTextViewer.Modified = True
        AnswerMessageBox(Sub() frmViewer.Close())
        Assert.True(frmViewer.Visible)
        Assert.Equal("unsaved", frmViewer.rtbTextViewer.Text)
    End Sub
End Class
