' Stand-in for the chart areas and axes of System.Windows.Forms.DataVisualization, which Mono ships
' as an empty shell: only the members this program calls. An axis left without limits takes them
' from the series when the area recalculates its scale; its view is the window the chart shows.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisName
        X
        Y
        X2
        Y2
    End Enum

    Public Class ChartArea
        Friend Chart As Chart
        Private ReadOnly _Name As String

        Public ReadOnly Property Axes As Axis()

        Public Sub New()
            Axes = {New Axis(Me, AxisName.X), New Axis(Me, AxisName.Y), New Axis(Me, AxisName.X2), New Axis(Me, AxisName.Y2)}
        End Sub

        Public Sub New(Name As String)
            Me.New()
            _Name = Name
        End Sub

        Public ReadOnly Property AxisX As Axis
            Get
                Return Axes(AxisName.X)
            End Get
        End Property

        Public ReadOnly Property AxisY As Axis
            Get
                Return Axes(AxisName.Y)
            End Get
        End Property

        Public Sub RecalculateAxesScale()
            Dim Xs As New List(Of Double)
            Dim Ys As New List(Of Double)
            If Chart IsNot Nothing Then
                For Each S As Series In Chart.Series
                    Xs.AddRange(S.Points.X)
                    Ys.AddRange(S.Points.Y)
                Next
            End If
            For Each Ax As Axis In Axes
                Ax.AutoScale(If(Ax.IsHorizontal, Xs, Ys))
            Next
            Changed()
        End Sub

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class Axis
        Friend ReadOnly Area As ChartArea
        Private _Minimum As Double = Double.NaN
        Private _Maximum As Double = Double.NaN
        Private _AutoMinimum As Double = Double.NaN
        Private _AutoMaximum As Double = Double.NaN

        Public ReadOnly Property AxisName As AxisName
        Public ReadOnly Property ScaleView As AxisScaleView

        Friend Sub New(Area As ChartArea, AxisName As AxisName)
            Me.Area = Area
            Me.AxisName = AxisName
            ScaleView = New AxisScaleView(Me)
        End Sub

        ''' <summary>
        ''' The limit set by the caller, or else the one computed by RecalculateAxesScale.
        ''' </summary>
        Public Property Minimum As Double
            Get
                Return If(Double.IsNaN(_Minimum), _AutoMinimum, _Minimum)
            End Get
            Set(value As Double)
                _Minimum = value
                Area.Changed()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return If(Double.IsNaN(_Maximum), _AutoMaximum, _Maximum)
            End Get
            Set(value As Double)
                _Maximum = value
                Area.Changed()
            End Set
        End Property

        Friend ReadOnly Property IsHorizontal As Boolean
            Get
                Return AxisName = AxisName.X OrElse AxisName = AxisName.X2
            End Get
        End Property

        ''' <summary>
        ''' From 0, or the lowest value below it, to the highest value rounded up to its leading
        ''' digit: 0 to 300 for values up to 250.
        ''' </summary>
        Friend Sub AutoScale(Values As List(Of Double))
            _AutoMinimum = If(Values.Count = 0, 0, Math.Min(0, Values.Min()))
            Dim Top As Double = If(Values.Count = 0, 0, Values.Max())
            If Top <= _AutoMinimum Then Top = _AutoMinimum + 1
            Dim Unit As Double = 10 ^ Math.Floor(Math.Log10(Top - _AutoMinimum))
            _AutoMaximum = Math.Ceiling(Top / Unit) * Unit
        End Sub

        ''' <summary>
        ''' The pixel of a value in the shown view; vertical values grow upwards.
        ''' </summary>
        Friend Function ValueToPixel(Value As Double) As Single
            Dim Plot As Rectangle = Area.Chart.PlotArea
            Dim Share As Double = (Value - ScaleView.ViewMinimum) / (ScaleView.ViewMaximum - ScaleView.ViewMinimum)
            Return CSng(If(IsHorizontal, Plot.Left + Share * Plot.Width, Plot.Bottom - Share * Plot.Height))
        End Function

        Public Function PixelPositionToValue(Position As Double) As Double
            Dim Plot As Rectangle = Area.Chart.PlotArea
            Dim Share As Double = If(IsHorizontal, (Position - Plot.Left) / Plot.Width, (Plot.Bottom - Position) / Plot.Height)
            Return ScaleView.ViewMinimum + Share * (ScaleView.ViewMaximum - ScaleView.ViewMinimum)
        End Function
    End Class

    ''' <summary>
    ''' The window of an axis that the chart shows: the whole axis until Zoom narrows it.
    ''' </summary>
    Public Class AxisScaleView
        Private ReadOnly _Axis As Axis
        Private _Position As Double = Double.NaN
        Private _Size As Double = Double.NaN

        Friend Sub New(Axis As Axis)
            _Axis = Axis
        End Sub

        Public ReadOnly Property IsZoomed As Boolean
            Get
                Return Not Double.IsNaN(_Size)
            End Get
        End Property

        Public ReadOnly Property Position As Double
            Get
                Return ViewMinimum
            End Get
        End Property

        Public ReadOnly Property ViewMinimum As Double
            Get
                Return If(IsZoomed, _Position, _Axis.Minimum)
            End Get
        End Property

        Public ReadOnly Property ViewMaximum As Double
            Get
                Return If(IsZoomed, _Position + _Size, _Axis.Maximum)
            End Get
        End Property

        Public Sub Zoom(ViewStart As Double, ViewEnd As Double)
            _Position = ViewStart
            _Size = ViewEnd - ViewStart
            _Axis.Area.Changed()
        End Sub

        ''' <summary>
        ''' Moves a zoomed window to start at NewPosition, kept on the axis.
        ''' </summary>
        Public Sub Scroll(NewPosition As Double)
            If Not IsZoomed Then Return
            _Position = Math.Max(_Axis.Minimum, Math.Min(NewPosition, _Axis.Maximum - _Size))
            _Axis.Area.Changed()
        End Sub

        Public Sub ZoomReset()
            _Position = Double.NaN
            _Size = Double.NaN
            _Axis.Area.Changed()
        End Sub
    End Class

End Namespace
