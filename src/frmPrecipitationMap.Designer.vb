<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class frmPrecipitationMap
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrecipitationMap))
    Me.lblIntensity = New System.Windows.Forms.Label
    Me.lblCoordinates = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'lblIntensity
    '
    Me.lblIntensity.AutoSize = True
    Me.lblIntensity.BackColor = System.Drawing.Color.White
    Me.lblIntensity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblIntensity.Location = New System.Drawing.Point(241, 9)
    Me.lblIntensity.Name = "lblIntensity"
    Me.lblIntensity.Size = New System.Drawing.Size(41, 15)
    Me.lblIntensity.TabIndex = 1
    Me.lblIntensity.Text = "Label1"
    ' Mono's TextRenderer leaves a moved label's changing text blank (and cuts a line); GDI+
    ' draws it.
    Me.lblIntensity.UseCompatibleTextRendering = True
    Me.lblIntensity.Visible = False
    '
    'lblCoordinates
    '
    Me.lblCoordinates.Location = New System.Drawing.Point(0, 0)
    Me.lblCoordinates.Margin = New System.Windows.Forms.Padding(0)
    Me.lblCoordinates.Name = "lblCoordinates"
    Me.lblCoordinates.Size = New System.Drawing.Size(91, 18)
    Me.lblCoordinates.TabIndex = 2
    Me.lblCoordinates.Text = "Coordinates"
    '
    'frmPrecipitationMap
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(426, 536)
    Me.Controls.Add(Me.lblCoordinates)
    Me.Controls.Add(Me.lblIntensity)
    Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "PrecipitationMapFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = My.MySettings.Default.PrecipitationMapFormLocation
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmPrecipitationMap"
    Me.Text = "Precipitation Map"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblIntensity As System.Windows.Forms.Label
  Friend WithEvents lblCoordinates As System.Windows.Forms.Label

End Class
