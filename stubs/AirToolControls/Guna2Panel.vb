' Stand-in for the Guna UI2 panel (Guna2Panel): a plain panel filled with its BackColor.
Namespace Guna.UI2.WinForms

    Public Class Guna2Panel
        Inherits Panel
    End Class
End Namespace
