' Stand-in for the Windows Script Host's shell object, which the program creates with
' CreateObject("WScript.Shell") to make shortcuts. There is no COM here; Mono's Visual Basic
' runtime makes the class whose ProgId fits. Links are saved as plain text, not the binary .lnk format.
Namespace IWshRuntimeLibrary

    <Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(pathLink As String) As WshShortcut
            Return New WshShortcut(pathLink)
        End Function
    End Class

    Public Class WshShortcut
        Friend Sub New(pathLink As String)
            FullName = pathLink
        End Sub

        Public ReadOnly Property FullName As String
        Public Property TargetPath As String = ""
        Public Property Arguments As String = ""
        Public Property Description As String = ""
        Public Property WorkingDirectory As String = ""

        Public Sub Save()
            Dim folder = Path.GetDirectoryName(FullName)
            If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
            File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments,
                                          "Description=" & Description, "WorkingDirectory=" & WorkingDirectory})
        End Sub
    End Class

End Namespace
