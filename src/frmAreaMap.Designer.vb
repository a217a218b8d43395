Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAreaMap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAreaMap))
        Me.lblCoordinates = New System.Windows.Forms.Label()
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
        'frmAreaMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(428, 401)
        Me.Controls.Add(Me.lblCoordinates)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "AreaMapFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.AreaMapFormLocation
        Me.Name = "frmAreaMap"
        Me.Text = "Area Map"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
End Class
