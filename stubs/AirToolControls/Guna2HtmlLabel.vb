' Stand-in for the Guna UI2 HTML label (Guna2HtmlLabel): draws its text, with <br> as a line break,
' in its font and colours at its TextAlignment, on a background that may be transparent; sized to
' its text unless AutoSize is turned off.
Namespace Guna.UI2.WinForms

    Public Class Guna2HtmlLabel
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
            AutoSize = True
        End Sub

        Public Property TextAlignment As ContentAlignment = ContentAlignment.TopLeft

        Private ReadOnly Property Lines As String
            Get
                Return Text.Replace(vbCrLf, "").Replace("<br>", vbCrLf)
            End Get
        End Property

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Return TextRenderer.MeasureText(Lines, Font)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            TextRenderer.DrawText(e.Graphics, Lines, Font, ClientRectangle, ForeColor, TextLayout.Flags(TextAlignment))
        End Sub
    End Class
End Namespace
