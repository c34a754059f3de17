' Stand-in for the chart control of System.Windows.Forms.DataVisualization (Mono's throws
' NotImplementedException), with only the members the main window uses. It keeps the points and
' draws each Line series of its area by point index: Y scaled to AxisY.Minimum/Maximum where they
' are set and else to the data, a secondary-axis series on its own scale, X values as axis labels
' and each point's Label in its LabelForeColor. Properties that the window only sets are kept.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum ScrollBarButtonStyles
        All
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
    End Class

    Public Class AxisScrollBar
        Public Property ButtonStyle As ScrollBarButtonStyles
    End Class

    Public Class Axis
        Friend Owner As Control
        ' NaN: not set, the scale follows the data.
        Private low As Double = Double.NaN, high As Double = Double.NaN

        Public Property Minimum As Double
            Get
                Return low
            End Get
            Set(ByVal value As Double)
                low = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return high
            End Get
            Set(ByVal value As Double)
                high = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property IntervalAutoMode As IntervalAutoMode
        ''' <summary>
        ''' OnPaint reads none of MajorGrid, LabelStyle or ScrollBar, and draws no grid at all,
        ''' while the library honours these settings.
        ''' </summary>
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property ScrollBar As New AxisScrollBar
    End Class

    Public Class Cursor
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property CursorX As New Cursor
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
        Public Property BorderWidth As Integer
        Public Property Color As Color
        Public Property Label As String
        Public Property LabelForeColor As Color
    End Class

    ''' <summary>The chart's elements; a change redraws the chart that holds them.</summary>
    Public Class ChartElementCollection(Of T)
        Inherits ObjectModel.Collection(Of T)

        Friend Owner As Control

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    ''' <summary>Elements looked up by index or by name, as ChartAreas("ALT") and Series("ALT").</summary>
    Public Class NamedCollection(Of T)
        Inherits ChartElementCollection(Of T)

        Private ReadOnly keyOf As Func(Of T, String)

        Friend Sub New(ByVal owner As Control, ByVal keyOf As Func(Of T, String))
            Me.Owner = owner
            Me.keyOf = keyOf
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each x As T In Me
                    If keyOf(x) = name Then Return x
                Next
                Throw New ArgumentException("No chart element named '" & name & "'.")
            End Get
        End Property
    End Class

    Public Class DataPointCollection
        Inherits ChartElementCollection(Of DataPoint)

        ''' <summary>X is kept as the point's axis label; Y values may be numbers or numeric text.</summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {
                .AxisLabel = Convert.ToString(xValue),
                .YValues = yValue.Select(Function(v) CDbl(v)).ToArray()})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property BorderWidth As Integer = 1
        Public Property YAxisType As AxisType
        Public Property ToolTip As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Every primary-axis series is drawn in the first colour and every secondary one in the
        ''' second. The library instead gives each series its own palette colour.
        ''' </summary>
        Private Shared ReadOnly Palette As Color() = {Color.RoyalBlue, Color.DarkOrange}

        Public ReadOnly Property ChartAreas As NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As NamedCollection(Of Series)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            ChartAreas = New NamedCollection(Of ChartArea)(Me, Function(a) a.Name)
            Series = New NamedCollection(Of Series)(Me, Function(s) s.Name)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Owner is set only on the series and areas present at this point, and never on AxisX. So
        ''' in this stub, points added to a later series and changes to AxisX limits do not redraw
        ''' the chart; the library redraws on such changes.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each s As Series In Series
                s.Points.Owner = Me
            Next
            For Each a As ChartArea In ChartAreas
                a.AxisY.Owner = Me
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(Color.White)
            If ChartAreas.Count = 0 Then Return
            ' Only the first area is drawn, and X is placed by point index without regard to AxisX
            ' limits. The library draws every area on its own axes.
            Dim area As ChartArea = ChartAreas(0)
            Dim plot As New Rectangle(60, 25, Math.Max(Width - 120, 10), Math.Max(Height - 55, 10))
            g.DrawRectangle(Pens.Gray, plot)

            Dim shown = Series.Where(Function(s) s.ChartArea = area.Name AndAlso s.Points.Count > 0).ToList()
            If shown.Count = 0 Then Return
            Dim count As Integer = shown.Max(Function(s) s.Points.Count)
            Dim xOf = Function(i As Integer) plot.Left + CSng(i * plot.Width / Math.Max(count - 1, 1))

            ' About eight X labels, taken from the longest series.
            Dim longest As Series = shown.First(Function(s) s.Points.Count = count)
            For i As Integer = 0 To count - 1 Step Math.Max(count \ 8, 1)
                g.DrawString(longest.Points(i).AxisLabel, Font, Brushes.Black, xOf(i) - 15, plot.Bottom + 4)
            Next

            For Each secondary As Boolean In {False, True}
                Dim group = shown.Where(Function(s) (s.YAxisType = AxisType.Secondary) = secondary).ToList()
                If group.Count = 0 Then Continue For
                Dim values = group.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).ToList()
                Dim low As Double = values.Min(), high As Double = values.Max()
                ' Secondary-axis series always scale to their own data here, whereas the library
                ' takes fixed limits from AxisY2.
                If Not secondary Then
                    If Not Double.IsNaN(area.AxisY.Minimum) Then low = area.AxisY.Minimum
                    If Not Double.IsNaN(area.AxisY.Maximum) Then high = area.AxisY.Maximum
                End If
                If high <= low Then high = low + 1
                Dim yOf = Function(v As Double) plot.Bottom - CSng((v - low) / (high - low) * plot.Height)

                Dim labelX As Single = If(secondary, plot.Right + 4, 2)
                g.DrawString(high.ToString("G5"), Font, Brushes.Black, labelX, plot.Top - 6)
                g.DrawString(low.ToString("G5"), Font, Brushes.Black, labelX, plot.Bottom - 6)

                For Each s As Series In group
                    Dim pts = s.Points.Select(Function(p, i) New PointF(xOf(i), yOf(p.YValues(0)))).ToArray()
                    g.SetClip(plot)
                    Using pen As New Pen(Palette(If(secondary, 1, 0)), s.BorderWidth)
                        If pts.Length > 1 Then g.DrawLines(pen, pts)
                    End Using
                    g.ResetClip()
                    For i As Integer = 0 To pts.Length - 1
                        Dim p As DataPoint = s.Points(i)
                        If String.IsNullOrEmpty(p.Label) Then Continue For
                        Using marker As New SolidBrush(p.Color), text As New SolidBrush(p.LabelForeColor)
                            g.FillEllipse(marker, pts(i).X - 4, pts(i).Y - 4, 8, 8)
                            g.DrawString(p.Label, Font, text, pts(i).X + 5, pts(i).Y - 16)
                        End Using
                    Next
                Next
            Next
        End Sub
    End Class

End Namespace
