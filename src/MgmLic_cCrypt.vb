''' <summary>
''' Verschlüsselung der Lizenzdaten (Seriennummer und Flagdatum) mit dem eigenen Schlüssel der
''' Lizenzverwaltung.
''' </summary>
Public Class MgmLic_cCrypt
    Inherits cCrypt

    Private Const LizenzSchluessel As String = "MgmLic BatterieMonitor"

    Public Overloads Sub Encrypt(ByVal bits As Integer, ByVal text As String)
        Encrypt(bits, text, LizenzSchluessel)
    End Sub

    Public Overloads Sub Decrypt(ByVal bits As Integer, ByVal text As String)
        Decrypt(bits, text, LizenzSchluessel)
    End Sub
End Class
