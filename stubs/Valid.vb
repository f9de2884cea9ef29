' Stand-in for the AHS_Tec licence check, which no package registry serves.
Namespace AHS_Tec

    Public Class Valid
        ' Stands for the licence server, which is not reachable here: it always refuses (0, never 1).
        Public Function Valid(key As String) As Integer
            Return 0
        End Function
    End Class

End Namespace
