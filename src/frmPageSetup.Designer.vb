<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPageSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpbxHeader = New System.Windows.Forms.GroupBox()
        Me.lblHeaderRight = New System.Windows.Forms.Label()
        Me.lblHeaderCenter = New System.Windows.Forms.Label()
        Me.lblHeaderLeft = New System.Windows.Forms.Label()
        Me.txtHeaderRight = New System.Windows.Forms.TextBox()
        Me.txtHeaderCenter = New System.Windows.Forms.TextBox()
        Me.txtHeaderLeft = New System.Windows.Forms.TextBox()
        Me.chkHeaderLineSeparator = New System.Windows.Forms.CheckBox()
        Me.chkHeaderInclude = New System.Windows.Forms.CheckBox()
        Me.grpbxFooter = New System.Windows.Forms.GroupBox()
        Me.lblFooterRight = New System.Windows.Forms.Label()
        Me.lblFooterCenter = New System.Windows.Forms.Label()
        Me.lblFooterLeft = New System.Windows.Forms.Label()
        Me.txtFooterRight = New System.Windows.Forms.TextBox()
        Me.txtFooterCenter = New System.Windows.Forms.TextBox()
        Me.txtFooterLeft = New System.Windows.Forms.TextBox()
        Me.chkFooterLineSeparator = New System.Windows.Forms.CheckBox()
        Me.chkFooterInclude = New System.Windows.Forms.CheckBox()
        Me.grpbxMargins = New System.Windows.Forms.GroupBox()
        Me.txtMarginRight = New System.Windows.Forms.TextBox()
        Me.txtMarginBottom = New System.Windows.Forms.TextBox()
        Me.txtMarginLeft = New System.Windows.Forms.TextBox()
        Me.txtMarginTop = New System.Windows.Forms.TextBox()
        Me.lblMarginRight = New System.Windows.Forms.Label()
        Me.lblMarginBottom = New System.Windows.Forms.Label()
        Me.lblMarginLeft = New System.Windows.Forms.Label()
        Me.lblMarginTop = New System.Windows.Forms.Label()
        Me.chkPrintLineNumbers = New System.Windows.Forms.CheckBox()
        Me.chkWordWrap = New System.Windows.Forms.CheckBox()
        Me.chkLandscape = New System.Windows.Forms.CheckBox()
        Me.chkIgnorePageBreaks = New System.Windows.Forms.CheckBox()
        Me.btnOkay = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dlgPageSetupFont = New System.Windows.Forms.FontDialog()
        Me.btnBodyFont = New System.Windows.Forms.Button()
        Me.btnPrintCodes = New System.Windows.Forms.Button()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.btnHeaderFont = New System.Windows.Forms.Button()
        Me.btnFooterFont = New System.Windows.Forms.Button()
        Me.grpbxHeader.SuspendLayout()
        Me.grpbxFooter.SuspendLayout()
        Me.grpbxMargins.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpbxHeader
        '
        Me.grpbxHeader.Controls.Add(Me.lblHeaderRight)
        Me.grpbxHeader.Controls.Add(Me.lblHeaderCenter)
        Me.grpbxHeader.Controls.Add(Me.lblHeaderLeft)
        Me.grpbxHeader.Controls.Add(Me.txtHeaderRight)
        Me.grpbxHeader.Controls.Add(Me.txtHeaderCenter)
        Me.grpbxHeader.Controls.Add(Me.txtHeaderLeft)
        Me.grpbxHeader.Controls.Add(Me.chkHeaderLineSeparator)
        Me.grpbxHeader.Controls.Add(Me.chkHeaderInclude)
        Me.grpbxHeader.Location = New System.Drawing.Point(8, 8)
        Me.grpbxHeader.Name = "grpbxHeader"
        Me.grpbxHeader.Size = New System.Drawing.Size(628, 144)
        Me.grpbxHeader.TabIndex = 0
        Me.grpbxHeader.TabStop = False
        Me.grpbxHeader.Text = "Header"
        '
        'lblHeaderRight
        '
        Me.lblHeaderRight.Location = New System.Drawing.Point(424, 48)
        Me.lblHeaderRight.Name = "lblHeaderRight"
        Me.lblHeaderRight.Size = New System.Drawing.Size(196, 16)
        Me.lblHeaderRight.TabIndex = 7
        Me.lblHeaderRight.Text = "Right"
        Me.lblHeaderRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderCenter
        '
        Me.lblHeaderCenter.Location = New System.Drawing.Point(216, 48)
        Me.lblHeaderCenter.Name = "lblHeaderCenter"
        Me.lblHeaderCenter.Size = New System.Drawing.Size(196, 16)
        Me.lblHeaderCenter.TabIndex = 6
        Me.lblHeaderCenter.Text = "Center"
        Me.lblHeaderCenter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderLeft
        '
        Me.lblHeaderLeft.Location = New System.Drawing.Point(12, 48)
        Me.lblHeaderLeft.Name = "lblHeaderLeft"
        Me.lblHeaderLeft.Size = New System.Drawing.Size(196, 16)
        Me.lblHeaderLeft.TabIndex = 5
        Me.lblHeaderLeft.Text = "Left"
        Me.lblHeaderLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHeaderRight
        '
        Me.txtHeaderRight.Location = New System.Drawing.Point(424, 64)
        Me.txtHeaderRight.MaxLength = 512
        Me.txtHeaderRight.Multiline = True
        Me.txtHeaderRight.Name = "txtHeaderRight"
        Me.txtHeaderRight.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHeaderRight.Size = New System.Drawing.Size(200, 76)
        Me.txtHeaderRight.TabIndex = 4
        Me.txtHeaderRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHeaderRight.WordWrap = False
        '
        'txtHeaderCenter
        '
        Me.txtHeaderCenter.Location = New System.Drawing.Point(216, 64)
        Me.txtHeaderCenter.MaxLength = 512
        Me.txtHeaderCenter.Multiline = True
        Me.txtHeaderCenter.Name = "txtHeaderCenter"
        Me.txtHeaderCenter.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHeaderCenter.Size = New System.Drawing.Size(200, 76)
        Me.txtHeaderCenter.TabIndex = 3
        Me.txtHeaderCenter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHeaderCenter.WordWrap = False
        '
        'txtHeaderLeft
        '
        Me.txtHeaderLeft.Location = New System.Drawing.Point(8, 64)
        Me.txtHeaderLeft.MaxLength = 512
        Me.txtHeaderLeft.Multiline = True
        Me.txtHeaderLeft.Name = "txtHeaderLeft"
        Me.txtHeaderLeft.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHeaderLeft.Size = New System.Drawing.Size(200, 76)
        Me.txtHeaderLeft.TabIndex = 2
        Me.txtHeaderLeft.WordWrap = False
        '
        'chkHeaderLineSeparator
        '
        Me.chkHeaderLineSeparator.Location = New System.Drawing.Point(120, 20)
        Me.chkHeaderLineSeparator.Name = "chkHeaderLineSeparator"
        Me.chkHeaderLineSeparator.Size = New System.Drawing.Size(100, 20)
        Me.chkHeaderLineSeparator.TabIndex = 1
        Me.chkHeaderLineSeparator.Text = "Line Separator"
        Me.chkHeaderLineSeparator.UseVisualStyleBackColor = True
        '
        'chkHeaderInclude
        '
        Me.chkHeaderInclude.Location = New System.Drawing.Point(16, 20)
        Me.chkHeaderInclude.Name = "chkHeaderInclude"
        Me.chkHeaderInclude.Size = New System.Drawing.Size(92, 20)
        Me.chkHeaderInclude.TabIndex = 0
        Me.chkHeaderInclude.Text = "Include"
        Me.chkHeaderInclude.UseVisualStyleBackColor = True
        '
        'grpbxFooter
        '
        Me.grpbxFooter.Controls.Add(Me.lblFooterRight)
        Me.grpbxFooter.Controls.Add(Me.lblFooterCenter)
        Me.grpbxFooter.Controls.Add(Me.lblFooterLeft)
        Me.grpbxFooter.Controls.Add(Me.txtFooterRight)
        Me.grpbxFooter.Controls.Add(Me.txtFooterCenter)
        Me.grpbxFooter.Controls.Add(Me.txtFooterLeft)
        Me.grpbxFooter.Controls.Add(Me.chkFooterLineSeparator)
        Me.grpbxFooter.Controls.Add(Me.chkFooterInclude)
        Me.grpbxFooter.Location = New System.Drawing.Point(7, 160)
        Me.grpbxFooter.Name = "grpbxFooter"
        Me.grpbxFooter.Size = New System.Drawing.Size(628, 144)
        Me.grpbxFooter.TabIndex = 1
        Me.grpbxFooter.TabStop = False
        Me.grpbxFooter.Text = "Footer"
        '
        'lblFooterRight
        '
        Me.lblFooterRight.Location = New System.Drawing.Point(424, 48)
        Me.lblFooterRight.Name = "lblFooterRight"
        Me.lblFooterRight.Size = New System.Drawing.Size(196, 16)
        Me.lblFooterRight.TabIndex = 7
        Me.lblFooterRight.Text = "Right"
        Me.lblFooterRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooterCenter
        '
        Me.lblFooterCenter.Location = New System.Drawing.Point(216, 48)
        Me.lblFooterCenter.Name = "lblFooterCenter"
        Me.lblFooterCenter.Size = New System.Drawing.Size(196, 16)
        Me.lblFooterCenter.TabIndex = 6
        Me.lblFooterCenter.Text = "Center"
        Me.lblFooterCenter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooterLeft
        '
        Me.lblFooterLeft.Location = New System.Drawing.Point(12, 48)
        Me.lblFooterLeft.Name = "lblFooterLeft"
        Me.lblFooterLeft.Size = New System.Drawing.Size(196, 16)
        Me.lblFooterLeft.TabIndex = 5
        Me.lblFooterLeft.Text = "Left"
        Me.lblFooterLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFooterRight
        '
        Me.txtFooterRight.Location = New System.Drawing.Point(424, 64)
        Me.txtFooterRight.MaxLength = 512
        Me.txtFooterRight.Multiline = True
        Me.txtFooterRight.Name = "txtFooterRight"
        Me.txtFooterRight.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFooterRight.Size = New System.Drawing.Size(200, 76)
        Me.txtFooterRight.TabIndex = 4
        Me.txtFooterRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFooterRight.WordWrap = False
        '
        'txtFooterCenter
        '
        Me.txtFooterCenter.Location = New System.Drawing.Point(216, 64)
        Me.txtFooterCenter.MaxLength = 512
        Me.txtFooterCenter.Multiline = True
        Me.txtFooterCenter.Name = "txtFooterCenter"
        Me.txtFooterCenter.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFooterCenter.Size = New System.Drawing.Size(200, 76)
        Me.txtFooterCenter.TabIndex = 3
        Me.txtFooterCenter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFooterCenter.WordWrap = False
        '
        'txtFooterLeft
        '
        Me.txtFooterLeft.Location = New System.Drawing.Point(8, 64)
        Me.txtFooterLeft.MaxLength = 512
        Me.txtFooterLeft.Multiline = True
        Me.txtFooterLeft.Name = "txtFooterLeft"
        Me.txtFooterLeft.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFooterLeft.Size = New System.Drawing.Size(200, 76)
        Me.txtFooterLeft.TabIndex = 2
        Me.txtFooterLeft.WordWrap = False
        '
        'chkFooterLineSeparator
        '
        Me.chkFooterLineSeparator.Location = New System.Drawing.Point(120, 20)
        Me.chkFooterLineSeparator.Name = "chkFooterLineSeparator"
        Me.chkFooterLineSeparator.Size = New System.Drawing.Size(100, 20)
        Me.chkFooterLineSeparator.TabIndex = 1
        Me.chkFooterLineSeparator.Text = "Line Separator"
        Me.chkFooterLineSeparator.UseVisualStyleBackColor = True
        '
        'chkFooterInclude
        '
        Me.chkFooterInclude.Location = New System.Drawing.Point(16, 20)
        Me.chkFooterInclude.Name = "chkFooterInclude"
        Me.chkFooterInclude.Size = New System.Drawing.Size(92, 20)
        Me.chkFooterInclude.TabIndex = 0
        Me.chkFooterInclude.Text = "Include"
        Me.chkFooterInclude.UseVisualStyleBackColor = True
        '
        'grpbxMargins
        '
        Me.grpbxMargins.Controls.Add(Me.txtMarginRight)
        Me.grpbxMargins.Controls.Add(Me.txtMarginBottom)
        Me.grpbxMargins.Controls.Add(Me.txtMarginLeft)
        Me.grpbxMargins.Controls.Add(Me.txtMarginTop)
        Me.grpbxMargins.Controls.Add(Me.lblMarginRight)
        Me.grpbxMargins.Controls.Add(Me.lblMarginBottom)
        Me.grpbxMargins.Controls.Add(Me.lblMarginLeft)
        Me.grpbxMargins.Controls.Add(Me.lblMarginTop)
        Me.grpbxMargins.Location = New System.Drawing.Point(224, 312)
        Me.grpbxMargins.Name = "grpbxMargins"
        Me.grpbxMargins.Size = New System.Drawing.Size(196, 68)
        Me.grpbxMargins.TabIndex = 2
        Me.grpbxMargins.TabStop = False
        Me.grpbxMargins.Text = "Margins (inches)"
        '
        'txtMarginRight
        '
        Me.txtMarginRight.Location = New System.Drawing.Point(144, 44)
        Me.txtMarginRight.MaxLength = 20
        Me.txtMarginRight.Name = "txtMarginRight"
        Me.txtMarginRight.Size = New System.Drawing.Size(48, 20)
        Me.txtMarginRight.TabIndex = 7
        Me.txtMarginRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarginRight.WordWrap = False
        '
        'txtMarginBottom
        '
        Me.txtMarginBottom.Location = New System.Drawing.Point(144, 20)
        Me.txtMarginBottom.MaxLength = 20
        Me.txtMarginBottom.Name = "txtMarginBottom"
        Me.txtMarginBottom.Size = New System.Drawing.Size(48, 20)
        Me.txtMarginBottom.TabIndex = 6
        Me.txtMarginBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarginBottom.WordWrap = False
        '
        'txtMarginLeft
        '
        Me.txtMarginLeft.Location = New System.Drawing.Point(43, 44)
        Me.txtMarginLeft.MaxLength = 20
        Me.txtMarginLeft.Name = "txtMarginLeft"
        Me.txtMarginLeft.Size = New System.Drawing.Size(48, 20)
        Me.txtMarginLeft.TabIndex = 5
        Me.txtMarginLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarginLeft.WordWrap = False
        '
        'txtMarginTop
        '
        Me.txtMarginTop.Location = New System.Drawing.Point(43, 20)
        Me.txtMarginTop.MaxLength = 20
        Me.txtMarginTop.Name = "txtMarginTop"
        Me.txtMarginTop.Size = New System.Drawing.Size(48, 20)
        Me.txtMarginTop.TabIndex = 4
        Me.txtMarginTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarginTop.WordWrap = False
        '
        'lblMarginRight
        '
        Me.lblMarginRight.Location = New System.Drawing.Point(100, 44)
        Me.lblMarginRight.Name = "lblMarginRight"
        Me.lblMarginRight.Size = New System.Drawing.Size(44, 20)
        Me.lblMarginRight.TabIndex = 3
        Me.lblMarginRight.Text = "Right:"
        Me.lblMarginRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMarginBottom
        '
        Me.lblMarginBottom.Location = New System.Drawing.Point(100, 20)
        Me.lblMarginBottom.Name = "lblMarginBottom"
        Me.lblMarginBottom.Size = New System.Drawing.Size(44, 20)
        Me.lblMarginBottom.TabIndex = 2
        Me.lblMarginBottom.Text = "Bottom:"
        Me.lblMarginBottom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMarginLeft
        '
        Me.lblMarginLeft.Location = New System.Drawing.Point(8, 44)
        Me.lblMarginLeft.Name = "lblMarginLeft"
        Me.lblMarginLeft.Size = New System.Drawing.Size(32, 20)
        Me.lblMarginLeft.TabIndex = 1
        Me.lblMarginLeft.Text = "Left:"
        Me.lblMarginLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMarginTop
        '
        Me.lblMarginTop.Location = New System.Drawing.Point(8, 20)
        Me.lblMarginTop.Name = "lblMarginTop"
        Me.lblMarginTop.Size = New System.Drawing.Size(32, 20)
        Me.lblMarginTop.TabIndex = 0
        Me.lblMarginTop.Text = "Top:"
        Me.lblMarginTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPrintLineNumbers
        '
        Me.chkPrintLineNumbers.Location = New System.Drawing.Point(48, 312)
        Me.chkPrintLineNumbers.Name = "chkPrintLineNumbers"
        Me.chkPrintLineNumbers.Size = New System.Drawing.Size(132, 20)
        Me.chkPrintLineNumbers.TabIndex = 3
        Me.chkPrintLineNumbers.Text = "Number Lines"
        Me.chkPrintLineNumbers.UseVisualStyleBackColor = True
        '
        'chkWordWrap
        '
        Me.chkWordWrap.Location = New System.Drawing.Point(48, 360)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(132, 20)
        Me.chkWordWrap.TabIndex = 4
        Me.chkWordWrap.Text = "Line Wrap"
        Me.chkWordWrap.UseVisualStyleBackColor = True
        '
        'chkLandscape
        '
        Me.chkLandscape.Location = New System.Drawing.Point(47, 384)
        Me.chkLandscape.Name = "chkLandscape"
        Me.chkLandscape.Size = New System.Drawing.Size(132, 20)
        Me.chkLandscape.TabIndex = 5
        Me.chkLandscape.Text = "Landscape"
        Me.chkLandscape.UseVisualStyleBackColor = True
        '
        'chkIgnorePageBreaks
        '
        Me.chkIgnorePageBreaks.Location = New System.Drawing.Point(48, 336)
        Me.chkIgnorePageBreaks.Name = "chkIgnorePageBreaks"
        Me.chkIgnorePageBreaks.Size = New System.Drawing.Size(132, 20)
        Me.chkIgnorePageBreaks.TabIndex = 6
        Me.chkIgnorePageBreaks.Text = "Ignore Page Breaks"
        Me.chkIgnorePageBreaks.UseVisualStyleBackColor = True
        '
        'btnOkay
        '
        Me.btnOkay.Location = New System.Drawing.Point(568, 380)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(68, 24)
        Me.btnOkay.TabIndex = 7
        Me.btnOkay.Text = "OK"
        Me.btnOkay.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(568, 352)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(68, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnBodyFont
        '
        Me.btnBodyFont.Location = New System.Drawing.Point(448, 328)
        Me.btnBodyFont.Name = "btnBodyFont"
        Me.btnBodyFont.Size = New System.Drawing.Size(100, 24)
        Me.btnBodyFont.TabIndex = 9
        Me.btnBodyFont.Text = "Main Body Font"
        Me.btnBodyFont.UseVisualStyleBackColor = True
        '
        'btnPrintCodes
        '
        Me.btnPrintCodes.Location = New System.Drawing.Point(444, 380)
        Me.btnPrintCodes.Name = "btnPrintCodes"
        Me.btnPrintCodes.Size = New System.Drawing.Size(108, 24)
        Me.btnPrintCodes.TabIndex = 10
        Me.btnPrintCodes.Text = "Special Print Codes"
        Me.btnPrintCodes.UseVisualStyleBackColor = True
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(267, 384)
        Me.txtUser.MaxLength = 80
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(149, 20)
        Me.txtUser.TabIndex = 12
        Me.txtUser.WordWrap = False
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(228, 384)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(36, 20)
        Me.lblUser.TabIndex = 11
        Me.lblUser.Text = "User:"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnHeaderFont
        '
        Me.btnHeaderFont.Location = New System.Drawing.Point(448, 304)
        Me.btnHeaderFont.Name = "btnHeaderFont"
        Me.btnHeaderFont.Size = New System.Drawing.Size(100, 24)
        Me.btnHeaderFont.TabIndex = 13
        Me.btnHeaderFont.Text = "Header Font"
        Me.btnHeaderFont.UseVisualStyleBackColor = True
        '
        'btnFooterFont
        '
        Me.btnFooterFont.Location = New System.Drawing.Point(448, 352)
        Me.btnFooterFont.Name = "btnFooterFont"
        Me.btnFooterFont.Size = New System.Drawing.Size(100, 24)
        Me.btnFooterFont.TabIndex = 14
        Me.btnFooterFont.Text = "Footer Font"
        Me.btnFooterFont.UseVisualStyleBackColor = True
        '
        'frmPageSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 409)
        Me.Controls.Add(Me.btnFooterFont)
        Me.Controls.Add(Me.btnHeaderFont)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.btnPrintCodes)
        Me.Controls.Add(Me.btnBodyFont)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOkay)
        Me.Controls.Add(Me.chkIgnorePageBreaks)
        Me.Controls.Add(Me.chkLandscape)
        Me.Controls.Add(Me.chkWordWrap)
        Me.Controls.Add(Me.chkPrintLineNumbers)
        Me.Controls.Add(Me.grpbxMargins)
        Me.Controls.Add(Me.grpbxFooter)
        Me.Controls.Add(Me.grpbxHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmPageSetup"
        Me.grpbxHeader.ResumeLayout(False)
        Me.grpbxHeader.PerformLayout()
        Me.grpbxFooter.ResumeLayout(False)
        Me.grpbxFooter.PerformLayout()
        Me.grpbxMargins.ResumeLayout(False)
        Me.grpbxMargins.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpbxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeaderRight As System.Windows.Forms.Label
    Friend WithEvents lblHeaderCenter As System.Windows.Forms.Label
    Friend WithEvents lblHeaderLeft As System.Windows.Forms.Label
    Friend WithEvents txtHeaderRight As System.Windows.Forms.TextBox
    Friend WithEvents txtHeaderCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtHeaderLeft As System.Windows.Forms.TextBox
    Friend WithEvents chkHeaderLineSeparator As System.Windows.Forms.CheckBox
    Friend WithEvents chkHeaderInclude As System.Windows.Forms.CheckBox
    Friend WithEvents grpbxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents lblFooterRight As System.Windows.Forms.Label
    Friend WithEvents lblFooterCenter As System.Windows.Forms.Label
    Friend WithEvents lblFooterLeft As System.Windows.Forms.Label
    Friend WithEvents txtFooterRight As System.Windows.Forms.TextBox
    Friend WithEvents txtFooterCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtFooterLeft As System.Windows.Forms.TextBox
    Friend WithEvents chkFooterLineSeparator As System.Windows.Forms.CheckBox
    Friend WithEvents chkFooterInclude As System.Windows.Forms.CheckBox
    Friend WithEvents grpbxMargins As System.Windows.Forms.GroupBox
    Friend WithEvents lblMarginRight As System.Windows.Forms.Label
    Friend WithEvents lblMarginBottom As System.Windows.Forms.Label
    Friend WithEvents lblMarginLeft As System.Windows.Forms.Label
    Friend WithEvents lblMarginTop As System.Windows.Forms.Label
    Friend WithEvents chkPrintLineNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents chkLandscape As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnorePageBreaks As System.Windows.Forms.CheckBox
    Friend WithEvents txtMarginTop As System.Windows.Forms.TextBox
    Friend WithEvents txtMarginRight As System.Windows.Forms.TextBox
    Friend WithEvents txtMarginBottom As System.Windows.Forms.TextBox
    Friend WithEvents txtMarginLeft As System.Windows.Forms.TextBox
    Friend WithEvents btnOkay As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dlgPageSetupFont As System.Windows.Forms.FontDialog
    Friend WithEvents btnBodyFont As System.Windows.Forms.Button
    Friend WithEvents btnPrintCodes As System.Windows.Forms.Button
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnHeaderFont As System.Windows.Forms.Button
    Friend WithEvents btnFooterFont As System.Windows.Forms.Button

End Class
