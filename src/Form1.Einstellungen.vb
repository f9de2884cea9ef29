Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Shared, so one instance serves the whole program; WithEvents lets Handles clauses bind to
    ''' its events.
    ''' </summary>
    Private Shared WithEvents CheckUpdate As New TALSAZO_Tec.CheckForUpdate

    ''' <summary>
    ''' The one connection used by all queries, Abfrage included. Callers set ConnectionString to
    ''' Zugang, open it and must close it before the next Open.
    ''' </summary>
    Public Shared conn As MySqlConnection = New MySqlConnection
    ''' <summary>
    ''' Loaded when the class is first used, from a path relative to the working directory. Every
    ''' field below reads from it, and shared initializers run in text order, so it must stay above
    ''' them. A missing or invalid file makes the type initializer fail.
    ''' </summary>
    Public Shared XMLSet As XDocument = XDocument.Load("SetBatterieMonitor.xml")
    ' <Programm><Zugang> in SetBatterieMonitor.xml names the database; without it the given server stays.
    Public Shared Zugang As String = If(XMLSet.<doc>.<Programm>.<Zugang>.Value, "Server=203.0.113.10; UID=<db-user>; Password=<db-password>; Database=<db-name>")
    ''' <summary>
    ''' Each setting is the text of one element; the XML axis .Value gives Nothing when the element
    ''' is missing, and only Zugang has a fallback.
    ''' </summary>
    Public Shared MailUser As String = XMLSet.<doc>.<Mail>.<Username>.Value
    Public Shared MailPass As String = XMLSet.<doc>.<Mail>.<Pass>.Value
    Public Shared MailHost As String = XMLSet.<doc>.<Mail>.<Host>.Value
    Public Shared MailPort As String = XMLSet.<doc>.<Mail>.<Port>.Value
    Public Shared MailEmpfänger As String = XMLSet.<doc>.<Mail>.<Empfänger>.Value
    Public Shared MailBetreff As String = XMLSet.<doc>.<Mail>.<Betreff>.Value
    Public Shared MailText As String = XMLSet.<doc>.<Mail>.<Text>.Value
    Public Shared MailHTML As String = XMLSet.<doc>.<Mail>.<HTML>.Value
    Public Shared MailSSL As String = XMLSet.<doc>.<Mail>.<SSL>.Value
    Public Shared PushOverUser As String = XMLSet.<doc>.<PushOver>.<User>.Value
    Public Shared PushOverUser1 As String = ""
    Public Shared PushOverApplication As String = XMLSet.<doc>.<PushOver>.<Application>.Value
    Public Shared PushOverApplication1 As String = ""
    Public Shared PushOverEnabled As String = XMLSet.<doc>.<PushOver>.<Enabled>.Value
    Public Shared AutoUpdate As String = XMLSet.<doc>.<Programm>.<AutoUpdate>.Value
    Public Shared AutoStart As String = XMLSet.<doc>.<Programm>.<AutoStart>.Value
    ''' <summary>
    ''' Kept as text; SpannungAbrufen converts it where it serves as the loop bound.
    ''' </summary>
    Public Shared Devices As String = XMLSet.<doc>.<Programm>.<Devices>.Value
    Public Shared Kundennummer As String = XMLSet.<doc>.<Programm>.<KdNr>.Value
    ''' <summary>
    ''' Replaced and written back to the file when a valid key is entered through the license menu.
    ''' </summary>
    Public Shared Lizenznummer As String = XMLSet.<doc>.<Programm>.<Key>.Value
    Public Shared Lizenzname As String = XMLSet.<doc>.<Programm>.<Name>.Value
    Public Shared AlarmSpg As String = XMLSet.<doc>.<Alarm>.<Spannung>.Value
    ''' <summary>
    ''' Each channel n has Seriennummer, Alias and Grenzwert. ChnGrenzwert is the lower voltage
    ''' limit for device index n - 1 and is read with Val, which accepts only a point as decimal
    ''' separator.
    ''' </summary>
    Public Shared Ch1Ser As String = XMLSet.<doc>.<Channel1>.<Seriennummer>.Value
    Public Shared Ch1Alias As String = XMLSet.<doc>.<Channel1>.<Alias>.Value
    Public Shared Ch1Grenzwert As String = XMLSet.<doc>.<Channel1>.<Grenzwert>.Value
    Public Shared Ch2Ser As String = XMLSet.<doc>.<Channel2>.<Seriennummer>.Value
    Public Shared Ch2Alias As String = XMLSet.<doc>.<Channel2>.<Alias>.Value
    Public Shared Ch2Grenzwert As String = XMLSet.<doc>.<Channel2>.<Grenzwert>.Value
    Public Shared Ch3Ser As String = XMLSet.<doc>.<Channel3>.<Seriennummer>.Value
    Public Shared Ch3Alias As String = XMLSet.<doc>.<Channel3>.<Alias>.Value
    Public Shared Ch3Grenzwert As String = XMLSet.<doc>.<Channel3>.<Grenzwert>.Value
    Public Shared Ch4Ser As String = XMLSet.<doc>.<Channel4>.<Seriennummer>.Value
    Public Shared Ch4Alias As String = XMLSet.<doc>.<Channel4>.<Alias>.Value
    Public Shared Ch4Grenzwert As String = XMLSet.<doc>.<Channel4>.<Grenzwert>.Value
    Public Shared Ch5Ser As String = XMLSet.<doc>.<Channel5>.<Seriennummer>.Value
    Public Shared Ch5Alias As String = XMLSet.<doc>.<Channel5>.<Alias>.Value
    Public Shared Ch5Grenzwert As String = XMLSet.<doc>.<Channel5>.<Grenzwert>.Value
    Public Shared Ch6Ser As String = XMLSet.<doc>.<Channel6>.<Seriennummer>.Value
    Public Shared Ch6Alias As String = XMLSet.<doc>.<Channel6>.<Alias>.Value
    Public Shared Ch6Grenzwert As String = XMLSet.<doc>.<Channel6>.<Grenzwert>.Value
    Public Shared Ch7Ser As String = XMLSet.<doc>.<Channel7>.<Seriennummer>.Value
    Public Shared Ch7Alias As String = XMLSet.<doc>.<Channel7>.<Alias>.Value
    Public Shared Ch7Grenzwert As String = XMLSet.<doc>.<Channel7>.<Grenzwert>.Value
    Public Shared Ch8Ser As String = XMLSet.<doc>.<Channel8>.<Seriennummer>.Value
    Public Shared Ch8Alias As String = XMLSet.<doc>.<Channel8>.<Alias>.Value
    Public Shared Ch8Grenzwert As String = XMLSet.<doc>.<Channel8>.<Grenzwert>.Value
    Public Shared Ch9Ser As String = XMLSet.<doc>.<Channel9>.<Seriennummer>.Value
    Public Shared Ch9Alias As String = XMLSet.<doc>.<Channel9>.<Alias>.Value
    Public Shared Ch9Grenzwert As String = XMLSet.<doc>.<Channel9>.<Grenzwert>.Value
    Public Shared Ch10Ser As String = XMLSet.<doc>.<Channel10>.<Seriennummer>.Value
    Public Shared Ch10Alias As String = XMLSet.<doc>.<Channel10>.<Alias>.Value
    Public Shared Ch10Grenzwert As String = XMLSet.<doc>.<Channel10>.<Grenzwert>.Value
    Public Shared Ch11Ser As String = XMLSet.<doc>.<Channel11>.<Seriennummer>.Value
    Public Shared Ch11Alias As String = XMLSet.<doc>.<Channel11>.<Alias>.Value
    Public Shared Ch11Grenzwert As String = XMLSet.<doc>.<Channel11>.<Grenzwert>.Value
    Public Shared Ch12Ser As String = XMLSet.<doc>.<Channel12>.<Seriennummer>.Value
    Public Shared Ch12Alias As String = XMLSet.<doc>.<Channel12>.<Alias>.Value
    Public Shared Ch12Grenzwert As String = XMLSet.<doc>.<Channel12>.<Grenzwert>.Value
    Public Shared Ch13Ser As String = XMLSet.<doc>.<Channel13>.<Seriennummer>.Value
    Public Shared Ch13Alias As String = XMLSet.<doc>.<Channel13>.<Alias>.Value
    Public Shared Ch13Grenzwert As String = XMLSet.<doc>.<Channel13>.<Grenzwert>.Value
    Public Shared Ch14Ser As String = XMLSet.<doc>.<Channel14>.<Seriennummer>.Value
    Public Shared Ch14Alias As String = XMLSet.<doc>.<Channel14>.<Alias>.Value
    Public Shared Ch14Grenzwert As String = XMLSet.<doc>.<Channel14>.<Grenzwert>.Value
    Public Shared Ch15Ser As String = XMLSet.<doc>.<Channel15>.<Seriennummer>.Value
    Public Shared Ch15Alias As String = XMLSet.<doc>.<Channel15>.<Alias>.Value
    Public Shared Ch15Grenzwert As String = XMLSet.<doc>.<Channel15>.<Grenzwert>.Value
    Public Shared Ch16Ser As String = XMLSet.<doc>.<Channel16>.<Seriennummer>.Value
    Public Shared Ch16Alias As String = XMLSet.<doc>.<Channel16>.<Alias>.Value
    Public Shared Ch16Grenzwert As String = XMLSet.<doc>.<Channel16>.<Grenzwert>.Value
    Public Shared Ch17Ser As String = XMLSet.<doc>.<Channel17>.<Seriennummer>.Value
    Public Shared Ch17Alias As String = XMLSet.<doc>.<Channel17>.<Alias>.Value
    Public Shared Ch17Grenzwert As String = XMLSet.<doc>.<Channel17>.<Grenzwert>.Value
    Public Shared Ch18Ser As String = XMLSet.<doc>.<Channel18>.<Seriennummer>.Value
    Public Shared Ch18Alias As String = XMLSet.<doc>.<Channel18>.<Alias>.Value
    Public Shared Ch18Grenzwert As String = XMLSet.<doc>.<Channel18>.<Grenzwert>.Value
    Public Shared Ch19Ser As String = XMLSet.<doc>.<Channel19>.<Seriennummer>.Value
    Public Shared Ch19Alias As String = XMLSet.<doc>.<Channel19>.<Alias>.Value
    Public Shared Ch19Grenzwert As String = XMLSet.<doc>.<Channel19>.<Grenzwert>.Value
    Public Shared Ch20Ser As String = XMLSet.<doc>.<Channel20>.<Seriennummer>.Value
    Public Shared Ch20Alias As String = XMLSet.<doc>.<Channel20>.<Alias>.Value
    Public Shared Ch20Grenzwert As String = XMLSet.<doc>.<Channel20>.<Grenzwert>.Value
    Public Shared cmd As New MySqlCommand
    ''' <summary>
    ''' Alarm counters, one per device at device index + 1, counted up and reset by
    ''' SpannungZuweisen; the list must hold at least Devices + 1 entries.
    ''' </summary>
    Public Shared AlertArrayList As New ArrayList
    ''' <summary>
    ''' Serial numbers in device order. SpannungAbrufen reads indexes 0 to Devices - 1, and an empty
    ''' entry ends the round with error 9999.
    ''' </summary>
    Public Shared SerialArray As New ArrayList
    Public Shared SerialArrayAbruf As New ArrayList
    Public Shared AliasArray As New ArrayList
    Public Shared GrenzWertArray As New ArrayList
    ''' <summary>
    ''' Cleared at the start of every round and refilled with each device's newest voltage, with a
    ''' point separator, at that device's index.
    ''' </summary>
    Public Shared SpannungArray As New ArrayList
    Public Shared SpannungDiagrammArray As New ArrayList
    ''' <summary>
    ''' Cleared at the start of every round and refilled by ZeitAbrufen with each device's formatted
    ''' time at that device's index.
    ''' </summary>
    Public Shared ZeitArray As New ArrayList
    ''' <summary>
    ''' Set by any low device during a round, then read and reset by SpannungAbrufen to choose the
    ''' window icon.
    ''' </summary>
    Public Shared AlarmAufgelaufen As Boolean = False
    Public Shared Testzeitraum As Boolean = False
    ''' <summary>
    ''' Rewritten for each device in the loop as the current serial behind a fixed text prefix.
    ''' </summary>
    Public Shared AktuelleSerialID As String = ""
    ''' <summary>
    ''' Zero-based index of the device being read, so an error can be reported for that device.
    ''' </summary>
    Public Shared iaktual As Integer = 0
    Public Shared Testvers As Boolean = False

    Public Shared KundenID As String = ""
    ''' <summary>
    ''' Set to True when the program closes itself, so Form1_Closing skips the question.
    ''' </summary>
    Public Shared DoExit As Boolean = False
    Public Shared currVersion As Integer = 3000
End Class
