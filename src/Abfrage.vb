Imports MySql.Data.MySqlClient

Namespace Global.AHS_Tec

    ''' <summary>
    ''' Abfragen zum Kunden in der Datenbank, über die Verbindung von Form1.
    ''' </summary>
    Public Class Abfrage

        ''' <summary>
        ''' Die Seriennummern der Sensoren des Kunden mit dieser Kundennummer, in der Reihenfolge
        ''' ihrer Anlage. Ein Datenbankfehler geht an den Aufrufer.
        ''' </summary>
        Public Function Seriennummern(ByVal Kundennummer As String) As String()
            Dim Liste As New List(Of String)
            Dim query As String = "SELECT tblSerial.Serial FROM tblSerial INNER JOIN tblKunde ON tblSerial.KundenID = tblKunde.KundenID WHERE tblKunde.KdNr = @KdNr ORDER BY tblSerial.SerialID"

            Dim cmd As New MySqlCommand(query, BatterieMonitor.Form1.conn)
            BatterieMonitor.Form1.conn.ConnectionString = BatterieMonitor.Form1.Zugang
            cmd.Parameters.AddWithValue("@KdNr", Kundennummer)
            Try
                BatterieMonitor.Form1.conn.Open()
                Dim r As MySqlDataReader = cmd.ExecuteReader()
                While r.Read()
                    Liste.Add(r.GetString("Serial"))
                End While
                r.Close()
            Finally
                BatterieMonitor.Form1.conn.Close()
            End Try
            Return Liste.ToArray()
        End Function
    End Class
End Namespace
