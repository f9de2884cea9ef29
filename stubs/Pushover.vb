' Stand-in for the Pushover push service client, which no package registry serves and which
' could not reach the service here: each push is appended to Pushover.log beside the program.
Namespace Pushover

    Public Class PushoverClient
        Private ReadOnly token As String

        Public Sub New(applicationToken As String)
            token = applicationToken
        End Sub

        Public Sub Push(title As String, message As String, userKey As String)
            If String.IsNullOrEmpty(token) Then Throw New ArgumentException("Pushover: Application-Token fehlt")
            If String.IsNullOrEmpty(userKey) Then Throw New ArgumentException("Pushover: User-Key fehlt")
            Dim line = Now.ToString("s") & vbTab & token & vbTab & userKey & vbTab & title & vbTab & If(message, "").Replace(vbNewLine, " ")
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pushover.log"), line & vbNewLine)
        End Sub
    End Class

End Namespace
