Partial Class frmSettings
    Inherits MetroSuite.MetroForm

End Class
