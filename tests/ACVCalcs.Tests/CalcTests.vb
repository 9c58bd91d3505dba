''' <summary>
''' Checks the gear computations against FourGears, whose pairs give a speed of 240 divided by B/A,
''' so every expected value can be worked by hand. VCalcs is built with a law index and read through
''' its result lists. GearCalc picks one pair of a set on a chosen side of a target speed. Gear,
''' ModSerializer and Car are checked on their own. The expected strings come from Ratios, so they
''' list pairs as A/B in each set's order.
''' </summary>
Public Class CalcTests

    ''' <summary>
    ''' Rounds the Single results to Digits places so they compare with exact Double arrays: 5333.33
    ''' becomes 5333 with Digits 0.
    ''' </summary>
    Private Shared Function Rounded(Values As List(Of Single), Optional Digits As Integer = 1) As Double()
        Return Values.Select(Function(v) Math.Round(CDbl(v), Digits)).ToArray()
    End Function

    <Fact>
    Public Sub VCalcs_EachLawPicksTheNearestPairOfEachGear()
        ' With law 0 the targets are 50 km/h apart from 100 to 250, and each gear has a pair that
        ' hits its target exactly, so speeds and targets agree.
        Dim Calc As New VCalcs(FourGears(), 4, 100, 250, 8000, 0)
        Assert.Equal("5/12 5/8 5/6 25/24", Ratios(Calc.ResultListGears))
        Assert.Equal({100.0, 150, 200, 250}, Rounded(Calc.ResultListVitesses))
        Assert.Equal({100.0, 150, 200, 250}, Rounded(Calc.VitesseProp))
        ' After the first, each value is 8000 times the previous gear's speed over this gear's
        ' speed: 8000 × 100 / 150 = 5333, 8000 × 150 / 200 = 6000.
        Assert.Equal({0.0, 5333, 6000, 6400}, Rounded(Calc.ResultListRMoteur, 0))

        Calc = New VCalcs(FourGears(), 4, 100, 250, 8000, 1)
        ' Each gear takes the pair nearest its target: 166.4 gives 25/36 (166.7) and 213.5 gives
        ' 8/9 (213.3).
        Assert.Equal({100.0, 166.4, 213.5, 250}, Rounded(Calc.ResultPattern))
        Assert.Equal("5/12 25/36 8/9 25/24", Ratios(Calc.ResultListGears))

        Calc = New VCalcs(FourGears(), 4, 100, 250, 8000, 2)
        ' 135.7 is nearest to 9/16 (135) and 184.1 is nearest to 10/13 (184.6).
        Assert.Equal({100.0, 135.7, 184.1, 250}, Rounded(Calc.ResultPattern))
        Assert.Equal("5/12 9/16 10/13 25/24", Ratios(Calc.ResultListGears))
    End Sub

    <Fact>
    Public Sub VCalcs_SetVitesseForcesOneGearAndResetVitesseRestoresIt()
        Dim Calc As New VCalcs(FourGears(), 4, 100, 250, 8000, 0)
        ' Gear numbers start at 1, so gear 2 is read back at list index 1.
        Calc.SetVitesse(2, 135)
        Assert.Equal("5/12 9/16 5/6 25/24", Ratios(Calc.ResultListGears))
        Assert.Equal(135, Calc.ResultListVitesses(1), 1)
        Calc.ResetVitesse(2)
        Assert.Equal("5/12 5/8 5/6 25/24", Ratios(Calc.ResultListGears))

        Assert.Equal("Index invalide", Assert.Throws(Of Exception)(Sub() Calc.SetVitesse(0, 100)).Message)
        Assert.Equal("Index invalide", Assert.Throws(Of Exception)(Sub() Calc.ResetVitesse(5)).Message)
    End Sub

    <Fact>
    Public Sub VCalcs_UnknownLawFails()
        Assert.ThrowsAny(Of Exception)(Function() New VCalcs(FourGears(), 4, 100, 250, 8000, 3))
    End Sub

    <Fact>
    Public Sub GearCalc_TakesTheRequestedSideOrFallsBackToTheOther()
        Dim First As GearSet = FourGears().Gears(0)
        ' 95 km/h needs 2.526: 2.4 is nearest and below, 2.8 above.
        Assert.Equal(12, New GearCalc(4, First, 2, 8000, 95, GearCalc.Ecart.Absolue).ResultGearProche.B)
        Assert.Equal(12, New GearCalc(4, First, 2, 8000, 95, GearCalc.Ecart.Inferieur).ResultGearProche.B)
        Assert.Equal(28, New GearCalc(4, First, 2, 8000, 95, GearCalc.Ecart.Superieur).ResultGearProche.B)
        ' 50 km/h needs 4.8: nothing above it, so the nearest below.
        Assert.Equal(28, New GearCalc(4, First, 2, 8000, 50, GearCalc.Ecart.Superieur).ResultGearProche.B)
        ' 300 km/h needs 0.8: nothing below it, so the nearest above.
        Dim Top As New GearCalc(4, FourGears().Gears(3), 2, 8000, 300, GearCalc.Ecart.Inferieur)
        Assert.Equal(24, Top.ResultGearProche.B)
        Assert.Equal(250, Top.ResultVitesse, 3)
        Assert.Equal(218.18, Top.VitesseMin, 2)
        Assert.Equal(250, Top.VitesseMax, 3)
    End Sub

    <Fact>
    Public Sub Gear_RatioIsBOverAAndAZeroFails()
        Dim G As New Gear(10, 41)
        ' GearRatio is B/A: 41/10 = 4.1, then 20/10 = 2 after B changes.
        Assert.Equal(4.1F, G.GearRatio)
        G.B = 20
        Assert.Equal(2.0F, G.GearRatio)
        Assert.Equal("Erreur : Division par zero. A=0", Assert.Throws(Of Exception)(Sub() G.A = 0).Message)
    End Sub

    <Fact>
    Public Sub ModSerializer_RoundTripKeepsTheCar()
        Dim Loaded As Car = Load(SavedCar(FourGears()))
        Assert.Equal("Essai", Loaded.Name)
        Assert.Equal(8000, Loaded.MaxRPM)
        Assert.Equal(6000, Loaded.MaxRPMTorque)
        Assert.Equal(2.0F, Loaded.Developement)
        Assert.Equal("10/35 10/40", Ratios(Loaded.Pont(0).Items))
        Assert.Equal("9/16 5/8 25/36", Ratios(Loaded.Gears(1).Items))
    End Sub

    <Fact>
    Public Sub Car_OrderBySortsEachSetAscendingOrDescending()
        Dim C As Car = FourGears()
        ' False sorts by descending B/A (4 before 3.5); True sorts by ascending B/A, giving 2.2,
        ' 2.4, 2.8 for gear 1.
        C.PontOrderBy(False)
        C.GearsOrderBy(True)
        Assert.Equal("10/40 10/35", Ratios(C.Pont(0).Items))
        Assert.Equal("10/22 5/12 10/28", Ratios(C.Gears(0).Items))
        Assert.Equal("25/24 1/1 10/11", Ratios(C.Gears(3).Items))
        C.PontOrderBy(True)
        C.GearsOrderBy(False)
        Assert.Equal("10/35 10/40", Ratios(C.Pont(0).Items))
        Assert.Equal("10/28 5/12 10/22", Ratios(C.Gears(0).Items))
    End Sub
End Class
