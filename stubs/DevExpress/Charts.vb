' Stand-in for the DevExpress XtraCharts chart: a plain control that draws each series' points
' as bars (or as a line when the series' View is a LineSeriesView) with their values and
' arguments. The designer's label, axis and palette settings are stored values.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.Utils

Namespace DevExpress.XtraCharts

    Public Enum NumericFormat
        General
    End Enum

    Public Enum ScaleType
        Qualitative
        Numerical
    End Enum

    Public Enum SortingMode
        None
        Ascending
    End Enum

    Public Class NumericOptions
        Public Property Format As NumericFormat
    End Class

    Public Class PointOptions
        Public ReadOnly Property ArgumentNumericOptions As New NumericOptions
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    Public MustInherit Class SeriesLabelBase
        Implements ISupportInitialize
        Public Property LineVisible As Boolean
        Public Property PointOptions As PointOptions
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class Marker
        Public Property Size As Integer
        Public Property Visible As Boolean = True
    End Class

    Public Class LineSeriesView
        Implements ISupportInitialize
        Public Property Color As Color = Color.Empty
        Public ReadOnly Property LineMarkerOptions As New Marker
        Public Property MarkerVisibility As DefaultBoolean = DefaultBoolean.Default
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CustomAxisLabel
        Public Property Name As String = ""
        Public Property AxisValueSerializable As String = ""
    End Class

    Public Class CustomAxisLabelCollection
        Inherits System.Collections.ObjectModel.Collection(Of CustomAxisLabel)
        Public Sub AddRange(ByVal labels As CustomAxisLabel())
            For Each l In labels
                Add(l)
            Next
        End Sub
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Public Class AxisRange
        Public Property Auto As Boolean = True
        Public Property MaxValueSerializable As String = ""
        Public Property MinValueSerializable As String = ""
        Public Property SideMarginsEnabled As Boolean
        Public ReadOnly Property ScrollingRange As New ScrollingRange
    End Class

    Public Class ScaleBreakOptions
        Public Property SizeInPixels As Integer
    End Class

    Public Class AxisY
        Public ReadOnly Property NumericOptions As New NumericOptions
        Public ReadOnly Property Range As New AxisRange
        Public Property VisibleInPanesSerializable As String = ""
    End Class

    Public Class AxisX
        Inherits AxisY
        Public ReadOnly Property CustomLabels As New CustomAxisLabelCollection
        Public ReadOnly Property ScaleBreakOptions As New ScaleBreakOptions
    End Class

    Public Class XYDiagram
        Implements ISupportInitialize
        Public ReadOnly Property AxisX As New AxisX
        Public ReadOnly Property AxisY As New AxisY
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CrosshairOptions
        Public Property ArgumentLineColor As Color
        Public Property ValueLineColor As Color
    End Class

    Public Class SeriesPoint
        Public Sub New(ByVal argument As Object, ByVal ParamArray values As Double())
            Me.Argument = argument
            Me.Values = values
        End Sub
        Public ReadOnly Property Argument As Object
        Public ReadOnly Property Values As Double()
    End Class

    Public Class SeriesPointCollection
        Inherits System.Collections.ObjectModel.Collection(Of SeriesPoint)
        Private ReadOnly mSeries As Series
        Friend Sub New(ByVal series As Series)
            mSeries = series
        End Sub
        ''' <summary>
        ''' Only inserting a point and Clear repaint the chart; removing or replacing a point does
        ''' not, whereas the DevExpress chart redraws on any change to its points.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As SeriesPoint)
            MyBase.InsertItem(index, item)
            mSeries.Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mSeries.Changed()
        End Sub
    End Class

    Public Class SeriesBase
        Public Property Label As SeriesLabelBase
        Public Property LabelsVisibility As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class Series
        Inherits SeriesBase
        Implements ISupportInitialize
        Friend Chart As ChartControl

        Public Sub New()
            Points = New SeriesPointCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property Points As SeriesPointCollection
        Public Property ArgumentScaleType As ScaleType
        Public Property ValueScaleType As ScaleType = ScaleType.Numerical
        ''' <summary>
        ''' Stored only: OnPaint draws points in the order they were added, whereas DevExpress sorts
        ''' them when this is Ascending.
        ''' </summary>
        Public Property SeriesPointsSorting As SortingMode
        Public Property ShowInLegend As Boolean = True
        Public Property View As Object

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)
        Private ReadOnly mChart As ChartControl
        Friend Sub New(ByVal chart As ChartControl)
            mChart = chart
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Chart = mChart
            MyBase.InsertItem(index, item)
            mChart.Invalidate()
        End Sub
    End Class

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property CrosshairOptions As New CrosshairOptions
        Public ReadOnly Property SeriesTemplate As New SeriesBase
        Public Property Diagram As Object
        Public Property PaletteName As String = ""

        Public WriteOnly Property SeriesSerializable As Series()
            Set(ByVal value As Series())
                Series.Clear()
                For Each s In value
                    Series.Add(s)
                Next
            End Set
        End Property

        Private Function ArgumentText(ByVal argument As Object) As String
            Dim text = If(argument, "").ToString()
            Dim xy = TryCast(Diagram, XYDiagram)
            If xy IsNot Nothing Then
                For Each l In xy.AxisX.CustomLabels
                    If l.AxisValueSerializable = text Then Return l.Name
                Next
            End If
            Return text
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim all = Series.SelectMany(Function(s) s.Points).Where(Function(p) p.Values IsNot Nothing AndAlso p.Values.Length > 0).Select(Function(p) p.Values(0)).ToList()
            Dim area As New Rectangle(60, 20, Width - 80, Height - 50)
            If all.Count = 0 OrElse area.Width < 10 OrElse area.Height < 10 Then Return
            ' The value scale always runs from the data's extremes, widened to take in zero, and
            ' never reads the diagram's AxisY range, whereas DevExpress uses the range's Min and
            ' Max values when Auto is off.
            Dim hi = Math.Max(all.Max(), 0), lo = Math.Min(all.Min(), 0)
            If hi = lo Then hi = lo + 1
            Dim yOf = Function(v As Double) CSng(area.Bottom - (v - lo) / (hi - lo) * area.Height)
            g.DrawLine(Pens.Gray, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawLine(Pens.Gray, area.Left, yOf(0), area.Right, yOf(0))
            Dim f = Font
            g.DrawString(hi.ToString("n0"), f, Brushes.Gray, 2, area.Top - 6)
            g.DrawString(lo.ToString("n0"), f, Brushes.Gray, 2, area.Bottom - 6)
            ' PaletteName is never read; series colors come from this fixed list by series index,
            ' unless a LineSeriesView has its own Color, whereas DevExpress takes them from the
            ' named palette.
            Dim colors = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.DarkOrange}
            For si = 0 To Series.Count - 1
                Dim s = Series(si)
                Dim n = s.Points.Count
                If n = 0 Then Continue For
                Dim slot = area.Width / CSng(n)
                Dim line = TryCast(s.View, LineSeriesView)
                Dim color = If(line IsNot Nothing AndAlso Not line.Color.IsEmpty, line.Color, colors(si Mod colors.Length))
                Dim prev As PointF? = Nothing
                For i = 0 To n - 1
                    Dim p = s.Points(i)
                    Dim v = If(p.Values Is Nothing OrElse p.Values.Length = 0, 0, p.Values(0))
                    ' Points sit in equal slots by position whatever ArgumentScaleType says,
                    ' whereas DevExpress places points on a Numerical argument scale by their
                    ' argument values.
                    Dim x = area.Left + slot * i
                    Dim y = yOf(v)
                    If line IsNot Nothing Then
                        Dim pt As New PointF(x + slot / 2, y)
                        If prev.HasValue Then
                            Using pen As New Pen(color, 2)
                                g.DrawLine(pen, prev.Value, pt)
                            End Using
                        End If
                        prev = pt
                    Else
                        Using b As New SolidBrush(color)
                            g.FillRectangle(b, x + slot * 0.15F, Math.Min(y, yOf(0)), slot * 0.7F, Math.Abs(yOf(0) - y))
                        End Using
                    End If
                    ' Each value is drawn whatever LabelsVisibility says, and no legend, crosshair
                    ' or line marker is drawn, unlike DevExpress, which honours those settings.
                    g.DrawString(v.ToString("n0"), f, Brushes.Black, x + 2, Math.Min(y, yOf(0)) - f.Height)
                    If si = 0 Then g.DrawString(ArgumentText(p.Argument), f, Brushes.Black, x + 2, area.Bottom + 4)
                Next
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
