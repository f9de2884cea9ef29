' Stand-in for the TALSAZO_Tec update checker, which no package registry serves.
Namespace TALSAZO_Tec

    ' The program declares it WithEvents but never calls it, so it has no members.
    Public Class CheckForUpdate
    End Class

End Namespace
