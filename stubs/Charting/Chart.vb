' STAND-IN for Microsoft's chart control (System.Windows.Forms.DataVisualization.Charting), whose
' Mono assembly is empty. It holds only the members that frmWinHydroChart and its designer use, and
' hands the drawing on to ZedGraph: titles, axes, series and legend become a ZedGraph pane, drawn
' on screen and into SaveImage's image.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated90
        Rotated270
        Stacked
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ''' <summary>
    ''' Elements found by their index or by their name.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal strName As String) As T
            Get
                For Each objElement As T In Me
                    If objElement.Name = strName Then Return objElement
                Next
                Throw New ArgumentException("No chart element named " & strName)
            End Get
        End Property
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double = Double.NaN
        Public Property LineWidth As Integer = 1
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
        Public Property Interval As Double = Double.NaN
        Public Property Font As Font
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Crossing As Double = Double.NaN
        Public Property TextOrientation As TextOrientation
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid With {.Enabled = False}
        Public ReadOnly Property LabelStyle As New LabelStyle

        ''' <summary>
        ''' Sets a ZedGraph axis from this one; what is left unset stays automatic.
        ''' </summary>
        Friend Sub ApplyTo(ByVal zgAxis As ZedGraph.Axis)
            zgAxis.Title.Text = Title
            If TitleFont IsNot Nothing Then zgAxis.Title.FontSpec.Size = TitleFont.Size
            If LabelStyle.Font IsNot Nothing Then zgAxis.Scale.FontSpec.Size = LabelStyle.Font.Size
            If Not Double.IsNaN(Minimum) Then zgAxis.Scale.Min = Minimum
            If Not Double.IsNaN(Maximum) Then zgAxis.Scale.Max = Maximum
            If Not Double.IsNaN(Crossing) Then zgAxis.Cross = Crossing
            If Not Double.IsNaN(MajorGrid.Interval) Then zgAxis.Scale.MajorStep = MajorGrid.Interval
            ' A single step serves both the grid and the labels here, so a LabelStyle interval
            ' replaces the MajorGrid one, unlike the real control, which keeps the two apart;
            ' TitleAlignment, TextOrientation and label auto-fit are never applied.
            If Not Double.IsNaN(LabelStyle.Interval) Then zgAxis.Scale.MajorStep = LabelStyle.Interval
            If LabelStyle.Format <> "" Then zgAxis.Scale.Format = LabelStyle.Format
            zgAxis.Scale.MagAuto = False
            zgAxis.MajorGrid.IsVisible = MajorGrid.Enabled
            zgAxis.MajorGrid.PenWidth = MajorGrid.LineWidth
            zgAxis.MinorGrid.IsVisible = MinorGrid.Enabled
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public Property IsSameFontSizeForAllAxes As Boolean
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Docking As Docking = Docking.Right
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Arial", 10)
        Public Property Docking As Docking = Docking.Top
        Public Property Alignment As ContentAlignment = ContentAlignment.TopCenter
        Public Property TextOrientation As TextOrientation
    End Class

    Public Class DataPointCollection
        Inherits PointPairList

        Public Sub AddXY(ByVal dblX As Double, ByVal dblY As Double)
            Add(dblX, dblY)
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property ChartType As SeriesChartType
        Public Property IsValueShownAsLabel As Boolean
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly clrSeries() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Brown, Color.Magenta, Color.Teal, Color.Black}

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Titles As New ChartNamedElementCollection(Of Title)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The first chart area, the series and the titles as a ZedGraph pane of the given size:
        ''' the top title is the pane's title, the others stand at the foot.
        ''' </summary>
        Private Function BuildPane(ByVal g As Graphics, ByVal rect As RectangleF) As GraphPane
            Dim zgPane As New GraphPane(rect, "", "", "")
            Dim intSeries As Integer = 0
            Dim sngFootY As Single = 1.0F

            zgPane.IsFontsScaled = False
            zgPane.Title.IsVisible = False
            For Each objTitle As Title In Titles
                ' Every title not docked at the top is stacked at the foot, 0.04 of the pane's
                ' height apart, whatever its Docking, Alignment or TextOrientation, unlike the
                ' real control, which places left and right titles at those sides.
                If objTitle.Docking = Docking.Top Then
                    zgPane.Title.Text = objTitle.Text
                    zgPane.Title.FontSpec.Size = objTitle.Font.Size
                    zgPane.Title.IsVisible = True
                Else
                    Dim zgText As New TextObj(objTitle.Text, 0.5, sngFootY, CoordType.PaneFraction, AlignH.Center, AlignV.Bottom)
                    zgText.FontSpec.Size = objTitle.Font.Size
                    zgText.FontSpec.Border.IsVisible = False
                    zgText.FontSpec.Fill.IsVisible = False
                    zgPane.GraphObjList.Add(zgText)
                    sngFootY -= 0.04F
                End If
            Next
            If ChartAreas.Count > 0 Then
                ' Only the first chart area and the first legend are used, and each series'
                ' ChartArea and Legend names are ignored, unlike the real control, which draws
                ' every area and places each series by those names.
                ChartAreas(0).AxisX.ApplyTo(zgPane.XAxis)
                ChartAreas(0).AxisY.ApplyTo(zgPane.YAxis)
            End If
            zgPane.Legend.IsVisible = Legends.Count > 0
            If Legends.Count > 0 Then
                zgPane.Legend.Position = {LegendPos.Top, LegendPos.Right, LegendPos.Bottom, LegendPos.Left}(Legends(0).Docking)
            End If
            For Each objSeries As Series In Series
                ' Every series is drawn as a line without markers, in a colour taken in turn from
                ' the table, whatever ChartType or IsValueShownAsLabel say, unlike the real
                ' control, which writes values beside the points when asked.
                Dim zgCurve As LineItem = zgPane.AddCurve(objSeries.LegendText, objSeries.Points, clrSeries(intSeries Mod clrSeries.Length), SymbolType.None)
                zgCurve.Line.Width = objSeries.BorderWidth
                zgCurve.Line.Style = {DashStyle.Solid, DashStyle.Dash, DashStyle.DashDot, DashStyle.DashDotDot, DashStyle.Dot, DashStyle.Solid}(objSeries.BorderDashStyle)
                intSeries += 1
            Next
            zgPane.AxisChange(g)
            ' Leaves room at the foot for the titles docked there.
            zgPane.Margin.Bottom += (1.0F - sngFootY) * rect.Height
            Return zgPane
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.Clear(BackColor)
            BuildPane(e.Graphics, ClientRectangle).Draw(e.Graphics)
        End Sub

        Private Function DrawToImage() As Bitmap
            Dim bmpImage As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
            Using g As Graphics = Graphics.FromImage(bmpImage)
                g.Clear(BackColor)
                BuildPane(g, New RectangleF(0, 0, bmpImage.Width, bmpImage.Height)).Draw(g)
            End Using
            Return bmpImage
        End Function

        Public Sub SaveImage(ByVal strFileName As String, ByVal fmtImage As ImageFormat)
            Using bmpImage As Bitmap = DrawToImage()
                bmpImage.Save(strFileName, fmtImage)
            End Using
        End Sub

        Public Sub SaveImage(ByVal stmImage As IO.Stream, ByVal fmtImage As ImageFormat)
            Using bmpImage As Bitmap = DrawToImage()
                bmpImage.Save(stmImage, fmtImage)
            End Using
        End Sub
    End Class
End Namespace
