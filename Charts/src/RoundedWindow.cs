/*
 * Subclasses a form's native window. On each non-client paint message, when rounding is enabled
 * and composition is on, it asks the desktop window manager to extend a one-pixel frame into the
 * client area; it also clears the drop-shadow class style. A form without a handle yet is hooked
 * through its HandleCreated event, otherwise its existing handle is attached at once.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

internal class RoundedWindow : NativeWindow
{
    private const int WM_NCPAINT = 133;
    private const int GCL_STYLE = -26;
    private const int CS_DROPSHADOW = 131072;

    [DllImport("Gdi32.dll", EntryPoint = "CreateRoundRectRgn")]
    private static extern IntPtr CreateRoundRectRgn(int nLeftRect, int nTopRect, int nRightRect, int nBottomRect, int nWidthEllipse, int nHeightEllipse);

    [DllImport("dwmapi.dll", EntryPoint = "DwmExtendFrameIntoClientArea")]
    public static extern int DwmExtendFrameIntoClientArea(IntPtr hWnd, ref RoundedWindow.Margins pMarInset);

    [DllImport("dwmapi.dll", EntryPoint = "DwmSetWindowAttribute")]
    public static extern int DwmSetWindowAttribute(IntPtr hwnd, int attr, ref int attrValue, int attrSize);

    [DllImport("dwmapi.dll", EntryPoint = "DwmIsCompositionEnabled")]
    public static extern int DwmIsCompositionEnabled(ref int pfEnabled);

    [DllImport("user32.dll", EntryPoint = "GetClassLong")]
    public static extern int GetClassLong(IntPtr hWnd, int nIndex);

    [DllImport("user32.dll", EntryPoint = "SetClassLong")]
    public static extern int SetClassLong(IntPtr hWnd, int nIndex, int dwNewLong);

    private bool _roundingEnabled = true;

    public bool RoundingEnabled
    {
        get { return _roundingEnabled; }
        set { _roundingEnabled = value; }
    }

    public RoundedWindow(Form form)
    {
        _roundingEnabled = true;
        HandleCreatedContext context = new HandleCreatedContext();
        context.Form = form;
        context.Owner = this;
        // A handle cannot be attached before it exists, so the context object keeps the form and
        // this instance until the event fires.
        if (!context.Form.IsHandleCreated)
            context.Form.HandleCreated += new EventHandler(context.OnHandleCreated);
        else
            AssignHandle(context.Form.Handle);
    }

    public RoundedWindow(IntPtr hWnd)
    {
        AssignHandle(hWnd);
    }

    private bool IsCompositionEnabled()
    {
        // Composition exists only from major version 6, so earlier systems report it as off
        // without calling into dwmapi.
        if (Environment.OSVersion.Version.Major >= 6)
        {
            int enabled = 0;
            DwmIsCompositionEnabled(ref enabled);
            return enabled == 1;
        }
        return false;
    }

    protected override void WndProc(ref Message m)
    {
        if (m.Msg == WM_NCPAINT)
        {
            if (RoundingEnabled && IsCompositionEnabled())
            {
                int attrValue = 2;
                DwmSetWindowAttribute(Handle, 2, ref attrValue, 4);
                Margins margins = default(Margins);
                margins.Bottom = 1;
                margins.Left = 1;
                margins.Right = 1;
                margins.Top = 1;
                DwmExtendFrameIntoClientArea(Handle, ref margins);
            }

            // The class style is shared by every window of the same window class, so clearing the
            // shadow bit affects all of them. This runs on each paint whether or not rounding is
            // enabled.
            int classStyle = GetClassLong(Handle, GCL_STYLE);
            if ((classStyle & CS_DROPSHADOW) == CS_DROPSHADOW)
            {
                classStyle &= ~CS_DROPSHADOW;
                SetClassLong(Handle, GCL_STYLE, classStyle);
            }
        }
        // The message still reaches default handling after these changes, so normal frame painting
        // goes on.
        base.WndProc(ref m);
    }

    private sealed class HandleCreatedContext
    {
        public RoundedWindow Owner;
        public Form Form;

        internal void OnHandleCreated(object sender, EventArgs e)
        {
            Owner.AssignHandle(Form.Handle);
        }
    }

    public struct Margins
    {
        public int Left;
        public int Right;
        public int Top;
        public int Bottom;
    }
}
