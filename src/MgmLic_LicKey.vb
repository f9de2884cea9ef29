Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Der Lizenzschlüssel, der zu Option, Produkt und Seriennummer gehört.
''' </summary>
Public Class MgmLic_LicKey
    Public OptValue As Integer
    Public ProductID As Integer
    Public SerialNo As Integer

    Private Shared ReadOnly Hash As MD5 = MD5.Create()

    ''' <summary>
    ''' Vier Gruppen zu fünf Zeichen, abgeleitet aus allen drei Werten.
    ''' </summary>
    Public ReadOnly Property KeyCode As String
        Get
            Dim Wert As Byte() = Hash.ComputeHash(Encoding.ASCII.GetBytes(ProductID & "/" & OptValue & "/" & SerialNo))
            Dim Text As String = BitConverter.ToString(Wert, 0, 10).Replace("-", "")
            Return Text.Substring(0, 5) & "-" & Text.Substring(5, 5) & "-" & Text.Substring(10, 5) & "-" & Text.Substring(15, 5)
        End Get
    End Property
End Class
