<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotices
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotices))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.rtbUsage = New System.Windows.Forms.RichTextBox
        Me.rtbDisclaimer = New System.Windows.Forms.RichTextBox
        Me.rtbSupport = New System.Windows.Forms.RichTextBox
        Me.picImage = New System.Windows.Forms.PictureBox
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(128, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(223, 20)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Label1"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(357, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'rtbUsage
        '
        Me.rtbUsage.BackColor = System.Drawing.SystemColors.Control
        Me.rtbUsage.Location = New System.Drawing.Point(127, 38)
        Me.rtbUsage.Name = "rtbUsage"
        Me.rtbUsage.Size = New System.Drawing.Size(296, 83)
        Me.rtbUsage.TabIndex = 3
        Me.rtbUsage.Text = ""
        '
        'rtbDisclaimer
        '
        Me.rtbDisclaimer.BackColor = System.Drawing.SystemColors.Control
        Me.rtbDisclaimer.Location = New System.Drawing.Point(13, 131)
        Me.rtbDisclaimer.Name = "rtbDisclaimer"
        Me.rtbDisclaimer.Size = New System.Drawing.Size(411, 101)
        Me.rtbDisclaimer.TabIndex = 4
        Me.rtbDisclaimer.Text = ""
        '
        'rtbSupport
        '
        Me.rtbSupport.BackColor = System.Drawing.SystemColors.Control
        Me.rtbSupport.Location = New System.Drawing.Point(12, 243)
        Me.rtbSupport.Name = "rtbSupport"
        Me.rtbSupport.Size = New System.Drawing.Size(411, 52)
        Me.rtbSupport.TabIndex = 5
        Me.rtbSupport.Text = ""
        '
        'picImage
        '
        Me.picImage.BackColor = System.Drawing.SystemColors.Control
        Me.picImage.BackgroundImage = My.Resources.Resources.sealclr
        Me.picImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picImage.ErrorImage = Nothing
        Me.picImage.InitialImage = Nothing
        Me.picImage.Location = New System.Drawing.Point(12, 12)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(110, 110)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'frmNotices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(437, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.rtbSupport)
        Me.Controls.Add(Me.rtbDisclaimer)
        Me.Controls.Add(Me.rtbUsage)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picImage)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "NoticesFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.NoticesFormLocation
        Me.Name = "frmNotices"
        Me.Text = "Hydro - Estimated Peak Runoff for Unregulated Watersheds"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents rtbUsage As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDisclaimer As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbSupport As System.Windows.Forms.RichTextBox
End Class
