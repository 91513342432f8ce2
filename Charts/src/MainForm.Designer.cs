using System;
using System.Drawing;
using System.Windows.Forms;

partial class MainForm
{
	protected override void Dispose(bool disposing)
	{
		if (disposing && components != null)
		{
			components.Dispose();
		}
		base.Dispose(disposing);
	}

	/// <summary>
	/// Link positions set here are overridden by the constructor afterwards.
	/// </summary>
	private void InitializeComponent()
	{
		this.components = new System.ComponentModel.Container();
		System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
		this.licenseKeyLabel = new System.Windows.Forms.Label();
		this.emailLabel = new System.Windows.Forms.Label();
		this.emailInput = new HintTextBox();
		this.activateButton = new ThemedButton();
		this.licenseKeyInput = new HintTextBox();
		this.detailsPanel = new System.Windows.Forms.Panel();
		this.detailsButton = new ThemedButton();
		this.detailsList = new KeyValueListControl();
		this.statusTimer = new System.Windows.Forms.Timer(this.components);
		this.summaryPanel = new System.Windows.Forms.Panel();
		this.modeCheckBox = new ColorCheckBox();
		this.footerLabel = new System.Windows.Forms.Label();
		this.contentPanel = new System.Windows.Forms.Panel();
		this.headerPanel = new BorderedPanel();
		this.bannerPictureBox = new System.Windows.Forms.PictureBox();
		this.detailLink = new System.Windows.Forms.LinkLabel();
		this.messageLink = new System.Windows.Forms.LinkLabel();
		this.titleLink = new System.Windows.Forms.LinkLabel();
		this.logoPictureBox = new System.Windows.Forms.PictureBox();
		this.subtitleLabel = new System.Windows.Forms.Label();
		this.titleLabel = new System.Windows.Forms.Label();
		this.retryLabel = new System.Windows.Forms.Label();
		this.closeButton = new CrossGlyphControl();
		this.summaryPanel.SuspendLayout();
		this.detailsPanel.SuspendLayout();
		this.contentPanel.SuspendLayout();
		this.headerPanel.SuspendLayout();
		((System.ComponentModel.ISupportInitialize)(this.bannerPictureBox)).BeginInit();
		((System.ComponentModel.ISupportInitialize)(this.logoPictureBox)).BeginInit();
		this.SuspendLayout();
		// 
		// licenseKeyLabel
		// 
		this.licenseKeyLabel.AutoSize = true;
		this.licenseKeyLabel.Location = new System.Drawing.Point(37, 116);
		this.licenseKeyLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
		this.licenseKeyLabel.Name = Module.DecipherText("2F651H3B1S053402049V626E", "2A71735ED7F596D00FEED5A9");
		this.licenseKeyLabel.Size = new System.Drawing.Size(71, 15);
		this.licenseKeyLabel.TabIndex = 15;
		this.licenseKeyLabel.Text = Module.DecipherText("0F9C2E46168183726B067H18", "0A47927C4104D91F0124CAA7");
		// 
		// emailLabel
		// 
		this.emailLabel.AutoSize = true;
		this.emailLabel.Location = new System.Drawing.Point(37, 39);
		this.emailLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
		this.emailLabel.Name = Module.DecipherText("2F50765C515D2G", "2A23702B205C2A");
		this.emailLabel.Size = new System.Drawing.Size(190, 15);
		this.emailLabel.TabIndex = 14;
		this.emailLabel.Text = Module.DecipherText("765E325143124C5E464315433340265E514051165459545C5H13525152402041430G", "032F412333153F2E403461453333562E20462361502B205C2A61542225472332467C");
		// 
		// emailInput
		// 
		this.emailInput.FocusBorderColor = System.Drawing.Color.FromArgb(132, 63, 249);
		this.emailInput.BorderColor = System.Drawing.Color.FromArgb(237, 237, 237);
		this.emailInput.Font = new System.Drawing.Font(Module.DecipherText("76535E5E5D402H", "0520592F23472F"), 9F);
		this.emailInput.Location = new System.Drawing.Point(37, 59);
		this.emailInput.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.emailInput.Name = Module.DecipherText("2F5D5D50584156772D555H5G", "2A2856232F46230458272859");
		this.emailInput.InnerPadding = new System.Windows.Forms.Padding(12);
		this.emailInput.HintColor = System.Drawing.Color.FromArgb(156, 156, 156);
		this.emailInput.HintText = Module.DecipherText("5618211D125E50595H75225F28532E5D6E53595H", "2300875F72ED9E67D0DC0AA7D5B612E723D25E49");
		this.emailInput.Size = new System.Drawing.Size(404, 39);
		this.emailInput.TabIndex = 11;
		this.emailInput.Tag = "";
		this.emailInput.EditorText = "";
		// 
		// activateButton
		// 
		this.activateButton.AutoSize = true;
		this.activateButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
		this.activateButton.BackColor = System.Drawing.Color.FromArgb(132, 62, 249);
		this.activateButton.CustomColor = System.Drawing.Color.White;
		this.activateButton.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10F);
		this.activateButton.ForeColor = System.Drawing.Color.White;
		this.activateButton.Location = new System.Drawing.Point(37, 229);
		this.activateButton.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.activateButton.Name = Module.DecipherText("46574541514047704140425E5E", "34244433244632034032355A28");
		this.activateButton.Padding = new System.Windows.Forms.Padding(6);
		this.activateButton.Size = new System.Drawing.Size(92, 41);
		this.activateButton.TabIndex = 0;
		this.activateButton.Text = Module.DecipherText("7673667H67711274", "0702610F17741204");
		this.activateButton.UseVisualStyleBackColor = false;
		this.activateButton.Click += new System.EventHandler(this.ActivateButton_Click);
		// 
		// licenseKeyInput
		// 
		this.licenseKeyInput.FocusBorderColor = System.Drawing.Color.FromArgb(132, 63, 249);
		this.licenseKeyInput.BorderColor = System.Drawing.Color.FromArgb(237, 237, 237);
		this.licenseKeyInput.Font = new System.Drawing.Font(Module.DecipherText("76535E5E5D402H", "0520592F23472F"), 9F);
		this.licenseKeyInput.Location = new System.Drawing.Point(37, 136);
		this.licenseKeyInput.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.licenseKeyInput.Name = Module.DecipherText("2F8240AC66C18EADE608", "2A1DA41F156E859DDAB2");
		this.licenseKeyInput.InnerPadding = new System.Windows.Forms.Padding(12);
		this.licenseKeyInput.HintColor = System.Drawing.Color.FromArgb(156, 156, 156);
		this.licenseKeyInput.HintText = Module.DecipherText("5618211D1200610G0671677571766C7475087606717070647577", "236F526861031F790207157171006602060D0776710100660206");
		this.licenseKeyInput.Size = new System.Drawing.Size(404, 39);
		this.licenseKeyInput.TabIndex = 13;
		this.licenseKeyInput.Tag = "";
		this.licenseKeyInput.EditorText = "";
		// 
		// detailsPanel
		// 
		this.detailsPanel.BackColor = System.Drawing.Color.White;
		this.detailsPanel.Controls.Add(this.detailsButton);
		this.detailsPanel.Controls.Add(this.detailsList);
		this.detailsPanel.Dock = System.Windows.Forms.DockStyle.Fill;
		this.detailsPanel.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64);
		this.detailsPanel.Location = new System.Drawing.Point(0, 0);
		this.detailsPanel.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.detailsPanel.Name = Module.DecipherText("465E2C715E44535D5847", "362F5902244127285935");
		this.detailsPanel.Size = new System.Drawing.Size(478, 422);
		this.detailsPanel.TabIndex = 16;
		// 
		// detailsButton
		// 
		this.detailsButton.AutoSize = true;
		this.detailsButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
		this.detailsButton.BackColor = System.Drawing.Color.FromArgb(132, 62, 249);
		this.detailsButton.CustomColor = System.Drawing.Color.White;
		this.detailsButton.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10F);
		this.detailsButton.ForeColor = System.Drawing.Color.White;
		this.detailsButton.Location = new System.Drawing.Point(40, 223);
		this.detailsButton.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.detailsButton.Name = Module.DecipherText("56575556405D43524150014644465H5C", "22245425355C30204123034032355A28");
		this.detailsButton.Padding = new System.Windows.Forms.Padding(6);
		this.detailsButton.Size = new System.Drawing.Size(109, 41);
		this.detailsButton.TabIndex = 15;
		this.detailsButton.Text = Module.DecipherText("76757574607963706172", "02047405157C10006103");
		this.detailsButton.UseVisualStyleBackColor = false;
		this.detailsButton.Click += new System.EventHandler(this.DetailsButton_Click);
		// 
		// detailsList
		// 
		this.detailsList.Location = new System.Drawing.Point(40, 26);
		this.detailsList.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.detailsList.Name = Module.DecipherText("2F5D5D50584156642H514103", "2A6718511C9ED838B75CCC05");
		this.detailsList.Size = new System.Drawing.Size(404, 179);
		this.detailsList.TabIndex = 14;
		this.detailsList.Text = Module.DecipherText("2F5D5D50584156642H514103", "2A6718511C9ED838B75CCC05");
		// 
		// statusTimer
		// 
		this.statusTimer.Enabled = true;
		this.statusTimer.Interval = 200;
		this.statusTimer.Tick += new System.EventHandler(this.StatusTimer_Tick);
		// 
		// summaryPanel
		// 
		this.summaryPanel.BackColor = System.Drawing.Color.White;
		this.summaryPanel.Controls.Add(this.modeCheckBox);
		this.summaryPanel.Controls.Add(this.licenseKeyLabel);
		this.summaryPanel.Controls.Add(this.emailLabel);
		this.summaryPanel.Controls.Add(this.emailInput);
		this.summaryPanel.Controls.Add(this.activateButton);
		this.summaryPanel.Controls.Add(this.licenseKeyInput);
		this.summaryPanel.Dock = System.Windows.Forms.DockStyle.Fill;
		this.summaryPanel.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64);
		this.summaryPanel.Location = new System.Drawing.Point(0, 0);
		this.summaryPanel.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.summaryPanel.Name = Module.DecipherText("465E2C745C445G4453405G40", "368590A524E57EEEB204876D");
		this.summaryPanel.Size = new System.Drawing.Size(478, 422);
		this.summaryPanel.TabIndex = 15;
		// 
		// modeCheckBox
		// 
		this.modeCheckBox.AutoSize = true;
		this.modeCheckBox.UncheckedColor = System.Drawing.Color.FromArgb(132, 62, 249);
		this.modeCheckBox.CheckedColor = System.Drawing.Color.FromArgb(132, 62, 249);
		this.modeCheckBox.CheckMarkColor = System.Drawing.Color.White;
		this.modeCheckBox.CheckSize = new System.Drawing.Size(16, 16);
		this.modeCheckBox.FillColor = System.Drawing.Color.White;
		this.modeCheckBox.BorderColor = System.Drawing.Color.LightGray;
		this.modeCheckBox.Location = new System.Drawing.Point(37, 188);
		this.modeCheckBox.Name = Module.DecipherText("56591544585258", "252A613428542A");
		this.modeCheckBox.Size = new System.Drawing.Size(112, 19);
		this.modeCheckBox.TabIndex = 17;
		this.modeCheckBox.Text = Module.DecipherText("665745415140471240465H525G165C5148", "1424443324463261413428542A615E2338");
		this.modeCheckBox.UseVisualStyleBackColor = true;
		this.modeCheckBox.CheckedChanged += new System.EventHandler(this.ModeCheckBox_CheckedChanged);
		// 
		// footerLabel
		// 
		this.footerLabel.BackColor = System.Drawing.Color.WhiteSmoke;
		this.footerLabel.Dock = System.Windows.Forms.DockStyle.Bottom;
		this.footerLabel.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 7F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
		this.footerLabel.ForeColor = System.Drawing.Color.Gray;
		this.footerLabel.Location = new System.Drawing.Point(1, 619);
		this.footerLabel.Name = Module.DecipherText("2F5075585E465E40", "2AF0F5E17CDBA2AF");
		this.footerLabel.Size = new System.Drawing.Size(478, 20);
		this.footerLabel.TabIndex = 17;
		this.footerLabel.Text = Module.DecipherText("76465C546E715H5734434512125D5G7258415H401247071H011E0D1D76104E12095F54572E40571178525G565454301740006800", "011A4947974274D2FD5055DA2CE1C7D35F36668B1530731B766F066875153A61792F2250283250660C5428205223331530771B76");
		this.footerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
		// 
		// contentPanel
		// 
		this.contentPanel.Controls.Add(this.summaryPanel);
		this.contentPanel.Controls.Add(this.detailsPanel);
		this.contentPanel.Dock = System.Windows.Forms.DockStyle.Fill;
		this.contentPanel.Location = new System.Drawing.Point(1, 197);
		this.contentPanel.Name = Module.DecipherText("46535G502G01", "36205B232D06");
		this.contentPanel.Size = new System.Drawing.Size(478, 422);
		this.contentPanel.TabIndex = 18;
		// 
		// headerPanel
		// 
		this.headerPanel.BackColor = System.Drawing.Color.FromArgb(132, 62, 249);
		this.headerPanel.Controls.Add(this.bannerPictureBox);
		this.headerPanel.Controls.Add(this.detailLink);
		this.headerPanel.Controls.Add(this.messageLink);
		this.headerPanel.Controls.Add(this.titleLink);
		this.headerPanel.Controls.Add(this.logoPictureBox);
		this.headerPanel.Controls.Add(this.subtitleLabel);
		this.headerPanel.Controls.Add(this.titleLabel);
		this.headerPanel.Controls.Add(this.retryLabel);
		this.headerPanel.Controls.Add(this.closeButton);
		this.headerPanel.Dock = System.Windows.Forms.DockStyle.Top;
		this.headerPanel.ForeColor = System.Drawing.Color.White;
		this.headerPanel.Location = new System.Drawing.Point(1, 1);
		this.headerPanel.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.headerPanel.Name = Module.DecipherText("465E0G5225565640", "3629E94F40541C33");
		this.headerPanel.Size = new System.Drawing.Size(478, 196);
		this.headerPanel.TabIndex = 12;
		// 
		// bannerPictureBox
		// 
		this.bannerPictureBox.BackColor = System.Drawing.Color.White;
		this.bannerPictureBox.Dock = System.Windows.Forms.DockStyle.Bottom;
		this.bannerPictureBox.Image = global::Guna.Charts.Properties.Resources.Banner;
		this.bannerPictureBox.Location = new System.Drawing.Point(0, 150);
		this.bannerPictureBox.Margin = new System.Windows.Forms.Padding(4);
		this.bannerPictureBox.Name = Module.DecipherText("5646464252", "2534473024");
		this.bannerPictureBox.Size = new System.Drawing.Size(478, 46);
		this.bannerPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
		this.bannerPictureBox.TabIndex = 55;
		this.bannerPictureBox.TabStop = false;
		// 
		// detailLink
		// 
		this.detailLink.ActiveLinkColor = System.Drawing.Color.Black;
		this.detailLink.AutoSize = true;
		this.detailLink.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8F);
		this.detailLink.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0, 0);
		this.detailLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline;
		this.detailLink.LinkColor = System.Drawing.Color.White;
		this.detailLink.Location = new System.Drawing.Point(125, 9);
		this.detailLink.Name = Module.DecipherText("2F59124346435E4145", "2ADDA679EF2CDFEFEC");
		this.detailLink.Size = new System.Drawing.Size(54, 13);
		this.detailLink.TabIndex = 54;
		this.detailLink.TabStop = true;
		this.detailLink.Text = Module.DecipherText("666464667C6362", "151465160E6712");
		// 
		// messageLink
		// 
		this.messageLink.ActiveLinkColor = System.Drawing.Color.Black;
		this.messageLink.AutoSize = true;
		this.messageLink.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8F);
		this.messageLink.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0, 0);
		this.messageLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline;
		this.messageLink.LinkColor = System.Drawing.Color.White;
		this.messageLink.Location = new System.Drawing.Point(73, 9);
		this.messageLink.Name = Module.DecipherText("2F5911445E505F5E5H", "2AE8DC4622623912FC");
		this.messageLink.Size = new System.Drawing.Size(49, 13);
		this.messageLink.TabIndex = 53;
		this.messageLink.TabStop = true;
		this.messageLink.Text = Module.DecipherText("66637C740C7G72", "16137C05087B01");
		// 
		// titleLink
		// 
		this.titleLink.ActiveLinkColor = System.Drawing.Color.Black;
		this.titleLink.AutoSize = true;
		this.titleLink.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8F);
		this.titleLink.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0, 0);
		this.titleLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline;
		this.titleLink.LinkColor = System.Drawing.Color.White;
		this.titleLink.Location = new System.Drawing.Point(31, 9);
		this.titleLink.Name = Module.DecipherText("2F5909582957", "2A2A7D292C50");
		this.titleLink.Size = new System.Drawing.Size(39, 13);
		this.titleLink.TabIndex = 52;
		this.titleLink.TabStop = true;
		this.titleLink.Text = Module.DecipherText("0F7H0872", "0E0E7803");
		// 
		// logoPictureBox
		// 
		this.logoPictureBox.Image = ((System.Drawing.Image)(resources.GetObject(Module.DecipherText("2H515F5D6H7D55572152", "2F8DF78B8B093DE1A14E"))));
		this.logoPictureBox.Location = new System.Drawing.Point(10, 7);
		this.logoPictureBox.Margin = new System.Windows.Forms.Padding(4);
		this.logoPictureBox.Name = Module.DecipherText("2H515F5D", "2F225A28");
		this.logoPictureBox.Size = new System.Drawing.Size(15, 18);
		this.logoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
		this.logoPictureBox.TabIndex = 51;
		this.logoPictureBox.TabStop = false;
		// 
		// subtitleLabel
		// 
		this.subtitleLabel.AutoSize = true;
		this.subtitleLabel.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 9F);
		this.subtitleLabel.Location = new System.Drawing.Point(37, 96);
		this.subtitleLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
		this.subtitleLabel.Name = Module.DecipherText("2F5077524251415C42415H5E5C", "2A237123325634284532285A28");
		this.subtitleLabel.Size = new System.Drawing.Size(259, 15);
		this.subtitleLabel.TabIndex = 16;
		this.subtitleLabel.Text = Module.DecipherText("665G215443571743405C465H5256114F58474D135D5E20575E415111515632532E584313405911454D5F25574146555616", "162D5027325066314729375C2224153F2E403461592F225028325066255032205C2A3215322E1536335A25244635245168");
		// 
		// titleLabel
		// 
		this.titleLabel.AutoSize = true;
		this.titleLabel.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 16F);
		this.titleLabel.Location = new System.Drawing.Point(35, 63);
		this.titleLabel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
		this.titleLabel.Name = Module.DecipherText("2F50675H455G23", "2A23612F355923");
		this.titleLabel.Size = new System.Drawing.Size(233, 30);
		this.titleLabel.TabIndex = 15;
		this.titleLabel.Text = Module.DecipherText("76465C546E715H5734434512125D5G7258415H40", "011A4947974274D2FD5055DA2CE1C7D35F36668B");
		// 
		// retryLabel
		// 
		this.retryLabel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
		this.retryLabel.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 10F, System.Drawing.FontStyle.Bold);
		this.retryLabel.Location = new System.Drawing.Point(438, 0);
		this.retryLabel.Name = Module.DecipherText("2F5352505D65525D30", "2A4279907C45FE0051");
		this.retryLabel.Size = new System.Drawing.Size(40, 30);
		this.retryLabel.TabIndex = 56;
		this.retryLabel.Text = Module.DecipherText("06", "76");
		this.retryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
		this.retryLabel.Visible = false;
		// 
		// closeButton
		// 
		this.closeButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
		this.closeButton.CustomColor = System.Drawing.Color.White;
		this.closeButton.Location = new System.Drawing.Point(438, 0);
		this.closeButton.Name = Module.DecipherText("565G2D4620515957724043462G5E", "258C83765C4E095E886F7EE50E34");
		this.closeButton.Size = new System.Drawing.Size(40, 30);
		this.closeButton.TabIndex = 46;
		this.closeButton.UseVisualStyleBackColor = true;
		this.closeButton.Visible = false;
		this.closeButton.Click += new System.EventHandler(this.CloseButton_Click);
		// 
		// MainForm
		// 
		this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
		this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
		this.BackColor = System.Drawing.Color.Silver;
		this.ClientSize = new System.Drawing.Size(480, 640);
		this.Controls.Add(this.contentPanel);
		this.Controls.Add(this.headerPanel);
		this.Controls.Add(this.footerLabel);
		this.Font = new System.Drawing.Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 9F);
		this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
		this.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
		this.MaximizeBox = false;
		this.MinimizeBox = false;
		this.Name = Module.DecipherText("0F5D5D5058415C5E217259402D", "0AC863EC1F17E3C9785F672D3D");
		this.Padding = new System.Windows.Forms.Padding(1);
		this.Text = Module.DecipherText("0F5D5D5058415C5E217259402D", "0AC863EC1F17E3C9785F672D3D");
		this.summaryPanel.ResumeLayout(false);
		this.summaryPanel.PerformLayout();
		this.detailsPanel.ResumeLayout(false);
		this.detailsPanel.PerformLayout();
		this.contentPanel.ResumeLayout(false);
		this.headerPanel.ResumeLayout(false);
		this.headerPanel.PerformLayout();
		((System.ComponentModel.ISupportInitialize)(this.bannerPictureBox)).EndInit();
		((System.ComponentModel.ISupportInitialize)(this.logoPictureBox)).EndInit();
		this.ResumeLayout(false);
	}
}
