''' <summary>
''' GearSet holds a list of Gear. Gear stores two integers A and B with a cached ratio B / A that is
''' recomputed whenever either is set.
''' </summary>
Public Class GearSet

    Private _GearSet As List(Of Gear)

    Public Sub New()
        _GearSet = New List(Of Gear)
    End Sub

    Public Property Items() As List(Of Gear)
        Get
            Return _GearSet
        End Get
        Set(ByVal value As List(Of Gear))
            _GearSet = value
        End Set
    End Property

End Class

Public Class Gear
    Private _A As Integer
    Private _B As Integer
    Private _GearRatio As Single

    Private Sub New()
    End Sub

    Public Sub New(ByVal A As Integer, ByVal B As Integer)
        _A = A
        _B = B
        Calcul()
    End Sub

    Public Property A() As Integer
        Get
            Return _A
        End Get
        Set(ByVal value As Integer)
            ' A is stored before Calcul runs, so setting A to 0 keeps the new A while the
            ' exception leaves the ratio at its old value.
            _A = value
            Calcul()
        End Set
    End Property

    Public Property B() As Integer
        Get
            Return _B
        End Get
        Set(ByVal value As Integer)
            _B = value
            Calcul()
        End Set
    End Property

    Private Sub Calcul()
        _GearRatio = Rapport(_A, _B)
    End Sub

    ''' <summary>
    ''' Floating division of B by A: A = 10, B = 41 gives 4.1; a zero A throws instead.
    ''' </summary>
    Public Function Rapport(ByVal A As Integer, ByVal B As Integer) As Single
        If A = 0 Then
            Throw New Exception("Erreur : Division par zero. A=0")
        Else
            Return B / A
        End If
    End Function

    Public ReadOnly Property GearRatio() As Single
        Get
            Return _GearRatio
        End Get
    End Property
End Class
