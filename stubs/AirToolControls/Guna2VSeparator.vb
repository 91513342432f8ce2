' Stand-in for the Guna UI2 vertical separator (Guna2VSeparator): a thin vertical line down its middle.
Namespace Guna.UI2.WinForms

    Public Class Guna2VSeparator
        Inherits Control

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.DrawLine(Pens.Gray, Width \ 2, 0, Width \ 2, Height)
        End Sub
    End Class
End Namespace
