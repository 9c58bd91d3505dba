Public Class frmCalculG


    Private _MaxValue As Integer
    Private _ErrorMax As Single
    Private _ListOfGears As List(Of Gear)

    Public ResultGear As Gear

    Private Sub frmCalculG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _MaxValue = main.GearMaxValue
        _ErrorMax = 0.1

        NumTolerance.DecimalPlaces = 2
        ' Minimum and Maximum are set before Value so that 0.1 lies inside the range when it is
        ' assigned.
        NumTolerance.Increment = New Decimal(0.01)
        NumTolerance.Minimum = New Decimal(0.01)
        NumTolerance.Maximum = New Decimal(1)
        NumTolerance.Value = New Decimal(_ErrorMax)

        btOK.Enabled = False

    End Sub

    Private Function Calcul(Value As Single) As List(Of Gear)

        'Below algo could be improved in a more performant one
        'But as we are just performing calculation one time per engraving, we can have a less performant algo
        'For DC motors, we can have very big values for gear ratio in comparison to stepper motors.
        '   Here Pi has been selected for tests but also from real DC motor engraving ...
        '       3960 / 1260   (3960:1)
        '       Owing it to tight tolerences and quant effect, we had to put this min to 0.1 (between 384000/0.1 to 384000/0.09000000357627869 ?)
        '       (Other solutions have been tested = 0.14 then 0.24 then 0.14 but limites) 

        Dim GearList As New List(Of Gear)

        For A As Integer = 1 To _MaxValue
            Dim bestError As Single = Single.MaxValue
            Dim G As Gear = Nothing
            ' B/A grows with B, so the gap to Value shrinks until B/A passes Value and then grows.
            ' The first B that does not improve ends the loop, leaving G as the closest B for this
            ' A. Example: Value 3.1416, A=7 gives 21→3.0, 22→3.1429, then 23→3.2857 stops.
            For B As Integer = 1 To _MaxValue

                Dim d As Single = B / A
                If (Math.Abs(d - Value) < bestError) Then
                    bestError = Math.Abs(d - Value)
                    G = New Gear(A, B)
                Else
                    Exit For
                End If

            Next ' B

            ' Check precision
            If (Math.Abs((G.GearRatio - Value) / Value) < _ErrorMax / 100) Then
                GearList.Add(G)
            End If

        Next ' A

        Return GearList.OrderByDescending(Function(Gear) (Gear.GearRatio)).ToList

    End Function

    Private Sub btCalcul_Click(sender As Object, e As EventArgs) Handles btCalcul.Click

        _ListOfGears = New List(Of Gear)
        lbGears.Items.Clear()

        If (IsNumeric(tbValue.Text)) Then

            Dim Value As Single
            Value = CSng(tbValue.Text)
            ' The list order must match the listbox rows, because AfficheSelectedResult indexes
            ' _ListOfGears by SelectedIndex.
            _ListOfGears = Calcul(Value).OrderByDescending(Function(Gear) (Gear.GearRatio)).ToList

            For i As Integer = 0 To _ListOfGears.Count - 1
                Dim g = _ListOfGears.Item(i)
                Dim s = String.Format("{0}/{1} ({2})", g.A, g.B, g.GearRatio)
                lbGears.Items.Add(s)
            Next ' i

        Else
            '' ERROR
            MessageBox.Show("Valeur non valide")
        End If

        ' The list was just rebuilt, so this clears the selection label and disables OK until a
        ' row is picked.
        AfficheSelectedResult()

    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click

    End Sub

    Private Sub btAnnuler_Click(sender As Object, e As EventArgs) Handles btAnnuler.Click

    End Sub

    Private Sub NumTolerance_ValueChanged(sender As Object, e As EventArgs) Handles NumTolerance.ValueChanged
        _ErrorMax = NumTolerance.Value
    End Sub

    Private Sub lbGears_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbGears.SelectedIndexChanged
        AfficheSelectedResult()
    End Sub

    Private Sub AfficheSelectedResult()
        Dim itemIndex As Integer = lbGears.SelectedIndex
        If (itemIndex >= 0) Then
            ResultGear = _ListOfGears(itemIndex)
            Dim str = String.Format("Selection : A/B = {0}/{1} ({2})", ResultGear.A, ResultGear.B, ResultGear.GearRatio)
            lblResultat.Text = str
            btOK.Enabled = True
        Else
            ResultGear = Nothing
            lblResultat.Text = "Selection :"
            btOK.Enabled = False
        End If
    End Sub

    '' Force D A dans les nums user
    Private Sub tbValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbValue.KeyPress
        ' A typed point becomes a comma, for a culture whose decimal separator is the comma, as
        ' IsNumeric and CSng expect.
        If (e.KeyChar = ".") Then
            DirectCast(sender, TextBox).SelectedText = ","
            e.Handled = True
        End If
    End Sub


End Class
