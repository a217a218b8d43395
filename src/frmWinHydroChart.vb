' Shows a chart window that plots line series as either rainfall intensities or flood hydrographs,
' and lets the user drag the window, copy the chart, save it as an image file or print it. Callers
' must call InitForRainfallIntensities or InitForHydrographs before AddSeries, because AddSeries
' refuses to plot until one of them has set HasBeenInitialized. In hydrograph mode each added
' series widens running X/Y extremes kept in form fields, and the axes are rescaled from them
' through GetScaleIncrement so every series added so far fits. Copy, save and print each render
' the chart to an image with SaveImage and send that image to the clipboard, a file or a printed
' page.
Option Compare Text

Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization
Imports System.Runtime.InteropServices
Imports System.IO

Public Class frmWinHydroChart
    'Private vars to be accessed only in this Class
    Const WM_NCLBUTTONDOWN As Long = &HA1
    Const HTCAPTION As Long = 2
    Dim IsMouseMoving As Boolean = False
    Public FormWidth As Long = 0
    Public FormHeight As Long = 0
    Public FormMinHeight As Long = 0
    Dim FormStartHeight, FormStartWidth, FormClientStartHeight, FormClientStartWidth As Integer

    ''' <summary>
    ''' Win32 import used only by StartMouseFormDrag to hand the drag over to the window manager.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
     (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Declare Function ReleaseCapture Lib "user32.dll" () As Integer

    'Private vars for HydroChartforms
    Dim mySeriesCount As Integer = 0
    Dim ChartPoints(200, 2) As Double
    Dim intChartPoints As Integer = 0
    Dim MyChartAreaName As String = ""
    ''' <summary>
    ''' The single legend every series is bound to by name in AddSeries.
    ''' </summary>
    Dim MyChartLegend As New System.Windows.Forms.DataVisualization.Charting.Legend
    Dim IsHydrographs As Boolean = False
    Dim IsRainfallIntensities As Boolean = False
    ''' <summary>
    ''' Gate checked by AddSeries; set only by the two Init methods.
    ''' </summary>
    Dim HasBeenInitialized As Boolean = False
    ''' <summary>
    ''' Extremes start at the opposite limits so the first point replaces them; they are never
    ''' reset, so hydrograph scaling covers all series added to this form.
    ''' </summary>
    Dim MaxX As Double = Double.MinValue
    Dim MinX As Double = Double.MaxValue
    Dim MaxY As Double = Double.MinValue
    Dim MinY As Double = Double.MaxValue

    ''' <summary>
    ''' Expects the designer to have created titles named "MainTitle" and "Heading" and at least one
    ''' chart area; the heading text is read once, at construction.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With MyChart
            .Dock = System.Windows.Forms.DockStyle.Fill
            'Set the Main Title
            With .Titles("MainTitle")
                .Docking = DataVisualization.Charting.Docking.Top
                .Alignment = ContentAlignment.TopCenter
            End With
            'Set the HeadingTitle
            With .Titles("Heading")
                .Docking = DataVisualization.Charting.Docking.Bottom
                .Alignment = ContentAlignment.BottomCenter
                .Text = RalroLorMain.strHeading
            End With
            'Start with no series, not legends
            .Series.Clear()
            .Legends.Clear()

            With MyChartLegend
                .Name = "ChartLegend"
                .Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Right
            End With

            .Legends.Add(MyChartLegend)

            'Configure Axis X
            With .ChartAreas(0)
                ' Kept so AddSeries can bind each new series to this first chart area by name.
                MyChartAreaName = .Name
                With .AxisX
                    .TextOrientation = DataVisualization.Charting.TextOrientation.Horizontal
                    .TitleAlignment = StringAlignment.Center
                    With .MinorGrid
                        .Enabled = False
                    End With
                    With .MajorGrid
                        .Enabled = True
                        .LineWidth = 1
                    End With
                End With
                'Configure Axis Y
                With .AxisY
                    .TextOrientation = DataVisualization.Charting.TextOrientation.Rotated270
                    .TitleAlignment = StringAlignment.Center
                    ' Places the Y axis where X is 0 rather than at the edge of the plot area.
                    .Crossing = 0.0#
                    With .MinorGrid
                        .Enabled = False
                    End With
                    With .MajorGrid
                        .Enabled = True
                        .LineWidth = 1
                    End With
                End With
            End With
        End With
    End Sub

    Private Sub frmWinHydroChart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Paired with RestoreFormLocation in Load so the window reopens where it was left.
        SaveFormLocation(Me)

    End Sub

    Private Sub frmWinHydroChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RestoreFormLocation(Me, True)

    End Sub

    ''' <summary>
    ''' A left press anywhere on the form or the chart starts a window drag, since the chart covers
    ''' the whole client area.
    ''' </summary>
    Private Sub MouseDown_EventForMovingForm(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, MyChart.MouseDown
        If e.Button = MouseButtons.Left Then
            StartMouseFormDrag()
        End If

    End Sub

    Private Sub Trap_MouseUp_EventForMovingForm(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, MyChart.MouseUp
        EndMouseFormDrag()

    End Sub
    Private Sub tsmiCopyChart_Click(sender As System.Object, e As System.EventArgs) Handles tsmiCopyChart.Click
        CopyChartToClipboard()

    End Sub
    Private Sub tsmiPrintChart_Click(sender As System.Object, e As System.EventArgs) Handles tsmiPrintChart.Click
        PrintResults()

    End Sub

    ''' <summary>
    ''' Capture is released first so the control does not keep the mouse; the caption message then
    ''' lets the system run its own move loop. IsMouseMoving records that a drag began.
    ''' </summary>
    Private Sub StartMouseFormDrag()
        IsMouseMoving = True
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)

    End Sub

    ''' <summary>
    ''' Only releases capture when a drag was started by StartMouseFormDrag.
    ''' </summary>
    Private Sub EndMouseFormDrag()
        If IsMouseMoving Then
            IsMouseMoving = False
            ReleaseCapture()
        End If
    End Sub


    ''' <summary>
    ''' Fixes X to 0–60 minutes with a label and grid line every 10; Y gets an interval of 2 but no
    ''' minimum or maximum, so the chart chooses the Y range itself.
    ''' </summary>
    Public Sub InitForRainfallIntensities()
        IsHydrographs = False
        IsRainfallIntensities = True
        Me.Text = "Rainfall Intensities"
        With Me.MyChart
            .Titles("MainTitle").Text = "Rainfall Intensities"
            With .ChartAreas(0)
                With .AxisX
                    .Title = "Duration (Minutes)"
                    .Minimum = 0.0#
                    .Maximum = 60.0#
                    .MajorGrid.Interval = 10.0#
                    With .LabelStyle
                        .Interval = 10.0#
                        .Format = "0"
                    End With
                End With
                With .AxisY
                    .Title = "Intensity (Inches/Hour)"
                    .MajorGrid.Interval = 2.0#
                    With .LabelStyle
                        .Interval = 2.0#
                        .Format = "0"
                    End With
                End With
            End With
        End With
        HasBeenInitialized = True
    End Sub

    ''' <summary>
    ''' Sets only titles and label formats; axis ranges and intervals for hydrographs are set by
    ''' AddSeries from the data each time a series is added.
    ''' </summary>
    Public Sub InitForHydrographs()
        IsHydrographs = True
        IsRainfallIntensities = False
        Me.Text = "Flood Hydrographs"

        With Me.MyChart
            .Titles("MainTitle").Text = "Flood Hydrographs"
            With .ChartAreas(0)
                With .AxisX
                    .Title = "Time (Hours)"
                    With .MajorGrid
                    End With
                    With .LabelStyle
                        .Format = "0.00"
                    End With
                End With
                With .AxisY
                    .Title = "Discharge (Ft^3/Sec)"
                    With .MajorGrid
                    End With
                    With .LabelStyle
                        .Format = "0.0"
                    End With
                End With

            End With

        End With

        HasBeenInitialized = True

    End Sub

    '************** SUB AddSeries ***************** 
    '
    ' provides a mechanism for a program module to add
    ' a series to a HydroChart form.
    '
    ' Inputs: strSeriesName = name of series
    '         strLegendText = legend text of series
    '         intNumberPoints = number of points in series
    '         xArray, yArray = arrays of values
    '
    ' Output: This Sub resides in and must be called by
    '         HydroChartforms only
    '
    '************************************************
    Public Sub AddSeries(ByVal strSeriesName As String, ByVal strLegendText As String, ByVal intNumberPoints As Integer, ByRef xArray() As Double, ByRef yArray() As Double, Optional ByVal DashStyle As System.Windows.Forms.DataVisualization.Charting.ChartDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid, Optional ByVal intLineThickness As Integer = 2)

        ' Neither Init method has run, so axis setup is unknown and nothing is added.
        If HasBeenInitialized = False Then
            MsgBox("Form has not been initialized")
            Exit Sub
        End If

        Dim MySeries As New System.Windows.Forms.DataVisualization.Charting.Series
        Dim i As Integer
        Dim IncrX As Double
        Dim IncrY As Double

        'Format the Series parameters and add to the chart
        With MySeries
            .Name = strSeriesName
            .ChartArea = MyChartAreaName
            .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            .Legend = MyChartLegend.Name
            .LegendText = strLegendText
            .IsValueShownAsLabel = False
            .BorderWidth = intLineThickness
            .BorderDashStyle = DashStyle
            'Add all the values to the series
            With .Points
                ' Reads indexes 0 to intNumberPoints-1, so both arrays must hold at least that
                ' many values; zero points adds an empty series.
                For i = 1 To intNumberPoints
                    .AddXY(xArray(i - 1), yArray(i - 1))
                    'set max and mins for HydroChartform auto scaling
                    If IsHydrographs = True Then
                        ' Folds each point into the running extremes used below for axis scaling.
                        MaxX = dMax({MaxX, xArray(i - 1)})
                        MinX = dMin({MinX, xArray(i - 1)})
                        MaxY = dMax({MaxY, yArray(i - 1)})
                        MinY = dMin({MinY, yArray(i - 1)})
                    End If
                Next
            End With
        End With

        'Add the series to the Chart
        MyChart.Series.Add(MySeries)

        'Set the axis scaling for HydroChartform  ***
        If IsHydrographs = True Then
            ' Both axes are forced to start at 0, so the tracked minimums are discarded; only MaxX
            ' and MaxY decide the scale. X gets 10 divisions and Y gets 8.
            MinX = 0.0#
            'Set a reasonable scale increment            
            IncrX = GetScaleIncrement(MinX, MaxX, 10)

            MinY = 0.0#
            'Set a reasonable scale increment            
            IncrY = GetScaleIncrement(MinY, MaxY, 8)
            With MyChart.ChartAreas(0)
                With .AxisX
                    .Minimum = MinX
                    .Maximum = MinX + (10 * IncrX)
                    .MajorGrid.Interval = IncrX
                    .LabelStyle.Interval = .MajorGrid.Interval
                End With
                With .AxisY
                    .Minimum = MinY
                    .Maximum = MinY + (8 * IncrY)
                    .MajorGrid.Interval = IncrY
                    .LabelStyle.Interval = .MajorGrid.Interval
                End With
            End With
        End If
    End Sub

    ''' <summary>
    ''' Tries the steps 1, 2, 3, 4, 5, 6 and 8 times a power of ten, starting at 0.001, and returns
    ''' the first step for which vIncr steps from vMin reach vMax. vIncr must be positive and vMax a
    ''' number (not NaN) for the search to end. If vMax is at or below vMin + 0.001·vIncr, the
    ''' result is 0.001.
    ''' </summary>
    Private Function GetScaleIncrement(ByVal vMin As Double, ByVal vMax As Double, ByVal vIncr As Double) As Double
        'Given vMin, vMax, vIncr (number of increments)
        'return the best increment given constraints on scale

        Dim D As Double
        Dim DD() As Double = {1.0R, 2.0R, 3.0R, 4.0R, 5.0R, 6.0R, 8.0R}
        Dim N As Double = 0.001
        Dim i As Integer
        Dim blnFound As Boolean = False

        GetScaleIncrement = 0.0R

        Do
            For i = DD.GetLowerBound(0) To DD.GetUpperBound(0)
                ' Within one power of ten the steps are tried smallest first, so the tightest
                ' fitting step wins.
                If vMin + (N * DD(i) * vIncr) >= vMax Then
                    GetScaleIncrement = N * DD(i)
                    blnFound = True
                    Exit For
                End If
            Next
            ' No step at this power of ten was large enough, so the next pass tries the steps ten
            ' times larger.
            N = N * 10.0
        Loop Until blnFound = True

    End Function

    ''' <summary>
    ''' Renders the chart to a BMP in memory and places it on the clipboard. Any exception shows a
    ''' message and returns False.
    ''' </summary>
    Public Function CopyChartToClipboard() As Boolean
        CopyChartToClipboard = True
        Try
            Dim MS As New System.IO.MemoryStream
            Dim B As Bitmap
            With MyChart
                .SaveImage(MS, Imaging.ImageFormat.Bmp)
                ' The Bitmap is built from the rendered stream, so the clipboard gets a copy of
                ' the chart as it is drawn now.
                B = New Bitmap(MS)
                Clipboard.Clear()
                ' SetImage offers the bitmap as an image everywhere; Mono files a plain data object
                ' under its type name only.
                Clipboard.SetImage(B)
            End With
            MsgBox("Chart Copied to Clipboard")
        Catch ex As Exception
            MsgBox("Error Copying Chart to Clipboard")
            CopyChartToClipboard = False
        End Try
    End Function

    Private Sub tsmiSaveChartAsImage_Click(sender As System.Object, e As System.EventArgs) Handles tsmiSaveChartAsImage.Click
        CopyChartToFile()
    End Sub

    ''' <summary>
    ''' The dialog opens in the last image folder with a default name that depends on the chart
    ''' mode. The chosen file's extension alone picks the image format.
    ''' </summary>
    Public Function CopyChartToFile() As Boolean

        Dim SFD As New SaveFileDialog
        With SFD
            .InitialDirectory = RalroLorMain.ImageDirectory
            .FileName = CStr(IIf(IsHydrographs, "FloodHydrographs", "RainfallIntensities"))
            .Filter = "Windows Bitmap (*.bmp)|*.bmp|Extended Windows Metafile (*.emf)|*.emf|" & _
                    "Graphics Interchange Format (*.gif)|*.gif|" & _
                    "Joint Photographic Experts Group (*.jpg)|*.jpg|" & _
                    "Portable Network Graphics (*.png)|*.png|" & _
                    "Tagged Image File Format (*.tif)|*.tif|" & _
                    "Windows Metafile (*.wmf)|*.wmf"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim strDrawFileName As String = .FileName
                Dim fi As FileInfo = My.Computer.FileSystem.GetFileInfo(strDrawFileName)
                ' Remembers the folder so the next save or other image dialog starts there.
                RalroLorMain.ImageDirectory = fi.DirectoryName
                ' Only the seven listed extensions match; any other, such as ".jpeg" or ".tiff",
                ' writes no file and shows no message.
                Select Case UCase(fi.Extension)
                    Case ".BMP"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Bmp)
                    Case ".EMF"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Emf)
                    Case ".GIF"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Gif)
                    Case ".JPG"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Case ".PNG"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Png)
                    Case ".TIF"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Tiff)
                    Case ".WMF"
                        MyChart.SaveImage(strDrawFileName, System.Drawing.Imaging.ImageFormat.Wmf)
                End Select
            End If
        End With

    End Function

    ''' <summary>
    ''' Returns False if the print dialog is cancelled. Otherwise Print raises BeginPrint, then
    ''' PrintPage, then EndPrint on this form.
    ''' </summary>
    Public Function PrintResults() As Boolean

        PrintResults = True

        With MyPrintDialog
            .Document = MyPrintDocument
            .AllowPrintToFile = False
            .AllowCurrentPage = True
            .AllowSelection = False
            .AllowSomePages = False
            .UseEXDialog = True
            If .ShowDialog = DialogResult.OK Then
                MyPrintDocument = .Document
            Else
                Return False
            End If
        End With
        'Print the report
        MyPrintDocument.Print()

    End Function

    Private Sub MyPrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyPrintDocument.BeginPrint
        'Set print Characteristics here prior to printing
    End Sub

    Private Sub MyPrintDocument_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyPrintDocument.EndPrint
        'Finish object creation after printing
    End Sub
    ''' <summary>
    ''' Draws the chart as one image scaled to the printable width, with its aspect ratio kept, at
    ''' the top-left of the page. The height is not limited to the page.
    ''' </summary>
    Private Sub MyPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage
        Dim gr As Graphics = e.Graphics

        Dim PageLeftMargin As Single = 0 '0
        Dim PageTopMargin As Single = 0 '0
        Dim PageBorderLeft As Single = 0 '0
        Dim PageBorderRight As Single = 0 '0
        Dim PageBorderTop As Single = 0 '0
        Dim PageBorderBottom As Single = 0 '0
        Dim PageBorderWidth As Single = 0
        Dim PageBorderHeight As Single = 0
        Dim PageNetPrintWidth As Single = 0

        With MyPrintDocument.PrinterSettings.DefaultPageSettings
            ' The one-unit offset past the hard margin is later used as the side and top border
            ' width.
            PageBorderLeft = .HardMarginX + 1
            PageBorderTop = .HardMarginY + 1
            With .PaperSize
                PageBorderRight = .Width
                PageBorderBottom = .Height
            End With
            ' PaperSize is always given in portrait orientation, so width and height are swapped
            ' for landscape.
            If .Landscape = True Then
                Dim X As Single = PageBorderRight
                PageBorderRight = PageBorderBottom
                PageBorderBottom = X
            End If
        End With

        ' Example: paper 850 wide with HardMarginX 25 gives a border of 26, so the usable width is
        ' 850 − 2×26 = 798. The bottom takes off three top borders.
        PageBorderRight = CSng(PageBorderRight - (2.0 * PageBorderLeft))
        PageBorderBottom = CSng(PageBorderBottom - (3.0 * PageBorderTop))

        PageBorderHeight = (PageBorderBottom - PageTopMargin)
        PageBorderWidth = (PageBorderRight - PageLeftMargin)

        Dim LineY As Single = 0
        PageNetPrintWidth = PageBorderWidth

        Dim PageImage As System.Drawing.Bitmap
        Dim PageScaleFactor As Double
        Dim PageHeight As Single
        Dim PageWidth As Single
        Dim pagePrintHeight As Single

        '########## here is how we do it ########
        With MyChart
            Dim MyStream As New System.IO.MemoryStream
            ' The chart is rendered again at print time, so the printout matches what is on
            ' screen.
            .SaveImage(MyStream, System.Drawing.Imaging.ImageFormat.Png)
            PageImage = New Bitmap(MyStream)
        End With
        ' Height-to-width ratio of the rendered image; an 800×600 image gives 0.75, so a width of
        ' 798 prints 598.5 high.
        PageScaleFactor = PageImage.Height / PageImage.Width
        PageWidth = PageNetPrintWidth
        PageHeight = CSng(PageScaleFactor * PageWidth)
        gr.DrawImage(PageImage, PageLeftMargin, PageTopMargin, PageWidth, PageHeight)
        ' The bitmap is only needed for this one DrawImage call.
        PageImage.Dispose()
        pagePrintHeight = PageHeight
        '########################################
        LineY = LineY + pagePrintHeight

        ' The whole chart goes on a single page, so printing always stops after it.
        e.HasMorePages = False

    End Sub

End Class
