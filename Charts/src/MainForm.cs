/*
 * Runs a licence activation dialog with two panels that fill the same content area: an entry panel
 * for the e-mail and key, and a details panel that lists licence data read from DataLoader. The
 * OnProgress and OnStateChanged callbacks move themselves onto the UI thread with Invoke before
 * touching any control. OnProgress maps a (code, message) pair to a notice and then calls
 * LoadDetails, which picks the panel and turns the inputs back on. The Activate and Details clicks
 * check input, disable controls and poll Validator on a background task, then call LogAction,
 * ValueChanged or ResetAction. A timer swaps the close glyph for a retry counter while RetryCount
 * is positive.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

internal partial class MainForm : CallbackForm
{
	/// <summary>
	/// InitializeComponent creates this container and passes it to statusTimer's constructor, which
	/// adds the timer to it, so Dispose(true) disposes the timer along with it.
	/// </summary>
	private IContainer components = null;

	#region Design Blocks Start
	private ThemedButton activateButton;

	private HintTextBox emailInput;

	private BorderedPanel headerPanel;

	private HintTextBox licenseKeyInput;

	private KeyValueListControl detailsList;

	private System.Windows.Forms.Panel summaryPanel;
	private System.Windows.Forms.Panel detailsPanel;
	private ThemedButton detailsButton;
	private System.Windows.Forms.Label licenseKeyLabel;
	private System.Windows.Forms.Label emailLabel;
	private System.Windows.Forms.Label subtitleLabel;
	private System.Windows.Forms.Label titleLabel;
	private CrossGlyphControl closeButton;
	private System.Windows.Forms.PictureBox logoPictureBox;
	private System.Windows.Forms.LinkLabel detailLink;
	private System.Windows.Forms.LinkLabel messageLink;
	private System.Windows.Forms.LinkLabel titleLink;
	private System.Windows.Forms.Label footerLabel;
	private System.Windows.Forms.Panel contentPanel;
	/// <summary>
	/// When checked, the form is in e-mail-only mode: UpdateTexts hides the key label and field,
	/// and ActivateButton_Click skips the key check and calls LogAction instead of ValueChanged.
	/// </summary>
	private ColorCheckBox modeCheckBox;
	private System.Windows.Forms.PictureBox bannerPictureBox;
	/// <summary>
	/// InitializeComponent enables this timer with a 200 ms interval, so StatusTimer_Tick runs
	/// about five times a second from the time the form is built.
	/// </summary>
	private System.Windows.Forms.Timer statusTimer;
	/// <summary>
	/// Has the same location and size as closeButton, (438, 0) and 40 by 30, so only one of the two
	/// is visible at a time.
	/// </summary>
	private System.Windows.Forms.Label retryLabel;
	#endregion

	public MainForm()
	{
		InitializeComponent();
		// The link labels auto-size, so each one is placed 5 px to the right of the one before it
		// instead of at its designer x position. With the designer sizes, titleLink at 31 with
		// width 39 ends at 70, which puts messageLink at 75; messageLink's width of 49 then puts
		// detailLink at 129.
		messageLink.Left = titleLink.Right + 5;
		detailLink.Left = messageLink.Right + 5;
	}

	protected override void OnLoad(EventArgs e)
	{
		base.OnLoad(e);
	}

	/// <summary>
	/// Any thread may call this. Invoke runs the same call again on the UI thread and waits for it,
	/// and the return stops the original call from also running the body.
	/// </summary>
	internal override void OnProgress(int code, string message)
	{
		if (InvokeRequired)
		{
			Invoke(new MethodInvoker(() => OnProgress(code, message)));
			return;
		}
		// Each handled code has its own group of LicenseMessages, and every entry is a two-item
		// array holding the title and then the text. A code other than 1, 3 or 4, or a message
		// that matches no branch, shows nothing but still reaches LoadDetails.
		switch (code)
		{
			case 1:
				if (message == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
				{
					ShowNotice(Module.DecipherText("6657464252411071555C59594210505014605F53255F2457", "152447302447660254282F5A3261572361672320562E2451"), Module.DecipherText("66414C0G633C491611131514005G54525G5H585163455F551551565D5G575646285C2F1235381611151G12715150535F5H5E5515355C5F1236475H4C4E13545D27124F5C2311535F30513550595C163D3D1118161D1060402C5E5C5E5515125D285629424116785641422D405816755F54545C5F36402F5035", "12334C7C61384C6115666C15052950252A5C28261532295066225A282F5025355C292F154B4B1566611866025D23225E2F2F5266355D236145342E4D3F615428251532295066275C342442272D59664C3F6661156B6167332F5B2F2F5266165C28255A313215082441312E472D61712F2052282E4632285635"));
				}
				else if (message == Module.DecipherText("0F5D5D50584156702C5D55595654", "0A9F26B3B92E1111F8243E00AC49"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.LicenseBlocked[0], LicenseMessages.ActivationMessages.LicenseBlocked[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567D2842575G5C54", "0A72FE790AB3A94228C8F829CA89"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.LicenseInvalid[0], LicenseMessages.ActivationMessages.LicenseInvalid[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567H274E5H5H465F", "0A7EB02E7D9EE4C9A06DB32D36CC"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.ActivationMaximum[0], LicenseMessages.ActivationMessages.ActivationMaximum[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567E295C734C5C4332502H46", "0A0F19EA529AD5D08F680C6E9EFE76238D1A"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.LicenseNotFound[0], LicenseMessages.ActivationMessages.LicenseNotFound[1]);
				}
				else if (message == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.ActivationServerError[0], LicenseMessages.ActivationMessages.ActivationServerError[1]);
				}
				else if (message == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.NoInternetConnection[0], LicenseMessages.ActivationMessages.NoInternetConnection[1]);
				}
				else if (message == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.ActionServerError[0], LicenseMessages.ActivationMessages.ActionServerError[1]);
				}
				else if (message == Module.DecipherText("665D5550574747", "122858232E4032"))
				{
					ShowNotice(LicenseMessages.ActivationMessages.ActivationTimeout[0], LicenseMessages.ActivationMessages.ActivationTimeout[1]);
				}
				break;
			// In this case a match on the first string only breaks out of the switch. It shows no
			// notice, but LoadDetails below still runs.
			case 3:
				if (message == Module.DecipherText("66465756534146", "15345625244635"))
				{
					break;
				}
				// Codes 1, 3 and 4 all test this same message first and show an inline title and
				// text rather than a LicenseMessages entry.
				if (message == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
				{
					ShowNotice(Module.DecipherText("6657464252411071555C59594210505014605F53255F2457", "152447302447660254282F5A3261572361672320562E2451"), Module.DecipherText("66414C0G633C491611131514005G54525G5H585163455F551551565D5G575646285C2F1235381611151G12715150535F5H5E5515355C5F1236475H4C4E13545D27124F5C2311535F30513550595C163D3D1118161D1060402C5E5C5E5515125D285629424116785641422D405816755F54545C5F36402F5035", "12334C7C61384C6115666C15052950252A5C28261532295066225A282F5025355C292F154B4B1566611866025D23225E2F2F5266355D236145342E4D3F615428251532295066275C342442272D59664C3F6661156B6167332F5B2F2F5266165C28255A313215082441312E472D61712F2052282E4632285635"));
				}
				else if (message == Module.DecipherText("765359592656", "00205C2A2451"))
				{
					ShowNotice(LicenseMessages.DeactivationMessages.DeactivationFailed[0], LicenseMessages.DeactivationMessages.DeactivationFailed[1]);
				}
				else if (message == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
				{
					ShowNotice(LicenseMessages.DeactivationMessages.DeactivationServerError[0], LicenseMessages.DeactivationMessages.DeactivationServerError[1]);
				}
				else if (message == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
				{
					ShowNotice(LicenseMessages.DeactivationMessages.DeactivationNoInternet[0], LicenseMessages.DeactivationMessages.DeactivationNoInternet[1]);
				}
				else if (message == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
				{
					ShowNotice(LicenseMessages.DeactivationMessages.ServerNotFoundError[0], LicenseMessages.DeactivationMessages.ServerNotFoundError[1]);
				}
				else if (message == Module.DecipherText("665D5550574747", "122858232E4032"))
				{
					ShowNotice(LicenseMessages.DeactivationMessages.DeactivationTimeout[0], LicenseMessages.DeactivationMessages.DeactivationTimeout[1]);
				}
				break;
			case 4:
				if (message == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
				{
					ShowNotice(Module.DecipherText("6657464252411071555C59594210505014605F53255F2457", "152447302447660254282F5A3261572361672320562E2451"), Module.DecipherText("66414C0G633C491611131514005G54525G5H585163455F551551565D5G575646285C2F1235381611151G12715150535F5H5E5515355C5F1236475H4C4E13545D27124F5C2311535F30513550595C163D3D1118161D1060402C5E5C5E5515125D285629424116785641422D405816755F54545C5F36402F5035", "12334C7C61384C6115666C15052950252A5C28261532295066225A282F5025355C292F154B4B1566611866025D23225E2F2F5266355D236145342E4D3F615428251532295066275C342442272D59664C3F6661156B6167332F5B2F2F5266165C28255A313215082441312E472D61712F2052282E4632285635"));
				}
				else if (message == Module.DecipherText("0F5D5D50584156702C5D55595654", "0A9F26B3B92E1111F8243E00AC49"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.LicenseKeyBlocked[0], LicenseMessages.LicenseKeyMessages.LicenseKeyBlocked[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567D2842575G5C54", "0A72FE790AB3A94228C8F829CA89"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.InvalidLicenseKey[0], LicenseMessages.LicenseKeyMessages.InvalidLicenseKey[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567H274E5H5H465F", "0A7EB02E7D9EE4C9A06DB32D36CC"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.MaximumActivationReached[0], LicenseMessages.LicenseKeyMessages.MaximumActivationReached[1]);
				}
				else if (message == Module.DecipherText("0F5D5D505841567E295C734C5C4332502H46", "0A0F19EA529AD5D08F680C6E9EFE76238D1A"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.LicenseKeyNotFound[0], LicenseMessages.LicenseKeyMessages.LicenseKeyNotFound[1]);
				}
				else if (message == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.ActivationResponseError[0], LicenseMessages.LicenseKeyMessages.ActivationResponseError[1]);
				}
				else if (message == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.NoInternetConnectionWithKey[0], LicenseMessages.LicenseKeyMessages.NoInternetConnectionWithKey[1]);
				}
				else if (message == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.NotFoundResponseError[0], LicenseMessages.LicenseKeyMessages.NotFoundResponseError[1]);
				}
				else if (message == Module.DecipherText("665D5550574747", "122858232E4032"))
				{
					ShowNotice(LicenseMessages.LicenseKeyMessages.LicenseActivationTimeout[0], LicenseMessages.LicenseKeyMessages.LicenseActivationTimeout[1]);
				}
				break;
		}
		// Runs after every report, whatever the code. It refreshes the panel and turns the inputs
		// and buttons back on that ActivateButton_Click and DetailsButton_Click turned off.
		LoadDetails();
	}

	/// <summary>
	/// Each call creates a new MessageDialog owned by this form. Its caption is built from Path, a
	/// separator and Source, the same way UpdateTexts builds titleLabel.
	/// </summary>
	private void ShowNotice(string title, string text)
	{
		new MessageDialog { Text = Path + Module.DecipherText("16", "66") + Source }.ShowMessage(this, title, text);
	}

	internal override void OnStateChanged()
	{
		if (InvokeRequired)
		{
			Invoke(new MethodInvoker(OnStateChanged));
			return;
		}
		// The form has no border (FormBorderStyle.None), so a left-button press on the header
		// panel is the way to move the window.
		headerPanel.MouseDown += (sender, e) =>
		{
			if (e.Button == MouseButtons.Left)
			{
				WindowUtilities.DragWindow(Handle);
			}
		};
		// Child controls cover most of the header, so each one also starts a drag on mouse-down,
		// and on any button, not only the left one. The close glyph, the check box and the links
		// are skipped so they still receive their own clicks.
		foreach (Control control in headerPanel.Controls)
		{
			if (control is CrossGlyphControl || control is ColorCheckBox || control is LinkLabel)
			{
				continue;
			}
			control.MouseDown += (sender, e) => WindowUtilities.DragWindow(Handle);
		}
		// Fills the rectangle that ContentLayoutHelpers.WithHeight makes from the footer's client
		// area with height 1, in light grey, on each repaint of the footer.
		footerLabel.Paint += (sender, e) =>
		{
			using (SolidBrush brush = new SolidBrush(Color.FromArgb(237, 237, 237)))
			{
				e.Graphics.FillRectangle(brush, ContentLayoutHelpers.WithHeight(footerLabel.ClientRectangle, 1));
			}
		};
		// Each link passes the current value of Title, Message or Detail to Process.Start when it
		// is clicked.
		titleLink.LinkClicked += (sender, e) => Process.Start(Title);
		messageLink.LinkClicked += (sender, e) => Process.Start(Message);
		detailLink.LinkClicked += (sender, e) => Process.Start(Detail);
		// Swaps the purple that InitializeComponent hard-codes for HighlightColor on every accent
		// control. ActivateButton_Click resets the input borders to this same colour after a field
		// passes its check.
		headerPanel.BackColor = HighlightColor;
		activateButton.BackColor = HighlightColor;
		detailsButton.BackColor = HighlightColor;
		licenseKeyInput.FocusBorderColor = HighlightColor;
		emailInput.FocusBorderColor = HighlightColor;
		modeCheckBox.UncheckedColor = HighlightColor;
		modeCheckBox.CheckedColor = HighlightColor;
		WindowUtilities.SetWindowCornerPreference(Handle);
	}

	/// <summary>
	/// Reads the dictionary's status entry. Either of two values gives the Detailed view, and which
	/// of the two it is decides the details button's caption; any other value gives the Summary
	/// view. The indexer throws KeyNotFoundException if the status key is missing. The Detailed
	/// branch of ShowView calls DataLoader a second time.
	/// </summary>
	private void LoadDetails()
	{
		Dictionary<string, string> data = DataLoader();
		if (data[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("7651465F4757", "0722412F3750") || data[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("764D495F475722", "0339452F335022"))
		{
			ShowView(ViewMode.Detailed);
			detailsButton.Text = data[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("764D495F475722", "0339452F335022") ? Module.DecipherText("7673667H6771127417797D66", "0702610F1774120415080E62") : Module.DecipherText("76757574607963706172", "02047405157C10006103");
		}
		else
		{
			ShowView(ViewMode.Summary);
		}
		// Undoes the disabling done by the click handlers, whichever view is now shown, and puts
		// back the activate caption that ActivateButton_Click replaced.
		modeCheckBox.Enabled = true;
		emailInput.Enabled = true;
		licenseKeyInput.Enabled = true;
		activateButton.Enabled = true;
		activateButton.Text = Module.DecipherText("7673667H67711274", "0702610F17741204");
		detailsButton.Enabled = true;
		// With the designer sizes, detailsList ends at 26 + 179 = 205, so the button moves to 225.
		detailsButton.Top = detailsList.Bottom + 20;
	}

	/// <summary>
	/// The e-mail must be non-empty and match WindowUtilities.MatchesPattern. A key is required only
	/// when modeCheckBox is unchecked. A field that fails gets a coral focus border and the focus.
	/// A field that passes gets its normal highlight colour back.
	/// </summary>
	private void ActivateButton_Click(object sender, EventArgs e)
	{
		if (string.IsNullOrEmpty(emailInput.Text) || !WindowUtilities.MatchesPattern(emailInput.Text))
		{
			emailInput.FocusBorderColor = Color.Coral;
			emailInput.Focus();
			emailInput.Select();
			return;
		}
		emailInput.FocusBorderColor = HighlightColor;
		if (string.IsNullOrEmpty(licenseKeyInput.Text) && !modeCheckBox.Checked)
		{
			licenseKeyInput.FocusBorderColor = Color.Coral;
			licenseKeyInput.Focus();
			licenseKeyInput.Select();
			return;
		}
		licenseKeyInput.FocusBorderColor = HighlightColor;
		// The inputs and the button stay disabled until LoadDetails runs again. In the shown code,
		// that happens only from OnProgress.
		modeCheckBox.Enabled = false;
		emailInput.Enabled = false;
		licenseKeyInput.Enabled = false;
		activateButton.Enabled = false;
		activateButton.Text = Module.DecipherText("665G215443571744535E441818", "16A02D4A8AB2D1746500721384");
		// Polls Validator every 100 ms on a pool thread until it returns false; if it is already
		// false, the continuation starts at once. Because the continuation uses
		// TaskScheduler.Default, it reads the input texts and calls the delegates off the UI
		// thread.
		Task.Factory.StartNew(() =>
		{
			while (Validator())
			{
				Thread.Sleep(100);
			}
		}).ContinueWith(task =>
		{
			if (modeCheckBox.Checked)
			{
				LogAction.Invoke(emailInput.Text);
			}
			else
			{
				ValueChanged.Invoke(emailInput.Text, licenseKeyInput.Text);
			}
		}, TaskScheduler.Default);
	}

	/// <summary>
	/// When the status is not the one value tested first, the click only switches back to the
	/// Summary view. Otherwise it waits on Validator the same way as activation and then calls
	/// ResetAction if one is set, leaving the button disabled until LoadDetails turns it back on.
	/// </summary>
	private void DetailsButton_Click(object sender, EventArgs e)
	{
		if (DataLoader()[Module.DecipherText("464754414140", "353554323446")] != Module.DecipherText("7651465F4757", "0722412F3750"))
		{
			ShowView(ViewMode.Summary);
			return;
		}
		detailsButton.Text = Module.DecipherText("665G215443571744535E441818", "16A02D4A8AB2D1746500721384");
		detailsButton.Enabled = false;
		Task.Factory.StartNew(() =>
		{
			while (Validator())
			{
				Thread.Sleep(100);
			}
		}).ContinueWith(task => ResetAction?.Invoke(), TaskScheduler.Default);
	}

	/// <summary>
	/// Sets the texts and the vertical layout for the current mode. With the designer sizes,
	/// e-mail-only mode puts modeCheckBox at 98 + 20 = 118 and activateButton at 137 + 20 = 157.
	/// Otherwise it goes under the key field: the check box at 175 + 20 = 195 and the button at
	/// 234.
	/// </summary>
	private void UpdateTexts()
	{
		titleLabel.Text = Path + Module.DecipherText("16", "66") + Source;
		footerLabel.Text = Path + Module.DecipherText("16", "66") + Source + Module.DecipherText("16", "66") + Label + Module.DecipherText("164H647F5E53245E4D5016775F552H5C5312", "66D54BA7785EF409B8E1549F62E9ABC7595F") + Footer;
		bool emailOnly = modeCheckBox.Checked;
		emailLabel.Text = emailOnly ? Module.DecipherText("765E325143124C5E464315562D532E58105250524350434178", "035C8A2947331414C4E0A261E07C8DA8027F3AECBFBDFE7975") : Module.DecipherText("765E325143124C5E464315433340265E514051165459545C5H13525152402041430G", "032F412333153F2E403461453333562E20462361502B205C2A61542225472332467C");
		subtitleLabel.Text = emailOnly ? Module.DecipherText("665G215443571743405C465H5256114F58474D135258225D5G12405G1543345F2651434051521H", "162D5027325066314729375C2224153F2E403461502B205C2A6141296145342E5623324623251B") : Module.DecipherText("665G215443571743405C465H5256114F58474D135D5E20575E415111515632532E584313405911454D5F25574146555616", "162D5027325066314729375C2224153F2E403461592F225028325066255032205C2A3215322E1536335A25244635245168");
		licenseKeyLabel.Visible = !emailOnly;
		licenseKeyInput.Visible = !emailOnly;
		modeCheckBox.Top = emailOnly ? emailInput.Bottom + 20 : licenseKeyInput.Bottom + 20;
		activateButton.Top = modeCheckBox.Bottom + 20;
	}

	/// <summary>
	/// Setting DialogResult closes the form when it was shown with ShowDialog. The designer makes
	/// this glyph visible only when StatusTimer_Tick finds no retries pending.
	/// </summary>
	private void CloseButton_Click(object sender, EventArgs e)
	{
		DialogResult = DialogResult.OK;
	}

	/// <summary>
	/// UpdateTexts runs first so the entry panel's texts and layout match the check box even when
	/// the Detailed view is shown. Both panels fill contentPanel, so BringToFront and the Visible
	/// flags decide which one is seen.
	/// </summary>
	private void ShowView(ViewMode mode)
	{
		UpdateTexts();
		if (mode == ViewMode.Summary)
		{
			modeCheckBox.Visible = true;
			summaryPanel.BringToFront();
			summaryPanel.Visible = true;
			detailsPanel.Visible = false;
			return;
		}
		Dictionary<string, string> data = DataLoader();
		// Both dates are parsed with the same exact format and a specific culture, so a stored
		// value in any other form makes ParseExact throw FormatException.
		DateTime expiryDate = DateTime.ParseExact(data[Module.DecipherText("564D495F474D02524751", "23388D89A98C4CF2C6AF")], Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"), CultureInfo.CreateSpecificCulture(Module.DecipherText("565E6D646D", "232F181312")));
		DateTime startDate = DateTime.ParseExact(data[Module.DecipherText("564156544457537241", "253350273550220041")], Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"), CultureInfo.CreateSpecificCulture(Module.DecipherText("565E6D646D", "232F181312")));
		// Counts from today's midnight, and the cast truncates toward zero. An expiry stored as
		// tomorrow at midnight gives 1, and one three days in the past gives -3.
		int daysLeft = (int)(expiryDate - DateTime.Now.Date).TotalDays;
		detailsList.AddItem(Module.DecipherText("664754414140", "153554323446"), Module.DecipherText("0F5D5D5058415612", "0A1F714B0648BA90") + data[Module.DecipherText("464754414140", "353554323446")]);
		detailsList.AddItem(Module.DecipherText("765H225E58", "032C542F2D"), data[Module.DecipherText("565H225E58", "232C542F2D")]);
		detailsList.AddItem(Module.DecipherText("0F5D5D50584156122F514H", "0A1ED90432361679CF3570"), data[Module.DecipherText("2F8240AC66C18EADE608", "2ABBCA2ABAC8DE66A3AC")]);
		detailsList.AddItem(Module.DecipherText("76415654445753135441", "05335027355022615432"), startDate.ToString(Module.DecipherText("565651511F125652647E787H7H124E484E49", "229F1A7AF86555C42E1ABEC774FD0FBC9682")));
		detailsList.AddItem(Module.DecipherText("764D495F474D6657524026", "0339452F334C6625543224"), expiryDate.ToString(Module.DecipherText("565651511F125652647E787H7H124E484E49", "229F1A7AF86555C42E1ABEC774FD0FBC9682")));
		// Uses the first format only when more than one day is left, so 1, 0 and negative counts
		// all go through the second format.
		detailsList.AddItem(Module.DecipherText("66575954515E5G5E5H1526533H41", "1498F825F17B551E08E45B55B6C2"), daysLeft > 1 ? string.Format(Module.DecipherText("3H074E145E574H41", "3DFD682DB21429CD"), daysLeft) : string.Format(Module.DecipherText("3H074E145E574H", "3D71486625543F"), daysLeft));
		detailsList.AddItem(Module.DecipherText("7651465F4753325C585D47", "0722412F375432285A2832"), data[Module.DecipherText("46575954515E5G5E5H7421462H4427415D5H5941", "34F339FE12CEC84436404431DDE8B86D1A65E792")] + Module.DecipherText("165F2315", "662E5366") + data[Module.DecipherText("5651465F4753325C585D47", "2722412F375432285A2832")] + Module.DecipherText("1656504359505541", "6625503028562332"));
		// Replaces the subtitle that UpdateTexts set a moment earlier with the status and one more
		// field from the dictionary.
		subtitleLabel.Text = Module.DecipherText("0F5D5D5058415612", "0A1F714B0648BA90") + data[Module.DecipherText("464754414140", "353554323446")] + Module.DecipherText("164H64", "663D15") + data[Module.DecipherText("46415E513451467F555853", "36E897EC5DC42EFFD391BE")];
		modeCheckBox.Visible = false;
		detailsPanel.BringToFront();
		detailsPanel.Visible = true;
		summaryPanel.Visible = false;
	}

	private void ModeCheckBox_CheckedChanged(object sender, EventArgs e)
	{
		UpdateTexts();
	}

	/// <summary>
	/// A positive RetryCount shows the count in the close button's place and hides the close glyph.
	/// Zero or a negative count shows the glyph again, so the window cannot be closed from the
	/// header while retries are pending.
	/// </summary>
	private void StatusTimer_Tick(object sender, EventArgs e)
	{
		bool waiting = RetryCount > 0;
		retryLabel.Text = RetryCount.ToString();
		retryLabel.Visible = waiting;
		closeButton.Visible = !waiting;
	}

	/// <summary>
	/// Summary shows the entry panel and Detailed shows the licence list. Any value other than
	/// Summary takes ShowView's details branch.
	/// </summary>
	private enum ViewMode
	{
		Summary,
		Detailed,
	}
}
