''' <summary>
''' Drives the editor, the development and ratio finders and the clipboard import through their
''' controls, without ever waiting on the user. Buttons are pressed with PerformClick, protected
''' handlers are reached through Raise, and message boxes are closed by CloseMessageBoxes. Cars come
''' from SavedCar, and edits are checked by reading the saved file back with Load, so each test
''' covers a form and the serializer together. Expected texts use a comma as the decimal separator,
''' so they hold under a culture that writes one; only the development test changes the culture, and
''' it puts the culture back.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub EditCar_ListsAddsShowsTheSpeedAndSaves()
        Dim File As String = SavedCar(FourGears())
        Using Editor As New frmEditCar(File)
            Editor.Show()
            ' The file holds 10/35 and then 10/40, but the list shows the final drives by
            ' descending B/A, each as A / B followed by its ratio.
            Assert.Equal({"10 / 40 (4)", "10 / 35 (3,5)"}, Editor.lbPonts.Items.Cast(Of String).ToArray())
            Assert.Equal({"Vitesse1", "Vitesse2", "Vitesse3", "Vitesse4"}, Editor.lbGearset.Items.Cast(Of String).ToArray())

            ' A new final drive goes in at its place in the descending order, in the list and the car.
            Editor.numGearA.Value = 10 : Editor.numGearB.Value = 38
            Editor.btAddPont.PerformClick()
            Assert.Equal({"10 / 40 (4)", "10 / 38 (3,8)", "10 / 35 (3,5)"}, Editor.lbPonts.Items.Cast(Of String).ToArray())

            ' Final drive 4 with gear 1's 5/12 gives 100 km/h.
            Editor.lbPonts.SelectedIndex = 0
            Editor.lbGearset.SelectedIndex = 0
            Assert.Equal({"10 / 28 (2,8)", "5 / 12 (2,4)", "10 / 22 (2,2)"}, Editor.lbGears.Items.Cast(Of String).ToArray())
            ' The gear list is in descending order too, so index 1 is 5/12, ratio 2.4.
            Editor.lbGears.SelectedIndex = 1
            Assert.Equal("100 km/h", Editor.lblVitesse.Text)
            Assert.Equal("B/A=2,4", Editor.lblRatioBA.Text)

            Editor.btAddGearSet.PerformClick()
            ' The new set is the fifth one, at index 4, and it starts empty, so 10/9 becomes its
            ' only pair.
            Editor.lbGearset.SelectedIndex = 4
            Editor.numGearA.Value = 10 : Editor.numGearB.Value = 9
            Editor.btAddGear.PerformClick()
            Editor.tbNom.Text = "Modifiée"
            Assert.True(Editor.EnregistrerToolStripButton.Enabled)
            Editor.EnregistrerToolStripMenuItem.PerformClick()
        End Using

        Dim Saved As Car = Load(File)
        Assert.Equal("Modifiée", Saved.Name)
        ' The saved final drives keep the descending order the list shows.
        Assert.Equal("10/40 10/38 10/35", Ratios(Saved.Pont(0).Items))
        Assert.Equal(5, Saved.Gears.Count)
        Assert.Equal("10/9", Ratios(Saved.Gears(4).Items))
    End Sub

    <Fact>
    Public Sub EditCar_DeletesTheSelectedPairAndTheLastGear()
        Dim File As String = SavedCar(FourGears())
        Using Editor As New frmEditCar(File)
            Editor.Show()
            ' Index 1 of the descending list is 10/35, so only 10/40 remains.
            Editor.lbPonts.SelectedIndex = 1
            Editor.btDeletePont.PerformClick()
            Editor.lbGearset.SelectedIndex = 0
            ' Index 0 of gear 1's descending list is 10/28, which leaves 5/12 and 10/22.
            Editor.lbGears.SelectedIndex = 0
            Editor.btDeleteGear.PerformClick()
            ' This drops gear 4, so three sets are saved.
            Editor.btDeleteLastGearSet.PerformClick()
            Editor.EnregistrerToolStripButton.PerformClick()
            Editor.QuitterToolStripMenuItem.PerformClick()
            Assert.False(Editor.Visible)
        End Using
        Dim Saved As Car = Load(File)
        Assert.Equal("10/40", Ratios(Saved.Pont(0).Items))
        Assert.Equal(3, Saved.Gears.Count)
        Assert.Equal("5/12 10/22", Ratios(Saved.Gears(0).Items))
    End Sub

    <Fact>
    Public Sub EditCar_TypedDevelopmentTakesTheCultureSeparatorAndGivesTheSpeed()
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-US the decimal separator is a point, unlike the comma the other tests expect.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Using Editor As New frmEditCar(SavedCar(FourGears()))
                Editor.Show()
                Editor.lbPonts.SelectedIndex = 0 : Editor.lbGearset.SelectedIndex = 0 : Editor.lbGears.SelectedIndex = 1
                Assert.Equal("100 km/h", Editor.lblVitesse.Text)
                Editor.tbDevelopment.Text = "3" : Editor.tbDevelopment.SelectionStart = 1
                ' Calling OnKeyPress does not by itself put a character into a TextBox, so the
                ' point found in the text is written by the form's handler.
                Raise(Editor.tbDevelopment, "OnKeyPress", New KeyPressEventArgs("."c))
                Editor.tbDevelopment.AppendText("5")
                Assert.Equal("3.5", Editor.tbDevelopment.Text)
                Raise(Editor.tbDevelopment, "OnValidated", EventArgs.Empty)
                ' A development of 3.5 instead of 2 scales the speed: 100 × 3.5 / 2 = 175.
                Assert.Equal("175 km/h", Editor.lblVitesse.Text)
            End Using
        Finally
            ' This runs in Finally so a failed assertion cannot leave en-US on the thread for the
            ' tests that follow.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    ''' <summary>
    ''' A file that is not a car, then a car without final drive, which fails while it is shown.
    ''' </summary>
    <Fact>
    Public Sub EditCar_AFailedOpenKeepsThePreviousCarFileAndEvents()
        Dim Bad As String = IO.Path.Combine(NewFolder(), "bad.xml")
        IO.File.WriteAllText(Bad, "pas une voiture")
        Dim NoPont As Car = FourGears()
        NoPont.Pont.Clear()
        For Each File As String In {Bad, SavedCar(NoPont)}
            Dim Editor As frmEditCar = Nothing
            ' The constructor shows the error box while it loads, so it must run inside
            ' CloseMessageBoxes; each file gives exactly one box.
            Assert.Equal({"Erreur de chargement"}, CloseMessageBoxes(Sub() Editor = New frmEditCar(File)))
            Using Editor
                Editor.Show()
                ' After the failure the editor holds a new car, and editing its name must still
                ' enable saving.
                Assert.Equal("Editer une voiture : (Nouvelle)", Editor.Text)
                Assert.Equal("Voiture1", Editor.tbNom.Text)
                Editor.tbNom.Text = "Autre"
                Assert.True(Editor.EnregistrerToolStripButton.Enabled)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub CalculD_OkStoresTheRoundedDevelopment()
        Dim C As Car = FourGears()
        Using Calc As New frmCalculD(C)
            Calc.Show()
            Calc.numRegime.Value = 7000
            Calc.numVitesse.Value = 100
            Calc.numPontGearA.Value = 10 : Calc.numPontGearB.Value = 41
            Calc.numGearA.Value = 10 : Calc.numGearB.Value = 13
            ' 100 × 4.1 × 1.3 / (7000 × 0.06) = 1.269; the same rule gives 2 × 8000 × 0.06 / 4 =
            ' 240 for the test car.
            Assert.Equal("1,269 m", Calc.lblDevelopment.Text)
            Calc.btOK.PerformClick()
        End Using
        Assert.Equal(1.269F, C.Developement)
    End Sub

    <Fact>
    Public Sub CalculG_ListsThePairsWithinTheToleranceAndSetsTheChosenOne()
        Using Finder As New frmCalculG
            Finder.Show()
            Finder.tbValue.Text = "3,1416"
            Finder.btCalcul.PerformClick()
            Dim Rows As String() = Finder.lbGears.Items.Cast(Of String).ToArray()
            ' Each row shows A/B with B/A in brackets: 22/7 = 3.142857.
            Assert.Contains("7/22 (3,142857)", Rows)
            Assert.False(Finder.btOK.Enabled)

            Finder.lbGears.SelectedIndex = 0
            Dim Chosen As Gear = Finder.ResultGear
            Assert.Equal(String.Format("{0}/{1} ({2})", Chosen.A, Chosen.B, Chosen.GearRatio), Rows(0))
            Assert.True(Finder.btOK.Enabled)

            ' The list runs from the highest ratio down, every one within 0.1 %.
            Dim Listed As List(Of Single) = Rows.Select(Function(r) CSng(r.Split("("c, ")"c)(1))).ToList()
            Assert.Equal(Listed.OrderByDescending(Function(r) r), Listed)
            Assert.All(Listed, Sub(r) Assert.InRange(Math.Abs(r - 3.1416) / 3.1416, 0, 0.001))

            ' A narrower tolerance keeps fewer pairs.
            Finder.NumTolerance.Value = 0.05D
            Finder.btCalcul.PerformClick()
            Assert.InRange(Finder.lbGears.Items.Count, 1, Rows.Length - 1)
            ' The new list has no selection, so no pair is chosen.
            Assert.Null(Finder.ResultGear)
        End Using
    End Sub

    <Fact>
    Public Sub Import_WritesOneFilePerCarWithItsSets()
        Dim Folder As String = NewFolder()
        ' Each row holds the car name, the set (a gear number, or P for the final drive), two
        ' columns not checked here, then A and B.
        Dim Rows As String() = {
            "Alpha 1 x x 10 30", "Alpha 1 x x 10 28", "Alpha 2 x x 10 20", "Alpha P x x 10 40", "Alpha P x x 10 35",
            "Beta P x x 9 36", "Beta 1 x x 10 25", "Beta 2 x x 10 15", "Beta 2 x x 10 16"}
        Clipboard.SetText(String.Join(Environment.NewLine, Rows.Select(Function(r) r.Replace(" ", vbTab))))
        Dim Before As String = Environment.CurrentDirectory
        ' The import writes its files under the current directory, so the directory points at the
        ' temporary folder until Finally puts it back.
        Environment.CurrentDirectory = Folder
        Try
            ImportGearsCars.ImportData()
            Assert.Equal({"Importation terminé"}, CloseMessageBoxes(AddressOf ImportGearsCars.CreateAllFilesCars))
        Finally
            Environment.CurrentDirectory = Before
        End Try

        Dim Alpha As Car = Load(IO.Path.Combine(Folder, "Alpha.xml"))
        Assert.Equal("Alpha", Alpha.Name)
        Assert.Equal("10/40 10/35", Ratios(Alpha.Pont(0).Items))
        Assert.Equal({"10/30 10/28", "10/20"}, Alpha.Gears.Select(Function(s) Ratios(s.Items)).ToArray())
        Dim Beta As Car = Load(IO.Path.Combine(Folder, "Beta.xml"))
        ' Beta's P row comes first but still lands in Pont, so a car's rows need not follow the
        ' order of its sets.
        Assert.Equal("9/36", Ratios(Beta.Pont(0).Items))
        Assert.Equal({"10/25", "10/15 10/16"}, Beta.Gears.Select(Function(s) Ratios(s.Items)).ToArray())
        Assert.Equal(2, IO.Directory.GetFiles(Folder).Length)
    End Sub
End Class
