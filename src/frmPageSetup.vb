''' <summary>
''' A modal page-setup dialog that holds print options for a caller: margins, header and footer
''' text, flags such as landscape, word wrap and line numbers, and three print fonts. Most
''' properties read and write the dialog's controls directly, so the form's controls are the only
''' store for those values. The three fonts are kept in public fields that the font buttons update.
''' OK and Cancel both close the form and differ only in the Tag they leave behind ("1" or "0"), so
''' a caller can tell which button ended the dialog after it closes.
''' </summary>
Public Class frmPageSetup

    ''' <summary>
    ''' Font settings are stored as name, size in points and style rather than as Font objects. The
    ''' Font(String, Single, FontStyle) constructor used by the font buttons takes the size in
    ''' points, so each round trip keeps the same size.
    ''' </summary>
    Public MainBodyPrintFontName As String = "Courier New"
    Public MainBodyPrintFontSize As Single = 10
    Public MainBodyPrintFontStyle As FontStyle = FontStyle.Regular

    Public HeaderPrintFontName As String = "Courier New"
    Public HeaderPrintFontSize As Single = 10
    Public HeaderPrintFontStyle As FontStyle = FontStyle.Regular

    Public FooterPrintFontName As String = "Courier New"
    Public FooterPrintFontSize As Single = 10
    Public FooterPrintFontStyle As FontStyle = FontStyle.Regular


    Private Sub frmPageSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        ' "1" marks acceptance. Cancel writes "0", so Tag reflects the last button pressed, and
        ' the caller should check it after the dialog returns.
        Me.Tag = "1"
        ' Close ends the dialog as Hide does, and under Mono also enables the forms it disabled.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Tag = "0"
        Me.Close()
    End Sub

    Private Sub Margin_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginTop.GotFocus, txtMarginRight.GotFocus, txtMarginBottom.GotFocus, txtMarginLeft.GotFocus
        Dim txtbx As TextBox
        txtbx = sender
        ' Selecting the whole entry on focus lets typing replace the old margin at once instead of
        ' appending to it.
        txtbx.SelectAll()
    End Sub

    Private Sub Margin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginTop.LostFocus, txtMarginRight.LostFocus, txtMarginBottom.LostFocus, txtMarginLeft.LostFocus

        Dim number As Double
        Dim txtbx As TextBox
        txtbx = sender
        ' When parsing fails, TryParse leaves number at 0, so empty or non-numeric text becomes 0
        ' rather than raising an error.
        Double.TryParse(txtbx.Text, number)
        ' Negative margins are clamped to 0, which matches the rule the Margin property setters
        ' enforce.
        If number < 0 Then
            number = 0
        End If
        ' Rewriting the box in a fixed three-decimal form keeps it parseable for the Margin
        ' getters. For example, "1.5" becomes "1.500", and "-2" or "abc" becomes "0.000".
        txtbx.Text = Format(number, "0.000")

    End Sub

    Private Sub chkHeaderInclude_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHeaderInclude.CheckedChanged
        ' Going through the property setter rather than only reading Checked makes the header
        ' separator, labels and text boxes follow the checkbox's enabled state.
        IncludeHeader = chkHeaderInclude.Checked

    End Sub

    Private Sub chkFooterInclude_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFooterInclude.CheckedChanged
        ' Same as the header handler: the setter enables or disables all footer controls to match
        ' the checkbox.
        IncludeFooter = chkFooterInclude.Checked

    End Sub

    Private Sub chkPrintLineNumbers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintLineNumbers.CheckedChanged
        PrintLineNumbers = chkPrintLineNumbers.Checked
    End Sub

    ''' <summary>
    ''' These Boolean and String properties are thin pass-throughs to controls, so a value set
    ''' before ShowDialog is what the user sees and edits.
    ''' </summary>
    Public Property PrintLineNumbers() As Boolean
        Get
            Return chkPrintLineNumbers.Checked
        End Get
        Set(ByVal value As Boolean)
            chkPrintLineNumbers.Checked = value
        End Set
    End Property

    Public Property IgnorePageBreaks() As Boolean
        Get
            Return chkIgnorePageBreaks.Checked
        End Get
        Set(ByVal value As Boolean)
            chkIgnorePageBreaks.Checked = value
        End Set
    End Property

    Public Property WordWrap() As Boolean
        Get
            Return chkWordWrap.Checked
        End Get
        Set(ByVal value As Boolean)
            chkWordWrap.Checked = value
        End Set
    End Property

    Public Property Landscape() As Boolean
        Get
            Return chkLandscape.Checked
        End Get
        Set(ByVal value As Boolean)
            chkLandscape.Checked = value
        End Set
    End Property

    Public Property EnteredUsername() As String
        Get
            Return txtUser.Text
        End Get
        Set(ByVal value As String)
            txtUser.Text = value
        End Set
    End Property

    Public Property IncludeHeader() As Boolean
        Get
            Return chkHeaderInclude.Checked
        End Get
        Set(ByVal value As Boolean)
            chkHeaderInclude.Checked = value

            ' Setting Checked above raises CheckedChanged only when the value actually changes, so
            ' calling this setter from outside still updates the dependent controls here even when
            ' Checked was already equal.
            chkHeaderLineSeparator.Enabled = value
            lblHeaderLeft.Enabled = value
            lblHeaderCenter.Enabled = value
            lblHeaderRight.Enabled = value
            txtHeaderLeft.Enabled = value
            txtHeaderCenter.Enabled = value
            txtHeaderRight.Enabled = value
        End Set
    End Property

    Public Property IncludeFooter() As Boolean
        Get
            Return chkFooterInclude.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFooterInclude.Checked = value

            chkFooterLineSeparator.Enabled = value
            lblFooterLeft.Enabled = value
            lblFooterCenter.Enabled = value
            lblFooterRight.Enabled = value
            txtFooterLeft.Enabled = value
            txtFooterCenter.Enabled = value
            txtFooterRight.Enabled = value
        End Set
    End Property

    Public Property DrawHeaderLineSeparator() As Boolean
        Get
            Return chkHeaderLineSeparator.Checked
        End Get
        Set(ByVal value As Boolean)
            chkHeaderLineSeparator.Checked = value
        End Set
    End Property

    Public Property DrawFooterLineSeparator() As Boolean
        Get
            Return chkFooterLineSeparator.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFooterLineSeparator.Checked = value
        End Set
    End Property

    Public Property HeaderTextLeft() As String
        Get
            Return txtHeaderLeft.Text
        End Get
        Set(ByVal value As String)
            txtHeaderLeft.Text = value
        End Set
    End Property

    Public Property HeaderTextCenter() As String
        Get
            Return txtHeaderCenter.Text
        End Get
        Set(ByVal value As String)
            txtHeaderCenter.Text = value
        End Set
    End Property

    Public Property HeaderTextRight() As String
        Get
            Return txtHeaderRight.Text
        End Get
        Set(ByVal value As String)
            txtHeaderRight.Text = value
        End Set
    End Property

    Public Property FooterTextLeft() As String
        Get
            Return txtFooterLeft.Text
        End Get
        Set(ByVal value As String)
            txtFooterLeft.Text = value
        End Set
    End Property

    Public Property FooterTextCenter() As String
        Get
            Return txtFooterCenter.Text
        End Get
        Set(ByVal value As String)
            txtFooterCenter.Text = value
        End Set
    End Property

    Public Property FooterTextRight() As String
        Get
            Return txtFooterRight.Text
        End Get
        Set(ByVal value As String)
            txtFooterRight.Text = value
        End Set
    End Property

    Public Property MarginTop() As Double
        Get
            ' CDbl needs numeric text and raises an exception otherwise. The LostFocus handler and
            ' the setter both leave the box in "0.000" form, which keeps this conversion valid.
            Dim margin As Double = CDbl(txtMarginTop.Text)
            ' IIf returns Object and evaluates both branches, so CDbl converts the result back to
            ' Double. A value of -0.5 would yield 0.
            Return CDbl(IIf(margin < 0, 0.0, margin))
        End Get
        Set(ByVal value As Double)
            ' Negative input is clamped before formatting. For example, setting -1 shows "0.000"
            ' and setting 0.25 shows "0.250".
            If value < 0 Then
                value = 0
            End If
            txtMarginTop.Text = Format(value, "0.000")
        End Set
    End Property

    Public Property MarginBottom() As Double
        Get
            ' Same conversion and zero clamp as MarginTop, applied to the bottom box.
            Dim margin As Double = CDbl(txtMarginBottom.Text)
            Return CDbl(IIf(margin < 0, 0.0, margin))
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                value = 0
            End If
            txtMarginBottom.Text = Format(value, "0.000")
        End Set
    End Property

    Public Property MarginLeft() As Double
        Get
            ' Same conversion and zero clamp as MarginTop, applied to the left box.
            Dim margin As Double = CDbl(txtMarginLeft.Text)
            Return CDbl(IIf(margin < 0, 0.0, margin))
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                value = 0
            End If
            txtMarginLeft.Text = Format(value, "0.000")
        End Set
    End Property

    Public Property MarginRight() As Double
        Get
            ' Same conversion and zero clamp as MarginTop, applied to the right box.
            Dim margin As Double = CDbl(txtMarginRight.Text)
            Return CDbl(IIf(margin < 0, 0.0, margin))
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                value = 0
            End If
            txtMarginRight.Text = Format(value, "0.000")
        End Set
    End Property

    Private Sub btnHeaderFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeaderFont.Click
        ' The one font dialog is shared by all three font buttons, so its options are reapplied on
        ' every click before it is shown.
        With dlgPageSetupFont
            .ShowEffects = False
            .ShowColor = False
            .AllowVectorFonts = True
            .AllowScriptChange = False
            .AllowVerticalFonts = False
            .ScriptsOnly = True

            ' Preloading the dialog with the stored header font makes it open on the current
            ' choice.
            .Font = New Font(HeaderPrintFontName, HeaderPrintFontSize, HeaderPrintFontStyle)

            ' Only OK copies the chosen font back. Cancelling leaves the three header fields
            ' unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                With .Font
                    HeaderPrintFontName = .Name
                    ' SizeInPoints is stored so the value matches the point-based Font constructor
                    ' used when the dialog is next opened.
                    HeaderPrintFontSize = .SizeInPoints
                    HeaderPrintFontStyle = .Style
                End With
            End If
        End With
    End Sub

    Private Sub btnBodyFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBodyFont.Click
        With dlgPageSetupFont
            .ShowEffects = False
            .ShowColor = False
            .AllowVectorFonts = True
            .AllowScriptChange = False
            .AllowVerticalFonts = False
            .ScriptsOnly = True

            ' Same flow as the header button, reading from and writing to the main-body font
            ' fields.
            .Font = New Font(MainBodyPrintFontName, MainBodyPrintFontSize, MainBodyPrintFontStyle)

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                With .Font
                    MainBodyPrintFontName = .Name
                    MainBodyPrintFontSize = .SizeInPoints
                    MainBodyPrintFontStyle = .Style
                End With
            End If
        End With
    End Sub

    Private Sub btnFooterFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterFont.Click
        With dlgPageSetupFont
            .ShowEffects = False
            .ShowColor = False
            .AllowVectorFonts = True
            .AllowScriptChange = False
            .AllowVerticalFonts = False
            .ScriptsOnly = True

            ' Same flow as the header button, reading from and writing to the footer font fields.
            .Font = New Font(FooterPrintFontName, FooterPrintFontSize, FooterPrintFontStyle)

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                With .Font
                    FooterPrintFontName = .Name
                    FooterPrintFontSize = .SizeInPoints
                    FooterPrintFontStyle = .Style
                End With
            End If
        End With
    End Sub

    Private Sub btnPrintCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCodes.Click
        ' Builds a help listing of the ampersand codes that may be typed into the header and
        ' footer boxes. Nothing in this form expands them.
        Dim str As New System.Text.StringBuilder("")
        str.AppendLine("  &d - Date mm/dd/yyyy")
        str.AppendLine("  &D - Date mmmm dd, yyyy")
        str.AppendLine("  &t - Time hh:mm AMPM")
        str.AppendLine("  &T - Time hh:mm:ss")
        str.AppendLine("  &p - Page Number")
        str.AppendLine("  &P - Total Number of Pages")
        str.AppendLine("  &f - File Name")
        str.AppendLine("  &F - File Name w/ Full Path")
        str.AppendLine("  &u - System User Name")
        str.AppendLine("  &U - Entered User Name")
        ' Append instead of AppendLine leaves no trailing blank line at the bottom of the message
        ' box.
        str.Append("  &n - System Computer Name")

        MsgBox(str.ToString(), MsgBoxStyle.Information, "Special Print Codes")
    End Sub
End Class
