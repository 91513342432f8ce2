/*
 * A borderless modal message box. The constructor builds the controls and applies the window
 * corner preference. ShowMessage fills the caption and both labels, then blocks in ShowDialog. The
 * two click handlers end that modal loop by setting DialogResult to OK or No. A one-pixel form
 * padding around the white docked panel lets the silver form background show as a thin frame.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

internal class MessageDialog : Form
{
    private IContainer components;

    public MessageDialog()
    {
        InitializeComponent();
        // Needs Handle, and reading Handle here forces the native window to be created before the
        // dialog is first shown.
        WindowUtilities.SetWindowCornerPreference(Handle);
    }

    protected override void OnLoad(System.EventArgs e)
    {
        base.OnLoad(e);
    }

    protected override void OnVisibleChanged(System.EventArgs e)
    {
        base.OnVisibleChanged(e);
    }

    public DialogResult ShowMessage(Form owner, string title, string message)
    {
        // Appends to the existing caption instead of replacing it, so calling this twice on one
        // instance repeats the title.
        Text += Module.DecipherText("164H64", "663D15") + title;
        titleLabel.Text = title;
        messageLabel.Text = message;

        // Blocks until closed; assigning DialogResult in either click handler ends the modal loop.
        return ShowDialog(owner);
    }

    private void closeButton_Click(object sender, System.EventArgs e)
    {
        // The close glyph reports No rather than Cancel, so callers can tell it apart from OK.
        DialogResult = DialogResult.No;
    }

    private void okButton_Click(object sender, System.EventArgs e)
    {
        DialogResult = DialogResult.OK;
    }

    /// <summary>
    /// Releases the component container only on an explicit Dispose, not from the finalizer. The
    /// base Form disposes the child controls.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
        if (disposing && (components != null))
        {
            components.Dispose();
        }

        base.Dispose(disposing);
    }

    #region Windows Form Designer generated code

    /// <summary>
    /// Layout is suspended while the controls are configured and resumed at the end, so positions
    /// are computed once rather than after every property change.
    /// </summary>
    private void InitializeComponent()
    {
        titleLabel = new System.Windows.Forms.Label();
        contentPanel = new System.Windows.Forms.Panel();
        messageLabel = new System.Windows.Forms.Label();
        closeButton = new CrossGlyphControl();
        okButton = new ThemedButton();
        contentPanel.SuspendLayout();
        this.SuspendLayout();
        //
        //titleLabel
        //
        titleLabel.AutoSize = true;
        titleLabel.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 10F, System.Drawing.FontStyle.Bold);
        titleLabel.ForeColor = System.Drawing.Color.Tomato;
        titleLabel.Location = new System.Drawing.Point(27, 44);
        titleLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
        titleLabel.Name = Module.DecipherText("2F5352505D03", "2A2057232D04");
        titleLabel.Size = new System.Drawing.Size(50, 19);
        titleLabel.TabIndex = 0;
        titleLabel.Text = Module.DecipherText("2F5352505D03", "2A2057232D04");
        //
        //messageLabel
        //
        messageLabel.Anchor = (((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                    | System.Windows.Forms.AnchorStyles.Left)
                    | System.Windows.Forms.AnchorStyles.Right);
        messageLabel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
        messageLabel.Location = new System.Drawing.Point(28, 79);
        messageLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
        messageLabel.Name = Module.DecipherText("2F5352505D00", "2A2057232D07");
        messageLabel.Size = new System.Drawing.Size(339, 168);
        messageLabel.TabIndex = 1;
        messageLabel.Text = Module.DecipherText("2F5352505D00", "2A2057232D07");
        //
        //closeButton
        //
        closeButton.Anchor = (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
        closeButton.CustomColor = System.Drawing.Color.White;
        closeButton.Location = new System.Drawing.Point(361, 2);
        closeButton.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
        closeButton.Name = Module.DecipherText("565G2D4620515957724043462G5E", "25656D7DD1F2CF3E11B5313F051F");
        closeButton.Size = new System.Drawing.Size(35, 35);
        closeButton.TabIndex = 47;
        closeButton.UseVisualStyleBackColor = true;
        closeButton.Click += new System.EventHandler(closeButton_Click);
        //
        //okButton
        //
        okButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
        okButton.AutoSize = true;
        okButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
        okButton.BackColor = System.Drawing.Color.Coral;
        okButton.CustomColor = System.Drawing.Color.White;
        okButton.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10F);
        okButton.ForeColor = System.Drawing.Color.White;
        okButton.Location = new System.Drawing.Point(161, 272);
        okButton.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
        okButton.Name = Module.DecipherText("5659034243475E5F", "292A77333541292F");
        okButton.Padding = new System.Windows.Forms.Padding(10, 6, 20, 6);
        okButton.Size = new System.Drawing.Size(69, 41);
        okButton.TabIndex = 48;
        okButton.Text = Module.DecipherText("767D", "090A");
        okButton.UseVisualStyleBackColor = false;
        okButton.Click += new System.EventHandler(okButton_Click);
        //
        //contentPanel
        //
        contentPanel.BackColor = System.Drawing.Color.White;
        contentPanel.Controls.Add(okButton);
        contentPanel.Controls.Add(closeButton);
        contentPanel.Controls.Add(messageLabel);
        contentPanel.Controls.Add(titleLabel);
        contentPanel.Dock = System.Windows.Forms.DockStyle.Fill;
        contentPanel.Location = new System.Drawing.Point(1, 1);
        contentPanel.Name = Module.DecipherText("46535G502G03", "36205B232D04");
        contentPanel.Size = new System.Drawing.Size(398, 348);
        contentPanel.TabIndex = 49;
        //
        //MessageDialog
        //
        this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        this.BackColor = System.Drawing.Color.Silver;
        this.ClientSize = new System.Drawing.Size(400, 350);
        this.Controls.Add(contentPanel);
        this.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 9F);
        this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
        this.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
        this.Name = Module.DecipherText("0H5747475754507659545G5F54", "0B69A356FB076023F8D7A9A032");
        this.Padding = new System.Windows.Forms.Padding(1);
        this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
        this.Text = Module.DecipherText("0H5747475754507659545G5F54", "0B69A356FB076023F8D7A9A032");
        contentPanel.ResumeLayout(false);
        contentPanel.PerformLayout();
        this.ResumeLayout(false);

    }

    #endregion

    private Label titleLabel;

    private Label messageLabel;

    private CrossGlyphControl closeButton;

    private ThemedButton okButton;

    private Panel contentPanel;
}
