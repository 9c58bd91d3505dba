Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Tracks the zoom window of one chart axis. _StartPos and _EndPos keep unrounded bounds, while
''' the chart receives bounds snapped to StepPos.
''' </summary>
Public Class AxeScaleViewZP

    Private _Axis As Axis
    Private _StartPos As Double
    Private _EndPos As Double
    Private _StepPos As Double
    Private _IsZoomed As Boolean

    Public Sub New(Axis As Axis)

        _Axis = Axis
        ZoomReset()

    End Sub

    Public Property StepPos As Double

        Get
            Return _StepPos
        End Get
        Set(value As Double)
            _StepPos = value
        End Set
    End Property

    Public Sub Zoom(CurrentPos As Double, MouseWheel As Integer)

        If MouseWheel = 0 Then
            Exit Sub
        End If
        CurrentPos = Boundary(CurrentPos, _StartPos, _EndPos)
        Dim StartPrevious As Double = _StartPos, EndPrevious As Double = _EndPos

        'Fait avancer le zoom plus proche de la position du pointeur de la souris
        Dim Ratio As Double = (CurrentPos - _StartPos) / (_EndPos - _StartPos)
        Dim DeltaStart As Double = (_EndPos - _StartPos) * 0.2 * Ratio
        Dim DeltaEnd As Double = (_EndPos - _StartPos) * 0.2 * (1 - Ratio)

        If MouseWheel < 0 Then
            DeltaStart = -DeltaStart
            DeltaEnd = -DeltaEnd
        End If

        _StartPos += DeltaStart
        _StartPos = If(_StartPos < _Axis.Minimum, _Axis.Minimum, _StartPos)
        ' If an end would cross the other, the step for that end is undone.
        _StartPos = If(_StartPos > _EndPos, _StartPos - DeltaStart, _StartPos)

        _EndPos -= DeltaEnd
        _EndPos = If(_EndPos > _Axis.Maximum, _Axis.Maximum, _EndPos)
        _EndPos = If(_EndPos < _StartPos, _EndPos + DeltaEnd, _EndPos)

        ' Once both ends are back at the axis limits, the view is reset rather than zoomed.
        _IsZoomed = If(_StartPos <> _Axis.Minimum OrElse _EndPos <> _Axis.Maximum, True, False)

        If _IsZoomed Then
            Dim StartPos As Double = MultiRound(_StartPos, _StepPos)
            ' Rounding can pass an axis limit, hence the clamp after it.
            StartPos = Boundary(StartPos, _Axis.Minimum, _Axis.Maximum)
            Dim EndPos As Double = MultiRound(_EndPos, _StepPos)
            EndPos = Boundary(EndPos, _Axis.Minimum, _Axis.Maximum)
            If EndPos > StartPos Then
                _Axis.ScaleView.Zoom(StartPos, EndPos)
            Else
                ' A window narrower than StepPos can snap both ends to one value: the step is
                ' undone and the shown window kept.
                _StartPos = StartPrevious : _EndPos = EndPrevious
            End If
        Else
            ZoomReset()
        End If

    End Sub

    Public Sub SetPosition(newPosition As Double)

        'Seuils
        Dim newPositionMin As Double = _Axis.Minimum
        ' This is the highest start that keeps the whole window inside the axis.
        Dim newPositionMax As Double = _Axis.Maximum - _EndPos + _StartPos

        'Vérifie que la nouvelle valeur est à l’intérieur de la plage
        newPosition = Boundary(newPosition, newPositionMin, newPositionMax)

        'Fait avancer le zoom
        Dim DeltaPos As Double = newPosition - _StartPos
        _StartPos += DeltaPos
        _EndPos += DeltaPos

        'Réinitialise à l’échelle de la valeur 
        newPosition = MultiRound(_StartPos, _StepPos)
        newPosition = Boundary(newPosition, newPositionMin, newPositionMax)

        _Axis.ScaleView.Scroll(newPosition)

    End Sub

    Public Sub Scroll(DeltaPos As Double) 'Déplace le zoom d’un pas

        'Valeur
        Dim newPosition As Double = _Axis.ScaleView.Position + DeltaPos

        SetPosition(newPosition)

    End Sub

    Public Sub Scroll(MouseWheel As Integer, IntervalPos As Double) 'Clique de la molette

        ' The minimum of 2 means one click moves at most half the visible width.
        IntervalPos = If(IntervalPos < 2, 2, IntervalPos)

        'Déplacement de la position du zoom selon l’échelle zoomée
        Dim DeltaStart As Double = (_Axis.ScaleView.ViewMaximum - _Axis.ScaleView.ViewMinimum) / IntervalPos
        Dim DeltaStep As Double = _StepPos

        If MouseWheel < 0 Then
            DeltaStart = -DeltaStart
            DeltaStep = -DeltaStep
        End If

        Dim newPosition As Double = _StartPos + DeltaStart
        ' If snapping would leave the view where it is, one extra StepPos is added so each
        ' click moves. Example: start 10, a computed shift of 1 and StepPos 5 give 11, which
        ' snaps back to 10, so 16 is used and snaps to 15.
        newPosition = If(MultiRound(newPosition, _StepPos) = _Axis.ScaleView.Position, newPosition + DeltaStep, newPosition)
        SetPosition(newPosition)

    End Sub

    Private Function Boundary(Value As Double, Min As Double, Max As Double) As Double
        Value = If(Value < Min, Min, Value)
        Value = If(Value > Max, Max, Value)
        Return Value
    End Function

    Private Function MultiRound(Value As Double, StepPos As Double) As Double
        ' A StepPos of zero or less disables snapping. Math.Round rounds halves to even, so
        ' 12.5 with StepPos 5 gives 10.
        Return If(StepPos > 0, StepPos * Math.Round(Value / StepPos), Value)
    End Function

    Public Sub ZoomReset() 'Réinitialise le zoom sur les bornes de l’axe

        _StartPos = _Axis.Minimum
        _EndPos = _Axis.Maximum
        _IsZoomed = False

        If _Axis.ScaleView.IsZoomed Then _Axis.ScaleView.ZoomReset()

    End Sub

    ''' <summary>
    ''' Call this after the view was changed through ScaleView directly, so the next Zoom or
    ''' Scroll starts from the shown window.
    ''' </summary>
    Public Sub RecalculateAxesScale() 'Re-calcule le scaleview si le zoom est modifié en premier lieu sans utilisation de l’échelle scaleview

        _StartPos = _Axis.ScaleView.ViewMinimum
        _EndPos = _Axis.ScaleView.ViewMaximum
        _IsZoomed = _Axis.ScaleView.IsZoomed

    End Sub

End Class
