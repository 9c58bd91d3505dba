Imports System.Windows.Forms.DataVisualization.Charting

Public Class MainWindowTests

    Private Shared Function Column(Main As Form1, Col As dgvCols.Col) As String()
        ' Reads one result column as text, looked up by the column's Name, for each grid row.
        Return Main.dgvResult.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(Col.Name).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The main window with the test car loaded and computed on final drive 4, from 100 to 250 km/h.
    ''' </summary>
    Private Shared Function Computed(Law As Integer) As Form1
        Dim Main As New Form1
        Main.LoadCar(SavedCar(FourGears()))
        ' The main window lists final drives by ascending ratio, so index 1 is 10/40, ratio 4.
        Main.cbPont.SelectedIndex = 1
        Main.numV1Max.Value = 100 : Main.numVMax.Value = 250
        Main.cbFonction.SelectedIndex = Law
        ' OnClick is raised directly because PerformClick does nothing on a form that was never
        ' shown.
        Raise(Main.btCalculer, "OnClick", EventArgs.Empty)
        Return Main
    End Function

    <Fact>
    Public Sub LoadsACarAndComputesItsGears()
        Using Main As Form1 = Computed(2)
            Assert.Equal({"10 / 35 (3,5)", "10 / 40 (4)"}, Main.cbPont.Items.Cast(Of String).ToArray())
            Assert.Equal(8000D, Main.numRegime.Value)
            Assert.Equal({"Rapport_finale", "Rapport", "V.Finale", "V.Linéaire", "V.Forcée"}, Main.dgvResult.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
            Assert.Equal({"1", "2", "3", "4"}, Column(Main, dgvCols.Shift))
            Assert.Equal({"5 / 12 (2,4)", "9 / 16 (1,777778)", "10 / 13 (1,3)", "25 / 24 (0,96)"}, Column(Main, dgvCols.Rapport))
            ' Law 2 aims at 135.7 and 184.1; this column gives the chosen pairs' speeds, 135 and
            ' 184.6, while V.Linéaire keeps the 50 km/h steps.
            Assert.Equal({"100", "135", "184,6", "250"}, Column(Main, dgvCols.Vitesse))
            Assert.Equal({"100", "150", "200", "250"}, Column(Main, dgvCols.Linéaire))
            Assert.Equal(4, Main.ChartZP1.Series.Count)
            ' 8000 is the car's MaxRPM.
            Assert.Equal(8000, Main.ChartZP1(0).AxisY.Maximum)
        End Using
    End Sub

    <Fact>
    Public Sub ForcedSpeedIsAppliedAndAnEmptiedCellResetsIt()
        Using Main As Form1 = Computed(0)
            Dim Forced As DataGridViewCell = Main.dgvResult.Rows(1).Cells(dgvCols.VForcée.Name)
            Assert.False(Forced.ReadOnly)
            ' Setting the value must recompute at once, as SetVitesse(2, 135) does in the
            ' calculation tests, and 9/16 gives 135.
            Forced.Value = "135"
            Assert.Equal({"100", "135", "200", "250"}, Column(Main, dgvCols.Vitesse))
            Assert.Equal("9 / 16 (1,777778)", Column(Main, dgvCols.Rapport)(1))
            ' An empty cell returns gear 2 to its law 0 pair and 150 km/h.
            Forced.Value = ""
            Assert.Equal({"100", "150", "200", "250"}, Column(Main, dgvCols.Vitesse))
        End Using
    End Sub

    <Fact>
    Public Sub WheelOverTheChartZoomsTheSpeedsAroundThePointer()
        Using Main As Form1 = Computed(0)
            Dim Speeds As Axis = Main.ChartZP1(0).AxisX
            Dim Pointed As Double = Speeds.PixelPositionToValue(125)
            ' A delta of 120 is one notch forward, at pixel 125, the same point that was read into
            ' Pointed.
            Raise(Main.ChartZP1, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 125, 100, 120))
            Assert.True(Speeds.ScaleView.IsZoomed)
            Assert.InRange(Pointed, Speeds.ScaleView.ViewMinimum, Speeds.ScaleView.ViewMaximum)
            Assert.True(Speeds.ScaleView.ViewMaximum - Speeds.ScaleView.ViewMinimum < Speeds.Maximum - Speeds.Minimum)
            Assert.Equal(0, Speeds.ScaleView.ViewMinimum Mod 10)
            Assert.Equal(0, Speeds.ScaleView.ViewMaximum Mod 10)
        End Using
    End Sub
End Class
