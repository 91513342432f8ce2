/*
 * Runs a borderless licence dialog with two swappable body panels: an input panel for requesting
 * activation and an info panel listing licence details. OnLicensingFormLoad wires header drags,
 * links and brand colours once the window handle exists. activateButton_Click validates the
 * inputs, disables them, waits on a worker until ConnectionCheck returns false, and then calls
 * ErrorHandler or StatusChangedHandler. OnLicensingChanged shows the message for the reported id
 * and status and then calls LoadLicenseState. LoadLicenseState reads the SettingsProvider
 * dictionary, picks the panel through ApplyLicenseState and re-enables the inputs. A 200 ms timer
 * swaps the close button for a StatusCode counter.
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

internal class LicenseForm : LicensingForm
{
	/// <summary>
	/// Owns statusTimer, so Dispose stops and releases the timer through this container.
	/// </summary>
	private IContainer components;
	private ThemedButton activateButton;
	private WatermarkTextBox primaryTextBox;
	private BorderedPanel headerPanel;
	private WatermarkTextBox secondaryTextBox;
	/// <summary>
	/// Filled row by row in ApplyLicenseState, and its bottom edge positions trialButton in
	/// LoadLicenseState.
	/// </summary>
	private KeyValueListControl licenseInfoBox;
	private Panel loginPanel;
	private Panel infoPanel;
	private ThemedButton trialButton;
	private Label secondaryLabel;
	private Label primaryLabel;
	private Label descriptionLabel;
	private Label titleLabel;
	/// <summary>
	/// Shares its location and size with statusCountLabel, and statusTimer_Tick shows exactly one
	/// of the two.
	/// </summary>
	private CrossGlyphControl closeButton;
	private PictureBox logoPictureBox;
	private LinkLabel productLinkLabel;
	private LinkLabel serverLinkLabel;
	private LinkLabel keyLinkLabel;
	private Label footerLabel;
	private Panel bodyPanel;
	private ColorCheckBox modeCheckBox;
	private PictureBox bannerPictureBox;
	/// <summary>
	/// Enabled in the designer with a 200 ms interval, so it ticks from the moment the form's
	/// message loop runs.
	/// </summary>
	private System.Windows.Forms.Timer statusTimer;
	private Label statusCountLabel;

	/// <summary>
	/// If the labels keep their designer widths of 39 and 49, serverLinkLabel lands at 31 + 39 + 5
	/// = 75 and productLinkLabel at 75 + 49 + 5 = 129.
	/// </summary>
	public LicenseForm()
	{
		InitializeComponent();
		// The link labels are AutoSize, so their widths are only known after InitializeComponent.
		// This chains them left to right with a 5 px gap.
		serverLinkLabel.Left = keyLinkLabel.Right + 5;
		productLinkLabel.Left = serverLinkLabel.Right + 5;
	}

	/// <summary>
	/// Licensing callbacks can arrive on a worker thread, so the call is re-marshalled onto the UI
	/// thread before any control is touched. Invoke blocks the caller until the UI thread has
	/// handled it.
	/// </summary>
	internal override void OnLicensingChanged(int id, string status)
	{
		if (this.InvokeRequired)
		{
			// The lambda captures id and status and re-enters this method on the UI thread, where
			// InvokeRequired is false and the switch runs.
			this.Invoke(new MethodInvoker(() => OnLicensingChanged(id, status)));
			return;
		}

		// The id picks which family of messages applies: 1 uses the activation texts, 3 the
		// deactivation texts, 4 the licence-key texts. Any other id shows nothing and only
		// refreshes the state.
		switch (id)
		{
			// Ids 1 and 4 compare against the same status strings but pick from different message
			// tables, so one status shows LicenseBlocked under 1 and LicenseKeyBlocked under 4.
			case 1:
				// These statuses leave without a dialog. The code after the switch still runs, so
				// the form is reloaded on every path.
				if (status == Module.DecipherText("0F5D5D505841567325405H4456", "0A2856232F4623005632284323")
					|| status == Module.DecipherText("0F5D5D50584156773G445H405654", "0A47F7CBC386805C28C1DBE622C3"))
				{
					break;
				}
				// In each case the status strings are compared in order and only the first match
				// is shown. A status matching none of them shows no message.
				if (status == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
					ShowGeneralStatusMessage();
				else if (status == Module.DecipherText("0F5D5D50584156702C5D55595654", "0A9F26B3B92E1111F8243E00AC49"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.LicenseBlocked[0], LicenseMessages.ActivationMessages.LicenseBlocked[1]);
				else if (status == Module.DecipherText("0F5D5D505841567D2842575G5C54", "0A72FE790AB3A94228C8F829CA89"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.LicenseInvalid[0], LicenseMessages.ActivationMessages.LicenseInvalid[1]);
				else if (status == Module.DecipherText("0F5D5D505841567H274E5H5H465F", "0A7EB02E7D9EE4C9A06DB32D36CC"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.ActivationMaximum[0], LicenseMessages.ActivationMessages.ActivationMaximum[1]);
				else if (status == Module.DecipherText("0F5D5D505841567E295C734C5C4332502H46", "0A0F19EA529AD5D08F680C6E9EFE76238D1A"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.LicenseNotFound[0], LicenseMessages.ActivationMessages.LicenseNotFound[1]);
				else if (status == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.ActivationServerError[0], LicenseMessages.ActivationMessages.ActivationServerError[1]);
				else if (status == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.NoInternetConnection[0], LicenseMessages.ActivationMessages.NoInternetConnection[1]);
				else if (status == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.ActionServerError[0], LicenseMessages.ActivationMessages.ActionServerError[1]);
				else if (status == Module.DecipherText("665D5550574747", "122858232E4032"))
					ShowStatusMessage(LicenseMessages.ActivationMessages.ActivationTimeout[0], LicenseMessages.ActivationMessages.ActivationTimeout[1]);
				break;
			// Deactivation has its own single early-exit status, which differs from the pair used
			// by ids 1 and 4.
			case 3:
				if (status == Module.DecipherText("66465756534146", "15345625244635"))
				{
					break;
				}
				if (status == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
					ShowGeneralStatusMessage();
				else if (status == Module.DecipherText("765359592656", "00205C2A2451"))
					ShowStatusMessage(LicenseMessages.DeactivationMessages.DeactivationFailed[0], LicenseMessages.DeactivationMessages.DeactivationFailed[1]);
				else if (status == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
					ShowStatusMessage(LicenseMessages.DeactivationMessages.DeactivationServerError[0], LicenseMessages.DeactivationMessages.DeactivationServerError[1]);
				else if (status == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
					ShowStatusMessage(LicenseMessages.DeactivationMessages.DeactivationNoInternet[0], LicenseMessages.DeactivationMessages.DeactivationNoInternet[1]);
				else if (status == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
					ShowStatusMessage(LicenseMessages.DeactivationMessages.ServerNotFoundError[0], LicenseMessages.DeactivationMessages.ServerNotFoundError[1]);
				else if (status == Module.DecipherText("665D5550574747", "122858232E4032"))
					ShowStatusMessage(LicenseMessages.DeactivationMessages.DeactivationTimeout[0], LicenseMessages.DeactivationMessages.DeactivationTimeout[1]);
				break;
			// Same early-exit pair and comparison order as id 1, with the licence-key message
			// table.
			case 4:
				if (status == Module.DecipherText("0F5D5D505841567325405H4456", "0A2856232F4623005632284323")
					|| status == Module.DecipherText("0F5D5D50584156773G445H405654", "0A47F7CBC386805C28C1DBE622C3"))
				{
					break;
				}
				if (status == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
					ShowGeneralStatusMessage();
				else if (status == Module.DecipherText("0F5D5D50584156702C5D55595654", "0A9F26B3B92E1111F8243E00AC49"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.LicenseKeyBlocked[0], LicenseMessages.LicenseKeyMessages.LicenseKeyBlocked[1]);
				else if (status == Module.DecipherText("0F5D5D505841567D2842575G5C54", "0A72FE790AB3A94228C8F829CA89"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.InvalidLicenseKey[0], LicenseMessages.LicenseKeyMessages.InvalidLicenseKey[1]);
				else if (status == Module.DecipherText("0F5D5D505841567H274E5H5H465F", "0A7EB02E7D9EE4C9A06DB32D36CC"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.MaximumActivationReached[0], LicenseMessages.LicenseKeyMessages.MaximumActivationReached[1]);
				else if (status == Module.DecipherText("0F5D5D505841567E295C734C5C4332502H46", "0A0F19EA529AD5D08F680C6E9EFE76238D1A"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.LicenseKeyNotFound[0], LicenseMessages.LicenseKeyMessages.LicenseKeyNotFound[1]);
				else if (status == Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.ActivationResponseError[0], LicenseMessages.LicenseKeyMessages.ActivationResponseError[1]);
				else if (status == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.NoInternetConnectionWithKey[0], LicenseMessages.LicenseKeyMessages.NoInternetConnectionWithKey[1]);
				else if (status == Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.NotFoundResponseError[0], LicenseMessages.LicenseKeyMessages.NotFoundResponseError[1]);
				else if (status == Module.DecipherText("665D5550574747", "122858232E4032"))
					ShowStatusMessage(LicenseMessages.LicenseKeyMessages.LicenseActivationTimeout[0], LicenseMessages.LicenseKeyMessages.LicenseActivationTimeout[1]);
				break;
		}

		// This runs after every status, success or failure, so the inputs disabled by
		// activateButton_Click are always turned back on here.
		LoadLicenseState();
	}

	/// <summary>
	/// Shows one fixed title and message pair, used by the same status string under ids 1, 3 and 4.
	/// </summary>
	private void ShowGeneralStatusMessage()
	{
		ShowStatusMessage(
			Module.DecipherText("6657464252411071555C59594210505014605F53255F2457", "152447302447660254282F5A3261572361672320562E2451"),
			Module.DecipherText("66414C0G633C491611131514005G54525G5H585163455F551551565D5G575646285C2F1235381611151G12715150535F5H5E5515355C5F1236475H4C4E13545D27124F5C2311535F30513550595C163D3D1118161D1060402C5E5C5E5515125D285629424116785641422D405816755F54545C5F36402F5035", "12334C7C61384C6115666C15052950252A5C28261532295066225A282F5025355C292F154B4B1566611866025D23225E2F2F5266355D236145342E4D3F615428251532295066275C342442272D59664C3F6661156B6167332F5B2F2F5266165C28255A313215082441312E472D61712F2052282E4632285635"));
	}

	/// <summary>
	/// Each message is a new dialog owned by this form, and its caption joins Email and Token the
	/// same way titleLabel does.
	/// </summary>
	private void ShowStatusMessage(string title, string message)
	{
		new MessageDialog { Text = Email + Module.DecipherText("16", "66") + Token }.ShowMessage(this, title, message);
	}

	/// <summary>
	/// Only defers to the base class, because theming and handler wiring happen in
	/// OnLicensingFormLoad.
	/// </summary>
	protected override void OnLoad(EventArgs e)
	{
		base.OnLoad(e);
	}

	/// <summary>
	/// The handlers are attached with +=, so running this again would attach every handler a second
	/// time.
	/// </summary>
	internal override void OnLicensingFormLoad()
	{
		if (this.InvokeRequired)
		{
			this.Invoke(new MethodInvoker(OnLicensingFormLoad));
			return;
		}

		// The panel itself only drags on the left button, as headerPanel_MouseDown checks.
		headerPanel.MouseDown += new MouseEventHandler(headerPanel_MouseDown);

		// Every header child except the close button, checkbox and links also starts a drag, so
		// clicks on those controls keep their own behaviour.
		foreach (Control control in headerPanel.Controls)
		{
			// These types are skipped so their own clicks are not swallowed by the window drag.
			if (!(control is CrossGlyphControl) && !(control is ColorCheckBox) && !(control is LinkLabel))
			{
				control.MouseDown += new MouseEventHandler(headerControl_MouseDown);
			}
		}

		// The footer paint handler draws on top of the label's normal painting, because it is
		// added as an extra Paint subscriber.
		footerLabel.Paint += new PaintEventHandler(footerLabel_Paint);
		keyLinkLabel.LinkClicked += new LinkLabelLinkClickedEventHandler(keyLinkLabel_LinkClicked);
		serverLinkLabel.LinkClicked += new LinkLabelLinkClickedEventHandler(serverLinkLabel_LinkClicked);
		productLinkLabel.LinkClicked += new LinkLabelLinkClickedEventHandler(productLinkLabel_LinkClicked);
		// The designer colours are replaced with BrandColor at load, so theme changes belong there
		// and not in InitializeComponent.
		headerPanel.BackColor = BrandColor;
		activateButton.BackColor = BrandColor;
		trialButton.BackColor = BrandColor;
		secondaryTextBox.HoverBorderColor = BrandColor;
		primaryTextBox.HoverBorderColor = BrandColor;
		modeCheckBox.UncheckedColor = BrandColor;
		modeCheckBox.CheckedColor = BrandColor;
		// This needs the window handle, so it runs once the form has been created rather than in
		// the constructor.
		WindowUtilities.SetWindowCornerPreference(this.Handle);
	}

	/// <summary>
	/// Picks the panel from the stored plan and then restores the input state that
	/// activateButton_Click turned off. With the designer layout the info box spans 26 to 205, so
	/// trialButton is placed at 225.
	/// </summary>
	private void LoadLicenseState()
	{
		// Every lookup below uses the indexer, so a missing key throws KeyNotFoundException rather
		// than falling back to the trial state.
		Dictionary<string, string> settings = SettingsProvider.Invoke();

		// Either of two plan values counts as licensed. The second one also changes the trial
		// button's caption.
		if (settings[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("7651465F4757", "0722412F3750")
			|| settings[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("764D495F475722", "0339452F335022"))
		{
			// ApplyLicenseState runs before the caption is set, so the caption chosen here is the
			// final one for the licensed panel.
			ApplyLicenseState(LicenseState.Licensed);

			if (settings[Module.DecipherText("464754414140", "353554323446")] == Module.DecipherText("764D495F475722", "0339452F335022"))
			{
				// This caption belongs to the second plan value, and the else branch restores the
				// designer caption for the first.
				trialButton.Text = Module.DecipherText("7673667H6771127417797D66", "0702610F1774120415080E62");
			}
			else
			{
				trialButton.Text = Module.DecipherText("76757574607963706172", "02047405157C10006103");
			}
		}
		else
		{
			ApplyLicenseState(LicenseState.Trial);
		}

		// The controls are enabled on both the licensed and trial paths, so a hidden panel's
		// inputs are ready again when the user switches back.
		modeCheckBox.Enabled = true;
		primaryTextBox.Enabled = true;
		secondaryTextBox.Enabled = true;
		activateButton.Enabled = true;
		activateButton.Text = Module.DecipherText("7673667H67711274", "0702610F17741204");
		trialButton.Enabled = true;
		// The trial button is positioned from the info box's current bottom edge, so the info box
		// must be laid out before this line.
		trialButton.Top = licenseInfoBox.Bottom + 20;
	}

	/// <summary>
	/// Whitespace-only text passes the emptiness test, so for the primary field MatchesPattern
	/// alone decides whether it is accepted.
	/// </summary>
	private void activateButton_Click(object sender, EventArgs e)
	{
		// The primary field must be non-empty and pass MatchesPattern. On failure the border turns
		// coral and focus moves to the field so the user can correct it.
		if (string.IsNullOrEmpty(primaryTextBox.Text) || !WindowUtilities.MatchesPattern(primaryTextBox.Text))
		{
			primaryTextBox.HoverBorderColor = Color.Coral;
			primaryTextBox.Focus();
			primaryTextBox.Select();
			return;
		}

		// A coral border stays until a later click passes the check, when it is reset to
		// BrandColor here.
		primaryTextBox.HoverBorderColor = BrandColor;

		// The secondary field is only required when the mode box is unchecked. Key-only mode sends
		// just the primary text.
		if (string.IsNullOrEmpty(secondaryTextBox.Text) && !modeCheckBox.Checked)
		{
			secondaryTextBox.HoverBorderColor = Color.Coral;
			secondaryTextBox.Focus();
			secondaryTextBox.Select();
			return;
		}

		// The secondary field has no pattern check, so any non-empty text is accepted.
		secondaryTextBox.HoverBorderColor = BrandColor;
		// Inputs stay disabled until OnLicensingChanged calls LoadLicenseState, which prevents a
		// second request while one is running.
		modeCheckBox.Enabled = false;
		primaryTextBox.Enabled = false;
		secondaryTextBox.Enabled = false;
		activateButton.Enabled = false;
		// The busy caption stays until LoadLicenseState resets the button text.
		activateButton.Text = Module.DecipherText("665G215443571744535E441818", "16A02D4A8AB2D1746500721384");

		// The worker polls ConnectionCheck every 100 ms for as long as it returns true, then hands
		// off. If it never returns false, the continuation never runs and the form stays disabled.
		Task.Factory.StartNew(() =>
		{
			// ConnectionCheck is called without a null check, so a missing delegate throws inside
			// the task and the continuation still runs with a faulted task.
			while (ConnectionCheck.Invoke())
			{
				Thread.Sleep(100);
			}
		}).ContinueWith(task =>
		{
			// The continuation runs on the default scheduler, not the UI thread. It reads the text
			// boxes and the checkbox from there, and the handlers it calls must marshal back
			// themselves, as OnLicensingChanged does.
			if (modeCheckBox.Checked)
			{
				// Because modeCheckBox was disabled before the task started, its value here still
				// matches the state at click time.
				ErrorHandler.Invoke(primaryTextBox.Text);
				return;
			}

			// Both field values are sent only in the mode where the secondary field is visible and
			// required.
			StatusChangedHandler.Invoke(primaryTextBox.Text, secondaryTextBox.Text);
		}, TaskScheduler.Default);
	}

	/// <summary>
	/// For the first plan value the button starts background work, and for any other value it
	/// returns to the input panel so a new key can be entered.
	/// </summary>
	private void trialButton_Click(object sender, EventArgs e)
	{
		// Any plan other than this exact value simply switches back to the trial layout, without
		// any background work.
		if (SettingsProvider.Invoke()[Module.DecipherText("464754414140", "353554323446")] != Module.DecipherText("7651465F4757", "0722412F3750"))
		{
			ApplyLicenseState(LicenseState.Trial);
			return;
		}

		// The button shows the same busy caption as activateButton and stays disabled until
		// LoadLicenseState enables it again.
		trialButton.Text = Module.DecipherText("665G215443571744535E441818", "16A02D4A8AB2D1746500721384");
		trialButton.Enabled = false;

		// CompletedHandler is null-checked, so without a subscriber the wait ends with no callback
		// and the button remains disabled.
		Task.Factory.StartNew(() =>
		{
			while (ConnectionCheck.Invoke())
			{
				Thread.Sleep(100);
			}
		}).ContinueWith(task => CompletedHandler?.Invoke(), TaskScheduler.Default);
	}

	/// <summary>
	/// Sets every mode-dependent text and position from modeCheckBox.Checked, so both the checkbox
	/// event and ApplyLicenseState use it to refresh the inputs.
	/// </summary>
	private void UpdateInputLayout()
	{
		// The title and footer repeat the Email and Token pair joined by the same separator used
		// for dialog captions.
		titleLabel.Text = Email + Module.DecipherText("16", "66") + Token;
		// The footer is rebuilt each time the layout updates, so it reflects the current
		// StatusMessage and ProductVersion.
		footerLabel.Text = Email + Module.DecipherText("16", "66") + Token + Module.DecipherText("16", "66") + StatusMessage + Module.DecipherText("164H647F5E53245E4D5016775F552H5C5312", "66D54BA7785EF409B8E1549F62E9ABC7595F") + ProductVersion;

		// Checked means key-only mode, where only the primary field is shown and sent.
		bool keyOnly = modeCheckBox.Checked;

		primaryLabel.Text = keyOnly
			? Module.DecipherText("765E325143124C5E464315562D532E58105250524350434178", "035C8A2947331414C4E0A261E07C8DA8027F3AECBFBDFE7975")
			: Module.DecipherText("765E325143124C5E464315433340265E514051165459545C5H13525152402041430G", "032F412333153F2E403461453333562E20462361502B205C2A61542225472332467C");
		descriptionLabel.Text = keyOnly
			? Module.DecipherText("665G215443571743405C465H5256114F58474D135258225D5G12405G1543345F2651434051521H", "162D5027325066314729375C2224153F2E403461502B205C2A6141296145342E5623324623251B")
			: Module.DecipherText("665G215443571743405C465H5256114F58474D135D5E20575E415111515632532E584313405911454D5F25574146555616", "162D5027325066314729375C2224153F2E403461592F225028325066255032205C2A3215322E1536335A25244635245168");
		// With designer sizes, key-only mode puts the checkbox at 98 + 20 = 118 and the button at
		// 137 + 20 = 157, and two-field mode gives 175 + 20 = 195 and 214 + 20 = 234.
		secondaryLabel.Visible = !keyOnly;
		secondaryTextBox.Visible = !keyOnly;
		// In key-only mode the secondary row is hidden, so the checkbox moves up under the primary
		// box. The activate button then always sits 20 px under the checkbox.
		modeCheckBox.Top = keyOnly ? primaryTextBox.Bottom + 20 : secondaryTextBox.Bottom + 20;
		activateButton.Top = modeCheckBox.Bottom + 20;
	}

	/// <summary>
	/// The close button is hidden whenever StatusCode is positive, so this path can only run once
	/// the counter is cleared.
	/// </summary>
	private void closeButton_Click(object sender, EventArgs e)
	{
		// Setting DialogResult on a modal form closes it.
		DialogResult = DialogResult.OK;
	}

	/// <summary>
	/// Trial returns before reading any settings, so only the licensed path needs the date and plan
	/// keys to be present.
	/// </summary>
	private void ApplyLicenseState(LicenseState state)
	{
		// The input layout is refreshed in both states so labels and footer stay current even when
		// the info panel is shown.
		UpdateInputLayout();

		// The mode checkbox is hidden on the info panel and shown again here with the input panel.
		if (state == LicenseState.Trial)
		{
			modeCheckBox.Visible = true;
			loginPanel.BringToFront();
			loginPanel.Visible = true;
			infoPanel.Visible = false;
			return;
		}

		// Each key below is read with the indexer, so a missing entry throws before any row is
		// added.
		Dictionary<string, string> settings = SettingsProvider.Invoke();

		// Both dates are parsed with the same exact format and a fixed culture, so the stored
		// strings do not depend on the user's locale. A mismatch throws FormatException.
		DateTime expires = DateTime.ParseExact(
			settings[Module.DecipherText("564D495F474D02524751", "23388D89A98C4CF2C6AF")],
			Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"),
			CultureInfo.CreateSpecificCulture(Module.DecipherText("565E6D646D", "232F181312")));
		DateTime issued = DateTime.ParseExact(
			settings[Module.DecipherText("564156544457537241", "253350273550220041")],
			Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"),
			CultureInfo.CreateSpecificCulture(Module.DecipherText("565E6D646D", "232F181312")));

		// Days left counts from today's date with the time stripped, so the figure is whole days
		// up to the expiry date. For example, an expiry of the 20th seen on the 15th gives 5. The
		// cast truncates toward zero, and a past expiry gives zero or a negative number.
		TimeSpan remaining = expires - DateTime.Now.Date;
		// Truncation makes 4.9 days read as 4, though with date-only stored values the span is
		// already whole days.
		int daysLeft = (int)remaining.TotalDays;

		// Rows are added in display order, and this one prefixes a literal to the stored plan
		// value.
		licenseInfoBox.AddItem(Module.DecipherText("664754414140", "153554323446"), Module.DecipherText("0F5D5D5058415612", "0A1F714B0648BA90") + settings[Module.DecipherText("464754414140", "353554323446")]);
		licenseInfoBox.AddItem(Module.DecipherText("765H225E58", "032C542F2D"), settings[Module.DecipherText("565H225E58", "232C542F2D")]);
		licenseInfoBox.AddItem(Module.DecipherText("0F5D5D50584156122F514H", "0A1ED90432361679CF3570"), settings[Module.DecipherText("2F5D5D5058415679234F", "2ABBCA2ABAC8DE66A3AC")]);
		licenseInfoBox.AddItem(Module.DecipherText("76415654445753135441", "05335027355022615432"), issued.ToString(Module.DecipherText("565651511F125652647E787H7H124E484E49", "229F1A7AF86555C42E1ABEC774FD0FBC9682")));
		licenseInfoBox.AddItem(Module.DecipherText("764D495F474D6657524026", "0339452F334C6625543224"), expires.ToString(Module.DecipherText("565651511F125652647E787H7H124E484E49", "229F1A7AF86555C42E1ABEC774FD0FBC9682")));
		// The two formats differ only by their trailing part and are chosen by daysLeft > 1, so 1,
		// 0 and negative values all share the second format.
		licenseInfoBox.AddItem(Module.DecipherText("66575954515E5G5E5H1526533H41", "1498F825F17B551E08E45B55B6C2"), daysLeft > 1
			? string.Format(Module.DecipherText("3H074E145E574H41", "3DFD682DB21429CD"), daysLeft)
			: string.Format(Module.DecipherText("3H074E145E574H", "3D71486625543F"), daysLeft));
		// This row joins two stored values with two literal pieces into a single display string.
		licenseInfoBox.AddItem(Module.DecipherText("7651465F4753325C585D47", "0722412F375432285A2832"),
			settings[Module.DecipherText("46575954515E5G5E5H7421462H4427415D5H5941", "34F339FE12CEC84436404431DDE8B86D1A65E792")]
			+ Module.DecipherText("165F2315", "662E5366")
			+ settings[Module.DecipherText("5651465F4753325C585D47", "2722412F375432285A2832")]
			+ Module.DecipherText("1656504359505541", "6625503028562332"));

		// The description is overwritten here in the licensed state. UpdateInputLayout restores
		// the input text when switching back.
		descriptionLabel.Text = Module.DecipherText("0F5D5D5058415612", "0A1F714B0648BA90")
			+ settings[Module.DecipherText("464754414140", "353554323446")]
			+ Module.DecipherText("164H64", "663D15")
			+ settings[Module.DecipherText("46415E513451467F555853", "36E897EC5DC42EFFD391BE")];

		// The info panel is brought to the front and the input panel hidden, because both fill the
		// same body area.
		modeCheckBox.Visible = false;
		infoPanel.BringToFront();
		infoPanel.Visible = true;
		loginPanel.Visible = false;
	}

	/// <summary>
	/// Toggling the mode only relayouts the inputs, and the field text is kept as typed.
	/// </summary>
	private void modeCheckBox_CheckedChanged(object sender, EventArgs e)
	{
		UpdateInputLayout();
	}

	/// <summary>
	/// statusCountLabel.Text is updated on every tick even while hidden, so it is current when it
	/// appears.
	/// </summary>
	private void statusTimer_Tick(object sender, EventArgs e)
	{
		// A positive StatusCode replaces the close button with the count label in the same spot,
		// so the dialog cannot be closed while it is shown. The timer checks this every 200 ms.
		bool hasStatus = StatusCode > 0;
		// A zero or negative StatusCode hides the label. Because closeButton starts hidden in the
		// designer, it first appears on the first tick, about 200 ms after the timer starts.
		statusCountLabel.Text = StatusCode.ToString();
		closeButton.Visible = !hasStatus;
		statusCountLabel.Visible = hasStatus;
	}

	/// <summary>
	/// components holds statusTimer, so disposing it here stops the ticks that would touch disposed
	/// controls.
	/// </summary>
	protected override void Dispose(bool disposing)
	{
		if (disposing && (components != null))
		{
			components.Dispose();
		}
		base.Dispose(disposing);
	}

	/// <summary>
	/// Builds the layout of a 480 by 640 borderless form with 1 px padding, so the Silver back
	/// colour shows as a border. Docking works from the last added control back, so footer (20) and
	/// header (196) take 216 of the 638 inner pixels, leaving 422 for bodyPanel.
	/// </summary>
	private void InitializeComponent()
	{
		this.components = new Container();
		ComponentResourceManager resources = new ComponentResourceManager(typeof(LicenseForm));
		this.headerPanel = new BorderedPanel();
		this.bannerPictureBox = new PictureBox();
		this.keyLinkLabel = new LinkLabel();
		this.titleLabel = new Label();
		this.productLinkLabel = new LinkLabel();
		this.serverLinkLabel = new LinkLabel();
		this.logoPictureBox = new PictureBox();
		this.descriptionLabel = new Label();
		this.statusCountLabel = new Label();
		this.closeButton = new CrossGlyphControl();
		this.bodyPanel = new Panel();
		this.loginPanel = new Panel();
		this.modeCheckBox = new ColorCheckBox();
		this.secondaryLabel = new Label();
		this.primaryLabel = new Label();
		this.primaryTextBox = new WatermarkTextBox();
		this.activateButton = new ThemedButton();
		this.secondaryTextBox = new WatermarkTextBox();
		this.infoPanel = new Panel();
		this.trialButton = new ThemedButton();
		this.licenseInfoBox = new KeyValueListControl();
		this.statusTimer = new System.Windows.Forms.Timer(this.components);
		this.footerLabel = new Label();
		this.headerPanel.SuspendLayout();
		((ISupportInitialize)(this.bannerPictureBox)).BeginInit();
		((ISupportInitialize)(this.logoPictureBox)).BeginInit();
		this.bodyPanel.SuspendLayout();
		this.loginPanel.SuspendLayout();
		this.infoPanel.SuspendLayout();
		this.SuspendLayout();
		// 
		// headerPanel
		// 
		this.headerPanel.BackColor = Color.FromArgb(132, 62, 249);
		this.headerPanel.Controls.Add(this.bannerPictureBox);
		this.headerPanel.Controls.Add(this.keyLinkLabel);
		this.headerPanel.Controls.Add(this.titleLabel);
		this.headerPanel.Controls.Add(this.productLinkLabel);
		this.headerPanel.Controls.Add(this.serverLinkLabel);
		this.headerPanel.Controls.Add(this.logoPictureBox);
		this.headerPanel.Controls.Add(this.descriptionLabel);
		this.headerPanel.Controls.Add(this.statusCountLabel);
		this.headerPanel.Controls.Add(this.closeButton);
		this.headerPanel.Dock = DockStyle.Top;
		this.headerPanel.ForeColor = Color.White;
		this.headerPanel.Location = new Point(1, 1);
		this.headerPanel.Margin = new Padding(4, 3, 4, 3);
		this.headerPanel.Name = Module.DecipherText("465E0G5225565640", "36F88A12E21C7796");
		this.headerPanel.Size = new Size(478, 196);
		this.headerPanel.TabIndex = 12;
		// 
		// bannerPictureBox
		// 
		this.bannerPictureBox.BackColor = Color.White;
		this.bannerPictureBox.Dock = DockStyle.Bottom;
		this.bannerPictureBox.Image = Guna.Charts.Properties.Resources.Banner;
		this.bannerPictureBox.Location = new Point(0, 150);
		this.bannerPictureBox.Margin = new Padding(4);
		this.bannerPictureBox.Name = Module.DecipherText("5646464252", "2534473024");
		this.bannerPictureBox.Size = new Size(478, 46);
		this.bannerPictureBox.SizeMode = PictureBoxSizeMode.StretchImage;
		this.bannerPictureBox.TabIndex = 55;
		this.bannerPictureBox.TabStop = false;
		// 
		// keyLinkLabel
		// 
		this.keyLinkLabel.ActiveLinkColor = Color.Black;
		this.keyLinkLabel.AutoSize = true;
		this.keyLinkLabel.Font = new Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8f);
		this.keyLinkLabel.ForeColor = Color.FromArgb(0, 0, 0, 0);
		this.keyLinkLabel.LinkBehavior = LinkBehavior.HoverUnderline;
		this.keyLinkLabel.LinkColor = Color.White;
		this.keyLinkLabel.Location = new Point(31, 9);
		this.keyLinkLabel.Name = Module.DecipherText("2F5909582957", "2A2A7D292C50");
		this.keyLinkLabel.Size = new Size(39, 13);
		this.keyLinkLabel.TabIndex = 52;
		this.keyLinkLabel.TabStop = true;
		this.keyLinkLabel.Text = Module.DecipherText("0F7H0872", "0E0E7803");
		// 
		// titleLabel
		// 
		this.titleLabel.AutoSize = true;
		this.titleLabel.Font = new Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 16f);
		this.titleLabel.Location = new Point(35, 63);
		this.titleLabel.Margin = new Padding(4, 0, 4, 0);
		this.titleLabel.Name = Module.DecipherText("2F50675H455G23", "2A23612F355923");
		this.titleLabel.Size = new Size(233, 30);
		this.titleLabel.TabIndex = 15;
		this.titleLabel.Text = Module.DecipherText("76465C546E715H5734434512125D5G7258415H40", "01D05E469565CB527CCEE3FCFE5D91D116A97F9B");
		// 
		// productLinkLabel
		// 
		this.productLinkLabel.ActiveLinkColor = Color.Black;
		this.productLinkLabel.AutoSize = true;
		this.productLinkLabel.Font = new Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8f);
		this.productLinkLabel.ForeColor = Color.FromArgb(0, 0, 0, 0);
		this.productLinkLabel.LinkBehavior = LinkBehavior.HoverUnderline;
		this.productLinkLabel.LinkColor = Color.White;
		this.productLinkLabel.Location = new Point(125, 9);
		this.productLinkLabel.Name = Module.DecipherText("2F59124346435E4145", "2A1A9682C28428C3B9");
		this.productLinkLabel.Size = new Size(54, 13);
		this.productLinkLabel.TabIndex = 54;
		this.productLinkLabel.TabStop = true;
		this.productLinkLabel.Text = Module.DecipherText("666464667C6362", "151465160E6712");
		// 
		// serverLinkLabel
		// 
		this.serverLinkLabel.ActiveLinkColor = Color.Black;
		this.serverLinkLabel.AutoSize = true;
		this.serverLinkLabel.Font = new Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 8f);
		this.serverLinkLabel.ForeColor = Color.FromArgb(0, 0, 0, 0);
		this.serverLinkLabel.LinkBehavior = LinkBehavior.HoverUnderline;
		this.serverLinkLabel.LinkColor = Color.White;
		this.serverLinkLabel.Location = new Point(73, 9);
		this.serverLinkLabel.Name = Module.DecipherText("2F5911445E505F5E5H", "2A212F45186E4D78DE");
		this.serverLinkLabel.Size = new Size(49, 13);
		this.serverLinkLabel.TabIndex = 53;
		this.serverLinkLabel.TabStop = true;
		this.serverLinkLabel.Text = Module.DecipherText("66637C740C7G72", "16137C05087B01");
		// 
		// logoPictureBox
		// 
		this.logoPictureBox.Image = (Image)resources.GetObject(Module.DecipherText("2H515F5D6H7D55572152", "2F65C2530E92EE82B09E"));
		this.logoPictureBox.Location = new Point(10, 7);
		this.logoPictureBox.Margin = new Padding(4);
		this.logoPictureBox.Name = Module.DecipherText("2H515F5D", "2F225A28");
		this.logoPictureBox.Size = new Size(15, 18);
		this.logoPictureBox.SizeMode = PictureBoxSizeMode.AutoSize;
		this.logoPictureBox.TabIndex = 51;
		this.logoPictureBox.TabStop = false;
		// 
		// descriptionLabel
		// 
		this.descriptionLabel.AutoSize = true;
		this.descriptionLabel.Font = new Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 9f);
		this.descriptionLabel.Location = new Point(37, 96);
		this.descriptionLabel.Margin = new Padding(4, 0, 4, 0);
		this.descriptionLabel.Name = Module.DecipherText("2F5077524251415C42415H5E5C", "2A237123325634284532285A28");
		this.descriptionLabel.Size = new Size(259, 15);
		this.descriptionLabel.TabIndex = 16;
		this.descriptionLabel.Text = Module.DecipherText("665G215443571743405C465H5256114F58474D135D5E20575E415111515632532E584313405911454D5F25574146555616", "162D5027325066314729375C2224153F2E403461592F225028325066255032205C2A3215322E1536335A25244635245168");
		// 
		// statusCountLabel
		// 
		this.statusCountLabel.Anchor = AnchorStyles.Top | AnchorStyles.Right;
		this.statusCountLabel.Font = new Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 10f, FontStyle.Bold);
		this.statusCountLabel.Location = new Point(438, 0);
		this.statusCountLabel.Name = Module.DecipherText("2F5352505D65525D30", "2A194C6C2C1B3BD5E6");
		this.statusCountLabel.Size = new Size(40, 30);
		this.statusCountLabel.TabIndex = 56;
		this.statusCountLabel.Text = Module.DecipherText("06", "76");
		this.statusCountLabel.TextAlign = ContentAlignment.MiddleCenter;
		this.statusCountLabel.Visible = false;
		// 
		// closeButton
		// 
		this.closeButton.Anchor = AnchorStyles.Top | AnchorStyles.Right;
		this.closeButton.IdleColor = Color.White;
		this.closeButton.Location = new Point(438, 0);
		this.closeButton.Name = Module.DecipherText("565G2D4620515957724043462G5E", "25656D7DD1F2CF3E11B5313F051F");
		this.closeButton.Size = new Size(40, 30);
		this.closeButton.TabIndex = 46;
		this.closeButton.UseVisualStyleBackColor = true;
		this.closeButton.Visible = false;
		this.closeButton.Click += new EventHandler(this.closeButton_Click);
		// 
		// bodyPanel
		// 
		this.bodyPanel.Controls.Add(this.loginPanel);
		this.bodyPanel.Controls.Add(this.infoPanel);
		this.bodyPanel.Dock = DockStyle.Fill;
		this.bodyPanel.Location = new Point(1, 197);
		this.bodyPanel.Name = Module.DecipherText("46535G502G01", "36205B232D06");
		this.bodyPanel.Size = new Size(478, 422);
		this.bodyPanel.TabIndex = 18;
		// 
		// loginPanel
		// 
		this.loginPanel.BackColor = Color.White;
		this.loginPanel.Controls.Add(this.modeCheckBox);
		this.loginPanel.Controls.Add(this.secondaryLabel);
		this.loginPanel.Controls.Add(this.primaryLabel);
		this.loginPanel.Controls.Add(this.primaryTextBox);
		this.loginPanel.Controls.Add(this.activateButton);
		this.loginPanel.Controls.Add(this.secondaryTextBox);
		this.loginPanel.Dock = DockStyle.Fill;
		this.loginPanel.ForeColor = Color.FromArgb(64, 64, 64);
		this.loginPanel.Location = new Point(0, 0);
		this.loginPanel.Margin = new Padding(4, 3, 4, 3);
		this.loginPanel.Name = Module.DecipherText("465E2C745C445G4453405G40", "367E4C2321E4C9A2C14EB56A");
		this.loginPanel.Size = new Size(478, 422);
		this.loginPanel.TabIndex = 15;
		// 
		// modeCheckBox
		// 
		this.modeCheckBox.AutoSize = true;
		this.modeCheckBox.UncheckedColor = Color.FromArgb(132, 62, 249);
		this.modeCheckBox.CheckedColor = Color.FromArgb(132, 62, 249);
		this.modeCheckBox.CheckMarkColor = Color.White;
		this.modeCheckBox.CheckSize = new Size(16, 16);
		this.modeCheckBox.FillColor = Color.White;
		this.modeCheckBox.BorderColor = Color.LightGray;
		this.modeCheckBox.Location = new Point(37, 188);
		this.modeCheckBox.Name = Module.DecipherText("56591544585258", "252A613428542A");
		this.modeCheckBox.Size = new Size(112, 19);
		this.modeCheckBox.TabIndex = 17;
		this.modeCheckBox.Text = Module.DecipherText("665745415140471240465H525G165C5148", "1424443324463261413428542A615E2338");
		this.modeCheckBox.UseVisualStyleBackColor = true;
		this.modeCheckBox.CheckedChanged += new EventHandler(this.modeCheckBox_CheckedChanged);
		// 
		// secondaryLabel
		// 
		this.secondaryLabel.AutoSize = true;
		this.secondaryLabel.Location = new Point(37, 116);
		this.secondaryLabel.Margin = new Padding(4, 0, 4, 0);
		this.secondaryLabel.Name = Module.DecipherText("2F507H5G5C572841577G554D", "2AA30BA6E36A89B00A35F756");
		this.secondaryLabel.Size = new Size(71, 15);
		this.secondaryLabel.TabIndex = 15;
		this.secondaryLabel.Text = Module.DecipherText("0F5D5D50584156120F514H08", "0ACF6459E623305C68B07961");
		// 
		// primaryLabel
		// 
		this.primaryLabel.AutoSize = true;
		this.primaryLabel.Location = new Point(37, 39);
		this.primaryLabel.Margin = new Padding(4, 0, 4, 0);
		this.primaryLabel.Name = Module.DecipherText("2F50765C515D2G", "2A23702B205C2A");
		this.primaryLabel.Size = new Size(190, 15);
		this.primaryLabel.TabIndex = 14;
		this.primaryLabel.Text = Module.DecipherText("765E325143124C5E464315433340265E514051165459545C5H13525152402041430G", "032F412333153F2E403461453333562E20462361502B205C2A61542225472332467C");
		// 
		// primaryTextBox
		// 
		this.primaryTextBox.HoverBorderColor = Color.FromArgb(132, 63, 249);
		this.primaryTextBox.BorderColor = Color.FromArgb(237, 237, 237);
		this.primaryTextBox.Font = new Font(Module.DecipherText("76535E5E5D402H", "0520592F23472F"), 9f);
		this.primaryTextBox.Location = new Point(37, 59);
		this.primaryTextBox.Margin = new Padding(4, 3, 4, 3);
		this.primaryTextBox.Name = Module.DecipherText("2F5D5D50584156772D555H5G", "2A2856232F46230458272859");
		this.primaryTextBox.ContentPadding = new Padding(12);
		this.primaryTextBox.CueColor = Color.FromArgb(156, 156, 156);
		this.primaryTextBox.CueText = Module.DecipherText("5618211D125E50595H75225F28532E5D6E53595H", "23B9296B48BB259CA899DFAD62DA0A33A6CB2B70");
		this.primaryTextBox.Size = new Size(404, 39);
		this.primaryTextBox.TabIndex = 11;
		this.primaryTextBox.Tag = "";
		this.primaryTextBox.MultilineText = "";
		// 
		// activateButton
		// 
		this.activateButton.AutoSize = true;
		this.activateButton.AutoSizeMode = AutoSizeMode.GrowAndShrink;
		this.activateButton.BackColor = Color.FromArgb(132, 62, 249);
		this.activateButton.IdleColor = Color.White;
		this.activateButton.Font = new Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10f);
		this.activateButton.ForeColor = Color.White;
		this.activateButton.Location = new Point(37, 229);
		this.activateButton.Margin = new Padding(4, 3, 4, 3);
		this.activateButton.Name = Module.DecipherText("46574541514047704140425E5E", "34244433244632034032355A28");
		this.activateButton.Padding = new Padding(6);
		this.activateButton.Size = new Size(92, 41);
		this.activateButton.TabIndex = 0;
		this.activateButton.Text = Module.DecipherText("7673667H67711274", "0702610F17741204");
		this.activateButton.UseVisualStyleBackColor = false;
		this.activateButton.Click += new EventHandler(this.activateButton_Click);
		// 
		// secondaryTextBox
		// 
		this.secondaryTextBox.BorderColor = Color.FromArgb(237, 237, 237);
		this.secondaryTextBox.Font = new Font(Module.DecipherText("76535E5E5D402H", "0520592F23472F"), 9f);
		this.secondaryTextBox.HoverBorderColor = Color.FromArgb(132, 63, 249);
		this.secondaryTextBox.Location = new Point(37, 136);
		this.secondaryTextBox.Margin = new Padding(4, 3, 4, 3);
		this.secondaryTextBox.Name = Module.DecipherText("2F5D5D5058415679234F", "2ABBCA2ABAC8DE66A3AC");
		this.secondaryTextBox.ContentPadding = new Padding(12);
		this.secondaryTextBox.CueColor = Color.FromArgb(156, 156, 156);
		this.secondaryTextBox.CueText = Module.DecipherText("5618211D1200610G0671677571766C7475087606717070647577", "236F526861031F790207157171006602060D0776710100660206");
		this.secondaryTextBox.Size = new Size(404, 39);
		this.secondaryTextBox.TabIndex = 13;
		this.secondaryTextBox.Tag = "";
		this.secondaryTextBox.MultilineText = "";
		// 
		// infoPanel
		// 
		this.infoPanel.BackColor = Color.White;
		this.infoPanel.Controls.Add(this.trialButton);
		this.infoPanel.Controls.Add(this.licenseInfoBox);
		this.infoPanel.Dock = DockStyle.Fill;
		this.infoPanel.ForeColor = Color.FromArgb(64, 64, 64);
		this.infoPanel.Location = new Point(0, 0);
		this.infoPanel.Margin = new Padding(4, 3, 4, 3);
		this.infoPanel.Name = Module.DecipherText("465E2C715E44535D5847", "362F5902244127285935");
		this.infoPanel.Size = new Size(478, 422);
		this.infoPanel.TabIndex = 16;
		// 
		// trialButton
		// 
		this.trialButton.AutoSize = true;
		this.trialButton.AutoSizeMode = AutoSizeMode.GrowAndShrink;
		this.trialButton.BackColor = Color.FromArgb(132, 62, 249);
		this.trialButton.IdleColor = Color.White;
		this.trialButton.Font = new Font(Module.DecipherText("6657535C57126E7D1462505E5C52575F51", "1524522924151308151524582F235A2A25"), 10f);
		this.trialButton.ForeColor = Color.White;
		this.trialButton.Location = new Point(40, 223);
		this.trialButton.Margin = new Padding(4, 3, 4, 3);
		this.trialButton.Name = Module.DecipherText("56575556405D43524150014644465H5C", "22245425355C30204123034032355A28");
		this.trialButton.Padding = new Padding(6);
		this.trialButton.Size = new Size(109, 41);
		this.trialButton.TabIndex = 15;
		this.trialButton.Text = Module.DecipherText("76757574607963706172", "02047405157C10006103");
		this.trialButton.UseVisualStyleBackColor = false;
		this.trialButton.Click += new EventHandler(this.trialButton_Click);
		// 
		// licenseInfoBox
		// 
		this.licenseInfoBox.Location = new Point(40, 26);
		this.licenseInfoBox.Margin = new Padding(4, 3, 4, 3);
		this.licenseInfoBox.Name = Module.DecipherText("2F5D5D50584156642H514103", "2AC7B133BE443B1E680B9A23");
		this.licenseInfoBox.Size = new Size(404, 179);
		this.licenseInfoBox.TabIndex = 14;
		this.licenseInfoBox.Text = Module.DecipherText("2F5D5D50584156642H514103", "2AC7B133BE443B1E680B9A23");
		// 
		// statusTimer
		// 
		this.statusTimer.Enabled = true;
		this.statusTimer.Interval = 200;
		this.statusTimer.Tick += new EventHandler(this.statusTimer_Tick);
		// 
		// footerLabel
		// 
		this.footerLabel.BackColor = Color.WhiteSmoke;
		this.footerLabel.Dock = DockStyle.Bottom;
		this.footerLabel.Font = new Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 7f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
		this.footerLabel.ForeColor = Color.Gray;
		this.footerLabel.Location = new Point(1, 619);
		this.footerLabel.Name = Module.DecipherText("2F5075585E465E40", "2A0988AA0901A46D");
		this.footerLabel.Size = new Size(478, 20);
		this.footerLabel.TabIndex = 17;
		this.footerLabel.Text = Module.DecipherText("76465C546E715H5734434512125D5G7258415H401247071H011E0D1D76104E12095F54572E40571178525G565454301740006800", "01D05E469565CB527CCEE3FCFE5D91D116A97F9B1530731B766F066875153A61792F2250283250660C5428205223331530771B76");
		this.footerLabel.TextAlign = ContentAlignment.MiddleCenter;
		// 
		// LicenseForm
		// 
		this.AutoScaleDimensions = new SizeF(7f, 15f);
		this.AutoScaleMode = AutoScaleMode.Font;
		this.BackColor = Color.Silver;
		this.ClientSize = new Size(480, 640);
		this.Controls.Add(this.bodyPanel);
		this.Controls.Add(this.headerPanel);
		this.Controls.Add(this.footerLabel);
		this.Font = new Font(Module.DecipherText("6657535C57126E7D", "1524522924151308"), 9f);
		this.FormBorderStyle = FormBorderStyle.None;
		this.Margin = new Padding(4, 3, 4, 3);
		this.MaximizeBox = false;
		this.MinimizeBox = false;
		this.Name = Module.DecipherText("0F5D5D5058415C5E217259402D", "0A1D24A5E7C10111A4B1A08870");
		this.Padding = new Padding(1);
		this.Text = Module.DecipherText("0F5D5D5058415C5E217259402D", "0A1D24A5E7C10111A4B1A08870");
		this.loginPanel.ResumeLayout(false);
		this.loginPanel.PerformLayout();
		this.infoPanel.ResumeLayout(false);
		this.infoPanel.PerformLayout();
		this.bodyPanel.ResumeLayout(false);
		this.headerPanel.ResumeLayout(false);
		this.headerPanel.PerformLayout();
		((ISupportInitialize)(this.bannerPictureBox)).EndInit();
		((ISupportInitialize)(this.logoPictureBox)).EndInit();
		this.ResumeLayout(false);
	}

	/// <summary>
	/// Drags are only started on mouse-down, so a plain click on the header also goes through
	/// DragWindow.
	/// </summary>
	private void headerPanel_MouseDown(object sender, MouseEventArgs e)
	{
		// Only the left button starts a drag on the panel itself, while child controls start one
		// on any button.
		if (e.Button == MouseButtons.Left)
		{
			WindowUtilities.DragWindow(this.Handle);
		}
	}

	/// <summary>
	/// Attached to every header child that is not a close button, checkbox or link label, such as
	/// the title, description, logo and banner.
	/// </summary>
	private void headerControl_MouseDown(object sender, MouseEventArgs e)
	{
		WindowUtilities.DragWindow(this.Handle);
	}

	/// <summary>
	/// The brush colour matches the text boxes' idle BorderColor, so the footer line and the input
	/// borders share one grey. The brush is disposed after each paint.
	/// </summary>
	private void footerLabel_Paint(object sender, PaintEventArgs e)
	{
		using (var brush = new SolidBrush(Color.FromArgb(237, 237, 237)))
		{
			// This draws a 1 px top border line across the footer.
			e.Graphics.FillRectangle(brush, DrawingExtensions.WithHeight(footerLabel.ClientRectangle, 1));
		}
	}

	/// <summary>
	/// Each link hands its stored property straight to Process.Start, so the property value decides
	/// what opens.
	/// </summary>
	private void keyLinkLabel_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		// Process.Start opens the stored target with the shell's default handler.
		Process.Start(LicenseKey);
	}

	private void serverLinkLabel_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		// Opens ServerUrl the same way the key link opens LicenseKey.
		Process.Start(ServerUrl);
	}

	private void productLinkLabel_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		// Opens ProductName the same way as the other two links.
		Process.Start(ProductName);
	}

	/// <summary>
	/// Trial shows the login inputs, and Licensed shows the info panel.
	/// </summary>
	private enum LicenseState
	{
		/// <summary>
		/// Only Trial is compared in ApplyLicenseState, so any value other than Trial takes the
		/// licensed path.
		/// </summary>
		Trial = 0,
		Licensed = 1,
	}
}
