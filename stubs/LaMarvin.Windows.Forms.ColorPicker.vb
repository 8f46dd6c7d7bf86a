' Replacement for LaMarvin.Windows.Forms.ColorPicker (a colour-picking control, not served here):
' a button that shows the chosen colour (and its name when TextDisplayed) and hands on to
' ColorDialog when clicked. Only the members that the forms set and call.
Namespace LaMarvin.Windows.Forms

    Public Class ColorPicker
        Inherits Button

        ''' <summary>Raised whenever Color changes, by the dialog or by code.</summary>
        Public Event ColorChanged As EventHandler

        Private _color As System.Drawing.Color = System.Drawing.Color.Black
        Public Property Color As System.Drawing.Color
            Get
                Return _color
            End Get
            Set(value As System.Drawing.Color)
                If value = _color Then Return
                _color = value
                Invalidate()
                RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private _textDisplayed As Boolean = True
        ''' <summary>Shows the colour's name beside the swatch.</summary>
        Public Property TextDisplayed As Boolean
            Get
                Return _textDisplayed
            End Get
            Set(value As Boolean)
                _textDisplayed = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using cd As New ColorDialog
                cd.Color = _color
                cd.FullOpen = True
                If cd.ShowDialog(Me) = DialogResult.OK Then Color = cd.Color
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim swatch As New Rectangle(4, 4, Width - 9, Height - 9)
            If _textDisplayed Then
                swatch.Width = Math.Min(swatch.Width, swatch.Height * 2)
                Dim textArea As New Rectangle(swatch.Right + 3, 0, Math.Max(0, Width - swatch.Right - 5), Height)
                TextRenderer.DrawText(e.Graphics, _color.Name, Font, textArea, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End If
            If swatch.Width <= 0 OrElse swatch.Height <= 0 Then Return
            Using b As New SolidBrush(_color)
                e.Graphics.FillRectangle(b, swatch)
            End Using
            e.Graphics.DrawRectangle(SystemPens.ControlDark, swatch)
        End Sub
    End Class

End Namespace
