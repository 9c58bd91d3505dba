Public Class Form1

    Private _Car As Car

    Private Sub CarCharging()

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
