<Serializable()> _
Public Class Car

    Private _Name As String 'Nom de la voiture
    Private _MaxRPM As Integer 'Regime moteur max
    Private _MaxRPMTorque As Integer 'Regime moteur maximisant le couple
    Private _Developement As Single 'Developement (la circonference du rayon de la roue) du vehicule en mètre
    Private _Pont As List(Of GearSet)
    Private _Gears As List(Of GearSet)

    ''' <summary>
    ''' Both constructors create empty lists, so Pont and Gears start non-null; the setters can
    ''' still assign Nothing.
    ''' </summary>
    Public Sub New()
        _Pont = New List(Of GearSet)
        _Gears = New List(Of GearSet)
    End Sub

    Public Sub New(ByVal Name As String)
        _Pont = New List(Of GearSet)
        _Gears = New List(Of GearSet)
        _Name = Name
    End Sub

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property MaxRPM() As Integer
        Get
            Return _MaxRPM
        End Get
        Set(ByVal value As Integer)
            _MaxRPM = value
        End Set
    End Property

    Public Property MaxRPMTorque() As Integer
        Get
            Return _MaxRPMTorque
        End Get
        Set(ByVal value As Integer)
            _MaxRPMTorque = value
        End Set
    End Property

    Public Property Developement() As Single
        Get
            Return _Developement
        End Get
        Set(ByVal value As Single)
            _Developement = value
        End Set
    End Property

    Public Property Pont() As List(Of GearSet)
        Get
            Return _Pont
        End Get
        Set(ByVal value As List(Of GearSet))
            _Pont = value
        End Set
    End Property

    Public Property Gears() As List(Of GearSet)
        Get
            Return _Gears
        End Get
        Set(ByVal value As List(Of GearSet))
            _Gears = value
        End Set
    End Property

    ''' <summary>
    ''' Tri croissant ou descroisant des rapports de pont
    ''' </summary>
    ''' <param name="ASC">Si True alors tri par ordre croissant sinon par ordre décroissant</param>
    ''' <remarks></remarks>
    Public Sub PontOrderBy(ByVal ASC As Boolean)
        ' Sorts gears within each set only; the order of the sets is unchanged. Equal ratios keep
        ' their relative order.
        For i As Integer = 0 To _Pont.Count - 1
            If ASC = True Then
                ' ToList builds a new list, so a caller holding the old Items list keeps the old
                ' order.
                _Pont(i).Items = _Pont(i).Items.OrderBy(Function(Gear) Gear.GearRatio).ToList
            Else
                _Pont(i).Items = _Pont(i).Items.OrderByDescending(Function(Gear) Gear.GearRatio).ToList
            End If
        Next
    End Sub

    ''' <summary>
    ''' Tri croissant ou descroisant des rapports de boite
    ''' </summary>
    ''' <param name="ASC">Si True alors tri par ordre croissant sinon par ordre décroissant</param>
    ''' <remarks></remarks>
    Public Sub GearsOrderBy(ByVal ASC As Boolean)
        ' Same as PontOrderBy, applied to the gearbox sets.
        For i As Integer = 0 To _Gears.Count - 1
            If ASC = True Then
                _Gears(i).Items = _Gears(i).Items.OrderBy(Function(Gear) Gear.GearRatio).ToList
            Else
                _Gears(i).Items = _Gears(i).Items.OrderByDescending(Function(Gear) Gear.GearRatio).ToList
            End If
        Next
    End Sub
End Class
