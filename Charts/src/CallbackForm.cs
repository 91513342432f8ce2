/*
 * A WinForms form that acts as a holder for display text, a highlight colour, a retry count and a
 * set of callback delegates, each exposed through a plain get/set property with no validation. The
 * form body reads none of these values and invokes none of the delegates, so their effect comes
 * from code that holds the form or derives from it.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

internal class CallbackForm : Form
{
    /// <summary>
    /// Until the setter runs this is default(Color), which equals Color.Empty.
    /// </summary>
    private Color highlightColor;
    private string title;
    private string message;
    private string detail;
    /// <summary>
    /// Starts at 0; the setter accepts any int, negatives included.
    /// </summary>
    private int retryCount;
    private string label;
    private string path;
    private string source;
    private string footer;
    private string version;
    private string tag;
    /// <summary>
    /// Every delegate field below starts as null, so a caller must check before invoking it.
    /// </summary>
    private Func<int> countProvider;
    private Func<Dictionary<string, string>> dataLoader;
    private Func<bool> validator;
    private Action<string, string> valueChanged;
    private Action resetAction;
    private Action<string> logAction;

    internal Color HighlightColor
    {
        get { return highlightColor; }
        set { highlightColor = value; }
    }

    internal string Title
    {
        get { return title; }
        set { title = value; }
    }

    internal string Message
    {
        get { return message; }
        set { message = value; }
    }

    internal string Detail
    {
        get { return detail; }
        set { detail = value; }
    }

    internal int RetryCount
    {
        get { return retryCount; }
        set { retryCount = value; }
    }

    internal string Label
    {
        get { return label; }
        set { label = value; }
    }

    internal string Path
    {
        get { return path; }
        set { path = value; }
    }

    internal string Source
    {
        get { return source; }
        set { source = value; }
    }

    internal string Footer
    {
        get { return footer; }
        set { footer = value; }
    }

    internal string Version
    {
        get { return version; }
        set { version = value; }
    }

    internal string Tag
    {
        get { return tag; }
        set { tag = value; }
    }

    internal Func<int> CountProvider
    {
        get { return countProvider; }
        set { countProvider = value; }
    }

    internal Func<Dictionary<string, string>> DataLoader
    {
        get { return dataLoader; }
        set { dataLoader = value; }
    }

    internal Func<bool> Validator
    {
        get { return validator; }
        set { validator = value; }
    }

    internal Action<string, string> ValueChanged
    {
        get { return valueChanged; }
        set { valueChanged = value; }
    }

    internal Action ResetAction
    {
        get { return resetAction; }
        set { resetAction = value; }
    }

    internal Action<string> LogAction
    {
        get { return logAction; }
        set { logAction = value; }
    }

    /// <summary>
    /// The base body is empty, so a progress report has an effect only in a subclass that overrides
    /// this; percent is not range-checked here.
    /// </summary>
    internal virtual void OnProgress(int percent, string status)
    {

    }

    /// <summary>
    /// Also an empty hook.
    /// </summary>
    internal virtual void OnStateChanged()
    {

    }
}
