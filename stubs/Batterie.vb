' Stand-in for the Batterie control library (the battery gauge), which no package registry serves:
' shows the channel name, the voltage and the time of the reading over the background image.
Namespace Batterie

    Public Class Battery
        Inherits UserControl

        Private _bezeichnung As String = ""
        Private _spannung As Decimal
        Private _datumZeit As String = ""

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property Bezeichnung As String
            Get
                Return _bezeichnung
            End Get
            Set(value As String)
                _bezeichnung = value
                Invalidate()
            End Set
        End Property

        ' Volts.
        Public Property Spannung As Decimal
            Get
                Return _spannung
            End Get
            Set(value As Decimal)
                _spannung = value
                Invalidate()
            End Set
        End Property

        Public Property DatumZeit As String
            Get
                Return _datumZeit
            End Get
            Set(value As String)
                _datumZeit = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim area = ClientRectangle
            Using format As New StringFormat With {.Alignment = StringAlignment.Center},
                  bold As New Font(Font.FontFamily, Font.Size * 1.6F, FontStyle.Bold)
                format.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString(_bezeichnung, Font, Brushes.Black, area, format)
                format.LineAlignment = StringAlignment.Center
                e.Graphics.DrawString(_spannung.ToString("0.00") & " V", bold, Brushes.Black, area, format)
                format.LineAlignment = StringAlignment.Far
                e.Graphics.DrawString(_datumZeit, Font, Brushes.Black, area, format)
            End Using
        End Sub
    End Class

End Namespace
