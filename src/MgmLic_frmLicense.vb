''' <summary>
''' Fragt den Lizenzschlüssel ab. Ein gesetzter Tag nennt den Grund der Abfrage.
''' </summary>
Public Class MgmLic_frmLicense

    Private Sub MgmLic_frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Tag IsNot Nothing Then
            lblGrund.Text = CStr(Me.Tag)
        End If
    End Sub
End Class
