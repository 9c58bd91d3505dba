''' <summary>
''' Holds shared column definitions, each pairing a fixed name with a width; Width stays writable,
''' so a change through one field is seen wherever that field is read.
''' </summary>
Public NotInheritable Class dgvCols

    Public Shared Shift As New Col("Rapport_finale", 20)
    Public Shared Rapport As New Col("Rapport", 120)
    Public Shared Vitesse As New Col("V.Finale", 80)
    Public Shared Linéaire As New Col("V.Linéaire", 80)
    Public Shared VForcée As New Col("V.Forcée", 80)

    Public Class Col
        Public ReadOnly Name As String
        Public Width As Integer

        Public Sub New(Name As String, Width As Integer)
            Me.Name = Name
            Me.Width = Width
        End Sub
    End Class


End Class
