Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Symmetrische Verschlüsselung (AES) der gespeicherten Zugangsdaten. Der Schlüssel wird aus dem
''' Schlüsseltext abgeleitet; jedes Ergebnis trägt seinen eigenen Startvektor vorn. Ein leerer
''' Text bleibt leer.
''' </summary>
Public Class cCrypt
    ''' <summary>
    ''' Each call resets its own result field first, so empty or null input leaves "" instead of an
    ''' earlier result.
    ''' </summary>
    Public EncryptedString As String = ""
    Public DecryptedString As String = ""

    Public Sub Encrypt(ByVal bits As Integer, ByVal text As String, ByVal key As String)
        EncryptedString = ""
        If String.IsNullOrEmpty(text) Then Exit Sub
        Using Algo As Aes = Schluessel(bits, key)
            Dim Klartext As Byte() = Encoding.UTF8.GetBytes(text)
            Dim Geheim As Byte() = Algo.CreateEncryptor().TransformFinalBlock(Klartext, 0, Klartext.Length)
            ' Stores Base64 of the 16-byte start vector followed by the cipher bytes; for example
            ' the 5-byte text "hallo" pads to one 16-byte block, giving 32 bytes and 44 Base64
            ' characters.
            EncryptedString = Convert.ToBase64String(Algo.IV.Concat(Geheim).ToArray())
        End Using
    End Sub

    Public Sub Decrypt(ByVal bits As Integer, ByVal text As String, ByVal key As String)
        DecryptedString = ""
        If String.IsNullOrEmpty(text) Then Exit Sub
        Dim Daten As Byte() = Convert.FromBase64String(text)
        Using Algo As Aes = Schluessel(bits, key)
            ' The first 16 bytes are the start vector that Encrypt put in front; the remainder is
            ' the cipher text.
            Algo.IV = Daten.Take(16).ToArray()
            DecryptedString = Encoding.UTF8.GetString(Algo.CreateDecryptor().TransformFinalBlock(Daten, 16, Daten.Length - 16))
        End Using
    End Sub

    Private Shared Function Schluessel(ByVal bits As Integer, ByVal key As String) As Aes
        Dim Algo As Aes = Aes.Create()
        Using Hash As SHA256 = SHA256.Create()
            ' The key is the first bits\8 bytes of the SHA-256 hash of the key text, so 256 uses
            ' all 32 bytes.
            Algo.Key = Hash.ComputeHash(Encoding.UTF8.GetBytes(key)).Take(bits \ 8).ToArray()
        End Using
        Return Algo
    End Function
End Class
