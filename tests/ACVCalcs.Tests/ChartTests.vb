Imports System.Windows.Forms.DataVisualization.Charting

Public Class ChartTests

    ''' <summary>
    ''' When the view is not zoomed, ViewMinimum and ViewMaximum fall back to the axis limits, so
    ''' this pair is the window the chart shows.
    ''' </summary>
    Private Shared Function View(Ax As Axis) As Double()
        Return {Ax.ScaleView.ViewMinimum, Ax.ScaleView.ViewMaximum}
    End Function

    ''' <summary>
    ''' A ChartZP with one ChartAreaZP whose X axis runs from 0 to 300, StepPos 10.
    ''' </summary>
    Private Shared Function NewChart(ByRef X As AxeZP) As ChartZP
        Dim Chart As New ChartZP
        Dim Area As New ChartAreaZP("Zone")
        Chart.ChartAreas.Add(Area)
        ' Limits set here win over the ones RecalculateAxesScale computes, so the axis stays 0 to
        ' 300 whatever the series hold.
        Area.AxisX.Minimum = 0 : Area.AxisX.Maximum = 300
        Area.RecalculateAxesScale()
        X = Chart(0).GetAxeZP(AxisName.X)
        X.ScaleViewZP.StepPos = 10
        Return Chart
    End Function

    <Fact>
    Public Sub WheelZoomNarrowsAroundThePositionAndZoomingOutEndsUnzoomed()
        Dim X As AxeZP = Nothing
        Using Chart As ChartZP = NewChart(X)
            Dim Ax As Axis = Chart(0).AxisX
            X.ScaleViewZP.Zoom(60, 120)
            Assert.True(Ax.ScaleView.IsZoomed)
            ' Around 60, the sides of the window are 60 and 240 wide; they become 50 and 190, then
            ' 40 and 150 on the next turn.
            Assert.Equal({10.0, 250}, View(Ax))
            X.ScaleViewZP.Zoom(60, 120)
            Assert.Equal({20.0, 210}, View(Ax))
            ' Past StepPos both ends would snap to one value: the last window, a step wide, stays.
            For i As Integer = 1 To 30
                X.ScaleViewZP.Zoom(60, 120)
            Next
            Assert.Equal({60.0, 70}, View(Ax))
            For i As Integer = 1 To 30
                ' A negative delta widens the window; once it covers the whole axis, the view must
                ' be unzoomed rather than zoomed at 0 to 300.
                X.ScaleViewZP.Zoom(60, -120)
            Next
            Assert.False(Ax.ScaleView.IsZoomed)
            Assert.Equal({0.0, 300}, View(Ax))
        End Using
    End Sub

    <Fact>
    Public Sub ScrollMovesTheWindowAndStopsAtTheAxisEnds()
        Dim X As AxeZP = Nothing
        Using Chart As ChartZP = NewChart(X)
            Dim Ax As Axis = Chart(0).AxisX
            X.ScaleViewZP.Zoom(60, 120)
            ' The 240-wide window moves right until its end sits on the maximum: 300 − 240 = 60.
            X.ScaleViewZP.Scroll(120, 2)
            Assert.Equal({60.0, 300}, View(Ax))
            X.ScaleViewZP.Scroll(120, 2)
            Assert.Equal({60.0, 300}, View(Ax))
            ' Moving left stops at the minimum 0 and keeps the width of 240.
            X.ScaleViewZP.Scroll(-120, 2)
            Assert.Equal({0.0, 240}, View(Ax))
            X.ScaleViewZP.Scroll(-20.0)
            Assert.Equal({0.0, 240}, View(Ax))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickResetsTheAxisAndItsScaleViewZP()
        Dim X As AxeZP = Nothing
        Using Chart As ChartZP = NewChart(X)
            Dim Ax As Axis = Chart(0).AxisX
            X.ScaleViewZP.Zoom(60, 120)
            X.ScaleViewZP.Zoom(60, 120)
            ' This calls the protected OnDoubleClick, which resets each zoomed axis and raises
            ' AxisViewChanged for it.
            Raise(Chart, "OnDoubleClick", EventArgs.Empty)
            Assert.False(Ax.ScaleView.IsZoomed)
            ' Zooming again starts from the whole axis, as the first time.
            X.ScaleViewZP.Zoom(60, 120)
            Assert.Equal({10.0, 250}, View(Ax))
        End Using
    End Sub

    <Fact>
    Public Sub AxeScaleView_ZoomsAndScrollsAPlainAxis()
        ' This area belongs to no chart; Changed skips the redraw while Chart is Nothing, so the
        ' scale view works without a control.
        Dim Area As New ChartArea("Zone")
        Area.AxisX.Minimum = 0 : Area.AxisX.Maximum = 300
        Dim Scale As New AxeScaleView(Area.AxisX) With {.StepPos = 10}
        Scale.Zoom(60, 120)
        Assert.Equal({10.0, 250}, View(Area.AxisX))
        Scale.Scroll(120, 2)
        Assert.Equal({60.0, 300}, View(Area.AxisX))
        ' A start of −50 is held at the minimum 0, and the window keeps its width of 240.
        Scale.SetPosition(-50)
        Assert.Equal({0.0, 240}, View(Area.AxisX))
        For i As Integer = 1 To 30
            Scale.Zoom(60, 120)
        Next
        Assert.Equal({60.0, 70}, View(Area.AxisX))
        Scale.ZoomReset()
        Assert.False(Area.AxisX.ScaleView.IsZoomed)
    End Sub
End Class
