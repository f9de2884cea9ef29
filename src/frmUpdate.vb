''' <summary>
''' Wird beim Start gezeigt, wenn AutoUpdate eingeschaltet ist: führt dieselbe Suche nach Updates
''' aus wie Datei > Update und schließt sich danach.
''' </summary>
Public Class frmUpdate

    Private Sub frmUpdate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Form1.UpdateSuchen()
        Me.Close()
    End Sub
End Class
