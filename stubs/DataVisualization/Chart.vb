' Stands in for the DataVisualization Chart, which does not work under Mono (its BeginInit throws
' NotImplementedException). It holds only the members that Form1 calls, and paints one plain column
' for each point of each series, in the point's colour, up or down from a zero line and labelled
' with its X value. No axes, legend or other chart types.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim points = Series.SelectMany(Function(s) s.Points).ToList()
            Dim labelHeight As Integer = Font.Height + 4
            Dim top As Integer = 10
            Dim plotHeight As Integer = Math.Max(1, Height - top - 2 * labelHeight)
            Dim maxUp As Double = Math.Max(0, points.Select(Function(p) p.YValues(0)).DefaultIfEmpty().Max())
            Dim maxDown As Double = Math.Max(0, -points.Select(Function(p) p.YValues(0)).DefaultIfEmpty().Min())
            Dim span As Double = If(maxUp + maxDown = 0, 1, maxUp + maxDown)
            Dim zeroY As Integer = top + CInt(plotHeight * maxUp / span)
            Dim columnWidth As Integer = Width \ Math.Max(1, points.Count)
            For i As Integer = 0 To points.Count - 1
                Dim barHeight As Integer = CInt(plotHeight * Math.Abs(points(i).YValues(0)) / span)
                Dim barTop As Integer = If(points(i).YValues(0) > 0, zeroY - barHeight, zeroY)
                Using brush As New SolidBrush(points(i).Color)
                    e.Graphics.FillRectangle(brush, i * columnWidth + columnWidth \ 4, barTop, columnWidth \ 2, barHeight)
                End Using
                TextRenderer.DrawText(e.Graphics, points(i).AxisLabel, Font,
                    New Rectangle(i * columnWidth, top + plotHeight + 4, columnWidth, labelHeight), ForeColor)
            Next
            e.Graphics.DrawLine(Pens.Gray, 0, zeroY, Width, zeroY)
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                ' An unknown name throws InvalidOperationException from First here, while the
                ' library's chart collections throw ArgumentException for a name they do not hold.
                Return Items.First(Function(s) s.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property IsVisibleInLegend As Boolean = True
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    ''' <summary>The points of a series; each change asks the chart to paint again.</summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Owner As Chart

        ''' <summary>
        ''' A Sub taking one Y value here, while the library's AddXY takes a ParamArray of Y values
        ''' and returns the new point's index.
        ''' </summary>
        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(New DataPoint With {.AxisLabel = xValue.ToString(), .YValues = {Convert.ToDouble(yValue)}})
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
        ''' <summary>
        ''' Points start SteelBlue here; in the library a point's Color starts empty and the series
        ''' palette picks the painted colour.
        ''' </summary>
        Public Property Color As Color = Color.SteelBlue
    End Class

End Namespace
