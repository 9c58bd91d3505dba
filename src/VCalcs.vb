''' <summary>
''' Builds a gearbox staging for a car. Target speeds for each gear position follow a linear,
''' logarithmic or exponential series between a first-gear and a top speed. Each target is matched
''' to a real gear through GearCalc, and the resulting speeds are compared with the series. The
''' constructor fixes the series endpoints from achievable gears, then Calcul fills every result
''' list, and SetVitesse and ResetVitesse change one target and run Calcul again. All fields are
''' Shared, so every instance reads and writes the same state, and constructing a new VCalcs
''' replaces the results seen through any earlier one.
''' </summary>
Public Class VCalcs
    Private Shared _Car As New Car 'Objet automobile

    Private Shared _GearPRatio As Single 'Rapport de pont
    Private Shared _V1max As Single 'Vitesse 1 max
    Private Shared _Vmax As Single 'Vitesse max
    Private Shared _NbVitesses As Integer 'Nombre de vitesses
    Private Shared _RPMmax As Integer 'Régime maxi du moteur
    Private Shared _Development As Single 'Développement
    Private Shared _V1maxF As Single 'Valeur V1Max de la fonction
    Private Shared _VmaxF As Single 'Valeur Vmax de la fonction
    Private Shared _VitessesMin As List(Of Single)
    Private Shared _VitessesMax As List(Of Single)

    ''' <summary>
    ''' Linear series between the current first and last targets, rebuilt by each Calcul.
    ''' </summary>
    Private Shared _VitessesProp As List(Of Single) 'Série des vitesses proportionnelles (extremums)
    Private Shared _IdFonction As Integer

    ''' <summary>
    ''' Computed once in the constructor and not rebuilt when targets change; ResetVitesse restores
    ''' targets from it.
    ''' </summary>
    Private Shared _VitessesFonction As List(Of Single) 'Série des vitesses pour distribution (non utilisé)
    Private Shared _VitessesRetenues As List(Of Single) 'Série des vitesses actuelles
    Private Shared _ListGearsCalc As List(Of GearCalc) 'Liste avec calculs
    Private Shared _ResultListGears As List(Of Gear) 'Résultat nom du rapport
    Private Shared _ResultListVitesses As List(Of Single) 'Résultat série des vitesses des rapports
    Private Shared _ResultPattern As List(Of Single) 'Pattern des vitesses des rapports
    Private Shared _ResultListRMoteur As List(Of Single) 'Résultat série des régimes moteurs
    Private Shared _ResultEAbsolues As New List(Of Single)
    Private Shared _ResultERelatifs As New List(Of Single)

    ''' <summary>
    ''' Private and only set at its declaration, so Calcul always measures absolute deviations
    ''' against the linear series _VitessesProp.
    ''' </summary>
    Private Shared _EcartSourceFonction As Boolean = False

#Region "Constructeurs"
    ''' <summary>
    ''' Each entry of Car.Gears is a set of candidate gears for one position; at least one position
    ''' is needed, since the last index is _NbVitesses - 1.
    ''' </summary>
    Public Sub New(Car As Car, GearPRatio As Single, V1Max As Single, VMax As Single, RPMMax As Integer, IdFonction As Integer)
        _Car = Car
        _GearPRatio = GearPRatio
        _V1max = V1Max
        _Vmax = VMax
        _NbVitesses = Car.Gears.Count
        _RPMmax = RPMMax
        _Development = Car.Developement
        _IdFonction = IdFonction
        'Pour déterminer les valeurs des Vitesses max et min 1ère et dernière vitesse
        Dim Gear1 As GearCalc = New GearCalc(GearPRatio, Car.Gears(0), Car.Developement, RPMMax, _V1max, GearCalc.Ecart.Absolue)
        Dim GearMax As GearCalc = New GearCalc(GearPRatio, Car.Gears(_NbVitesses - 1), Car.Developement, RPMMax, _Vmax, GearCalc.Ecart.Inferieur)
        _V1maxF = Gear1.ResultVitesse 'Vitesse 1 valeur de fonction
        _VmaxF = GearMax.ResultVitesse
        ' An IdFonction other than 0, 1 or 2 yields Nothing, and copying it two lines below then
        ' throws.
        _VitessesFonction = SériesFromFonction(_IdFonction, _V1maxF, _VmaxF, _NbVitesses)

        ' Copied so edits through SetVitesse leave _VitessesFonction intact for ResetVitesse.
        _VitessesRetenues = New List(Of Single)(_VitessesFonction) 'Initialisation vitesses calculées
        _ListGearsCalc = New List(Of GearCalc)
        _ResultListGears = New List(Of Gear)
        _ResultListVitesses = New List(Of Single)
        _ResultPattern = New List(Of Single)
        _ResultListRMoteur = New List(Of Single)
        _ResultEAbsolues = New List(Of Single)
        _ResultERelatifs = New List(Of Single)
        _VitessesMin = New List(Of Single)
        _VitessesMax = New List(Of Single)
        Calcul(_VitessesRetenues) 'Calcul
    End Sub
