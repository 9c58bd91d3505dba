''' <summary>
''' Chooses, from one set of candidate gears, the gear whose ratio best reaches a target speed at
''' maximum engine speed, and reports the speed that gear really gives. The constructor does
''' everything in order: it copies the ratios into a list, derives the set's speed range, turns the
''' target speed into a theoretical ratio, picks a real ratio under the Ecart rule and converts it
''' back to a speed. The properties only expose those results; setting them recomputes nothing.
''' </summary>
Public Class GearCalc
    Private _GearPratio As Single 'Rapport de pont
    Private _Development As Single 'Développement
    Private _RPMMax As Single 'Régime maxi du moteur
    Private _Vitesse As Single 'Vitesse visée
    Private _GearRatioCalculé As Single 'Rapport théorique
    Private _Gearset As New GearSet
    ''' <summary>
    ''' Ratios in the same order as Gearset.Items, so an index found here also selects the matching
    ''' gear.
    ''' </summary>
    Private _ListGearsRatio As List(Of Single)
    Private _ResultGearProche As Gear
    Private _ResultVitesse As Single
    Private _VitesseMax As Single
    Private _VitesseMin As Single

    ''' <summary>
    ''' How the nearest ratio is chosen: smallest absolute gap, or the closest ratio at or below
    ''' (Inferieur) or at or above (Superieur) the theoretical one.
    ''' </summary>
    Public Enum Ecart As Integer
        Absolue = 0
        Inferieur = 1
        Superieur = 2
    End Enum

    Public Sub New(GearPRatio As Single, Gearset As GearSet, Development As Single, RPMMax As Integer, Vitesse As Single, Ecart As GearCalc.Ecart)
        _GearPratio = GearPRatio
        _Gearset = Gearset
        _Development = Development
        _RPMMax = RPMMax
        _Vitesse = Vitesse
        _ListGearsRatio = New List(Of Single)
        For Each Item As Gear In Gearset.Items
            _ListGearsRatio.Add(Item.GearRatio)
        Next
        ' The smallest ratio gives the highest speed and the largest ratio the lowest; an empty
        ' gear set makes Min throw here.
        _VitesseMax = VitesseCalc(GearPRatio, _ListGearsRatio.Min, Development, RPMMax)
        _VitesseMin = VitesseCalc(GearPRatio, _ListGearsRatio.Max, Development, RPMMax)
        _GearRatioCalculé = GearRatioCalc(GearPRatio, Development, RPMMax, Vitesse)
        _ResultGearProche = GearProcheCalc(_GearRatioCalculé, _Gearset, Ecart)
        _ResultVitesse = VitesseCalc(GearPRatio, _ResultGearProche.GearRatio, Development, RPMMax)
    End Sub

    Public Property VitesseMin As Single
        Get
            Return _VitesseMin
        End Get
        Set(value As Single)
            _VitesseMin = value
        End Set
    End Property

    Public Property VitesseMax As Single
        Get
            Return _VitesseMax
        End Get
        Set(value As Single)
            _VitesseMax = value
        End Set
    End Property

    Public Property ResultGearProche As Gear
        Get
            Return _ResultGearProche
        End Get
        Set(value As Gear)
            _ResultGearProche = value
        End Set
    End Property

    Public Property ResultVitesse As Single
        Get
            Return _ResultVitesse
        End Get
        Set(value As Single)
            _ResultVitesse = value
        End Set
    End Property

    ''' <summary>
    ''' Inverse of VitesseCalc, solved for the gearbox ratio: Development 2, RPMMax 6000, GearPRatio
    ''' 4 and Vitesse 180 give 2*60*6000/(180*1000*4) = 1.
    ''' </summary>
    Private Function GearRatioCalc(GearPRatio As Single, Development As Single, RPMMax As Integer, Vitesse As Single) As Single
        Return Development * 60 * RPMMax / (Vitesse * 1000 * GearPRatio)
    End Function

    ''' <summary>
    ''' Reads ratios from _ListGearsRatio, not from the GearSet argument, so it relies on the
    ''' constructor having filled that list from the same set. With ratios 3.5, 2.1, 1.4, 1.0 and a
    ''' target of 1.8, Absolue and Superieur return 2.1 and Inferieur returns 1.4.
    ''' </summary>
    Private Function GearProcheCalc(GearRatio As Single, GearSet As GearSet, Ecart As GearCalc.Ecart) As Gear
        Dim Ratio As Single
        Dim RatioProche As Single
        Dim RatioInferieur As Single? = Nothing
        Dim RatioSuperieur As Single? = Nothing
        Dim EcartInferieur As Single = Single.MaxValue
        Dim EcartSuperieur As Single = Single.MaxValue
        Dim IndexProche, IndexInferieur, IndexSuperieur As Integer
        Dim EcartMin As Single = Single.MaxValue
        For i As Integer = 0 To _ListGearsRatio.Count - 1
            Ratio = _ListGearsRatio(i)
            If Ecart = GearCalc.Ecart.Absolue Then
                ' The strict comparison keeps the first ratio on a tie.
                If Math.Abs(Ratio - GearRatio) < EcartMin Then
                    EcartMin = Math.Abs(Ratio - GearRatio)
                    RatioProche = Ratio
                    IndexProche = i
                End If
            Else
                ' A ratio exactly equal to the target counts only as Inferieur, because this
                ' branch is tested first.
                If Ratio - GearRatio <= 0 AndAlso Math.Abs(Ratio - GearRatio) < EcartInferieur Then
                    EcartInferieur = Math.Abs(Ratio - GearRatio)
                    RatioInferieur = Ratio
                    IndexInferieur = i
                ElseIf Ratio - GearRatio >= 0 AndAlso Math.Abs(Ratio - GearRatio) < EcartSuperieur Then
                    EcartSuperieur = Math.Abs(Ratio - GearRatio)
                    RatioSuperieur = Ratio
                    IndexSuperieur = i
                End If
            End If
        Next
        ' When no ratio lies on the requested side, the nearest one on the other side is used.
        If Ecart = GearCalc.Ecart.Inferieur Then
            If RatioInferieur.HasValue Then
                RatioProche = RatioInferieur.Value
                IndexProche = IndexInferieur
            ElseIf RatioSuperieur.HasValue Then
                RatioProche = RatioSuperieur.Value
                IndexProche = IndexSuperieur
            End If
        ElseIf Ecart = GearCalc.Ecart.Superieur Then
            If RatioSuperieur.HasValue Then
                RatioProche = RatioSuperieur.Value
                IndexProche = IndexSuperieur
            ElseIf RatioInferieur.HasValue Then
                RatioProche = RatioInferieur.Value
                IndexProche = IndexInferieur
            End If
        End If
        Return GearSet.Items(IndexProche)
    End Function

    ''' <summary>
    ''' With Development 2, RPMMax 6000, GearPRatio 4 and GearRatio 1 this returns 720000 / 4000 =
    ''' 180.
    ''' </summary>
    Public Shared Function VitesseCalc(GearPRatio As Single, GearRatio As Single, Development As Single, RPMMax As Integer) As Single
        Return Development * 60 * RPMMax / (1000 * GearPRatio * GearRatio)
    End Function
End Class
