''' <summary>
''' Holds two program-wide limits with their default values, writable at run time.
''' </summary>
Module main

    Public RegimeRPMMax As Integer = 20000
    Public GearMaxValue As Integer = 250
End Module
