/*
 * Lists which axes zooming may act on: none, X, Y or both.
 */
namespace Guna.Charts.WinForms
{
    public enum ZoomMode
    { 

        None,

        X,

        Y,

        XY
    }
}
