' Stand-in for the Guna UI2 combo box (Guna2ComboBox): a drop-down list whose items are drawn in its
' fill colour (FocusedColor when selected) and text colour.
Namespace Guna.UI2.WinForms

    Public Class Guna2ComboBox
        Inherits ComboBox

        'The colour around the box (may be transparent); the box itself is drawn in FillColor.
        Public Shadows Property BackColor As Color
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property FocusedColor As Color
        Public Property Style As Enums.TextBoxStyle
        Public ReadOnly Property FocusedState As New StateColors()
        Public ReadOnly Property HoverState As New StateColors()

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Dim selected = (e.State And DrawItemState.Selected) <> 0
            Using back As New SolidBrush(If(selected, FocusedColor, FillColor))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, ForeColor, TextLayout.Flags(ContentAlignment.MiddleLeft))
        End Sub
    End Class
End Namespace
