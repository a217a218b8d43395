<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWinHydroChart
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.MyChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.MyContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopyChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPrintChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyPrintDialog = New System.Windows.Forms.PrintDialog()
        Me.MyPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.tsmiSaveChartAsImage = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.MyChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyChart
        '
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisX.LabelStyle.Format = """0.0"""
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorGrid.Interval = 1.0R
        ChartArea1.AxisX.MajorGrid.LineWidth = 2
        ChartArea1.AxisX.Maximum = 10.0R
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.MinorGrid.Interval = 0.1R
        ChartArea1.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea1.AxisX.Title = "Time Axis"
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        ChartArea1.AxisY.LabelStyle.Format = """0.0"""
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.MajorGrid.Interval = 1.0R
        ChartArea1.AxisY.MajorGrid.LineWidth = 2
        ChartArea1.AxisY.MinorGrid.Interval = 0.1R
        ChartArea1.AxisY.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        ChartArea1.AxisY.Title = "Quantity Axis"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.IsSameFontSizeForAllAxes = True
        ChartArea1.Name = "DataChartArea"
        Me.MyChart.ChartAreas.Add(ChartArea1)
        Me.MyChart.ContextMenuStrip = Me.MyContextMenuStrip
        Me.MyChart.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.MyChart.Legends.Add(Legend1)
        Me.MyChart.Location = New System.Drawing.Point(0, 0)
        Me.MyChart.Name = "MyChart"
        Series1.ChartArea = "DataChartArea"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.MyChart.Series.Add(Series1)
        Me.MyChart.Size = New System.Drawing.Size(589, 545)
        Me.MyChart.TabIndex = 0
        Me.MyChart.Text = "Chart1"
        Title1.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Title1.Name = "MainTitle"
        Title1.Text = "Main Title"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Title2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Heading"
        Title2.Text = "Heading"
        Title2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.MyChart.Titles.Add(Title1)
        Me.MyChart.Titles.Add(Title2)
        '
        'MyContextMenuStrip
        '
        Me.MyContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopyChart, Me.tsmiPrintChart, Me.tsmiSaveChartAsImage})
        Me.MyContextMenuStrip.Name = "cmsRainfallIntensities"
        Me.MyContextMenuStrip.Size = New System.Drawing.Size(205, 70)
        '
        'tsmiCopyChart
        '
        Me.tsmiCopyChart.Name = "tsmiCopyChart"
        Me.tsmiCopyChart.Size = New System.Drawing.Size(204, 22)
        Me.tsmiCopyChart.Text = "Copy Chart to Clipboard"
        '
        'tsmiPrintChart
        '
        Me.tsmiPrintChart.Name = "tsmiPrintChart"
        Me.tsmiPrintChart.Size = New System.Drawing.Size(204, 22)
        Me.tsmiPrintChart.Text = "Print Chart"
        '
        'MyPrintDialog
        '
        Me.MyPrintDialog.UseEXDialog = True
        '
        'tsmiSaveChartAsImage
        '
        Me.tsmiSaveChartAsImage.Name = "tsmiSaveChartAsImage"
        Me.tsmiSaveChartAsImage.Size = New System.Drawing.Size(204, 22)
        Me.tsmiSaveChartAsImage.Text = "Save Chart Image to File"
        '
        'frmWinHydroChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 545)
        Me.Controls.Add(Me.MyChart)
        Me.Name = "frmWinHydroChart"
        Me.Text = "CYTAREX Hydro Chart"
        CType(Me.MyChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents MyContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopyChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPrintChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents MyPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents tsmiSaveChartAsImage As System.Windows.Forms.ToolStripMenuItem
End Class
