Module ImportGearsCars
    Private ImportRows() As String

    Public Sub ImportData()
        ' Get text from cliboard
        Dim data As IDataObject = Clipboard.GetDataObject()

        If Not data.GetDataPresent(DataFormats.Text) Then
            ' No Text data.
            Exit Sub
        End If

        Dim str As String = data.GetData(DataFormats.Text)

        ' Split lines into array.
        str = str.TrimEnd(vbCr, vbLf)
        ' Trailing line breaks are trimmed so no empty last row is produced; rows are split on
        ' CRLF only.
        ImportRows = Text.RegularExpressions.Regex.Split(str, Environment.NewLine)

    End Sub
    Public Sub CreateAllFilesCars()
        Dim cpt As Integer
        Dim cpterr As Integer = 0

        Dim NomCarClip As String = ""
        Dim force_new_car As Boolean
        Dim NomCar As String
        Dim Car, Car_tmp As New Car
        Dim TypeGearSetOld As String = ""
        Dim GearOld As String = ""
        Dim nrGearOld As String = ""
        Dim UPK As New GearSet
        Dim GearSet As New GearSet
        Dim force_new_set As Boolean

        For i As Integer = 0 To ImportRows.Length - 1
            force_new_car = False
            force_new_set = False

            'import each lines
            Dim str = ImportRows(i)
            ' Each row needs six or more tab fields: 0 is the car name, 1 the set type ("P" goes
            ' to Pont, anything else to Gears), 4 and 5 make the Gear.
            Dim parts As String() = str.Split(vbTab.ToCharArray())

            If Not NomCarClip = parts(0) Then
                force_new_car = True
            End If
            ' A new car also starts a new set, even when its first set has the previous type.
            If force_new_car OrElse Not TypeGearSetOld = parts(1) Then
                force_new_set = True
            End If


            'créer la bagnole
            Car.Name = NomCarClip
            ' Name above is the previous row's car, the one still being built; the other values
            ' are fixed defaults.
            Car.MaxRPM = 7000
            Car.MaxRPMTorque = 5000
            Car.Developement = 2.2
            'créer le gears et pont
            If force_new_set Then
                UPK = New GearSet
            End If

            UPK.Items.Add(New Gear(parts(4), parts(5)))

            ' The previous set is flushed before the save below, so it lands in the car being
            ' written; the first row's empty set is dropped.
            If force_new_set Then
                If TypeGearSetOld = "P" Then
                    If GearSet.Items.Count > 0 Then
                        Car.Pont.Add(GearSet)
                    End If
                Else
                    If GearSet.Items.Count > 0 Then
                        Car.Gears.Add(GearSet)
                    End If
                End If

            End If

            If force_new_car Then
                Try
                    If Not NomCarClip = "" Then
                        NomCar = NomCarClip & ".xml"
                        SaveXmlData(NomCar, Car)
                        Car = New Car
                    End If
                Catch ex As Exception
                    ' A failed save is counted, not raised, and the import continues with a new car.
                    cpterr += 1
                    Car = New Car
                End Try
            End If

            NomCarClip = parts(0)
            TypeGearSetOld = parts(1)
            nrGearOld = parts(4)
            GearOld = parts(5)

            'bkp si nouveau car ajouter tout, sinon ,augmenter le gear
            GearSet = New GearSet
            For Each t In UPK.Items
                GearSet.Items.Add(t)
            Next

            Car_tmp = New Car
            Car_tmp.MaxRPM = Car.MaxRPM
            Car_tmp.MaxRPMTorque = Car.MaxRPMTorque
            Car_tmp.Developement = Car.Developement


            For Each t In Car.Pont
                Car_tmp.Pont.Add(t)
            Next
            For Each t In Car.Gears
                Car_tmp.Gears.Add(t)
            Next

            cpt += 1
        Next
        ' The last set is added without the empty check, then the last car is saved; a last car
        ' of a single row has not had its name and defaults yet.
        Car.Name = NomCarClip : Car.MaxRPM = 7000 : Car.MaxRPMTorque = 5000 : Car.Developement = 2.2
        If TypeGearSetOld = "P" Then
            Car.Pont.Add(GearSet)
        Else
            Car.Gears.Add(GearSet)
        End If

        NomCar = NomCarClip & ".xml"

        SaveXmlData(NomCar, Car)

        MessageBox.Show(String.Format("{0} ligne(s) importée(s)" & Environment.NewLine & "{1} cellule(s) en erreur(s)", cpt, cpterr), "Importation terminé", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Module
