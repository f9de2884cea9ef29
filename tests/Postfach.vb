Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Ein SMTP-Server auf 127.0.0.1 für die Tests: nimmt jede Mail an und merkt sich ihren Text.
''' </summary>
Public Class Postfach
    ''' <summary>
    ''' Holds the text of each mail, from DATA to the closing dot. The receiving thread adds to it
    ''' under SyncLock Mails.
    ''' </summary>
    Public ReadOnly Mails As New List(Of String)
    Public ReadOnly Port As Integer
    ''' <summary>
    ''' Port 0 lets the system choose a free port on the loopback address.
    ''' </summary>
    Private ReadOnly Server As New TcpListener(IPAddress.Loopback, 0)

    Public Sub New()
        Server.Start()
        Port = CType(Server.LocalEndpoint, IPEndPoint).Port
        ' A background thread, so the open listener does not keep the test process alive.
        Dim Empfang As New Thread(AddressOf Annehmen)
        Empfang.IsBackground = True
        Empfang.Start()
    End Sub

    ''' <summary>
    ''' Serves one connection at a time, endlessly. It answers each SMTP command with a success
    ''' code, so any login and any recipient are accepted.
    ''' </summary>
    Private Sub Annehmen()
        Do
            Using Client As TcpClient = Server.AcceptTcpClient(), Strom As NetworkStream = Client.GetStream()
                Dim Leser As New StreamReader(Strom)
                Dim Schreiber As New StreamWriter(Strom) With {.AutoFlush = True, .NewLine = vbCrLf}
                Dim Mail As New Text.StringBuilder
                Dim ImText As Boolean = False
                Schreiber.WriteLine("220 localhost")
                Do
                    Dim Zeile As String = Leser.ReadLine()
                    ' End of stream, or QUIT outside the mail text, ends the connection; inside
                    ' the text, a QUIT line is part of the mail.
                    If Zeile Is Nothing OrElse (Not ImText AndAlso Zeile.ToUpper().StartsWith("QUIT")) Then Exit Do
                    ' A lone dot ends the mail text. The collected text is stored and the session
                    ' returns to command mode.
                    If ImText AndAlso Zeile = "." Then
                        SyncLock Mails
                            Mails.Add(Mail.ToString())
                        End SyncLock
                        ImText = False
                        Schreiber.WriteLine("250 OK")
                    ElseIf ImText Then
                        Mail.AppendLine(Zeile)
                    ElseIf Zeile.ToUpper().StartsWith("DATA") Then
                        ImText = True
                        Mail.Clear()
                        Schreiber.WriteLine("354 Weiter")
                    ElseIf Zeile.ToUpper().StartsWith("EHLO") Then
                        Schreiber.WriteLine("250-localhost")
                        ' Announces PLAIN authentication, and the AUTH branch below answers 235
                        ' for any credentials.
                        Schreiber.WriteLine("250 AUTH PLAIN")
                    ElseIf Zeile.ToUpper().StartsWith("AUTH") Then
                        Schreiber.WriteLine("235 OK")
                    Else
                        Schreiber.WriteLine("250 OK")
                    End If
                Loop
                Schreiber.WriteLine("221 Ende")
            End Using
        Loop
    End Sub

    Public Function Anzahl() As Integer
        SyncLock Mails
            Return Mails.Count
        End SyncLock
    End Function
End Class