#End Region

#Region "SériesVitesses"
    Private Function SériesFromFonction(IdFonction As Integer, V1Max As Single, VMax As Single, NbVitesses As Integer) As List(Of Single)
        If IdFonction = 0 Then Return SériesVitessesProp(V1Max, VMax, NbVitesses)
        If IdFonction = 1 Then Return SériesVitessesLog(V1Max, VMax, NbVitesses)
        If IdFonction = 2 Then Return SériesVitessesExp(V1Max, VMax, NbVitesses)
        Return Nothing
    End Function
#End Region

#Region "Calculs"
    ''' <summary>
    ''' Each position is matched independently against its own candidate set. The gear, speed and
    ''' range lists are cleared and refilled in place, while the pattern, linear, engine-speed and
    ''' deviation lists are replaced by new lists, so a caller holding an old reference to those
    ''' sees only earlier values.
    ''' </summary>
    Private Sub Calcul(ListeVitessesRetenues As List(Of Single))
        _ListGearsCalc.Clear()
        _ResultListGears.Clear()
        _ResultListVitesses.Clear()
        _VitessesMin.Clear()
        _VitessesMax.Clear()
        For i = 0 To _Car.Gears.Count - 1
            Dim EcartVar As GearCalc.Ecart 'Type d’écart
            ' All three branches select Absolue, so every position takes the nearest ratio.
            If i = 0 Then
                EcartVar = GearCalc.Ecart.Absolue
            ElseIf i = _Car.Gears.Count - 1 Then
                EcartVar = GearCalc.Ecart.Absolue
            Else
                EcartVar = GearCalc.Ecart.Absolue
            End If
            Dim Gear = New GearCalc(_GearPRatio, _Car.Gears(i), _Car.Developement, _RPMmax, ListeVitessesRetenues(i), EcartVar)
            _ListGearsCalc.Add(Gear)
            _ResultListGears.Add(Gear.ResultGearProche)
            _ResultListVitesses.Add(Gear.ResultVitesse)
            _VitessesMin.Add(Gear.VitesseMin)
            _VitessesMax.Add(Gear.VitesseMax)
        Next

        ' The endpoints now come from the retained targets rather than from achieved speeds, so
        ' editing first or top gear reshapes the pattern and linear series.
        _V1maxF = ListeVitessesRetenues(0) 'Vitesse 1 valeur de fonction
        _VmaxF = ListeVitessesRetenues(_NbVitesses - 1)

        _ResultPattern = SériesFromFonction(_IdFonction, _V1maxF, _VmaxF, _NbVitesses)
        _VitessesProp = SériesFromFonction(0, _V1maxF, _VmaxF, _NbVitesses)

        _ResultListRMoteur = SériesRMoteur(_ResultListVitesses, _RPMmax)


        'Écarts entre la source et la fonction
        _ResultEAbsolues = SériesEAbsolues(_ResultListVitesses, If(_EcartSourceFonction, _ResultPattern, _VitessesProp))
        _ResultERelatifs = SériesERelatifs(_ResultListVitesses)
    End Sub

    ''' <summary>
    ''' Shift is 1-based; the integer speed replaces that position's target and every result is
    ''' recomputed.
    ''' </summary>
    Public Sub SetVitesse(Shift As Integer, Vitesse As Integer)
        If Shift - 1 < 0 OrElse Shift - 1 >= _VitessesRetenues.Count Then Throw New Exception("Index invalide")
        _VitessesRetenues(Shift - 1) = Vitesse
        Calcul(_VitessesRetenues)
    End Sub

    ''' <summary>
    ''' Restores the constructor's function value for that position, not a value derived from the
    ''' current endpoints.
    ''' </summary>
    Public Sub ResetVitesse(Shift As Integer)
        If Shift - 1 < 0 OrElse Shift - 1 >= _VitessesRetenues.Count Then Throw New Exception("Index invalide")
        _VitessesRetenues(Shift - 1) = _VitessesFonction(Shift - 1)
        Calcul(_VitessesRetenues)
    End Sub

    Public Property VitessesMin As List(Of Single)
        Get
            Return _VitessesMin
        End Get
        Set(value As List(Of Single))
            _VitessesMin = value
        End Set
    End Property

    Public Property VitessesMax As List(Of Single)
        Get
            Return _VitessesMax
        End Get
        Set(value As List(Of Single))
            _VitessesMax = value
        End Set
    End Property

    Public Property ResultListGears As List(Of Gear)
        Get
            Return _ResultListGears
        End Get
        Set(value As List(Of Gear))
            _ResultListGears = value
        End Set
    End Property

    Public Property ResultListVitesses As List(Of Single)
        Get
            Return _ResultListVitesses
        End Get
        Set(value As List(Of Single))
            _ResultListVitesses = value
        End Set
    End Property

    Public Property VitesseProp As List(Of Single)
        Get
            Return _VitessesProp
        End Get
        Set(value As List(Of Single))
            _VitessesProp = value
        End Set
    End Property

    Public Property ResultPattern As List(Of Single)
        Get
            Return _ResultPattern
        End Get
        Set(value As List(Of Single))
            _ResultPattern = value
        End Set
    End Property

    Public Property V1maxF As Single
        Get
            Return _V1maxF
        End Get
        Set(value As Single)
            _V1maxF = value
        End Set
    End Property

    Public Property VmaxF As Single
        Get
            Return _VmaxF
        End Get
        Set(value As Single)
            _VmaxF = value
        End Set
    End Property

    Public Property ResultListRMoteur As List(Of Single)
        Get
            Return _ResultListRMoteur
        End Get
        Set(value As List(Of Single))
            _ResultListRMoteur = value
        End Set
    End Property

    Public Property ResultEAbsolues As List(Of Single)
        Get
            Return _ResultEAbsolues
        End Get
        Set(value As List(Of Single))
            _ResultEAbsolues = value
        End Set
    End Property

    Public Property ResultERelatifs As List(Of Single)
        Get
            Return _ResultERelatifs
        End Get
        Set(value As List(Of Single))
            _ResultERelatifs = value
        End Set
    End Property
