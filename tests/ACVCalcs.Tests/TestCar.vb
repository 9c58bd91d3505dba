<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test data: a four-gear car whose pairs give round speeds (D 2 m, 8000 tr/min, final drive 4:
''' V = 240 / ratio), and a temporary folder per test.
''' </summary>
Friend Module TestCar

    Friend Function Pairs(ParamArray AB() As Integer) As GearSet
        Dim Result As New GearSet
        For i As Integer = 0 To AB.Length - 1 Step 2
            Result.Items.Add(New Gear(AB(i), AB(i + 1)))
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Gear 1: 100 km/h at 5/12; gear 2: 135, 150, 166.7; gear 3: 184.6, 200, 213.3; gear 4: 250
    ''' at 25/24.
    ''' </summary>
    Friend Function FourGears() As Car
        Dim Result As New Car("Essai")
        Result.MaxRPM = 8000 : Result.MaxRPMTorque = 6000 : Result.Developement = 2
        Result.Pont.Add(Pairs(10, 35, 10, 40))
        Result.Gears.Add(Pairs(10, 22, 5, 12, 10, 28))
        Result.Gears.Add(Pairs(9, 16, 5, 8, 25, 36))
        Result.Gears.Add(Pairs(10, 13, 5, 6, 8, 9))
        Result.Gears.Add(Pairs(10, 11, 25, 24, 1, 1))
        Return Result
    End Function

    Friend Function NewFolder() As String
        Dim Result As String = IO.Path.Combine(IO.Path.GetTempPath(), "acv-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Result)
        Return Result
    End Function

    Friend Function SavedCar(Car As Car) As String
        Dim Result As String = IO.Path.Combine(NewFolder(), "car.xml")
        ModSerializer.SaveXmlData(Result, Car)
        Return Result
    End Function

    Friend Function Load(File As String) As Car
        Return ModSerializer.LoadXmlData(File, New Car)
    End Function

    Friend Function Ratios(Gears As IEnumerable(Of Gear)) As String
        Return String.Join(" ", Gears.Select(Function(g) g.A & "/" & g.B))
    End Function

    ''' <summary>
    ''' Raises an event of Target as the system does, through its protected On... method, as for
    ''' a form that is not shown.
    ''' </summary>
    Friend Sub Raise(Target As Control, OnEvent As String, Args As EventArgs)
        Target.GetType().GetMethod(OnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>
    ''' Runs Action while a timer closes every message box it opens, and returns their captions,
    ''' so a message box ends the call instead of waiting for a click.
    ''' </summary>
    Friend Function CloseMessageBoxes(Action As Action) As List(Of String)
        Dim Captions As New List(Of String)
        Using Closer As New Timer With {.Interval = 100}
            AddHandler Closer.Tick,
                Sub()
                    For Each Box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        Captions.Add(Box.Text)
                        Box.Close()
                    Next
                End Sub
            Closer.Start()
            Action()
        End Using
        Return Captions
    End Function
End Module
