' Stand-in for the Guna UI2 buttons (Guna2Button, Guna2TileButton): a plain control that draws its
' fill (rounded by BorderRadius), its image at ImageSize moved by ImageOffset, and its text.
Imports System.Drawing.Drawing2D

Namespace Guna.UI2.WinForms

    Public Class Guna2Button
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Animated As Boolean
        Public Property AutoRoundedCorners As Boolean
        Public Property BorderRadius As Integer
        Public ReadOnly Property CheckedState As New StateColors()
        Public ReadOnly Property DisabledState As New StateColors()
        Public Property FillColor As Color = Color.FromArgb(94, 148, 255)
        Public Property Image As Image
        Public Property ImageOffset As Point
        Public Property ImageSize As New Size(20, 20)

        ''' <summary>
        ''' CheckedState and Animated are never read here, so this stub draws no checked look and no
        ''' animation, whereas Guna2Button uses them for a checked button and for animated state
        ''' changes.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim radius = If(AutoRoundedCorners, Height \ 2 - 1, BorderRadius)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using path = Outline(ClientRectangle, radius), fill As New SolidBrush(If(Enabled, FillColor, DisabledState.FillColor))
                e.Graphics.FillPath(fill, path)
            End Using
            Dim textArea = ClientRectangle
            If Image IsNot Nothing Then
                Dim x = If(Text = "", (Width - ImageSize.Width) \ 2, 10)
                Dim r As New Rectangle(x + ImageOffset.X, (Height - ImageSize.Height) \ 2 + ImageOffset.Y, ImageSize.Width, ImageSize.Height)
                e.Graphics.DrawImage(Image, r)
                textArea = Rectangle.FromLTRB(r.Right, 0, Width, Height)
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, textArea, If(Enabled, ForeColor, DisabledState.ForeColor), TextLayout.Flags(ContentAlignment.MiddleCenter))
        End Sub

        Private Shared Function Outline(ByVal r As Rectangle, ByVal radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath(), d = Math.Min(radius * 2, Math.Min(r.Width, r.Height) - 1)
            If d <= 0 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d - 1, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d - 1, r.Bottom - d - 1, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d - 1, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function
    End Class

    ''' <summary>
    ''' Draws exactly like Guna2Button here, with the image beside the text, whereas the Guna tile
    ''' button stacks its image above its text.
    ''' </summary>
    Public Class Guna2TileButton
        Inherits Guna2Button
    End Class
End Namespace
