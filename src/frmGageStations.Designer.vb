<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGageStations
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGageStations))
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblGageStation = New System.Windows.Forms.Label()
        Me.cmsGageStation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLogPearsonDischarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWeightedAverageDischarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsGageStation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Location = New System.Drawing.Point(0, 0)
        Me.lblCoordinates.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 18)
        Me.lblCoordinates.TabIndex = 1
        Me.lblCoordinates.Text = "Coordinates"
        '
        'lblGageStation
        '
        Me.lblGageStation.AutoSize = True
        Me.lblGageStation.BackColor = System.Drawing.Color.Moccasin
        Me.lblGageStation.ContextMenuStrip = Me.cmsGageStation
        Me.lblGageStation.Location = New System.Drawing.Point(99, 70)
        Me.lblGageStation.Name = "lblGageStation"
        Me.lblGageStation.Size = New System.Drawing.Size(69, 13)
        Me.lblGageStation.TabIndex = 2
        Me.lblGageStation.Text = "Gage Station"
        '
        'cmsGageStation
        '
        Me.cmsGageStation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogPearsonDischarge, Me.mnuWeightedAverageDischarge})
        Me.cmsGageStation.Name = "cmsGageStation"
        Me.cmsGageStation.Size = New System.Drawing.Size(235, 48)
        Me.cmsGageStation.Text = "Gage Station"
        '
        'mnuLogPearsonDischarge
        '
        Me.mnuLogPearsonDischarge.Name = "mnuLogPearsonDischarge"
        Me.mnuLogPearsonDischarge.Size = New System.Drawing.Size(234, 22)
        Me.mnuLogPearsonDischarge.Text = "log-Pearson Type III Discharge"
        '
        'mnuWeightedAverageDischarge
        '
        Me.mnuWeightedAverageDischarge.Name = "mnuWeightedAverageDischarge"
        Me.mnuWeightedAverageDischarge.Size = New System.Drawing.Size(234, 22)
        Me.mnuWeightedAverageDischarge.Text = "Weighted Average Discharge"
        '
        'frmGageStations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.lblGageStation)
        Me.Controls.Add(Me.lblCoordinates)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "GageStationFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.GageStationFormLocation
        Me.Name = "frmGageStations"
        Me.Text = "frmGageStations"
        Me.cmsGageStation.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblGageStation As System.Windows.Forms.Label
    Friend WithEvents cmsGageStation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuLogPearsonDischarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWeightedAverageDischarge As System.Windows.Forms.ToolStripMenuItem
End Class
