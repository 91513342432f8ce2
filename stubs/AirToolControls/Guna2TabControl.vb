' Stand-in for the Guna UI2 tab control (Guna2TabControl): a TabControl whose tab buttons are drawn
' flat in their idle, hover and selected colours on a strip in TabMenuBackColor; a click on a button
' switches the page.
Namespace Guna.UI2.WinForms

    Public Enum TabMenuOrientation
        HorizontalTop
    End Enum

    Public Class Guna2TabControl
        Inherits TabControl

        Private hot As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            SizeMode = TabSizeMode.Fixed
        End Sub

        Public ReadOnly Property TabButtonHoverState As New StateColors()
        Public ReadOnly Property TabButtonIdleState As New StateColors()
        Public ReadOnly Property TabButtonSelectedState As New StateColors()
        Public Property TabMenuBackColor As Color
        ''' <summary>
        ''' Stored but never read, so the tabs sit wherever TabControl.Alignment puts them, whereas
        ''' Guna2TabControl uses this to place its tab menu.
        ''' </summary>
        Public Property TabMenuOrientation As TabMenuOrientation

        Public Property TabButtonSize As Size
            Get
                Return ItemSize
            End Get
            Set(ByVal value As Size)
                ItemSize = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(TabMenuBackColor)
            For i = 0 To TabCount - 1
                Dim state = If(i = SelectedIndex, TabButtonSelectedState, If(i = hot, TabButtonHoverState, TabButtonIdleState))
                Dim r = GetTabRect(i)
                Using fill As New SolidBrush(state.FillColor), inner As New SolidBrush(state.InnerColor)
                    e.Graphics.FillRectangle(fill, r)
                    e.Graphics.FillRectangle(inner, r.X, r.Bottom - 3, r.Width, 3)
                End Using
                TextRenderer.DrawText(e.Graphics, TabPages(i).Text, If(state.Font, Font), r, state.ForeColor, TextLayout.Flags(ContentAlignment.MiddleCenter))
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim i = TabCount - 1
            While i >= 0 AndAlso Not GetTabRect(i).Contains(e.Location)
                i -= 1
            End While
            If i <> hot Then
                hot = i
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            hot = -1
            Invalidate()
        End Sub
    End Class
End Namespace
