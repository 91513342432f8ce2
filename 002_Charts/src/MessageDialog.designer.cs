using System.Drawing;
using System.Windows.Forms;

partial class MessageDialog
{
    private System.ComponentModel.IContainer components = null;

    private Label notificationLabel;
    private Label bodyLabel;
    private CloseButton closeRectangleButton;
    private ThemedButton confirmButton;
    private Panel borderPanel;

    private void InitializeComponents()
    {
        notificationLabel = new Label();
        bodyLabel = new Label();
        closeRectangleButton = new CloseButton();
        borderPanel = new Panel();
        confirmButton = new ThemedButton();
        borderPanel.SuspendLayout();
        this.SuspendLayout();

        //
        // borderPanel
        //
        borderPanel.Controls.Add(closeRectangleButton);
        borderPanel.Controls.Add(bodyLabel);
        borderPanel.Controls.Add(notificationLabel);
        borderPanel.Controls.Add(confirmButton);

        borderPanel.BackColor = Color.White;
        borderPanel.Location = new Point(1, 1);
        borderPanel.Name = Module.ED8H7J6D9F6D5F7X8V9("46535G502G03", "36205B232D04");
        borderPanel.Size = new Size(398, 348);
        borderPanel.Dock = DockStyle.Fill;
        borderPanel.TabIndex = 49;

        //
        // confirmButton
        //
        confirmButton.Font = new Font(Module.ED8H7J6D9F6D5F7X8V9("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10F);
        confirmButton.ForeColor = Color.White;
        confirmButton.Name = Module.ED8H7J6D9F6D5F7X8V9("5659034243475E5F", "292A77333541292F");

        confirmButton.Size = new Size(69, 41);
        confirmButton.Location = new Point(161, 272);
        confirmButton.Margin = new Padding(4, 3, 4, 3);
        confirmButton.Text = Module.ED8H7J6D9F6D5F7X8V9("767D", "090A");
        confirmButton.Padding = new Padding(10, 6, 20, 6);
        confirmButton.BackColor = Color.Coral;
        confirmButton.IdleColor = Color.White;
        confirmButton.TabIndex = 48;
        confirmButton.AutoSize = true;
        confirmButton.AutoSizeMode = AutoSizeMode.GrowAndShrink;
        confirmButton.Anchor = AnchorStyles.Bottom;
        confirmButton.UseVisualStyleBackColor = false;
        confirmButton.Click += confirmButton_Click;

        //
        // notificationLabel
        //
        notificationLabel.AutoSize = true;
        notificationLabel.Font = new Font(Module.ED8H7J6D9F6D5F7X8V9("6657535C57126E7D", "1524522924151308"), 10F, FontStyle.Bold);
        notificationLabel.ForeColor = Color.Tomato;
        notificationLabel.Location = new Point(27, 44);
        notificationLabel.Margin = new Padding(4, 0, 4, 0);
        notificationLabel.Name = Module.ED8H7J6D9F6D5F7X8V9("2F5352505D03", "2A2057232D04");
        notificationLabel.Size = new Size(50, 19);
        notificationLabel.TabIndex = 0;
        notificationLabel.Text = Module.ED8H7J6D9F6D5F7X8V9("2F5352505D03", "2A2057232D04");

        //
        // bodyLabel
        //
        bodyLabel.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        bodyLabel.ForeColor = Color.FromArgb(64, 64, 64);
        bodyLabel.Location = new Point(28, 79);
        bodyLabel.Margin = new Padding(4, 0, 4, 0);
        bodyLabel.Name = Module.ED8H7J6D9F6D5F7X8V9("2F5352505D00", "2A2057232D07");
        bodyLabel.Size = new Size(339, 168);
        bodyLabel.TabIndex = 1;
        bodyLabel.Text = Module.ED8H7J6D9F6D5F7X8V9("2F5352505D00", "2A2057232D07");

        //
        // closeRectangleButton
        //
        closeRectangleButton.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        closeRectangleButton.IdleColor = Color.White;
        closeRectangleButton.Location = new Point(361, 2);
        closeRectangleButton.Margin = new Padding(4, 3, 4, 3);
        closeRectangleButton.Name = Module.ED8H7J6D9F6D5F7X8V9("565G2D4620515957724043462G5E", "258C83765C4E095E886F7EE50E34");
        closeRectangleButton.Size = new Size(35, 35);
        closeRectangleButton.TabIndex = 47;
        closeRectangleButton.UseVisualStyleBackColor = true;
        closeRectangleButton.Click += cancelButton_Click;

        //
        // MessageDialog
        //
        AutoScaleDimensions = new SizeF(7F, 15F);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new Size(400, 350);
        Margin = new Padding(4, 3, 4, 3);
        StartPosition = FormStartPosition.CenterParent;
        FormBorderStyle = FormBorderStyle.None;
        Font = new Font(Module.ED8H7J6D9F6D5F7X8V9("6657535C57126E7D", "1524522924151308"), 9F);
        Name = Module.ED8H7J6D9F6D5F7X8V9("0H5747475754507659545G5F54", "0B5F8F27EA02381955C16E1B28");
        Text = Module.ED8H7J6D9F6D5F7X8V9("0H5747475754507659545G5F54", "0B5F8F27EA02381955C16E1B28");
        BackColor = Color.Silver;
        Padding = new Padding(1);
        Controls.Add(borderPanel);

        borderPanel.ResumeLayout(false);
        borderPanel.PerformLayout();
        this.ResumeLayout(false);
    }
}
