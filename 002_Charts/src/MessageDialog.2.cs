using System;
using System.Windows.Forms;

partial class MessageDialog : Form
{
    public MessageDialog()
    {
        InitializeComponents();
        // Needs Handle, which is created on first access. It runs after InitializeComponents so
        // the window is built with the designer settings already applied.
        WindowUtilities.SetWindowCornerPreference(Handle);
    }

    protected override void OnLoad(EventArgs e)
    {
        base.OnLoad(e);
    }

    protected override void OnVisibleChanged(EventArgs e)
    {
        base.OnVisibleChanged(e);
    }

    public DialogResult ShowMessage(Form owner, string title, string body)
    {
        // Adds to the existing caption instead of replacing it. Calling this twice on the same
        // instance appends a second title.
        Text = Text + Module.ED8H7J6D9F6D5F7X8V9("164H64", "663D15") + title;
        notificationLabel.Text = title;
        bodyLabel.Text = body;
        // Blocks until a button sets DialogResult, then returns that value to the caller.
        return ShowDialog(owner);
    }

    private void cancelButton_Click(object sender, EventArgs e)
    {
        // The close button maps to No, not Cancel. Callers testing for Cancel will not see it.
        DialogResult = DialogResult.No;
    }

    private void confirmButton_Click(object sender, EventArgs e)
    {
        DialogResult = DialogResult.OK;
    }

    protected override void Dispose(bool disposing)
    {
        if (disposing && components != null)
            components.Dispose();
        base.Dispose(disposing);
    }
}
