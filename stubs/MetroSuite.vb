' Stand-in for the MetroSuite control library, which no package registry serves:
' the borderless form, its minimize/close box and the check box the program's designer files use.
Imports System.Drawing.Drawing2D

Namespace MetroSuite

    Public Class MetroForm
        Inherits Form

        Public Enum FormState
            Normal
            Silver
        End Enum

        Public Property State As FormState = FormState.Normal
        Public Property Style As Design.Style = Design.Style.Light
    End Class

    Namespace Design
        Public Enum Style
            Light
            Office
        End Enum
    End Namespace

    ' Left half: minimize glyph; right half: close glyph.
    Public Class MetroControlBox
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Size = New Size(96, 32)
        End Sub

        Private ReadOnly Property MinimizeBox As Rectangle
            Get
                Return New Rectangle(0, 0, Width \ 2, Height)
            End Get
        End Property

        Private ReadOnly Property CloseBox As Rectangle
            Get
                Return New Rectangle(Width \ 2, 0, Width - Width \ 2, Height)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using pen As New Pen(ForeColor, 1.5F)
                Dim m = MinimizeBox, c = CloseBox, s = Math.Min(10, Height \ 3)
                Dim mx = m.X + m.Width \ 2, cx = c.X + c.Width \ 2, cy = Height \ 2
                g.DrawLine(pen, mx - s \ 2, cy + s \ 2, mx + s \ 2, cy + s \ 2)
                g.DrawLine(pen, cx - s \ 2, cy - s \ 2, cx + s \ 2, cy + s \ 2)
                g.DrawLine(pen, cx - s \ 2, cy + s \ 2, cx + s \ 2, cy - s \ 2)
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim form = FindForm()
            If form Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            If CloseBox.Contains(e.Location) Then
                form.Close()
            ElseIf MinimizeBox.Contains(e.Location) Then
                form.WindowState = FormWindowState.Minimized
            End If
        End Sub
    End Class

    Public Class MetroChecker
        Inherits Control

        Public Enum MetroCheckerSymbol
            Tick
            Cross
        End Enum

        Private _checked As Boolean
        Private hovered, pressed As Boolean

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value = _checked Then Return
                _checked = value
                Invalidate()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property CheckColor As Color = Color.Black
        Public Property CheckedBorderColor As Color = Color.DimGray
        Public Property DefaultColor As Color = Color.Gray
        Public Property HoverColor As Color = Color.Gainsboro
        Public Property PressedColor As Color = Color.SteelBlue
        Public Property CheckerSymbol As MetroCheckerSymbol = MetroCheckerSymbol.Tick

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            hovered = True : Invalidate() : MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            hovered = False : pressed = False : Invalidate() : MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            pressed = True : Invalidate() : MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            pressed = False : Invalidate() : MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim side = Math.Max(4, Math.Min(Height - 1, 16))
            Dim box As New Rectangle(0, (Height - side) \ 2, side, side)
            If hovered Then
                Using fill As New SolidBrush(HoverColor)
                    g.FillRectangle(fill, box)
                End Using
            End If
            Dim border = If(pressed, PressedColor, If(_checked, CheckedBorderColor, DefaultColor))
            Using pen As New Pen(border)
                g.DrawRectangle(pen, box)
            End Using
            If _checked Then
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim i = side / 5.0F
                Using pen As New Pen(CheckColor, Math.Max(1.5F, side / 8.0F))
                    If CheckerSymbol = MetroCheckerSymbol.Cross Then
                        g.DrawLine(pen, box.Left + i, box.Top + i, box.Right - i, box.Bottom - i)
                        g.DrawLine(pen, box.Left + i, box.Bottom - i, box.Right - i, box.Top + i)
                    Else
                        g.DrawLines(pen, {New PointF(box.Left + i, box.Top + side / 2.0F),
                                          New PointF(box.Left + side * 0.42F, box.Bottom - i),
                                          New PointF(box.Right - i, box.Top + i)})
                    End If
                End Using
            End If
            Dim textArea As New Rectangle(side + 4, 0, Math.Max(0, Width - side - 4), Height)
            TextRenderer.DrawText(g, Text, Font, textArea, ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding)
        End Sub
    End Class

End Namespace
