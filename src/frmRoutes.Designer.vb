<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class frmRoutes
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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoutes))
    Me.lblCoordinates = New System.Windows.Forms.Label
    Me.ttRoutes = New System.Windows.Forms.ToolTip(Me.components)
    Me.lblPrecipitation = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'lblCoordinates
    '
    Me.lblCoordinates.Location = New System.Drawing.Point(0, 0)
    Me.lblCoordinates.Margin = New System.Windows.Forms.Padding(0)
    Me.lblCoordinates.Name = "lblCoordinates"
    Me.lblCoordinates.Size = New System.Drawing.Size(140, 18)
    Me.lblCoordinates.TabIndex = 0
    Me.lblCoordinates.Text = "Coordinates"
    '
    'ttRoutes
    '
    Me.ttRoutes.AutomaticDelay = 250
    Me.ttRoutes.AutoPopDelay = 1000
    Me.ttRoutes.InitialDelay = 250
    Me.ttRoutes.ReshowDelay = 50
    '
    'lblPrecipitation
    '
    Me.lblPrecipitation.AutoSize = True
    Me.lblPrecipitation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblPrecipitation.Location = New System.Drawing.Point(258, 50)
    Me.lblPrecipitation.Name = "lblPrecipitation"
    Me.lblPrecipitation.Size = New System.Drawing.Size(41, 15)
    Me.lblPrecipitation.TabIndex = 1
    Me.lblPrecipitation.Text = "Label1"
    ' Mono's TextRenderer leaves a moved label's changing text blank (and cuts a line); GDI+
    ' draws it.
    Me.lblPrecipitation.UseCompatibleTextRendering = True
    Me.lblPrecipitation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lblPrecipitation.Visible = False
    '
    'frmRoutes
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(428, 401)
    Me.Controls.Add(Me.lblPrecipitation)
    Me.Controls.Add(Me.lblCoordinates)
    Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "StateRoutesFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = My.MySettings.Default.StateRoutesFormLocation
    Me.Name = "frmRoutes"
    Me.Text = "State Routes"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblCoordinates As System.Windows.Forms.Label
  Friend WithEvents ttRoutes As System.Windows.Forms.ToolTip
  Friend WithEvents lblPrecipitation As System.Windows.Forms.Label

End Class
