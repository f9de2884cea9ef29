Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' A public Const is copied into referencing assemblies at compile time, so they keep the old
    ''' text until rebuilt.
    ''' </summary>
    Public Const SoftName As String = "BatterieMonitor"

    ' Datenbank connections

    Public Shared da As System.Data.Common.DbDataAdapter
    Public Shared SQL As String

    'Startwerte

    'Variablendeklaration und übergabe

    ' /// Parameter

    'Pushover Daten

    'Variablen für Autoupdate und Start

    ' das sind alles die Kunden Lizenzinformationen

    '-----------------Ende der Startwerte

    'Lizenzeinstellungen
    Public MgmLic_TestVersion As Boolean
    ''' <summary>
    ''' These three are Const, unlike the Dim fields beside them, so they cannot change at run time.
    ''' </summary>
    Const MgmLic_TestPeriod As Integer = 1
    Const MgmLic_ProductID As Integer = 3
    Const MgmLic_UpdtLevel As Integer = 0

    'Objekt für die Lizenzprüfung

    'DLL Construct

    ' Update

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' SetLastError lets Marshal.GetLastWin32Error report why a False return happened; it must be
    ''' read right after the call, before another API call overwrites it.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="InternetSetOption", SetLastError:=True)> _
    Private Shared Function InternetSetOption(hInternet As IntPtr, dwOption As Integer, lpBuffer As IntPtr, lpdwBufferLength As Integer) As Boolean
    End Function

End Class
