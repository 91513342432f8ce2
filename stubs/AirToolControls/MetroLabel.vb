' Stand-in for the MetroFramework label (MetroFramework.Controls.MetroLabel) and its style enums:
' a label in the light theme's colours unless CustomBackground / CustomForeColor, sized by FontSize.
Namespace MetroFramework

    Public Enum MetroLabelSize
        Small
    End Enum

    Public Enum MetroColorStyle
        Black
    End Enum

    Public Enum MetroThemeStyle
        Light
    End Enum
End Namespace

Namespace MetroFramework.Controls

    Public Class MetroLabel
        Inherits Label

        Private labelSize As MetroLabelSize

        Public Property CustomBackground As Boolean
        Public Property CustomForeColor As Boolean
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle

        Public Property FontSize As MetroLabelSize
            Get
                Return labelSize
            End Get
            Set(ByVal value As MetroLabelSize)
                labelSize = value
                ' Every FontSize gives this one fixed font here, whereas MetroLabel looks up its
                ' font from FontSize and FontWeight.
                Font = New Font("Segoe UI", 8.25!)
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not CustomBackground Then e.Graphics.Clear(Color.White)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(CustomForeColor, ForeColor, Color.Black), TextLayout.Flags(TextAlign))
        End Sub
    End Class
End Namespace
