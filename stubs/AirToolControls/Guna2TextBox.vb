' Stand-in for the Guna UI2 text box (Guna2TextBox): a text box on an area in its fill colour with a
' border line below (Material style), in the normal, hover, focused or disabled colours.
Namespace Guna.UI2.WinForms.Enums

    Public Enum TextBoxStyle
        Material
    End Enum
End Namespace

Namespace Guna.UI2.WinForms

    Public Class Guna2TextBox
        Inherits Control

        Private WithEvents Box As New TextBox With {.BorderStyle = BorderStyle.None}
        Private hovered As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            ForeColor = Color.Silver
            Controls.Add(Box)
        End Sub

        Public Property BorderColor As Color
        Public Property FillColor As Color = Color.White
        ''' <summary>
        ''' Stored only: this stub never draws it, whereas Guna2TextBox shows PlaceholderText in
        ''' PlaceholderForeColor while the box is empty.
        ''' </summary>
        Public Property PlaceholderText As String
        Public Property Style As Enums.TextBoxStyle
        Public ReadOnly Property DisabledState As New StateColors()
        Public ReadOnly Property FocusedState As New StateColors()
        Public ReadOnly Property HoverState As New StateColors()

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                Box.Text = value
            End Set
        End Property

        Public Property DefaultText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return Box.CharacterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                Box.CharacterCasing = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return Box.PasswordChar
            End Get
            Set(ByVal value As Char)
                Box.PasswordChar = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return Box.SelectedText
            End Get
            Set(ByVal value As String)
                Box.SelectedText = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                Box.SelectionStart = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return Box.TextAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                Box.TextAlign = value
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Box.SetBounds(4, (Height - Box.Height) \ 2, Width - 8, Box.Height)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' FocusedState.FillColor is never used, so a focused box keeps its normal or hover
            ' fill, whereas Guna2TextBox switches to the focused fill.
            Dim fill = If(Not Enabled, DisabledState.FillColor, If(hovered, HoverState.FillColor, FillColor))
            Dim border = If(Not Enabled, DisabledState.BorderColor, If(Box.Focused, FocusedState.BorderColor, If(hovered, HoverState.BorderColor, BorderColor)))
            e.Graphics.Clear(fill)
            Box.BackColor = fill
            Box.ForeColor = If(Enabled, ForeColor, DisabledState.ForeColor)
            Using line As New Pen(border, 2)
                e.Graphics.DrawLine(line, 0, Height - 1, Width, Height - 1)
            End Using
        End Sub

        Private Sub Hover(ByVal sender As Object, ByVal e As EventArgs) Handles Box.MouseEnter, Box.MouseLeave, MyBase.MouseEnter, MyBase.MouseLeave
            hovered = ClientRectangle.Contains(PointToClient(MousePosition))
            Invalidate()
        End Sub

        Private Sub FocusChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.Enter, Box.Leave
            Invalidate()
        End Sub
    End Class
End Namespace
