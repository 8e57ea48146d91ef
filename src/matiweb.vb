''' <summary>
''' Closing this window ends the whole program at once through End.
''' </summary>
Public Class matiweb

    Private Sub matiweb_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub
End Class
