Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Public Const, so assemblies that reference it compile in the literal value.
    ''' </summary>
    Public Const SoftName As String = "BatterieMonitor"

    ' Datenbank connections

    Public Shared da As System.Data.Common.DbDataAdapter
    ''' <summary>
    ''' Shared, so all Form1 instances hold one query string, and readers see whatever was assigned
    ''' last.
    ''' </summary>
    Public Shared SQL As String

    'Lizenzeinstellungen
    Public MgmLic_TestVersion As Boolean
    ''' <summary>
    ''' Const without an access modifier is private to Form1.
    ''' </summary>
    Const MgmLic_TestPeriod As Integer = 1
    Const MgmLic_ProductID As Integer = 3
    Const MgmLic_UpdtLevel As Integer = 0

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' SetLastError lets callers read the Win32 error code through Marshal.GetLastWin32Error when
    ''' this returns False.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="InternetSetOption", SetLastError:=True)> _
    Private Shared Function InternetSetOption(hInternet As IntPtr, dwOption As Integer, lpBuffer As IntPtr, lpdwBufferLength As Integer) As Boolean
    End Function

End Class
