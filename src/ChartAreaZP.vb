' Extends the chart and its areas so every axis carries a zoom-and-scroll helper. Each ChartAreaZP
' builds one AxeZP per axis when constructed, and AxeZP pairs the axis name with its
' AxeScaleViewZP. ChartZP resets a helper whenever the chart reports its axis no longer zoomed.
' ChartAreaZP.RecalculateAxesScale copies the recalculated views into every helper.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class ChartZP
    Inherits Chart

    ''' <summary>
    ''' Keeps the helper in step when the chart's own zoom is undone, returning its window to the
    ''' full axis.
    ''' </summary>
    Private Sub Chart_AxisViewChanged(ByVal sender As Object, ByVal e As ViewEventArgs) Handles MyBase.AxisViewChanged
        Dim Axis As Axis
        Dim ChartAreaZP As ChartAreaZP
        Dim AxeZP As AxeZP

        Axis = e.Axis
        ChartAreaZP = e.ChartArea
        AxeZP = ChartAreaZP.GetAxeZP(Axis.AxisName)
        If Not AxeZP Is Nothing Then
            If Axis.ScaleView.IsZoomed = False Then
                AxeZP.ScaleViewZP.ZoomReset()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets a ChartZP be indexed directly, as ChartZP1(0), giving the area typed as ChartAreaZP.
    ''' </summary>
    Default Public Overloads ReadOnly Property ChartAreas(ByVal Item As Integer) As ChartAreaZP
        Get
            ChartAreas = CType(MyBase.ChartAreas(Item), ChartAreaZP)
        End Get
    End Property
End Class


Public Class ChartAreaZP
    Inherits ChartArea

    Private _AxesZP() As AxeZP

    Public Sub New()
        MyBase.New()
        LoadAxes()
    End Sub

    Public Sub New(ByVal Name As String)
        MyBase.New(Name)
        LoadAxes()
    End Sub

    Public ReadOnly Property AxesZP() As AxeZP()
        Get
            Return _AxesZP
        End Get
    End Property

    Public Function GetAxeZP(ByVal AxisName As AxisName) As AxeZP
        Dim Result As AxeZP = Nothing

        ' Linear search by axis name; Nothing is returned when no helper matches.
        For AxeIndex = 0 To AxesZP.Count - 1
            If AxesZP(AxeIndex).AxisName = AxisName Then
                Result = AxesZP(AxeIndex)
                Exit For
            End If
        Next

        Return Result
    End Function

    Private Sub LoadAxes()
        Dim Index As Integer
        For Index = 0 To Axes.Count - 1
            ' The array grows one slot per axis, ending with Axes.Count helpers.
            ReDim Preserve _AxesZP(Index)
            _AxesZP(Index) = New AxeZP(Axes(Index))
        Next
    End Sub

    Public Overloads Sub RecalculateAxesScale()
        Dim Index As Integer
        ' The base recalculation runs first so each helper reads the updated view edges.
        MyBase.RecalculateAxesScale()
        For Index = 0 To AxesZP.Count - 1
            AxesZP(Index).ScaleViewZP.RecalculateAxesScale()
        Next
    End Sub
End Class


Public Class AxeZP
    Private _ScaleView As AxeScaleViewZP
    Private _AxisName As AxisName

    Public Sub New(ByVal Axis As DataVisualization.Charting.Axis)
        _AxisName = Axis.AxisName
        _ScaleView = New AxeScaleViewZP(Axis)
    End Sub

    Public ReadOnly Property AxisName() As AxisName
        Get
            Return _AxisName
        End Get
    End Property

    Public Property ScaleViewZP() As AxeScaleViewZP
        Get
            Return _ScaleView
        End Get
        Set(ByVal value As AxeScaleViewZP)
            _ScaleView = value
        End Set
    End Property
End Class
