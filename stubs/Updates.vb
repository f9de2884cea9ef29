' Stand-ins for the update libraries updateSystem.NET and nUpdate, which no package registry serves.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

Namespace updateSystemDotNet

    ' Holds the settings the designer sets; this stand-in never checks for updates by itself.
    Public Class updateController
        Inherits ComponentModel.Component

        Public Property applicationLocation As String = ""
        Public Property customUpdateCheckInterval As Integer
        Public Property projectId As String = ""
        Public Property proxyPassword As String
        Public Property proxyUrl As String
        Public Property proxyUsername As String
        Public Property publicKey As String = ""
        Public Property requestElevation As Boolean
        Public Property restartApplication As Boolean
        Public Property updateUrl As String = ""
        Public ReadOnly Property releaseFilter As New Controller.releaseFilterSettings
        Public ReadOnly Property releaseInfo As New Controller.releaseInfoSettings
    End Class

End Namespace

Namespace updateSystemDotNet.Controller

    Public Class releaseFilterSettings
        Public Property checkForAlpha As Boolean
        Public Property checkForBeta As Boolean
        Public Property checkForFinal As Boolean = True
    End Class

    Public Class releaseInfoSettings
        Public Property Version As String = ""
    End Class

End Namespace

Namespace nUpdate.Updating

    Public Class UpdateManager
        ' Version of the program that made this manager.
        Friend ReadOnly CurrentVersion As Version

        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Sub New(updateConfigurationFileUri As Uri, publicKey As String, languageCulture As Globalization.CultureInfo)
            Me.UpdateConfigurationFileUri = updateConfigurationFileUri
            Me.PublicKey = publicKey
            Me.LanguageCulture = languageCulture
            CurrentVersion = Assembly.GetCallingAssembly().GetName().Version
        End Sub

        Public ReadOnly Property UpdateConfigurationFileUri As Uri
        Public ReadOnly Property PublicKey As String
        Public ReadOnly Property LanguageCulture As Globalization.CultureInfo
    End Class

    ' Downloads the configuration file and tells in a message box whether it names a newer version.
    Public Class UpdaterUI
        Private ReadOnly manager As UpdateManager
        Private ReadOnly context As Threading.SynchronizationContext

        Public Sub New(manager As UpdateManager, context As Threading.SynchronizationContext)
            Me.manager = manager
            Me.context = context
        End Sub

        ''' <summary>
        ''' Only reports what it finds. It takes the first four-part version found anywhere in the
        ''' downloaded file and never uses PublicKey or LanguageCulture. nUpdate's own updater reads
        ''' the configuration, checks packages with the public key and offers to download and
        ''' install them.
        ''' </summary>
        Public Sub ShowUserInterface()
            Dim message As String
            Dim icon = MessageBoxIcon.Information
            Try
                Dim configuration As String
                Using client As New Net.WebClient()
                    configuration = client.DownloadString(manager.UpdateConfigurationFileUri)
                End Using
                Dim found = Regex.Match(configuration, "\d+\.\d+\.\d+\.\d+")
                Dim offered As Version = Nothing
                If found.Success AndAlso Version.TryParse(found.Value, offered) AndAlso offered.CompareTo(manager.CurrentVersion) > 0 Then
                    message = "Version " & found.Value & " ist verfügbar."
                Else
                    message = "Es sind keine Updates verfügbar."
                End If
            Catch ex As Exception
                message = "Die Suche nach Updates ist fehlgeschlagen:" & vbNewLine & ex.Message
                icon = MessageBoxIcon.Error
            End Try
            Dim show As Threading.SendOrPostCallback = Sub(state) MessageBox.Show(message, "Update", MessageBoxButtons.OK, icon)
            If context IsNot Nothing Then context.Send(show, Nothing) Else show(Nothing)
        End Sub
    End Class

End Namespace
