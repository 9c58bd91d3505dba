' Edits one car in a Windows form: its name, maximum RPM and torque RPM, development value, the
' first Pont's gear list, and an ordered set of gearsets that each hold gears. It loads and saves
' the car as XML through ModSerializer. CurrentCar is the model, and the three list boxes mirror
' its lists index for index, so every add or delete changes the model and the matching list entry
' together. UILoadCar is the single path that pushes a whole car into the controls: it detaches
' the speed, ratio and dirty handlers while filling them, reattaches them, then clears the dirty
' flag. The Handles-bound handlers stay live and write each control's value straight back into
' CurrentCar, while IsDirty decides whether the save toolbar button is enabled.
Imports System.IO
Public Class frmEditCar
    ''' <summary>
    ''' Nothing or empty means the car has never been saved, so Save routes to SaveAs and the title
    ''' shows "(Nouvelle)".
    ''' </summary>
    Private CurrentFile As String
    ''' <summary>
    ''' The model the list boxes index into: lbPonts index i is Pont(0).Items(i), lbGearset index i
    ''' is Gears(i), and lbGears index j is Items(j) of the selected gearset.
    ''' </summary>
    Private CurrentCar As Car
    Private Cancel As Boolean
    ''' <summary>
    ''' DirtyState keeps this equal to the enabled state of EnregistrerToolStripButton.
    ''' </summary>
    Private IsDirty As Boolean

    ''' <summary>
    ''' A true Cancel aborts the close, and the flag is reset afterwards, so it covers one close
    ''' attempt only.
    ''' </summary>
    Private Sub frmEditCar_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Cancel Then
            e.Cancel = True
        End If
        Cancel = False
    End Sub

    'New Car
    Public Sub New()
        InitializeComponent()
        ' Starts from a default car, so the file-opening constructor has a car to fall back on
        ' when loading fails.
        NewCar()
    End Sub

    'Open car
    Public Sub New(ByVal File As String)
        ' Me.New() runs first, so CurrentCar and the controls already hold the default car; if
        ' Open(File) fails, it restores that car rather than leaving the form empty.
        Me.New()
        Open(File)
    End Sub

    Private Sub NewCar()
        CurrentFile = Nothing

        'Create new car
        CurrentCar = New Car

        'Create gearset 1
        Dim Gearset As New GearSet
        ' Pont gets one GearSet so that Pont(0) exists, because UILoadCar, btAddPont_Click and
        ' AfficheVitesse index Pont(0) without checking. Gears stays empty, so a new car has no
        ' gearset until one is added.
        CurrentCar.Pont.Add(Gearset)

        'Default
        CurrentCar.Name = "Voiture1" : CurrentCar.MaxRPM = 7000 : CurrentCar.MaxRPMTorque = 5000 : CurrentCar.Developement = 2.005

        ' Loading resets the list boxes, the title and the dirty flag, so a new car starts clean
        ' even after earlier edits.
        UILoadCar(CurrentCar)
    End Sub

    ''' <summary>
    ''' A file that fails to load or to show gives the previous car and file back, shown again.
    ''' </summary>
    Private Sub Open(ByVal File As String)
        ' The dirty state is captured too, because UILoadCar in the catch block would otherwise
        ' always clear it.
        Dim PreviousFile As String = CurrentFile, PreviousCar As Car = CurrentCar, PreviousDirty As Boolean = IsDirty
        CurrentFile = File

        'Read file
        Try
            ' Sorting runs before UILoadCar so the list boxes are filled in the same order as the
            ' model lists they index into. An exception here or in UILoadCar, such as a MaxRPM
            ' above the NumericUpDown maximum, lands in the catch.
            CurrentCar = ModSerializer.LoadXmlData(File, CurrentCar)
            'Order by
            CurrentCar.PontOrderBy(False) : CurrentCar.GearsOrderBy(False)
            'Load car
            UILoadCar(CurrentCar)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur de chargement", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CurrentFile = PreviousFile : CurrentCar = PreviousCar
            ' DirtyState comes after UILoadCar because UILoadCar ends by clearing the flag.
            UILoadCar(CurrentCar) : DirtyState(PreviousDirty)
        End Try
    End Sub

    ''' <summary>
    ''' Handlers attached with AddHandler are removed first, so filling the controls fires no speed,
    ''' ratio or dirty updates; the Handles-bound handlers still run and write the loaded values
    ''' back into the car.
    ''' </summary>
    Private Sub UILoadCar(ByVal Car As Car)
        'Stop events
        ActiveUIEvents(False) : ActiveUIDirtyEvents(False)

        'Name
        tbNom.Text = Car.Name
        tbNom.Select(0, 0)
        'Maximum - R
        numRegime.Minimum = 0 : numRegime.Maximum = main.RegimeRPMMax
        ' NumericUpDown throws on a value outside Minimum..Maximum, so a car whose MaxRPM exceeds
        ' main.RegimeRPMMax cannot be shown, and Open then restores the previous car.
        numRegime.Value = Car.MaxRPM
        'Maximum - C
        numCouple.Minimum = 0 : numCouple.Maximum = main.RegimeRPMMax
        ' The torque RPM shares the same upper bound, main.RegimeRPMMax.
        numCouple.Value = Car.MaxRPMTorque
        'Development
        tbDevelopment.Text = Car.Developement
        'Limits
        numGearA.Minimum = 1 : numGearA.Maximum = main.GearMaxValue
        ' A minimum of 1 on both gear inputs keeps AfficheRapport from dividing by zero.
        numGearB.Minimum = 1 : numGearB.Maximum = main.GearMaxValue
        'B/A 
        lblRatioBA.Text = "" : lblRatioAB.Text = ""
        'Speed
        lblVitesse.Text = ""
        'Ponts
        lbPonts.Items.Clear()
        ' Only the first Pont is shown and edited; inserting at i keeps entry order equal to
        ' Pont(0).Items.
        For i As Integer = 0 To Car.Pont(0).Items.Count - 1
            UIaddPont(i, Car.Pont(0).Items(i))
        Next
        'Gearsets
        lbGearset.Items.Clear()
        ' Gearsets get only numbered labels here; their gears are listed when one is selected.
        For i As Integer = 0 To Car.Gears.Count - 1
            UIaddGearSet()
        Next
        'Gears
        lbGears.Items.Clear()
        'Buttons
        If lbPonts.SelectedIndex <= 0 Then btDeletePont.Enabled = False
        ' The gear controls stay disabled until a gearset is selected, since adding and deleting
        ' gears index Gears by lbGearset.SelectedIndex.
        UIenabledGears(False)

        'Title
        Dim DisplayFilename As String
        ' Only the file name is shown, without its folder.
        If CurrentFile Is Nothing OrElse CurrentFile = "" Then DisplayFilename = "(Nouvelle)" Else DisplayFilename = Path.GetFileName(CurrentFile)
        Me.Text = String.Format("Editer une voiture : {0}", DisplayFilename)

        'Start events
        ActiveUIEvents(True) : ActiveUIDirtyEvents(True)
        'No dirty
        DirtyState(False)
    End Sub

    Private Sub frmEditCar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Shared by every control attached in ActiveUIDirtyEvents; sender and arguments are ignored.
    ''' </summary>
    Private Sub DirtyEvent(ByVal sender As Object, ByVal e As EventArgs)
        DirtyState(True)
    End Sub

    ''' <summary>
    ''' The save button's enabled state is the only visible sign of unsaved changes.
    ''' </summary>
    Private Sub DirtyState(ByVal Enabled As Boolean)
        IsDirty = Enabled
        EnregistrerToolStripButton.Enabled = Enabled
    End Sub

#Region " UI Events "
    ''' <summary>
    ''' Each True call must follow a False call, as in UILoadCar; calling True twice in a row would
    ''' attach each handler twice and run it twice per event.
    ''' </summary>
    Private Sub ActiveUIEvents(ByVal Enabled As Boolean)
        If Enabled Then
            'Speed
            AddHandler lbPonts.SelectedIndexChanged, AddressOf AfficheVitesse
            ' The speed refreshes on any change to the three selections, to MaxRPM or to the
            ' development text.
            AddHandler lbGearset.SelectedIndexChanged, AddressOf AfficheVitesse
            AddHandler lbGears.SelectedIndexChanged, AddressOf AfficheVitesse
            AddHandler numRegime.ValueChanged, AddressOf AfficheVitesse
            AddHandler tbDevelopment.TextChanged, AddressOf AfficheVitesse

            'B/A 
            AddHandler numGearA.ValueChanged, AddressOf AfficheRapport
            AddHandler numGearB.ValueChanged, AddressOf AfficheRapport
        Else
            'Speed 
            RemoveHandler lbPonts.SelectedIndexChanged, AddressOf AfficheVitesse
            RemoveHandler lbGearset.SelectedIndexChanged, AddressOf AfficheVitesse
            RemoveHandler lbGears.SelectedIndexChanged, AddressOf AfficheVitesse
            RemoveHandler numRegime.ValueChanged, AddressOf AfficheVitesse
            RemoveHandler tbDevelopment.TextChanged, AddressOf AfficheVitesse

            'B/A 
            RemoveHandler numGearA.ValueChanged, AddressOf AfficheRapport
            RemoveHandler numGearB.ValueChanged, AddressOf AfficheRapport
        End If
    End Sub

    ''' <summary>
    ''' tbDevelopment is not attached here; it becomes dirty in tbDevelopment_Validated only once
    ''' its text passes validation.
    ''' </summary>
    Private Sub ActiveUIDirtyEvents(ByVal Enabled As Boolean)
        If Enabled Then
            AddHandler tbNom.TextChanged, AddressOf DirtyEvent
            AddHandler numRegime.ValueChanged, AddressOf DirtyEvent
            AddHandler numCouple.ValueChanged, AddressOf DirtyEvent
            AddHandler btAddPont.Click, AddressOf DirtyEvent
            AddHandler btDeletePont.Click, AddressOf DirtyEvent
            AddHandler btAddGearSet.Click, AddressOf DirtyEvent
            AddHandler btDeleteLastGearSet.Click, AddressOf DirtyEvent
            AddHandler btAddGear.Click, AddressOf DirtyEvent
            AddHandler btDeleteGear.Click, AddressOf DirtyEvent
        Else
            RemoveHandler tbNom.TextChanged, AddressOf DirtyEvent
            RemoveHandler numRegime.ValueChanged, AddressOf DirtyEvent
            RemoveHandler numCouple.ValueChanged, AddressOf DirtyEvent
            RemoveHandler btAddPont.Click, AddressOf DirtyEvent
            RemoveHandler btDeletePont.Click, AddressOf DirtyEvent
            RemoveHandler btAddGearSet.Click, AddressOf DirtyEvent
            RemoveHandler btDeleteLastGearSet.Click, AddressOf DirtyEvent
            RemoveHandler btAddGear.Click, AddressOf DirtyEvent
            RemoveHandler btDeleteGear.Click, AddressOf DirtyEvent
        End If
    End Sub

    Private Sub tbNom_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNom.TextChanged
        ' This runs even while UILoadCar has detached the other handlers, and it then only writes
        ' back the name just loaded.
        CurrentCar.Name = tbNom.Text
    End Sub

    Private Sub numRegime_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numRegime.ValueChanged
        ' Convert.ToInt32 on a Decimal rounds to the nearest integer, with halves going to even.
        CurrentCar.MaxRPM = Convert.ToInt32(numRegime.Value)
    End Sub

    Private Sub numCouple_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numCouple.ValueChanged
        CurrentCar.MaxRPMTorque = Convert.ToInt32(numCouple.Value)
    End Sub

    Private Sub tbDevelopment_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbDevelopment.Validating
        ' Cancelling keeps focus in the box, so tbDevelopment_Validated, and with it the model
        ' update, runs only for numeric text.
        If tbDevelopment.Text Is Nothing OrElse tbDevelopment.Text = "" OrElse Not IsNumeric(tbDevelopment.Text) Then
            MessageBox.Show("La valeur est invalide !", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub tbDevelopment_Validated(sender As Object, e As System.EventArgs) Handles tbDevelopment.Validated
        ' The text is converted implicitly to the development's numeric type, using the current
        ' culture.
        CurrentCar.Developement = tbDevelopment.Text
        DirtyState(True)
        AfficheVitesse(sender, e)
    End Sub

    Private Sub tbDevelopment_TextChanged(sender As Object, e As System.EventArgs) Handles tbDevelopment.TextChanged

    End Sub

    ''' <summary>
    ''' The gear is added to Pont(0), the list is re-sorted by GearRatio descending, and the gear's
    ''' new position places its label. Example: with ratios 3.5 and 2.0, a new 2.8 sorts to index 1,
    ''' so its label goes between them.
    ''' </summary>
    Private Sub btAddPont_Click(sender As System.Object, e As System.EventArgs) Handles btAddPont.Click
        'Get value
        Dim Newgear As New Gear(Convert.ToInt32(numGearA.Value), Convert.ToInt32(numGearB.Value))
        'Add
        CurrentCar.Pont(0).Items.Add(Newgear)
        'Sort
        CurrentCar.Pont(0).Items = CurrentCar.Pont(0).Items.OrderByDescending(Function(Gear) Gear.GearRatio).ToList
        'Get index after sort
        Dim Index As Integer = CurrentCar.Pont(0).Items.IndexOf(Newgear)
        'Add in UI
        UIaddPont(Index, Newgear)
    End Sub

    Private Sub UIaddPont(ByVal Index As Integer, ByVal Gear1 As Gear)
        lbPonts.Items.Insert(Index, String.Format("{0} / {1} ({2})", Gear1.A, Gear1.B, Gear1.GearRatio))
    End Sub

    Private Sub btDeletePont_Click(sender As System.Object, e As System.EventArgs) Handles btDeletePont.Click
        ' A selection is required because the same index removes from both the model and the list
        ' box.
        If lbPonts.SelectedIndex < 0 Then
            MessageBox.Show("Veuillez selectionner la valeur de pont à supprimer !", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'Delete
        CurrentCar.Pont(0).Items.RemoveAt(lbPonts.SelectedIndex) 'Model
        ' The model is removed first because removing the list box item changes SelectedIndex,
        ' which would then point at a different model entry.
        lbPonts.Items.RemoveAt(lbPonts.SelectedIndex) 'UI
    End Sub

    Private Sub lbPonts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbPonts.SelectedIndexChanged
        If lbPonts.SelectedIndex < 0 Then
            btDeletePont.Enabled = False
        Else
            btDeletePont.Enabled = True
            ' Copies the selected gear's A and B into the gear inputs, which also refreshes the
            ' ratio labels while those handlers are attached.
            AfficheGears(True)
        End If
    End Sub

    Private Sub btAddGearSet_Click(sender As System.Object, e As System.EventArgs) Handles btAddGearSet.Click
        Dim GS As New GearSet
        ' The model and the list box both append, keeping gearset indices aligned.
        CurrentCar.Gears.Add(GS)
        UIaddGearSet()
    End Sub

    Private Sub UIaddGearSet()
        ' Labels number by position: with two gearsets listed, the new one is "Vitesse3". Only the
        ' last gearset can be deleted, so the labels stay consecutive.
        lbGearset.Items.Add("Vitesse" & lbGearset.Items.Count + 1)
    End Sub

    Private Sub btDeleteLastGearSet_Click(sender As System.Object, e As System.EventArgs) Handles btDeleteLastGearSet.Click
        DeleteLastGearSet()
    End Sub

    Private Sub DeleteLastGearSet()
        ' Uses the list box count as the model count, which holds while both lists stay the same
        ' length; an empty list does nothing.
        If lbGearset.Items.Count > 0 Then
            Dim DelIndex As Integer = lbGearset.Items.Count - 1
            CurrentCar.Gears.RemoveAt(DelIndex) 'Model
            lbGearset.Items.RemoveAt(DelIndex) 'UI
        End If
    End Sub

    Private Sub lbGearset_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbGearset.SelectedIndexChanged
        ' The gear list is rebuilt on every selection change, so lbGears index j always refers to
        ' Items(j) of the selected gearset. Clearing it drops any gear selection, so the speed
        ' stays blank until a gear is picked again.
        If lbGearset.SelectedIndex < 0 Then
            'Deleted
            lbGears.Items.Clear()
            UIenabledGears(False)
        Else
            UIenabledGears(True)
            lbGears.Items.Clear()
            'Load selected gearset gears
            For Each gear In CurrentCar.Gears(lbGearset.SelectedIndex).Items
                lbGears.Items.Add(String.Format("{0} / {1} ({2})", gear.A, gear.B, gear.GearRatio))
            Next
        End If
    End Sub

    Private Sub lbGears_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbGears.SelectedIndexChanged
        ' Only an actual selection updates the A and B inputs; a cleared selection leaves them
        ' unchanged.
        If lbGears.SelectedIndex >= 0 Then AfficheGears(False)
    End Sub

    Private Sub UIenabledGears(ByVal Enabled As Boolean)
        btAddGear.Enabled = Enabled
        btDeleteGear.Enabled = Enabled
        lbGears.Enabled = Enabled
    End Sub

    Private Sub btAddGear_Click(sender As System.Object, e As System.EventArgs) Handles btAddGear.Click
        'GearSet index
        Dim CurGsIndex As Integer = lbGearset.SelectedIndex
        ' A negative index means no gearset is selected, and nothing is added; the button is
        ' disabled in that state anyway.
        If CurGsIndex >= 0 Then
            'Get new gear
            Dim NewGear As New Gear(Convert.ToInt32(numGearA.Value), Convert.ToInt32(numGearB.Value))
            'Add
            CurrentCar.Gears(CurGsIndex).Items.Add(NewGear)
            'Sort
            CurrentCar.Gears(CurGsIndex).Items = CurrentCar.Gears(CurGsIndex).Items.OrderByDescending(Function(Gear) Gear.GearRatio).ToList
            'Get index after sort
            Dim Index As Integer = CurrentCar.Gears(CurGsIndex).Items.IndexOf(NewGear)
            'Add in UI
            UIaddGear(Index, NewGear)
        End If
    End Sub
    Private Sub UIaddGear(ByVal index As Integer, ByVal Gear1 As Gear)
        lbGears.Items.Insert(index, String.Format("{0} / {1} ({2})", Gear1.A, Gear1.B, Gear1.GearRatio))
    End Sub

    Private Sub btDeleteGear_Click(sender As System.Object, e As System.EventArgs) Handles btDeleteGear.Click
        If lbGears.SelectedIndex < 0 Then
            MessageBox.Show("Veuillez selectionner l'engrenage à supprimer !", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'Delete
        CurrentCar.Gears(lbGearset.SelectedIndex).Items.RemoveAt(lbGears.SelectedIndex)  'Model
        ' Same order as btDeletePont_Click: the model goes first while SelectedIndex still names
        ' the removed gear. A gearset is always selected here because this button is enabled only
        ' then.
        lbGears.Items.RemoveAt(lbGears.SelectedIndex) 'UI
    End Sub
#End Region

#Region " File functions "
    ''' <summary>
    ''' Picks a file and hands it to Open(File), which restores the current car if loading fails.
    ''' </summary>
    Private Sub Open()
        Dim dialog As New OpenFileDialog

        'Filter
        With dialog
            .Filter = "All Files (*.*)|*.*|Fichiers xml (*.xml) | *.xml"
            ' FilterIndex is one-based, so 2 preselects the xml entry.
            .FilterIndex = 2
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim file As String = .FileName

            Open(file)
        End With
    End Sub

    ''' <summary>
    ''' Runs every check without stopping and reports only pass or fail, whereas ValideCar checks
    ''' the same rules but throws at the first failure.
    ''' </summary>
    Private Function IsValideCar(ByVal Car As Car) As Boolean
        Dim Result As Boolean = True
        If Car.Name Is Nothing OrElse Car.Name = "" Then Result = False
        If Car.Developement <= 0 Then Result = False
        If Car.Gears.Count <= 0 Then Result = False
        For Each gs In Car.Gears
            If gs.Items.Count <= 0 Then Result = False
        Next
        If Car.MaxRPM <= 0 Then Result = False
        If Car.MaxRPMTorque <= 0 Then Result = False
        If Car.Pont.Count <= 0 Then Result = False
        For Each gs In Car.Pont
            If gs.Items.Count <= 0 Then Result = False
        Next
        Return Result
    End Function

    Private Sub ValideCar(ByVal Car As Car)
        ' Checks run in a fixed order and stop at the first failure, so a car with an empty name
        ' and zero MaxRPM reports only the name; SaveAs shows the message.
        If Car.Name Is Nothing OrElse Car.Name = "" Then Throw New Exception("Le nom de la voiture n'est pas valide !")
        If Car.MaxRPM <= 0 Then Throw New Exception("Le régime moteur n'est pas valide !")
        If Car.MaxRPMTorque <= 0 Then Throw New Exception("Le régime de couple n'est pas valide !")
        If Car.Developement <= 0 Then Throw New Exception("Le développement n'est pas valide !")
        If Car.Pont.Count <= 0 Then Throw New Exception("La voiture doit comporter au moins un pont !")
        For Each gs In Car.Pont
            If gs.Items.Count <= 0 Then Throw New Exception("Un pont ne contient aucun engrenage !")
        Next
        If Car.Gears.Count <= 0 Then Throw New Exception("La voiture doit comporter au moins une vitesse !")
        For Each gs In Car.Gears
            If gs.Items.Count <= 0 Then Throw New Exception("Une vitesse ne contient aucun engrenage !")
        Next
    End Sub

    ''' <summary>
    ''' The dialog gets CurrentCar. On OK the development is read back from the car. Setting the
    ''' text refreshes the speed through TextChanged but does not run Validated, so the car is
    ''' marked dirty here.
    ''' </summary>
    Private Sub CalculDev()
        Dim f As New frmCalculD(CurrentCar)
        Dim Result As Integer = f.ShowDialog()
        If Result = DialogResult.OK Then
            tbDevelopment.Text = CurrentCar.Developement
            DirtyState(True)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.Dispose()
    End Sub

    Private Sub SaveAs()
        'Validate
        Try
            ' Validation comes before the file dialog, so an invalid car never reaches a file and
            ' the user learns why before picking a path.
            ValideCar(CurrentCar)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Données invalides ou incomplètes !", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim dialog As New SaveFileDialog

        'Filter
        With dialog
            .Filter = "All Files (*.*)|*.*|Fichiers xml (*.xml) | *.xml"
            .FilterIndex = 2
            ' The suggested file name is the car's name.
            .FileName = CurrentCar.Name
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim file As String = .FileName

            ModSerializer.SaveXmlData(file, CurrentCar)
            CurrentFile = file
            ' Only the title is refreshed, and UILoadCar is not called, so list selections survive
            ' the save.
            Me.Text = String.Format("Editer une voiture : {0}", Path.GetFileName(CurrentFile))
            DirtyState(False)
        End With

    End Sub

    Private Sub Save()
        ' An existing file is overwritten in place; ValideCar runs only on the SaveAs path.
        If CurrentFile Is Nothing OrElse CurrentFile = "" Then
            SaveAs()
        Else
            ModSerializer.SaveXmlData(CurrentFile, CurrentCar)
            DirtyState(False)
        End If
    End Sub
#End Region

    Private Sub EnregistrersousToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnregistrersousToolStripMenuItem.Click
        SaveAs()
    End Sub

    Private Sub EnregistrerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnregistrerToolStripMenuItem.Click
        Save()
    End Sub

    ''' <summary>
    ''' The menu item and this button both call Save, but only this button follows the dirty state.
    ''' </summary>
    Private Sub EnregistrerToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles EnregistrerToolStripButton.Click
        Save()
    End Sub

    Private Sub NouveauToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NouveauToolStripMenuItem.Click
        ' NewCar does not consult IsDirty; the current car is replaced straight away.
        NewCar()
    End Sub

    Private Sub NouveauToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NouveauToolStripButton.Click
        NewCar()
    End Sub

    Private Sub OuvrirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OuvrirToolStripMenuItem.Click
        Open()
    End Sub

    Private Sub OuvrirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles OuvrirToolStripButton.Click
        Open()
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        ' Close raises FormClosing, which aborts it when Cancel is set.
        Me.Close()
    End Sub

    Private Sub tsmiCalculDev_Click(sender As System.Object, e As System.EventArgs) Handles tsmiCalculDev.Click
        CalculDev()
    End Sub

    Private Sub btCalcD_Click(sender As System.Object, e As System.EventArgs) Handles btCalcD.Click
        CalculDev()
    End Sub

    ''' <summary>
    ''' Needs a pont, a gearset and a gear selected, and otherwise blanks the label. p and g are B
    ''' divided by A, computed here rather than read from GearRatio. Example: pont A=10, B=40 gives
    ''' p=4; gear A=20, B=30 gives g=1.5. These go with the development D and MaxRPM R to
    ''' GearCalc.VitesseCalc, and Math.Round rounds halves to even, so 86.5 shows "86 km/h".
    ''' </summary>
    Private Sub AfficheVitesse(ByVal sender As Object, ByVal e As EventArgs)
        'Index
        Dim Index_Pont As Integer = lbPonts.SelectedIndex
        Dim Index_Gears As Integer = lbGears.SelectedIndex
        Dim Index_GearSet As Integer = lbGearset.SelectedIndex
        'g & p
        If Index_Pont >= 0 AndAlso Index_Gears >= 0 AndAlso Index_GearSet >= 0 Then
            Dim p As Single = CurrentCar.Pont(0).Items(Index_Pont).B / CurrentCar.Pont(0).Items(Index_Pont).A
            Dim g As Single = CurrentCar.Gears(Index_GearSet).Items(Index_Gears).B / CurrentCar.Gears(Index_GearSet).Items(Index_Gears).A
            'Regime
            Dim R As Integer = CurrentCar.MaxRPM
            'D
            Dim D As Single = (CurrentCar.Developement)
            'V
            Dim V As Double = GearCalc.VitesseCalc(p, g, D, R)
            lblVitesse.Text = String.Format("{0} km/h", Math.Round(V))
        Else
            lblVitesse.Text = ""
        End If
    End Sub

    Private Sub AfficheGears(ByVal lbPontSelected As Boolean)
        'Gears
        Dim CurGear As Gear = Nothing
        'Index
        If lbPontSelected Then
            ' A pont selection always reads from Pont(0), the only pont shown.
            Dim SelIndex_Pont As Integer = lbPonts.SelectedIndex
            If SelIndex_Pont >= 0 Then CurGear = CurrentCar.Pont(0).Items(SelIndex_Pont)
        Else
            Dim SelIndex_Gear As Integer = lbGears.SelectedIndex
            Dim SelIndex_GearSet As Integer = lbGearset.SelectedIndex
            If SelIndex_Gear >= 0 AndAlso SelIndex_GearSet >= 0 Then CurGear = CurrentCar.Gears(SelIndex_GearSet).Items(SelIndex_Gear)
        End If
        ' CurGear stays Nothing when the needed selection is missing, and the inputs then keep
        ' their values.
        If CurGear IsNot Nothing Then
            numGearA.Value = CurGear.A
            numGearB.Value = CurGear.B
        End If
    End Sub

    ''' <summary>
    ''' Both ratios use the current input values. Example: A=20, B=50 gives "B/A=2.5" and "A/B=0.4".
    ''' </summary>
    Private Sub AfficheRapport(ByVal sender As Object, ByVal e As EventArgs)
        'Update
        Dim gA As Integer = Convert.ToInt32(numGearA.Value)
        Dim gB As Integer = Convert.ToInt32(numGearB.Value)
        ' Dividing two Integers gives a Double, which is narrowed here to Single.
        Dim AOverB As Single = gA / gB
        Dim BOverA As Single = gB / gA
        lblRatioBA.Text = String.Format("B/A={0}", BOverA)
        lblRatioAB.Text = String.Format("A/B={0}", AOverB)
    End Sub

    ''' <summary>
    ''' ResultGear is read after ShowDialog returns. The form is closed and disposed on every path.
    ''' </summary>
    Private Sub btCalcGear_Click(sender As System.Object, e As System.EventArgs) Handles btCalcGear.Click
        Dim f As New frmCalculG
        Dim Result As Integer = f.ShowDialog()
        If Result = DialogResult.OK Then
            Dim ResultGear As Gear = f.ResultGear
            If ResultGear IsNot Nothing Then
                numGearA.Value = f.ResultGear.A
                numGearB.Value = f.ResultGear.B
            End If
        End If
        f.Close()
        f.Dispose()
    End Sub

    Private Sub tbDevelopment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDevelopment.KeyPress
        ' A typed dot is replaced by the current culture's decimal separator, which IsNumeric and
        ' the string-to-number assignment in tbDevelopment_Validated both follow.
        If (e.KeyChar = "."c) Then
            CType(sender, TextBox).SelectedText = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            e.Handled = True
        End If
    End Sub
End Class
