' Stand-in for the state settings of the Guna UI2 controls (DisabledState, CheckedState, HoverState,
' FocusedState, TabButton...State): the colours and font a control takes in that state.
Namespace Guna.UI2.WinForms

    Public Class StateColors
        Public Property BorderColor As Color
        Public Property CustomBorderColor As Color
        Public Property FillColor As Color
        Public Property ForeColor As Color
        Public Property InnerColor As Color
        Public Property PlaceholderForeColor As Color
        Public Property Font As Font
    End Class
End Namespace
