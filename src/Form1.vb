Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form1

    Private _Car As Car
    Private _File As String
    Private _VCalcs As VCalcs
    Private _RPM As Integer

    Public Sub New()
        InitializeComponent()

        ' Columns of the results grid; only the forced speed can be typed in.
        For Each Col As dgvCols.Col In {dgvCols.Shift, dgvCols.Rapport, dgvCols.Vitesse, dgvCols.Linéaire, dgvCols.VForcée}
            modDataGridView.BuildColonnes(dgvResult, modDataGridView.TypeOfColumn.TextBox, Col.Name, Col.Name, "", Col.Width, True, Col IsNot dgvCols.VForcée, True, modDataGridView.ModeBuildColumn.Add)
        Next

        ' Shift diagram: km/h across, tr/min up, both from 0.
        ChartZP1.ChartAreas.Add(New ChartAreaZP("ZoneZP"))
        ChartZP1(0).AxisX.Minimum = 0
        ChartZP1(0).AxisY.Minimum = 0
        ChartZP1(0).GetAxeZP(AxisName.X).ScaleViewZP.StepPos = 10

        cbFonction.SelectedIndex = 0
    End Sub

    Private Sub CarCharging()
        Dim dialog As New OpenFileDialog

        With dialog
            .Filter = "All Files (*.*)|*.*|Fichiers xml (*.xml) | *.xml"
            .FilterIndex = 2
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            LoadCar(.FileName)
        End With
    End Sub

    ''' <summary>
    ''' Reads the car of File and shows its final drives and engine speed.
    ''' </summary>
    Friend Sub LoadCar(ByVal File As String)
        Try
            _Car = ModSerializer.LoadXmlData(File, New Car)
            _File = File
            cbPont.Items.Clear()
            For Each Gear1 As Gear In _Car.Pont(0).Items
                cbPont.Items.Add(String.Format("{0} / {1} ({2})", Gear1.A, Gear1.B, Gear1.GearRatio))
            Next
            cbPont.SelectedIndex = If(cbPont.Items.Count > 0, 0, -1)
            numRegime.Minimum = 0 : numRegime.Maximum = main.RegimeRPMMax
            numRegime.Value = _Car.MaxRPM
            Me.Text = String.Format("AC V Calcs : {0}", _Car.Name)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur de chargement", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btCalculer_Click(sender As System.Object, e As System.EventArgs) Handles btCalculer.Click
        Try
            _RPM = Convert.ToInt32(numRegime.Value)
            _VCalcs = New VCalcs(_Car, _Car.Pont(0).Items(cbPont.SelectedIndex).GearRatio, numV1Max.Value, numVMax.Value, _RPM, cbFonction.SelectedIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur de calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        dgvResult.Rows.Clear()
        ShowResults()
    End Sub

    ''' <summary>
    ''' One row a gear. The forced speed cells are left as typed.
    ''' </summary>
    Private Sub ShowResults()
        For i As Integer = 0 To _VCalcs.ResultListGears.Count - 1
            If i >= dgvResult.Rows.Count Then dgvResult.Rows.Add()
            Dim Row As DataGridViewRow = dgvResult.Rows(i)
            Dim Gear1 As Gear = _VCalcs.ResultListGears(i)
            Row.Cells(dgvCols.Shift.Name).Value = i + 1
            Row.Cells(dgvCols.Rapport.Name).Value = String.Format("{0} / {1} ({2})", Gear1.A, Gear1.B, Gear1.GearRatio)
            Row.Cells(dgvCols.Vitesse.Name).Value = Math.Round(_VCalcs.ResultListVitesses(i), 1)
            Row.Cells(dgvCols.Linéaire.Name).Value = Math.Round(_VCalcs.VitesseProp(i), 1)
        Next
        Plot()
    End Sub

    ''' <summary>
    ''' Each gear climbs from the engine speed it starts at, reached at the previous gear's top
    ''' speed, to the engine speed at its own top speed; the first starts from 0.
    ''' </summary>
    Private Sub Plot()
        ChartZP1.Series.Clear()
        Dim Start As Single = 0
        For i As Integer = 0 To _VCalcs.ResultListVitesses.Count - 1
            Dim Line As New Series With {.ChartType = SeriesChartType.Line}
            Line.Points.AddXY(Start, _VCalcs.ResultListRMoteur(i))
            Line.Points.AddXY(_VCalcs.ResultListVitesses(i), _RPM)
            ChartZP1.Series.Add(Line)
            Start = _VCalcs.ResultListVitesses(i)
        Next
        ChartZP1(0).AxisY.Maximum = _RPM
        ChartZP1(0).RecalculateAxesScale()
    End Sub

    ''' <summary>
    ''' A number typed as a forced speed replaces that gear's target; an emptied cell gives back
    ''' the computed one.
    ''' </summary>
    Private Sub dgvResult_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResult.CellValueChanged
        If _VCalcs Is Nothing OrElse e.RowIndex < 0 OrElse dgvResult.Columns(e.ColumnIndex).Name <> dgvCols.VForcée.Name Then Exit Sub
        Dim Value As Object = dgvResult.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If Value Is Nothing OrElse Value.ToString() = "" Then
            _VCalcs.ResetVitesse(e.RowIndex + 1)
        ElseIf IsNumeric(Value) Then
            _VCalcs.SetVitesse(e.RowIndex + 1, CInt(Value))
        Else
            Exit Sub
        End If
        ShowResults()
    End Sub

    Private Sub ChartZP1_MouseEnter(sender As Object, e As System.EventArgs) Handles ChartZP1.MouseEnter
        ChartZP1.Focus()
    End Sub

    ''' <summary>
    ''' The wheel zooms the speeds around the pointer; with Shift held it scrolls them.
    ''' </summary>
    Private Sub ChartZP1_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ChartZP1.MouseWheel
        Dim AxeX As AxeZP = ChartZP1(0).GetAxeZP(AxisName.X)
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            AxeX.ScaleViewZP.Scroll(e.Delta, 10)
        Else
            AxeX.ScaleViewZP.Zoom(ChartZP1(0).AxisX.PixelPositionToValue(e.X), e.Delta)
        End If
    End Sub

    Private Sub tsmiOuvrir_Click(sender As System.Object, e As System.EventArgs) Handles tsmiOuvrir.Click
        CarCharging()
    End Sub

    ''' <summary>
    ''' The editor opens the loaded car's file, or a new car; the file is read again afterwards.
    ''' </summary>
    Private Sub tsmiEditer_Click(sender As System.Object, e As System.EventArgs) Handles tsmiEditer.Click
        Dim f As frmEditCar = If(_File Is Nothing, New frmEditCar(), New frmEditCar(_File))
        f.ShowDialog()
        f.Dispose()
        If _File IsNot Nothing Then LoadCar(_File)
    End Sub

    Private Sub tsmiImporter_Click(sender As System.Object, e As System.EventArgs) Handles tsmiImporter.Click
        Try
            ImportGearsCars.ImportData()
            ImportGearsCars.CreateAllFilesCars()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur d'importation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Form1_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
       CarCharging()
    End Sub

    ''' <summary>
    ''' End terminates the process immediately once this form has closed.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

End Class
