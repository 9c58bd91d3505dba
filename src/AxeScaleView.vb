''' <summary>
''' Drives the zoom and scroll of one chart axis from mouse-wheel input. It keeps its own unrounded
''' window edges in _StartPos and _EndPos. The wheel or a target position moves them, and the
''' chart's ScaleView only receives edges snapped to multiples of StepPos and clamped to the axis
''' limits. The constructor and ZoomReset set the window to the whole axis. RecalculateAxesScale
''' copies the chart's shown view back in.
''' </summary>
Public Class AxeScaleView

    Private _Axis As DataVisualization.Charting.Axis
    Private _StartPos As Double
    Private _EndPos As Double
    Private _StepPos As Double
    Private _IsZoomed As Boolean

    Public Sub New(ByVal Axis As System.Windows.Forms.DataVisualization.Charting.Axis)
        _Axis = Axis
        Me.ZoomReset()
    End Sub

    ''' <summary>
    ''' Snap step for the edges sent to the chart; zero or less turns snapping off.
    ''' </summary>
    Public Property StepPos() As Double
        Get
            Return _StepPos
        End Get
        Set(ByVal value As Double)
            _StepPos = value
        End Set
    End Property

    Public Sub Zoom(ByVal CurrentPos As Double, ByVal MouseWheel As Integer)
        Dim LeftDeltaPos As Double
        Dim RightDeltaPos As Double
        Dim CurrentPosPercent As Double

        If MouseWheel = 0 Then Exit Sub

        CurrentPos = Boundary(CurrentPos, _StartPos, _EndPos)
        Dim StartPrevious As Double = _StartPos, EndPrevious As Double = _EndPos

        CurrentPosPercent = ((CurrentPos - _StartPos) / (_EndPos - _StartPos))

        ' A fifth of the width is split so the pointer keeps its place: window 0 to 100 with the
        ' pointer at 25 gives 5 off the left and 15 off the right, so a positive wheel narrows it
        ' to 5 to 85.
        LeftDeltaPos = ((_EndPos - _StartPos) * 0.2) * CurrentPosPercent
        RightDeltaPos = ((_EndPos - _StartPos) * 0.2) * (1.0 - CurrentPosPercent)

        If MouseWheel < 0 Then
            LeftDeltaPos = -LeftDeltaPos
            RightDeltaPos = -RightDeltaPos
        End If

        _StartPos += LeftDeltaPos
        _StartPos = If(_StartPos < _Axis.Minimum, _Axis.Minimum, _StartPos)
        ' An edge that passes the other one has its move taken back; the end edge does the same
        ' below.
        _StartPos = If(_StartPos > _EndPos, _StartPos - LeftDeltaPos, _StartPos)

        _EndPos -= RightDeltaPos
        _EndPos = If(_EndPos > _Axis.Maximum, _Axis.Maximum, _EndPos)
        _EndPos = If(_EndPos < _StartPos, _EndPos + RightDeltaPos, _EndPos)


        _IsZoomed = ((_StartPos <> _Axis.Minimum) OrElse (_EndPos <> _Axis.Maximum))
        If _IsZoomed = True Then
            Dim ViewMinimum As Double
            Dim ViewMaximum As Double
            ViewMinimum = MultiRound(_StartPos, _StepPos)
            ViewMinimum = Me.Boundary(ViewMinimum, _Axis.Minimum, _Axis.Maximum)
            ViewMaximum = MultiRound(_EndPos, _StepPos)
            ViewMaximum = Me.Boundary(ViewMaximum, _Axis.Minimum, _Axis.Maximum)
            If ViewMaximum > ViewMinimum Then
                _Axis.ScaleView.Zoom(ViewMinimum, ViewMaximum)
            Else
                ' Both edges snapped to one value: the step is undone and the shown window kept.
                _StartPos = StartPrevious : _EndPos = EndPrevious
            End If

        Else
            Me.ZoomReset()
        End If
    End Sub

    Public Sub SetPosition(ByVal newPosition As Double)
        Dim Min As Double
        Dim Max As Double
        Dim DeltaPos As Double

        Min = _Axis.Minimum
        ' Highest start that still fits the whole window: axis 0 to 200 with window 50 to 100
        ' gives 150, so a request for 170 yields 150 to 200.
        Max = _Axis.Maximum - _EndPos + _StartPos
        newPosition = Me.Boundary(newPosition, Min, Max)

        ' Both edges move by the same delta, so the width is kept.
        DeltaPos = newPosition - _StartPos
        _StartPos += DeltaPos
        _EndPos += DeltaPos

        newPosition = MultiRound(_StartPos, _StepPos)
        newPosition = Me.Boundary(newPosition, Min, Max)

        _Axis.ScaleView.Scroll(newPosition)
    End Sub

    Public Sub [Scroll](ByVal DeltaPos As Double)
        Dim newPosition As Double

        newPosition = _Axis.ScaleView.Position + DeltaPos
        SetPosition(newPosition)
    End Sub

    Public Sub [Scroll](ByVal MouseWheel As Integer, ByVal IntervalPos As Double)
        Dim DeltaPos As Double
        Dim newPosition As Double
        Dim Position As Double

        IntervalPos = If(IntervalPos < 2.0, 2.0, IntervalPos)
        DeltaPos = (_Axis.ScaleView.ViewMaximum - _Axis.ScaleView.ViewMinimum) / IntervalPos
        Position = _StepPos
        If MouseWheel < 0 Then
            DeltaPos = -DeltaPos
            Position = -Position
        End If

        newPosition = _StartPos + DeltaPos
        ' If snapping would leave the shown position unchanged, one more StepPos is added in the
        ' wheel's direction so each notch still moves the view.
        newPosition = If(MultiRound(newPosition, _StepPos) = _Axis.ScaleView.Position, newPosition + Position, newPosition)

        SetPosition(newPosition)
    End Sub

    Private Function Boundary(ByVal Value As Double, ByVal Min As Double, ByVal Max As Double) As Double
        Boundary = Value
        Boundary = If(Boundary < Min, Min, Boundary)
        Boundary = If(Boundary > Max, Max, Boundary)
    End Function

    Private Function MultiRound(ByVal Value As Double, ByVal StepPos As Double) As Double
        ' Math.Round takes halves to even: with step 10, 25 becomes 20 and 35 becomes 40.
        Return If(StepPos > 0, StepPos * Math.Round(Value / StepPos), Value)
    End Function

    Public Sub ZoomReset()
        _StartPos = _Axis.Minimum
        _EndPos = _Axis.Maximum
        _IsZoomed = False

        If _Axis.ScaleView.IsZoomed = True Then
            _Axis.ScaleView.ZoomReset()
        End If
    End Sub


    Public Sub RecalculateAxesScale()
        ' The next zoom or scroll then starts from what is on screen.
        _StartPos = _Axis.ScaleView.ViewMinimum
        _EndPos = _Axis.ScaleView.ViewMaximum
        _IsZoomed = _Axis.ScaleView.IsZoomed
    End Sub
End Class
