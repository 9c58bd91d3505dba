' Stand-in for the chart control of System.Windows.Forms.DataVisualization, which Mono ships as an
' empty shell: only the members this program calls. It paints a frame with the limits of the
' shown view, and each series as lines; a double-click shows each zoomed axis whole again.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control

        Private Shared ReadOnly Palette() As Color = {Color.RoyalBlue, Color.OrangeRed, Color.SeaGreen, Color.DarkViolet, Color.Goldenrod, Color.Teal}

        Public Event AxisViewChanged As EventHandler(Of ViewEventArgs)

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As New Collection(Of Series)

        Public Sub New()
            ChartAreas = New ChartAreaCollection(Me)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        ''' <summary>
        ''' The frame the series are drawn in: the client area less room for the labels.
        ''' </summary>
        Friend ReadOnly Property PlotArea As Rectangle
            Get
                Return Rectangle.FromLTRB(50, 10, Math.Max(51, ClientSize.Width - 15), Math.Max(11, ClientSize.Height - 25))
            End Get
        End Property

        ''' <summary>
        ''' As the reset button of the real control's scroll bars, for every zoomed axis at once.
        ''' </summary>
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            For Each Area As ChartArea In ChartAreas
                For Each Ax As Axis In Area.Axes
                    If Ax.ScaleView.IsZoomed Then
                        Ax.ScaleView.ZoomReset()
                        RaiseEvent AxisViewChanged(Me, New ViewEventArgs(Ax, Area))
                    End If
                Next
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim Area As ChartArea = ChartAreas(0)
            Dim X As AxisScaleView = Area.AxisX.ScaleView
            Dim Y As AxisScaleView = Area.AxisY.ScaleView
            Dim Plot As Rectangle = PlotArea
            If {X.ViewMinimum, X.ViewMaximum, Y.ViewMinimum, Y.ViewMaximum}.Any(Function(v) Double.IsNaN(v)) Then Return

            e.Graphics.DrawRectangle(Pens.Black, Plot)
            e.Graphics.DrawString(X.ViewMinimum.ToString("0.#"), Font, Brushes.Black, Plot.Left, Plot.Bottom + 4)
            e.Graphics.DrawString(X.ViewMaximum.ToString("0.#"), Font, Brushes.Black, Plot.Right - 30, Plot.Bottom + 4)
            e.Graphics.DrawString(Y.ViewMinimum.ToString("0.#"), Font, Brushes.Black, 2, Plot.Bottom - 14)
            e.Graphics.DrawString(Y.ViewMaximum.ToString("0.#"), Font, Brushes.Black, 2, Plot.Top)

            e.Graphics.SetClip(Plot)
            For i As Integer = 0 To Series.Count - 1
                Dim Points As DataPointCollection = Series(i).Points
                If Points.X.Count < 2 Then Continue For
                Dim Pixels As PointF() = Enumerable.Range(0, Points.X.Count).Select(Function(k) New PointF(Area.AxisX.ValueToPixel(Points.X(k)), Area.AxisY.ValueToPixel(Points.Y(k)))).ToArray()
                Using Pen As New Pen(Palette(i Mod Palette.Length), 2)
                    e.Graphics.DrawLines(Pen, Pixels)
                End Using
            Next
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)

        Private ReadOnly _Chart As Chart

        Friend Sub New(Chart As Chart)
            _Chart = Chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ChartArea)
            item.Chart = _Chart
            MyBase.InsertItem(index, item)
            _Chart.Invalidate()
        End Sub
    End Class

    Public Class ViewEventArgs
        Inherits EventArgs

        Public ReadOnly Property Axis As Axis
        Public ReadOnly Property ChartArea As ChartArea

        Public Sub New(Axis As Axis, ChartArea As ChartArea)
            Me.Axis = Axis
            Me.ChartArea = ChartArea
        End Sub
    End Class

    Public Enum SeriesChartType
        Line
    End Enum

    ''' <summary>
    ''' Every series is drawn as lines, whatever its ChartType.
    ''' </summary>
    Public Class Series
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Friend ReadOnly X As New List(Of Double)
        Friend ReadOnly Y As New List(Of Double)

        Public Function AddXY(XValue As Double, YValue As Double) As Integer
            X.Add(XValue)
            Y.Add(YValue)
            Return X.Count - 1
        End Function
    End Class

End Namespace
