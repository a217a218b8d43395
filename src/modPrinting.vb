' Prints or previews the text of a RichTextBox through one shared PrintDocument. Pages get
' multi-row left, center and right headers and footers whose codes expand to dates, page numbers
' and file and user names, plus optional line numbers, wrapping or clipping of long lines,
' form-feed page breaks, page ranges and printing of the selected lines. GlobalPrint_Start either
' opens the preview dialog or goes through LocalStartPrint, which shows the print dialog, records
' the chosen range in module fields and calls Print. The BeginPrint handler then works out
' margins, fonts and header and footer rows, counts the pages with a non-drawing pass when &P is
' used, and sets the character range; each PrintPage event lays out one page through PrintPage,
' continuing from the character cursor the previous page left in module state. Text comparisons
' here are case-insensitive by default, and the code substitutions opt back into binary comparison
' where case tells codes apart.
Option Compare Text

Imports System.Drawing.Printing

Imports System.Runtime.InteropServices

Public Module modPrinting

#Region "   Definitions & Variables"

    '*************************************************************************************************************
    '*************************************************************************************************************
    '*****     Define Objects & Variables

    Public GlobalPrintingFilename As String = ""
    ''' <summary>
    ''' The control whose text is printed; LocalStartPrint reads its selection and BeginPrint,
    ''' SetPrintingRange and PrintPage read its text and line indexes, so it must be set before
    ''' printing starts.
    ''' </summary>
    Public GlobalPrintingFromTextbox As System.Windows.Forms.RichTextBox = Nothing

    ''' <summary>
    ''' File name without its folder, or "Unnamed"; set by GlobalPrint_Start and used as the
    ''' document name and for the &amp;f code.
    ''' </summary>
    Private PrintingFilename_Short As String = ""
    ''' <summary>
    ''' Number of the last page, found by the counting pass in BeginPrint and substituted for
    ''' &amp;P; it keeps the previous job's value when no header or footer uses &amp;P.
    ''' </summary>
    Private TotalPageCount As Integer = 0
    ''' <summary>
    ''' Set in BeginPrint when any header or footer part contains an uppercase &amp;P, which
    ''' triggers the counting pass.
    ''' </summary>
    Private NeedTotalPageCount As Boolean = False

    Public GlobalPrintSystem As clsPrintSystem
    Public GlobalPageSetup As clsPageSetup
    Public GlobalPrintDialog As PrintDialog
    Public GlobalPrintPreviewDialog As PrintPreviewDialog
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint, PrintPage and EndPrint handlers at the end of the
    ''' module follow whatever document is assigned here.
    ''' </summary>
    Public WithEvents GlobalPrintDocument As PrintDocument
    Public GlobalPrinterSettings As Printing.PageSettings

    Public GlobalPrinterFont As Drawing.Font

    Private PrintingLine As Long
    ''' <summary>
    ''' 1-based number of the page being laid out; PrintPage advances it after each page, drawn or
    ''' not, so after a page it is one past that page.
    ''' </summary>
    Private PrintingPage As Integer
    Private StartPrintAtPage As Integer         ' Printing cannot start before the 1st page
    ''' <summary>
    ''' With StartPrintAtPage, the inclusive page range chosen in the print dialog; read only when
    ''' PrintPageRange is set.
    ''' </summary>
    Private EndPrintAtPage As Integer
    ''' <summary>
    ''' 0-based first and last text lines of a selection print, set in SetPrintingRange.
    ''' </summary>
    Private StartPrintAtLine As Long
    Private EndPrintAtLine As Long
    ''' <summary>
    ''' GlobalPrint_Start or LocalStartPrint sets exactly one of these three to say what the job
    ''' prints.
    ''' </summary>
    Private PrintPageRange As Boolean
    Private PrintTextSelection As Boolean
    Private PrintAll As Boolean
    ''' <summary>
    ''' Zero-padded number format followed by ": " for line numbers, sized in BeginPrint to the
    ''' digit count of the line total; empty when numbering is off.
    ''' </summary>
    Private PrintLineNumbersFormat As String = ""
    ''' <summary>
    ''' True while the preview dialog runs; it selects paper-relative coordinates and no point
    ''' scaling, and EndPrint clears it.
    ''' </summary>
    Private UsingPrintPreview As Boolean = False

    ''' <summary>
    ''' 0-based text line of the row being printed, recomputed from the cursor on every pass of
    ''' PrintPage's row loop.
    ''' </summary>
    Private PrintingAtLineIndex As Long
    Private PrintingAtCharIndexInLine As Integer
    ''' <summary>
    ''' The cursor that carries the layout from one PrintPage call to the next; only PrintPage and
    ''' SetPrintingRange move it.
    ''' </summary>
    Private PrintingAtCharIndex As Long
    Private PrintingToCharIndex As Long
    Private PrintingLineNumbers As Boolean

    ''' <summary>
    ''' Created anew in BeginPrint from GlobalPageSetup for each job, after the previous job's fonts
    ''' are disposed.
    ''' </summary>
    Private PrinterMainBodyFont As Font
    Private PrinterHeaderFont As Font
    Private PrinterFooterFont As Font

    ''' <summary>
    ''' Drawing tools shared by all pages for the life of the module; pen widths are in the
    ''' graphics' page units.
    ''' </summary>
    Private PrinterSolidBlackBrush As New SolidBrush(Color.Black)
    Private PrinterSolidBlueBrush As New SolidBrush(Color.Blue)
    Private Pen_00p25 As New Pen(PrinterSolidBlackBrush, 0.25)
    Private Pen_00p50 As New Pen(PrinterSolidBlackBrush, 0.5)
    Private Pen_00p75 As New Pen(PrinterSolidBlackBrush, 0.75)
    Private Pen_01p00 As New Pen(PrinterSolidBlackBrush, 1.0)
    Private Pen_01p50 As New Pen(PrinterSolidBlackBrush, 1.5)
    Private Pen_02p00 As New Pen(PrinterSolidBlackBrush, 2.0)
    Private Pen_00p25Blue As New Pen(PrinterSolidBlueBrush, 0.25)

    ''' <summary>
    ''' Header and footer parts after code expansion, one element per printed row, split at carriage
    ''' returns.
    ''' </summary>
    Private strArrayHeaderLeft() As String
    Private strArrayHeaderCenter() As String
    Private strArrayHeaderRight() As String
    Private strArrayFooterLeft() As String
    Private strArrayFooterCenter() As String
    Private strArrayFooterRight() As String

    ''' <summary>
    ''' Set in BeginPrint for each part whose text holds a page or time code, so PrintHeader and
    ''' PrintFooter expand it again on every page.
    ''' </summary>
    Private blnUpdateNewPageHeaderLeft As Boolean = False
    Private blnUpdateNewPageHeaderCenter As Boolean = False
    Private blnUpdateNewPageHeaderRight As Boolean = False
    Private blnUpdateNewPageFooterLeft As Boolean = False
    Private blnUpdateNewPageFooterCenter As Boolean = False
    Private blnUpdateNewPageFooterRight As Boolean = False

    ''' <summary>
    ''' The body's vertical bounds, written by PrintHeader and PrintFooter on each page and read by
    ''' PrintPage's row loop.
    ''' </summary>
    Private yPositionBelowHeader As Single = 0
    Private yPositionAboveFooter As Single = 0
    Private xPos As Single = 0
    Private yPos As Single = 0

    ''' <summary>
    ''' Page edges in hundredths of an inch in drawing coordinates, computed in BeginPrint; left and
    ''' top are where content starts, while right and bottom are coordinates of the far edges, not
    ''' widths.
    ''' </summary>
    Private PageLeftMargin As Single = 0
    Private PageTopMargin As Single = 0
    Private PageBottomMargin As Single = 0
    Private PageRightMargin As Single = 0
    Private PagePrintHeight As Single = 0
    Private PagePrintWidth As Single = 0
    Private TextHeight As Single = 0
    Private TextSize As New SizeF

    ''' <summary>
    ''' Hard printer margins plus one, subtracted from all four edges when printing; zero in
    ''' preview.
    ''' </summary>
    Private PageHardMarginX As Single = 0
    Private PageHardMarginY As Single = 0
    ''' <summary>
    ''' While True the PrintPage event draws nothing; BeginPrint sets it False only after its
    ''' counting pass and range setup.
    ''' </summary>
    Private Paginating As Boolean = True
    Private PrintThisPage As Boolean = True

    ''' <summary>
    ''' When True, PrintPage also draws the printable-area outline with both diagonals and an
    ''' "Origin" label, for checking alignment.
    ''' </summary>
    Private PrintPageBoundaries As Boolean = False

#End Region

#Region "   Routines - Printing"

    '*************************************************************************************************************
    '*************************************************************************************************************
    '*****     Routines - Printing

    Public Sub GlobalPrint_Start(Optional ByVal WithPreview As Boolean = False)
        ' Derives the short name used for the document name and the &f code.
        If String.IsNullOrEmpty(GlobalPrintingFilename) Then
            PrintingFilename_Short = "Unnamed"
        Else
            PrintingFilename_Short = My.Computer.FileSystem.GetName(GlobalPrintingFilename)
        End If

        ' The preview always covers every page, since no print dialog is shown to pick a range or
        ' selection.
        If WithPreview Then
            UsingPrintPreview = True
            PrintPageRange = False
            PrintTextSelection = False
            PrintAll = True
            ' Orientation from the page setup goes to both the document's and the printer's
            ' default page settings; BeginPrint reads the paper size from the document's in
            ' preview and from the printer's otherwise.
            GlobalPrintDocument.DefaultPageSettings.Landscape = GlobalPageSetup.Landscape
            GlobalPrintDocument.PrinterSettings.DefaultPageSettings.Landscape = GlobalPageSetup.Landscape
            GlobalPrintDialog.Document = GlobalPrintDocument
            ' Mono's preview leaves its own print controller on the document, which would catch the
            ' next print, so the one before it is put back. It reuses the printer's controller that
            ' Mono's print dialog leaves there, so it is given a plain one.
            Dim pcBeforePreview As PrintController = GlobalPrintDocument.PrintController
            GlobalPrintDocument.PrintController = New StandardPrintController
            Try
                With GlobalPrintPreviewDialog
                    .Document = GlobalPrintDocument
                    .ShowDialog()
                End With
                GlobalPrintDocument.PrintController = pcBeforePreview
            Catch ex As Exception
                MsgBox("The Printing Operation Failed")
                Exit Sub
            End Try
        Else
            ' Direct printing clears the preview flag first, because BeginPrint and PrintPage use
            ' it to pick the coordinate system.
            UsingPrintPreview = False
            LocalStartPrint()
        End If
    End Sub

    ''' <summary>
    ''' Shows the print dialog with all pages preselected and, on OK, records the chosen range in
    ''' the module flags, keeps the chosen orientation in the page setup and prints; Print then
    ''' raises BeginPrint, the PrintPage events and EndPrint. Cancelling prints nothing and leaves
    ''' the flags at all pages.
    ''' </summary>
    Private Sub LocalStartPrint()
        PrintPageRange = False
        PrintTextSelection = False
        PrintAll = True
        GlobalPrintDocument.DefaultPageSettings.Landscape = GlobalPageSetup.Landscape
        GlobalPrintDocument.PrinterSettings.DefaultPageSettings.Landscape = GlobalPageSetup.Landscape

        With GlobalPrintDialog
            .Document = GlobalPrintDocument
            .AllowPrintToFile = False
            .AllowSomePages = True
            ' The Selection choice is offered only while the text box has selected text.
            .AllowSelection = (GlobalPrintingFromTextbox.SelectionLength > 0)
            ' Each dialog opens at All pages, with FromPage and ToPage at 1.
            With .PrinterSettings
                .PrintRange = PrintRange.AllPages
                .ToPage = 1
                .FromPage = 1
            End With

            .UseEXDialog = True

            If .ShowDialog() = DialogResult.OK Then
                GlobalPrintDocument = .Document
                GlobalPrintDocument.DocumentName = PrintingFilename_Short
                ' An orientation changed in the dialog stays in the page setup for later jobs and
                ' previews.
                GlobalPageSetup.Landscape = .Document.DefaultPageSettings.Landscape

                ' Maps the dialog's choice to one of PrintAll, PrintPageRange and
                ' PrintTextSelection; PrintTextSelection stays False for some pages from the reset
                ' above, and any range other than all or some pages, such as Selection, prints the
                ' selected lines.
                Select Case .PrinterSettings.PrintRange
                    Case System.Drawing.Printing.PrintRange.AllPages
                        PrintAll = True
                        PrintPageRange = False
                        PrintTextSelection = False
                    Case System.Drawing.Printing.PrintRange.SomePages
                        PrintAll = False
                        PrintPageRange = True
                        StartPrintAtPage = .PrinterSettings.FromPage
                        EndPrintAtPage = .PrinterSettings.ToPage
                    Case Else
                        PrintAll = False
                        PrintPageRange = False
                        PrintTextSelection = True
                End Select

                GlobalPrintDocument.Print()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns the largest argument, or Int32.MinValue when none is given; PrintHeader and
    ''' PrintFooter use it to find the tallest of the three columns.
    ''' </summary>
    Private Function iMax(ParamArray intValues() As Integer) As Integer
        Dim intTemp As Integer = Int32.MinValue
        For ctr As Integer = 0 To UBound(intValues)
            If intValues(ctr) > intTemp Then
                intTemp = intValues(ctr)
            End If
        Next
        Return intTemp
    End Function

    ''' <summary>
    ''' Returns the largest argument as a Single, or Single.MinValue when none is given.
    ''' </summary>
    Private Function sMax(ParamArray sngValues() As Integer) As Single
        Dim sngTemp As Single = Single.MinValue
        For ctr As Integer = 0 To UBound(sngValues)
            If sngValues(ctr) > sngTemp Then
                sngTemp = sngValues(ctr)
            End If
        Next
        Return sngTemp
    End Function

    ''' <summary>
    ''' Returns the largest argument, or Double.MinValue when none is given.
    ''' </summary>
    Private Function dMax(ParamArray dblValues() As Double) As Double
        Dim dblTemp As Double = Double.MinValue
        For ctr As Integer = 0 To UBound(dblValues)
            If dblValues(ctr) > dblTemp Then
                dblTemp = dblValues(ctr)
            End If
        Next
        Return dblTemp
    End Function

    ''' <summary>
    ''' The 0-based index of the first character after the line: the start of the next line, or,
    ''' after the last line, which has no next line (-1), the length of the text.
    ''' </summary>
    Private Function FirstCharIndexAfterLine(ByVal lngLine As Long) As Long
        Dim lngIndex As Long = GlobalPrintingFromTextbox.GetFirstCharIndexFromLine(lngLine + 1)
        Return IIf(lngIndex < 0, GlobalPrintingFromTextbox.TextLength, lngIndex)
    End Function

    ''' <summary>
    ''' The printer's measurement graphics. Mono has none; there an image of 100 dots per inch
    ''' measures in the same hundredths of an inch.
    ''' </summary>
    Private Function MeasurementGraphics() As Graphics
        Try
            Return GlobalPrintDocument.PrinterSettings.CreateMeasurementGraphics(True)
        Catch ex As NotImplementedException
            Dim bmpMeasure As New Bitmap(1, 1)
            bmpMeasure.SetResolution(100, 100)
            Return Graphics.FromImage(bmpMeasure)
        End Try
    End Function

    ''' <summary>
    ''' Exchanges two values through their references; BeginPrint uses the Single overload to turn
    ''' portrait paper edges into landscape ones.
    ''' </summary>
    Private Sub Swap(ByRef intValue1 As Integer, ByRef intValue2 As Integer)
        Dim intTemp As Integer = intValue1
        intValue1 = intValue2
        intValue2 = intTemp
    End Sub

    Private Sub Swap(ByRef sngValue1 As Single, ByRef sngValue2 As Single)
        Dim sngTemp As Single = sngValue1
        sngValue1 = sngValue2
        sngValue2 = sngTemp
    End Sub

    Private Sub Swap(ByRef dblValue1 As Double, ByRef dblValue2 As Double)
        Dim dblTemp As Double = dblValue1
        dblValue1 = dblValue2
        dblValue2 = dblTemp
    End Sub

    ''' <summary>
    ''' Expands the codes: &amp;d and &amp;D give the short and long date, &amp;t and &amp;T the
    ''' time without and with seconds, &amp;p and &amp;P the current and total page, &amp;f and
    ''' &amp;F the short name and full path, &amp;u and &amp;U the system and entered user name, and
    ''' &amp;n the machine name. Binary comparison keeps lowercase and uppercase codes apart despite
    ''' Option Compare Text. For "Page &amp;p of &amp;P" on page 2 of 5 the result is "Page 2 of 5".
    ''' </summary>
    Private Function ReplacePrintCodes(ByVal strOriginal As String) As String
        If strOriginal.Length < 0 Then Return ""

        Dim strBuilder As String = strOriginal
        Dim strFilePath As String = GlobalPrintingFilename
        Dim strFileNameShort As String = PrintingFilename_Short

        Dim strDateShort As String = Format(Now, "MM/dd/yyyy")
        Dim strDateLong As String = Format(Now, "MMM dd,yyyy")
        Dim strTimeHourMinute As String = Format(Now, "hh:mm tt")
        Dim strTimeHourMinuteSeconds As String = Format(Now, "hh:mm:ss")
        ' PrintingPage and TotalPageCount are turned into text as they stand at the call, so page
        ' codes are current only when the text is expanded on that page.
        Dim strPageCurrent As String = PrintingPage
        Dim strPageTotal As String = TotalPageCount

        Dim strUsername As String = GlobalPageSetup.EnteredUsername
        ' Environ reads the USERNAME and COMPUTERNAME environment variables; where one is not set
        ' its code expands to nothing.
        Dim strSystemUser As String = Environ("USERNAME")
        Dim strMachineName As String = Environ("COMPUTERNAME")

        strBuilder = Replace(strBuilder, "&d", strDateShort, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&D", strDateLong, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&t", strTimeHourMinute, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&T", strTimeHourMinuteSeconds, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&p", strPageCurrent, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&P", strPageTotal, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&f", strFileNameShort, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&F", strFilePath, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&u", strSystemUser, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&U", strUsername, 1, -1, CompareMethod.Binary)
        strBuilder = Replace(strBuilder, "&n", strMachineName, 1, -1, CompareMethod.Binary)

        Return strBuilder
    End Function

    ''' <summary>
    ''' Keeps each character that is not a control character, a surrogate or a Unicode symbol, so
    ''' accented letters stay while tabs, line feeds, currency and math signs go. For "Total: 5 €"
    ''' followed by a line feed the result is "Total: 5 " with its trailing space.
    ''' </summary>
    Private Function RemoveNonASCIICharacters(ByVal strText As String) As String
        Dim strCleaned As String = ""

        For ctr As Integer = 0 To strText.Length - 1
            If Not (Char.IsControl(strText, ctr) Or Char.IsHighSurrogate(strText, ctr) Or Char.IsLowSurrogate(strText, ctr) Or Char.IsSurrogate(strText, ctr) Or Char.IsSurrogatePair(strText, ctr) Or Char.IsSymbol(strText, ctr)) Then
                strCleaned = strCleaned & strText.Chars(ctr)
            End If
        Next

        Return strCleaned
    End Function

    ''' <summary>
    ''' Cleans every element in place; the array is passed ByRef but not replaced.
    ''' </summary>
    Private Sub RemoveNonASCIICharactersArray(ByRef strArray() As String)
        For ctr As Integer = 0 To UBound(strArray)
            strArray(ctr) = RemoveNonASCIICharacters(strArray(ctr))
        Next
    End Sub

    ''' <summary>
    ''' True when the text holds a page code or a time code, which change from page to page. The
    ''' &amp;p test ignores case, so &amp;P also counts; the time codes are tested case-sensitively,
    ''' and dates are expanded only once per job.
    ''' </summary>
    Private Function UpdateTextOnNewPage(ByVal strText As String) As Boolean
        Return (InStr(strText, "&p", CompareMethod.Text) > 0 Or InStr(strText, "&t", CompareMethod.Binary) > 0 Or InStr(strText, "&T", CompareMethod.Binary) > 0)
    End Function

    ''' <summary>
    ''' Expands the codes in one header or footer part, splits it into rows at carriage returns and
    ''' cleans each row. The line feed of a CR LF pair stays at the start of the next row and is
    ''' removed there as a control character, so "A", CR LF, "B" yields the rows "A" and "B". An
    ''' empty part yields one empty row.
    ''' </summary>
    Private Sub PrepareHeaderFooterText(ByVal strSource As String, ByRef strArray() As String)
        Dim strTemp As String = ReplacePrintCodes(strSource)
        If IsNothing(strTemp) Then
            strArray = Nothing
        Else
            strArray = strTemp.Split(Chr(13))
            RemoveNonASCIICharactersArray(strArray)
        End If
    End Sub

    ''' <summary>
    ''' Lays out the header's three columns from the top margin and sets yPositionBelowHeader, the
    ''' top of the body. It also runs for non-drawing passes with blnPrintPage False, so counted and
    ''' skipped pages get the same body area as printed ones. Parts flagged for per-page update are
    ''' expanded again first, picking up the current PrintingPage. Without a header the body starts
    ''' at the top margin.
    ''' </summary>
    Private Sub PrintHeader(ByVal UseGraphics As Drawing.Graphics, ByVal blnPrintPage As Boolean)
        Dim strTextLine As String = ""
        Dim intHeaderLines As Integer = 0
        Dim TextSize As New SizeF

        ' Line heights are taken at 100 dots per inch, in the hundredths of an inch of the layout,
        ' whatever unit the graphics use.
        TextHeight = PrinterHeaderFont.GetHeight(100)
        intHeaderLines = 0
        yPositionBelowHeader = PageTopMargin

        With GlobalPageSetup
            strTextLine = ""

            If Not .HeaderInclude Then Exit Sub

            If blnUpdateNewPageHeaderLeft Then PrepareHeaderFooterText(.HeaderTextLeft, strArrayHeaderLeft)
            If blnUpdateNewPageHeaderCenter Then PrepareHeaderFooterText(.HeaderTextCenter, strArrayHeaderCenter)
            If blnUpdateNewPageHeaderRight Then PrepareHeaderFooterText(.HeaderTextRight, strArrayHeaderRight)

            Dim intSizeLeft As Integer = 0
            Dim intSizeCenter As Integer = 0
            Dim intSizeRight As Integer = 0

            If Not IsNothing(strArrayHeaderLeft) Then intSizeLeft = strArrayHeaderLeft.Length
            If Not IsNothing(strArrayHeaderCenter) Then intSizeCenter = strArrayHeaderCenter.Length
            If Not IsNothing(strArrayHeaderRight) Then intSizeRight = strArrayHeaderRight.Length

            ' The block is one row taller than the tallest column, leaving a blank row under the
            ' header. With left holding 2 rows, center 1 and right 1, and a line height of 15
            ' hundredths, the body starts 45 below the top margin.
            intHeaderLines = iMax(intSizeLeft, intSizeCenter, intSizeRight) + 1
            yPositionBelowHeader = PageTopMargin + (TextHeight * intHeaderLines)

            If .HeaderDrawLineSeparator Then
                If blnPrintPage Then UseGraphics.DrawLine(Pen_00p50, PageLeftMargin, yPositionBelowHeader, PageRightMargin, yPositionBelowHeader)
                ' Below the separator a quarter-row gap is added before the body.
                yPositionBelowHeader += (TextHeight / 4)
            End If

            Dim PrintLineNumber As Integer = 0
            xPos = PageLeftMargin
            yPos = PageTopMargin

            ' Each column restarts at the top margin; empty rows draw nothing but still take a
            ' row, so the columns stay aligned.
            If Not IsNothing(strArrayHeaderLeft) Then
                For PrintLineNumber = 0 To UBound(strArrayHeaderLeft)
                    strTextLine = strArrayHeaderLeft(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterHeaderFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If

            ' Center rows are centred between the left and right margins by their measured width.
            Dim xCenterOfPage As Double = (PageLeftMargin + PageRightMargin) / 2.0#
            yPos = PageTopMargin

            If Not IsNothing(strArrayHeaderCenter) Then
                For PrintLineNumber = 0 To UBound(strArrayHeaderCenter)
                    strTextLine = strArrayHeaderCenter(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        TextSize = UseGraphics.MeasureString(strTextLine, PrinterHeaderFont)
                        xPos = xCenterOfPage - (TextSize.Width / 2.0#)
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterHeaderFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If

            yPos = PageTopMargin

            If Not IsNothing(strArrayHeaderRight) Then
                For PrintLineNumber = 0 To UBound(strArrayHeaderRight)
                    strTextLine = strArrayHeaderRight(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        TextSize = UseGraphics.MeasureString(strTextLine, PrinterHeaderFont)
                        ' Right rows end exactly at the right margin.
                        xPos = PageRightMargin - (TextSize.Width)
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterHeaderFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirrors PrintHeader at the bottom: it sets yPositionAboveFooter, the lowest point a body row
    ''' may reach, and draws the footer columns when blnPrintPage is set. Without a footer the limit
    ''' is a quarter row above the bottom margin.
    ''' </summary>
    Private Sub PrintFooter(ByVal UseGraphics As Drawing.Graphics, ByVal blnPrintPage As Boolean)
        Dim strTextLine As String = ""
        Dim intFooterLines As Integer = 0
        Dim TextSize As New SizeF

        TextHeight = PrinterFooterFont.GetHeight(100)
        intFooterLines = 0
        yPositionAboveFooter = PageBottomMargin - (TextHeight / 4)

        With GlobalPageSetup
            strTextLine = ""

            If Not .FooterInclude Then Exit Sub

            If blnUpdateNewPageFooterLeft Then PrepareHeaderFooterText(.FooterTextLeft, strArrayFooterLeft)
            If blnUpdateNewPageFooterCenter Then PrepareHeaderFooterText(.FooterTextCenter, strArrayFooterCenter)
            If blnUpdateNewPageFooterRight Then PrepareHeaderFooterText(.FooterTextRight, strArrayFooterRight)

            Dim intSizeLeft As Integer = 0
            Dim intSizeCenter As Integer = 0
            Dim intSizeRight As Integer = 0

            If Not IsNothing(strArrayFooterLeft) Then intSizeLeft = strArrayFooterLeft.Length
            If Not IsNothing(strArrayFooterCenter) Then intSizeCenter = strArrayFooterCenter.Length
            If Not IsNothing(strArrayFooterRight) Then intSizeRight = strArrayFooterRight.Length

            ' Rows are placed from the top of a block one row taller than the tallest column, so
            ' one blank row remains under the footer text. With the bottom margin at 1000, rows of
            ' 15 and two footer rows, the block starts at 955, the rows sit at 955 and 970, and
            ' 985 to 1000 stays empty.
            intFooterLines = iMax(intSizeLeft, intSizeCenter, intSizeRight) + 1
            Dim MarginAboveFooterLine As Single = PageBottomMargin - (TextHeight * intFooterLines)
            yPositionAboveFooter = MarginAboveFooterLine


            If .FooterDrawLineSeparator Then
                If blnPrintPage Then UseGraphics.DrawLine(Pen_00p50, PageLeftMargin, yPositionAboveFooter, PageRightMargin, yPositionAboveFooter)
                ' With a separator, the body must end a full row above the line drawn at the
                ' footer block's top.
                yPositionAboveFooter -= TextHeight
            End If

            Dim PrintLineNumber As Integer = 0
            xPos = PageLeftMargin
            yPos = MarginAboveFooterLine

            If Not IsNothing(strArrayFooterLeft) Then
                For PrintLineNumber = 0 To UBound(strArrayFooterLeft)
                    strTextLine = strArrayFooterLeft(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterFooterFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If

            Dim xCenterOfPage As Double = (PageLeftMargin + PageRightMargin) / 2.0#
            yPos = MarginAboveFooterLine

            If Not IsNothing(strArrayFooterCenter) Then
                For PrintLineNumber = 0 To UBound(strArrayFooterCenter)
                    strTextLine = strArrayFooterCenter(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        TextSize = UseGraphics.MeasureString(strTextLine, PrinterFooterFont)
                        xPos = xCenterOfPage - (TextSize.Width / 2.0#)
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterFooterFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If

            yPos = MarginAboveFooterLine

            If Not IsNothing(strArrayFooterRight) Then
                For PrintLineNumber = 0 To UBound(strArrayFooterRight)
                    strTextLine = strArrayFooterRight(PrintLineNumber)
                    If strTextLine.Length > 0 Then
                        TextSize = UseGraphics.MeasureString(strTextLine, PrinterFooterFont)
                        xPos = PageRightMargin - (TextSize.Width)
                        If blnPrintPage Then UseGraphics.DrawString(strTextLine, PrinterFooterFont, PrinterSolidBlackBrush, xPos, yPos)
                    End If
                    yPos += TextHeight
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lays out one page starting at the cursor PrintingAtCharIndex, draws it only when
    ''' blnPrintPage is set, and leaves the cursor at the first character of the next page.
    ''' blnHasMorePages comes back False once the cursor reaches PrintingToCharIndex. PrintingPage
    ''' is advanced on every path out, so the counting pass, skipped pages and printed pages number
    ''' pages alike.
    ''' </summary>
    Private Sub PrintPage(ByVal UseGraphics As Drawing.Graphics, ByVal blnPrintPage As Boolean, ByRef blnHasMorePages As Boolean)
        blnHasMorePages = True

        xPos = PageLeftMargin
        yPos = PageTopMargin

        ' The header and footer run first because they set the vertical bounds the body loop below
        ' keeps to.
        PrintHeader(UseGraphics, blnPrintPage)
        PrintFooter(UseGraphics, blnPrintPage)
        ' The header and footer set their own fonts' heights; the body rows are spaced by its own.
        TextHeight = PrinterMainBodyFont.GetHeight(100)

#Region "   Print Page Boundaries"

        ' A diagnostic drawing of the printable area: the paper less the hard margins, plus one
        ' unit, on each side.
        If PrintPageBoundaries And blnPrintPage Then
            ' Print printable area
            UseGraphics.DrawString("Origin", PrinterMainBodyFont, PrinterSolidBlackBrush, (-TextHeight * 1), -(TextHeight / 4))

            With GlobalPrintDocument.PrinterSettings.DefaultPageSettings
                Dim X1 As Single = Nothing
                Dim X2 As Single = Nothing
                Dim Y1 As Single = Nothing
                Dim Y2 As Single = Nothing
                Dim CalculatedPrintingAreaHeight As Integer = Nothing
                Dim CalculatedPrintingAreaWidth As Integer = Nothing

                X1 = .HardMarginX + 1
                Y1 = .HardMarginY + 1

                X2 = X1
                Y2 = Y1

                With .PaperSize
                    ' CalculatedPrintingAreaHeight holds the horizontal extent and
                    ' CalculatedPrintingAreaWidth the vertical one, as their use as the
                    ' rectangle's width and height shows; landscape takes them from the paper's
                    ' height and width.
                    If GlobalPageSetup.Landscape Then
                        CalculatedPrintingAreaHeight = .Height - X1 - X2
                        CalculatedPrintingAreaWidth = .Width - Y1 - Y2
                    Else
                        CalculatedPrintingAreaHeight = .Width - X1 - X2
                        CalculatedPrintingAreaWidth = .Height - Y1 - Y2
                    End If
                End With

                ' In preview the coordinates start at the paper's corner, so the area is offset by
                ' the hard margins; when printing the layout treats 0, 0 as the printable area's
                ' corner, as BeginPrint's subtraction of the hard margins does.
                If UsingPrintPreview Then
                    UseGraphics.DrawRectangle(Pen_02p00, X1, Y1, CalculatedPrintingAreaHeight, CalculatedPrintingAreaWidth)
                    UseGraphics.DrawLine(Pen_01p50, X1, Y1, X1 + CalculatedPrintingAreaHeight, Y1 + CalculatedPrintingAreaWidth)
                    UseGraphics.DrawLine(Pen_01p00, X1, Y1 + CalculatedPrintingAreaWidth, X1 + CalculatedPrintingAreaHeight, Y1)
                Else
                    UseGraphics.DrawRectangle(Pen_02p00, 0, 0, CalculatedPrintingAreaHeight, CalculatedPrintingAreaWidth)
                    UseGraphics.DrawLine(Pen_01p50, 0, 0, CalculatedPrintingAreaHeight, CalculatedPrintingAreaWidth)
                    UseGraphics.DrawLine(Pen_01p00, 0, CalculatedPrintingAreaWidth, CalculatedPrintingAreaHeight, 0)
                End If
            End With
        End If

        ' Every preview page shows the printable area as a thin blue outline. For Letter paper of
        ' 850 by 1100 in portrait with hard margins of 25, the rectangle starts at 25, 25 and is
        ' 800 wide and 1050 high.
        If UsingPrintPreview Then
            With GlobalPrintDocument.PrinterSettings.DefaultPageSettings
                Dim X1 As Single = Nothing
                Dim X2 As Single = Nothing
                Dim Y1 As Single = Nothing
                Dim Y2 As Single = Nothing
                Dim CalculatedPrintingAreaHeight As Integer = Nothing
                Dim CalculatedPrintingAreaWidth As Integer = Nothing

                X1 = .HardMarginX
                Y1 = .HardMarginY

                X2 = X1
                Y2 = Y1

                With .PaperSize
                    If GlobalPageSetup.Landscape Then
                        CalculatedPrintingAreaHeight = .Height - X1 - X2
                        CalculatedPrintingAreaWidth = .Width - Y1 - Y2
                    Else
                        CalculatedPrintingAreaHeight = .Width - X1 - X2
                        CalculatedPrintingAreaWidth = .Height - Y1 - Y2
                    End If
                End With

                UseGraphics.DrawRectangle(Pen_00p25Blue, X1, Y1, CalculatedPrintingAreaHeight, CalculatedPrintingAreaWidth)
            End With
        End If

#End Region   'Print Page Boundaries"

        xPos = PageLeftMargin
        ' Body rows start below the header block.
        yPos = yPositionBelowHeader

        With GlobalPrintingFromTextbox
            Dim strTextFromLine As String = ""
            Dim intPageBreakCharPosition As Integer = 0
            Dim strWork As String = ""

            ' Prefix for continuation rows of a wrapped line: blanks as many characters long as
            ' the line number format when numbering, otherwise ">>".
            strWork = IIf(GlobalPageSetup.PrintLineNumbers, Space(PrintLineNumbersFormat.Length), ">>")
            Dim strLineNumberFormat As String = ""

            Dim CharsToPosition As Long = Nothing
            Dim CharsFromPosition As Long = Nothing
            Dim strTextToPrint As String = ""
            Dim BackCharsCount As Integer = 0

            ' Each pass prints the text from the cursor to the end of its line as one or more
            ' rows; the loop stops when another full row would pass the footer limit or the range
            ' is used up.
            Do While (yPos + TextHeight <= yPositionAboveFooter And PrintingAtCharIndex < PrintingToCharIndex)
                ' The cursor is 1-based; CharsFromPosition and CharsToPosition are 0-based indexes
                ' of the first and last character of this pass, the last being the line break. For
                ' "ab", newline, "cd" and a cursor of 1 they are 0 and 2, Mid takes "ab" with its
                ' newline, and the cursor then moves to 4, the "c".
                CharsFromPosition = PrintingAtCharIndex - 1
                PrintingAtLineIndex = .GetLineFromCharIndex(CharsFromPosition)
                CharsToPosition = FirstCharIndexAfterLine(PrintingAtLineIndex) - 1

                If GlobalPageSetup.PrintLineNumbers Then
                    ' Numbers count text lines from 1; with the format "000: " line index 6 prints
                    ' as "007: ".
                    strLineNumberFormat = Format(PrintingAtLineIndex + 1, PrintLineNumbersFormat)
                End If
                strTextFromLine = Mid(.Text, CharsFromPosition + 1, CharsToPosition - CharsFromPosition + 1)
                ' Only the first form feed in the taken text is handled on this pass.
                intPageBreakCharPosition = InStr(strTextFromLine, vbFormFeed, CompareMethod.Binary)

                If intPageBreakCharPosition > 0 Then
                    If GlobalPageSetup.IgnorePageBreaks Then
                        ' An ignored page break prints as a blank.
                        Mid(strTextFromLine, intPageBreakCharPosition, 1) = " "
                    Else
                        ' A form feed at the start of the pass ends the page: with numbering only
                        ' the line number is drawn, the cursor steps over the form feed, and the
                        ' rest of the line starts the next page.
                        If intPageBreakCharPosition = 1 Then
                            If GlobalPageSetup.PrintLineNumbers Then
                                If blnPrintPage Then UseGraphics.DrawString(strLineNumberFormat, PrinterMainBodyFont, PrinterSolidBlackBrush, xPos, yPos)
                            End If

                            PrintingPage += 1
                            PrintingAtCharIndex += 1
                            blnHasMorePages = (PrintingAtCharIndex < PrintingToCharIndex)
                            Exit Sub
                        Else
                            ' Only the text before the form feed is measured and printed on this
                            ' line. The next pass starts at the form feed, which ends the page.
                            strTextFromLine = Mid(strTextFromLine, 1, intPageBreakCharPosition - 1)
                            ' The pass now ends on the character before the form feed. From a
                            ' start index of 10 with the form feed third, it ends at 11 and the
                            ' cursor moves to 13, the form feed's 1-based position.
                            CharsToPosition = CharsFromPosition + intPageBreakCharPosition - 2
                        End If
                    End If
                End If

                strTextToPrint = strLineNumberFormat & strTextFromLine
                TextSize = UseGraphics.MeasureString(strTextToPrint, PrinterMainBodyFont)

                ' A line that fits is drawn on one row and the cursor moves to the start of the
                ' next line.
                If PageLeftMargin + TextSize.Width <= PageRightMargin Then
                    If blnPrintPage Then UseGraphics.DrawString(strTextToPrint, PrinterMainBodyFont, PrinterSolidBlackBrush, xPos, yPos)
                    PrintingAtCharIndex = CharsToPosition + 2
                Else
                    ' Too wide: the line is cut into rows character by character, not at word
                    ' boundaries. ctrSubstring is the 1-based position in strTextFromLine where
                    ' the current row starts.
                    Dim ctrSubstring As Integer = 1
                    Do While (ctrSubstring <= strTextFromLine.Length)
                        ' Each row starts from the whole remainder and drops one character from
                        ' its end until prefix and text fit between the margins.
                        BackCharsCount = strTextFromLine.Length + 1

                        Dim strTempLineFormat As String = ""
                        ' Only the first row carries the line number; later rows carry the
                        ' continuation prefix.
                        strTempLineFormat = IIf(ctrSubstring = 1, strLineNumberFormat, strWork)

                        Do
                            BackCharsCount -= 1
                            strTextToPrint = strTempLineFormat & Mid(strTextFromLine, ctrSubstring, BackCharsCount - ctrSubstring + 1)
                            TextSize = UseGraphics.MeasureString(strTextToPrint, PrinterMainBodyFont)
                        Loop While (PageLeftMargin + TextSize.Width > PageRightMargin)

                        If blnPrintPage Then UseGraphics.DrawString(strTextToPrint, PrinterMainBodyFont, PrinterSolidBlackBrush, xPos, yPos)
                        yPos += TextHeight
                        ' With word wrap the remainder continues on following rows; without it the
                        ' row is cut at the margin and the pass moves on to the next line.
                        If GlobalPageSetup.WordWrap Then
                            ' Continue to print the text after wrap ...
                            PrintingAtCharIndex = PrintingAtCharIndex + (BackCharsCount - ctrSubstring + 1)
                            ' If "abcdefgh" starts at cursor 20 and five characters fit, the
                            ' cursor moves to 25 and the next row starts at "f".
                            ctrSubstring = BackCharsCount + 1
                        Else
                            ' Refuse to print the rest of the text that overflows the right margin ...
                            PrintingAtCharIndex = CharsToPosition + 2
                            ctrSubstring = strTextFromLine.Length + 1
                        End If

                        ' The page can end inside a wrapped line, when its next row would not end
                        ' above the footer. PrintingAtCharIndex already points past the part that
                        ' was printed.
                        If yPos + TextHeight > yPositionAboveFooter Then
                            blnHasMorePages = (PrintingAtCharIndex < PrintingToCharIndex)
                            PrintingPage += 1
                            Exit Sub
                        End If
                    Loop
                    ' Wrapped rows already moved yPos down, so one step is undone before the
                    ' common step below.
                    yPos -= TextHeight
                End If
                yPos += TextHeight
            Loop
            ' Reached when the page is full or the range has ended; the cursor stays where the
            ' next page continues.
            blnHasMorePages = (PrintingAtCharIndex < PrintingToCharIndex)
        End With

        PrintingPage += 1
    End Sub

    ''' <summary>
    ''' Serves each page request: it sets the printer scaling, lays out pages before a chosen range
    ''' without drawing them, prints one page and ends the job after the range.
    ''' </summary>
    Private Sub GlobalPrint_PrintPageEvent(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles GlobalPrintDocument.PrintPage
        Dim blnHasMorePages As Boolean = True

        ' The counting pass calls PrintPage directly rather than through this event.
        If Paginating Then Exit Sub

        ' Mono's printer graphics place shapes in hundredths of an inch but text in points. In
        ' points scaled by 0.72 both land in hundredths of an inch, as the layout is worked out.
        ' The pages share one graphics there, so the scale is set, not added.
        If Not UsingPrintPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
        End If

        ' Pages before the range are laid out unseen, all within the first event, to move the
        ' cursor. For pages 3 to 4 the first event lays out pages 1 and 2 unseen and draws page 3,
        ' leaving PrintingPage at 4; the second draws page 4, PrintingPage becomes 5, and the job
        ' ends.
        If PrintPageRange Then
            Do While (PrintingPage < StartPrintAtPage And blnHasMorePages)
                PrintPage(e.Graphics, False, blnHasMorePages)
                e.HasMorePages = blnHasMorePages
            Loop
            ' The job ends at once when skipping has already passed the range's last page.
            If PrintingPage > EndPrintAtPage Then
                e.HasMorePages = False
                Exit Sub
            End If
        End If

        PrintPage(e.Graphics, True, blnHasMorePages)
        e.HasMorePages = blnHasMorePages

        ' After a page PrintingPage is one past it, so passing EndPrintAtPage means the last page
        ' in range was just printed.
        If PrintPageRange And PrintingPage > EndPrintAtPage Then e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Prepares a job before its first page: page edges, line number format, fonts, header and
    ''' footer rows and, when &amp;P is used, the total page count. It ends by resetting the page
    ''' counter and the character range, so the PrintPage events start from the first page.
    ''' </summary>
    Private Sub GlobalPrint__BeginPrintEvent(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles GlobalPrintDocument.BeginPrint

#Region "   Calc Page Borders"

        PageLeftMargin = 0
        PageTopMargin = 0

        ' Preview coordinates start at the paper's corner, so no hard margins are subtracted;
        ' PaperSize is in hundredths of an inch.
        If UsingPrintPreview Then
            With GlobalPrintPreviewDialog.Document.DefaultPageSettings
                PageHardMarginX = 0
                PageHardMarginY = 0

                With .PaperSize
                    PageRightMargin = .Width
                    PageBottomMargin = .Height
                End With
            End With
        Else
            ' When printing, the origin is taken to be the printable area's corner, so the hard
            ' margins, plus one, are subtracted from all edges below.
            With GlobalPrintDocument.PrinterSettings.DefaultPageSettings
                PageHardMarginX = .HardMarginX + 1
                PageHardMarginY = .HardMarginY + 1

                With .PaperSize
                    PageRightMargin = .Width
                    PageBottomMargin = .Height
                End With
            End With
        End If

        With GlobalPageSetup
            If .Landscape Then
                ' Landscape turns the paper: the right edge takes the paper's height and the
                ' bottom edge its width.
                Call Swap(PageRightMargin, PageBottomMargin)
            End If

            ' Page setup margins are multiplied by 100 into hundredths of an inch. For Letter
            ' portrait of 850 by 1100, margins of 1.0 and a hard margin of 18 on both axes, the
            ' edges come to left 81, right 731, top 81 and bottom 981.
            PageLeftMargin += .MarginLeft * 100.0
            PageTopMargin += .MarginTop * 100.0
            PageRightMargin -= .MarginRight * 100.0
            PageBottomMargin -= .MarginBottom * 100.0
        End With

        PageLeftMargin -= PageHardMarginX
        PageRightMargin -= PageHardMarginX
        PageTopMargin -= PageHardMarginY
        PageBottomMargin -= PageHardMarginY

        PagePrintHeight = PageBottomMargin - PageTopMargin
        PagePrintWidth = PageRightMargin - PageLeftMargin

#End Region   'Calc Page Borders

        With GlobalPageSetup
            PrintingLineNumbers = .PrintLineNumbers
            If PrintingLineNumbers Then
                ' The format has as many zeros as the line count has digits: 250 lines give "000:
                ' ".
                Dim intLengthFormatString As Integer = Len(CStr(GlobalPrintingFromTextbox.Lines.Length))
                PrintLineNumbersFormat = StrDup(intLengthFormatString, "0") & ": "
            Else
                PrintLineNumbersFormat = ""
            End If

            NeedTotalPageCount = False
            blnUpdateNewPageHeaderLeft = UpdateTextOnNewPage(.HeaderTextLeft)
            blnUpdateNewPageHeaderCenter = UpdateTextOnNewPage(.HeaderTextCenter)
            blnUpdateNewPageHeaderRight = UpdateTextOnNewPage(.HeaderTextRight)
            blnUpdateNewPageFooterLeft = UpdateTextOnNewPage(.FooterTextLeft)
            blnUpdateNewPageFooterCenter = UpdateTextOnNewPage(.FooterTextCenter)
            blnUpdateNewPageFooterRight = UpdateTextOnNewPage(.FooterTextRight)

            ' This expansion uses TotalPageCount from the previous job, or 0; when &P is present
            ' the rows are expanded again after the count below.
            PrepareHeaderFooterText(.HeaderTextLeft, strArrayHeaderLeft)
            PrepareHeaderFooterText(.HeaderTextCenter, strArrayHeaderCenter)
            PrepareHeaderFooterText(.HeaderTextRight, strArrayHeaderRight)
            PrepareHeaderFooterText(.FooterTextLeft, strArrayFooterLeft)
            PrepareHeaderFooterText(.FooterTextCenter, strArrayFooterCenter)
            PrepareHeaderFooterText(.FooterTextRight, strArrayFooterRight)

            ' The fonts must exist before the dry run below, because PrintPage measures with them.
            ' The last job's fonts are released first.
            If PrinterMainBodyFont IsNot Nothing Then PrinterMainBodyFont.Dispose()
            If PrinterHeaderFont IsNot Nothing Then PrinterHeaderFont.Dispose()
            If PrinterFooterFont IsNot Nothing Then PrinterFooterFont.Dispose()
            PrinterMainBodyFont = New Font(.MainBodyFontName, .MainBodyFontSize, .MainBodyFontStyle)
            PrinterHeaderFont = New Font(.HeaderFontName, .HeaderFontSize, .HeaderFontStyle)
            PrinterFooterFont = New Font(.FooterFontName, .FooterFontSize, .FooterFontStyle)

            ' Only an uppercase &P needs the counting pass.
            If InStr(.HeaderTextLeft, "&P", CompareMethod.Binary) > 0 Or InStr(.HeaderTextCenter, "&P", CompareMethod.Binary) > 0 Or InStr(.HeaderTextRight, "&P", CompareMethod.Binary) > 0 Or InStr(.FooterTextLeft, "&P", CompareMethod.Binary) > 0 Or InStr(.FooterTextCenter, "&P", CompareMethod.Binary) > 0 Or InStr(.FooterTextRight, "&P", CompareMethod.Binary) > 0 Then
                NeedTotalPageCount = True
            End If

            If NeedTotalPageCount Then
                Paginating = True
                Dim blnMorePages As Boolean = True
                PrintingPage = 1
                ' Only the text to be printed is counted, a selection's lines alone.
                SetPrintingRange()

                ' TotalPageCount takes the page number before each page is laid out, so it ends at
                ' the last page's number: three pages set it to 1, 2 and 3 and the loop stops
                ' after the third. The count covers the whole text or selection, not a chosen page
                ' range.
                Do
                    TotalPageCount = PrintingPage
                    PrintPage(MeasurementGraphics(), False, blnMorePages)
                Loop While blnMorePages
                ' Update header and footer page counting, now that the last page number is known

                PrepareHeaderFooterText(.HeaderTextLeft, strArrayHeaderLeft)
                PrepareHeaderFooterText(.HeaderTextCenter, strArrayHeaderCenter)
                PrepareHeaderFooterText(.HeaderTextRight, strArrayHeaderRight)
                PrepareHeaderFooterText(.FooterTextLeft, strArrayFooterLeft)
                PrepareHeaderFooterText(.FooterTextCenter, strArrayFooterCenter)
                PrepareHeaderFooterText(.FooterTextRight, strArrayFooterRight)
            End If

        End With

        ' From here the PrintPage events lay out pages; the counting pass moved the cursor, so the
        ' page counter and character range are set again.
        Paginating = False
        PrintingPage = 1
        PrintingAtLineIndex = 1
        PrintingAtCharIndexInLine = 1

        SetPrintingRange()

    End Sub

    ''' <summary>
    ''' Sets the characters to print: the whole text, or the whole lines of the selection.
    ''' </summary>
    Private Sub SetPrintingRange()
        With GlobalPrintingFromTextbox
            ' Both indexes are 1-based and the end is exclusive, so the whole text ends one past
            ' its length.
            PrintingAtCharIndex = 1
            PrintingToCharIndex = .TextLength + 1

            ' Only selection printing narrows the range; page ranges are handled by skipping pages
            ' in the PrintPage event.
            If PrintTextSelection Then
                If PrintAll Then
                    StartPrintAtLine = 0
                    EndPrintAtLine = .GetLineFromCharIndex(.TextLength)
                Else
                    StartPrintAtLine = .GetLineFromCharIndex(.SelectionStart)
                    ' The length of the selected text is taken, as Mono's SelectionLength
                    ' overcounts line breaks of CR LF.
                    EndPrintAtLine = .GetLineFromCharIndex(.SelectionStart + Len(.SelectedText) - 1)
                End If

                ' Selection printing widens to whole lines. It runs from the start of the first
                ' selected line to the start of the line after the last selected character,
                ' shifted to 1-based.
                PrintingAtCharIndex = .GetFirstCharIndexFromLine(StartPrintAtLine) + 1
                ' For "ab", newline, "cd", newline, "ef" with only "d" selected, both lines are 1
                ' and the range runs from 4 to 7 exclusive, which is "cd" with its newline.
                PrintingToCharIndex = FirstCharIndexAfterLine(EndPrintAtLine) + 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs after a job's last page. Clearing the preview flag makes any later run of the same
    ''' document lay out for the printer, with hard margins subtracted and the point scaling
    ''' applied.
    ''' </summary>
    Private Sub GlobalPrint_EndPrintEvent(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles GlobalPrintDocument.EndPrint
        If UsingPrintPreview Then
            UsingPrintPreview = False
        End If
    End Sub

#End Region   'Routines - Printing

End Module
