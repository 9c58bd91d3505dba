''' <summary>
''' Calculates a development value, shown in metres, from engine speed, top speed and two ratios
''' each given as an A/B pair. Each spinner change copies its value into a field and calls Calcul,
''' which recomputes and displays the rounded result. OK writes that result into the Car passed to
''' the constructor. The two calculation buttons open frmCalculG modally and copy its chosen gear
''' into one ratio pair, which triggers the same recalculation.
''' </summary>
Public Class frmCalculD
    Private _Car As New Car
    ''' <summary>
    ''' Cached spinner values. A field stays 0 until its spinner's ValueChanged handler has run.
    ''' </summary>
    Private _Rpm, _pA, _pB, _gA, _gB As Integer
    Private _V, _d As Single

    Public Sub New(ByVal Car As Car)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        _Car = Car

        numRegime.Minimum = 0
        numRegime.Maximum = RegimeRPMMax
        ' Setting Value here can fire numRegime_ValueChanged while the other fields are still 0.
        ' Calcul then yields NaN or Infinity under floating-point division rather than an
        ' exception.
        numRegime.Value = _Car.MaxRPM
        numVitesse.Minimum = 0
        numVitesse.Maximum = 1000
        numPontGearA.Minimum = 1
        numPontGearA.Maximum = GearMaxValue
        numPontGearB.Minimum = 1
        numPontGearB.Maximum = GearMaxValue
        numGearA.Minimum = 1
        numGearA.Maximum = GearMaxValue
        numGearB.Minimum = 1
        numGearB.Maximum = GearMaxValue

    End Sub

    Private Sub frmCalculD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub numRegime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numRegime.ValueChanged
        _Rpm = numRegime.Value
        Calcul()
    End Sub

    Private Sub numVitesse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numVitesse.ValueChanged
        _V = numVitesse.Value
        Calcul()
    End Sub
    Private Sub numPontGearA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPontGearA.ValueChanged
        _pA = numPontGearA.Value
        Calcul()
    End Sub

    Private Sub numPontGearB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPontGearB.ValueChanged
        _pB = numPontGearB.Value
        Calcul()
    End Sub

    Private Sub numGearA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGearA.ValueChanged
        _gA = numGearA.Value
        Calcul()
    End Sub

    Private Sub numGearB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGearB.ValueChanged
        _gB = numGearB.Value
        Calcul()

    End Sub

    Private Sub Calcul()
        ' Speed times 1000 over 60 is divided by the engine speed reduced through both ratios. For
        ' example, V=300, Rpm=18000 and both ratios 1/1 give 300000/1080000 ≈ 0.2778, which rounds
        ' to 0.278 m. Because "/" on Integers returns a Double in Visual Basic, a ratio such as
        ' 9/40 is not truncated.
        _d = (1000 * _V / (60 * _Rpm * (_pA / _pB) * (_gA / _gB)))
        _d = Math.Round(_d, 3)
        lblDevelopment.Text = _d & " m"

    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click

        ' Stores the rounded value that the label shows, unless a zero engine speed made it
        ' infinite or NaN.
        If Not (Single.IsInfinity(_d) OrElse Single.IsNaN(_d)) Then _Car.Developement = _d
        Me.Close()
    End Sub

    Private Sub btAide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAide.Click
        Dim Msg As String = "IMPORTANT : Faite un essai réel et rouler avec la plus grande vitesse de pointe possible pour obtenir un calcul du développement (D) plus précis, tout en vous assurant que le véhicule atteinds le rupteur (baissez les appuis aérodynamique et/ou réajuster la boite de vitesses si besoin)." & System.Environment.NewLine & "Noter la vitesse maxi au rupteur (VMax) et les rapports de pont (p) et de boite (g) utilisés"
        MessageBox.Show(Msg, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btCalcPont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcPont.Click
        Dim calculForm As New frmCalculG
        Dim dr As Integer
        Dim selectedGear As Gear

        ' ShowDialog blocks until frmCalculG closes, and its DialogResult is stored as an Integer
        ' for the comparison below.
        dr = calculForm.ShowDialog

        'si l'utilisateur a appuyé sur ok, continue, sinon on sort
        If dr = DialogResult.OK Then

            selectedGear = calculForm.ResultGear
            If Not selectedGear Is Nothing Then
                ' Assigning Value fires the spinner's handler, so the result label refreshes. A
                ' value outside 1..GearMaxValue makes NumericUpDown throw.
                numPontGearA.Value = calculForm.ResultGear.A
                numPontGearB.Value = calculForm.ResultGear.B
            End If
        End If
        calculForm.Close()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        calculForm.Dispose()
    End Sub

    Private Sub btCalcGear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcGear.Click
        Dim calculForm As New frmCalculG
        Dim dr As Integer
        Dim selectedGear As Gear

        dr = calculForm.ShowDialog

        'si l'utilisateur a appuyé sur ok, continue, sinon on sort
        If dr = DialogResult.OK Then

            selectedGear = calculForm.ResultGear
            If Not selectedGear Is Nothing Then
                ' Same flow as btCalcPont_Click, except that the chosen gear fills the gearbox
                ' pair instead of the final drive pair.
                numGearA.Value = calculForm.ResultGear.A
                numGearB.Value = calculForm.ResultGear.B
            End If
        End If
        calculForm.Close()
        calculForm.Dispose()
    End Sub

End Class