#End Region

#Region "Séries"
    ''' <summary>
    ''' Evenly spaced speeds: V1Max 40, VMax 200 and 5 gears give 40, 80, 120, 160, 200. With one
    ''' gear only V1Max is returned and the division is never reached.
    ''' </summary>
    Private Function SériesVitessesProp(V1Max As Single, VMax As Single, NbVitesses As Integer) As List(Of Single)
        Dim Result As New List(Of Single)
        For i As Integer = 1 To NbVitesses
            Dim Vi As Single 'Valeur de la série
            If i = 1 Then
                Vi = V1Max
            Else
                Vi = (i - 1) * ((VMax - V1Max) / (NbVitesses - 1)) + V1Max
            End If
            Result.Add(Vi)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Maps positions 1..N onto 1..4, applies Log10, then stretches the results back onto
    ''' V1Max..VMax, so gaps shrink toward the top. For 4 gears from 40 to 200, Log10 of 1, 2, 3, 4
    ''' is about 3.01, 4.77, 6.02, 6.99, giving about 40, 110.8, 161.1, 200.
    ''' </summary>
    Private Function SériesVitessesLog(V1Max As Single, VMax As Single, NbVitesses As Integer) As List(Of Single)
        Dim ELog10Min As Single = 1
        Dim ELog10Max As Single = 4
        Dim MesLog10 As Single

        Dim ListMesure As New List(Of Single)
        For i As Integer = 1 To NbVitesses
            ListMesure.Add(i)
        Next
        Dim ListMesureN As New List(Of Single)
        ' With one gear the 1..N range has zero width and EchelleN divides zero by zero, giving
        ' NaN.
        ListMesureN = SériesEchelleN(ListMesure, 1, NbVitesses, ELog10Min, ELog10Max) 'Passage dans 1 à 4 pour être certain d’avoir inclu ELog10Min à ELog10Max
        Dim ListMesureLog10 As New List(Of Single)
        For Each Vi As Single In ListMesureN
            MesLog10 = Log10(Vi)
            ListMesureLog10.Add(MesLog10)
        Next
        'Redimension de 1-4 à V1Max-VMax
        Dim Log10Min As Single = Log10(ELog10Min)
        ' The limits pass through the same Log10, so the first and last positions land exactly on
        ' V1Max and VMax.
        Dim Log10Max As Single = Log10(ELog10Max)
        Dim ListMesureR As New List(Of Single)
        ListMesureR = SériesEchelleN(ListMesureLog10, Log10Min, Log10Max, V1Max, VMax)

        Return ListMesureR
    End Function

    ''' <summary>
    ''' Adds 1 before the logarithm and multiplies by 10; Exp10 below is its exact inverse.
    ''' </summary>
    Private Function Log10(x As Single) As Single
        Return 10 * Math.Log10(x + 1)
    End Function

    ''' <summary>
    ''' Same scheme as SériesVitessesLog, on 1..5 with Exp10, so gaps grow toward the top. For 3
    ''' gears from 40 to 200, Exp10 of 1, 3, 5 is about 0.259, 0.995, 2.162, giving about 40, 101.9,
    ''' 200.
    ''' </summary>
    Private Function SériesVitessesExp(V1Max As Single, VMax As Single, NbVitesses As Integer) As List(Of Single)
        Dim EExp10Min As Single = 1
        Dim EExp10Max As Single = 5
        Dim MesExp10 As Single

        Dim ListMesure As New List(Of Single)
        For i As Integer = 1 To NbVitesses
            ListMesure.Add(i)
        Next
        Dim ListMesureN As New List(Of Single)
        ListMesureN = SériesEchelleN(ListMesure, 1, NbVitesses, EExp10Min, EExp10Max)
        Dim ListMesureExp10 As New List(Of Single)
        For Each Vi As Single In ListMesureN
            MesExp10 = Exp10(Vi)
            ListMesureExp10.Add(MesExp10)
        Next
        Dim Exp10Min As Single = Exp10(EExp10Min)
        Dim Exp10Max As Single = Exp10(EExp10Max)
        Dim ListMesureR As New List(Of Single)
        ListMesureR = SériesEchelleN(ListMesureExp10, Exp10Min, Exp10Max, V1Max, VMax)

        Return ListMesureR
    End Function

    Private Function Exp10(x As Single) As Single
        Return 10 ^ (x / 10) - 1
    End Function

    Private Function SériesEchelleN(ESéries As List(Of Single), EMin As Single, EMax As Single, SMin As Single, SMax As Single) As List(Of Single)
        Dim ResultListRedim As New List(Of Single)
        For index As Integer = 0 To ESéries.Count - 1
            Dim Result As Single = EchelleN(ESéries(index), EMin, EMax, SMin, SMax)
            ResultListRedim.Add(Result)
        Next
        Return ResultListRedim
    End Function

    ''' <summary>
    ''' Linear remapping from EMin..EMax onto SMin..SMax: E 3 on 1..5 mapped to 40..200 gives
    ''' 2*160/4 + 40 = 120.
    ''' </summary>
    Private Function EchelleN(E As Single, EMin As Single, EMax As Single, SMin As Single, SMax As Single) As Single
        Return (E - EMin) * (SMax - SMin) / (EMax - EMin) + SMin
    End Function

    ''' <summary>
    ''' Engine speed right after shifting into each gear at RPMMax in the previous one, since at
    ''' equal road speed engine speed scales inversely with each gear's speed at RPMMax. With 6000
    ''' rpm and speeds 100 then 150 the drop is to 4000; the first gear gets 0.
    ''' </summary>
    Private Function SériesRMoteur(ListVitesses As List(Of Single), RPMMax As Single) As List(Of Single)
        'Contrôle que l’écart entre les régimes moteurs à chaque vitesse n’est pas trop grand
        Dim Result As New List(Of Single)
        Dim RMoteur As Single
        For index As Integer = 0 To ListVitesses.Count - 1
            If index = 0 Then
                RMoteur = 0
            Else
                RMoteur = RPMMax * ListVitesses(index - 1) / ListVitesses(index)
            End If
            Result.Add(RMoteur)
        Next
        Return Result
    End Function

    Private Function SériesEAbsolues(ListVitesses As List(Of Single), ListLineaire As List(Of Single)) As List(Of Single)
        Dim Result As New List(Of Single)
        Dim EA As Single
        ' Deviations are expressed in mean steps of the reference series: reference 40..200 over 5
        ' gears gives a step of 40, so an achieved 90 against 80 yields 0.25. The reference must
        ' be at least as long as ListVitesses.
        Dim ECH As Single = (ListLineaire.Max - ListLineaire.Min) / (ListLineaire.Count - 1) 'Écart moyen entre 2 vitesses de la série de fonction
        For index As Integer = 0 To ListVitesses.Count - 1
            EA = (ListVitesses(index) - ListLineaire(index)) / ECH 'Ecart par rapport à la série de fonction
            Result.Add(EA)
        Next
        Return Result
    End Function

    Private Function SériesERelatifs(ListVitesses As List(Of Single)) As List(Of Single)
        Dim Result As New List(Of Single)
        Dim ER As Single
        ' Each step after the first is compared with the mean step (Max - Min)/(Count - 1): speeds
        ' 40, 90, 120 give a mean step of 40 and results 0, 0.25, -0.25.
        Dim ECH As Single = (ListVitesses.Max - ListVitesses.Min) / (ListVitesses.Count - 1) 'Écart moyen entre 2 vitesses de la série
        For index As Integer = 0 To ListVitesses.Count - 1
            If index = 0 Then
                ER = 0
            Else
                ER = ((ListVitesses(index) - ListVitesses(index - 1)) - ECH) / ECH 'Ecart par rapport à l’écart moyen
            End If

            Result.Add(ER)
        Next
        Return Result
    End Function
#End Region
End Class
