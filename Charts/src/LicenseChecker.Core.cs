/*
 * Keeps a per-machine license record, exchanges requests with a licensing server and shows a modal
 * licensing window that can count down before it may be closed. The constructor resolves a stored
 * token into license data through LoadStoredToken and ParseLicense, falling back to
 * CreateDefaultLicense when the record is unusable. SendRequest lets one server request run at a
 * time by moving currentAction off its idle marker; HandleResponse processes the reply, updates
 * LicenseInfo and the saved token, raises LicensingChanged and then restores the idle marker.
 * CheckLicenseStatus reloads the license on a worker once the application is ready, then either
 * sends a deactivate request or opens the window, whose callbacks lead back into the public
 * request methods.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

/// <summary>
/// Holds the license state for one product and coordinates server requests, token storage and the
/// licensing window; several members are touched from worker threads started by
/// Task.Factory.StartNew.
/// </summary>
internal class LicenseManager2
{
    #region Fields

    private string productVersion;
    private string machineId;
    private string machineName;
    /// <summary>
    /// Holds the deciphered idle marker when no request is running, otherwise the action of the
    /// request in flight; SendRequest and RefreshLicenseInfo both wait on or test this value.
    /// </summary>
    private string currentAction;
    private string label;
    private int priority;
    private string subtitle;
    private string tooltip;
    /// <summary>
    /// License data currently in memory, replaced in the constructor, in RefreshLicenseInfo and in
    /// HandleResponse, and read by CheckLicenseStatus and by the window.
    /// </summary>
    private JsonObject LicenseInfo;
    /// <summary>
    /// True only while RefreshLicenseInfo is running, so CheckLicenseStatus does not start a second
    /// refresh.
    /// </summary>
    private bool InRequest;
    private int activationCount;
    private int checkCount;
    private string title;
    private Color tint;
    private string icon;
    private string category;
    private string group;
    /// <summary>
    /// Non-null while RunForm has a window open; reset to null once ShowDialog returns.
    /// </summary>
    private LicensingForm LicensingStatusForm;
    private int maxActivationCount = 1;
    /// <summary>
    /// Evaluated once per instance: 2 when the current year is after 2023, otherwise 1.
    /// </summary>
    private int maxCheckCount = DateTime.Now.Year > 2023 ? 2 : 1;

    /// <summary>
    /// Raised by HandleResponse with a code from GetStatusCode and a message; RunForm subscribes
    /// the window only while the dialog is shown.
    /// </summary>
    public event LicenseChangedHandler LicensingChanged;
    public delegate void LicenseChangedHandler(int id, string status);

    #endregion Fields

    #region Constructor / Deconstructor

    public LicenseManager2(ItemStyle info)
    {
        label = info.Label;
        subtitle = info.Subtitle;
        priority = info.Priority;
        title = info.Title;
        productVersion = Module.DecipherText("46011902", "30771B75");
        tooltip = info.Tooltip;
        icon = info.Icon;
        category = info.Category;
        group = info.Group;
        tint = info.Tint;
        currentAction = Module.DecipherText("0H565950", "0F255923");
        machineId = WindowUtilities.GetMachineId();
        machineName = WindowUtilities.GetMachineName();

        // Must come after label and productVersion are set, because LoadStoredToken uses both to
        // locate the saved record.
        LicenseInfo = ParseLicense(LoadStoredToken());
    }

    #endregion Constructor / Deconstructor

    #region Public Members

    // Shows the licensing window on a worker thread without a countdown
    public void ShowLicenseInBackground()
    {
        // ShowLicensingForm starts its own task again; passing true makes RunForm use a
        // zero-second countdown.
        Task.Factory.StartNew(() => ShowLicensingForm(true));
    }

    // Reloads the stored license and then either rechecks it with the server or shows the licensing window
    public void CheckLicenseStatus()
    {
        if (InRequest)
            return;

        if (LicensingStatusForm != null)
            return;

        // When the stored status equals the value ParseLicense also checks for expiry, the limit
        // is activationCount; for any other status the limit is checkCount.
        if (LicenseInfo.GetString(Module.DecipherText("464754414140", "353554323446")) == Module.DecipherText("7651465F4757", "0722412F3750"))
        {
            if (activationCount >= maxActivationCount)
                return;
        }
        else if (checkCount >= maxCheckCount)
        {
            return;
        }

        // Only checkCount is incremented here, up to maxCheckCount; for example, with a limit of 2
        // and another status, the first two calls proceed and the third returns early.
        if (checkCount < maxCheckCount)
            checkCount++;

        // The continuation runs after RefreshLicenseInfo finishes, whatever its outcome.
        Task.Factory.StartNew(RefreshLicenseInfo).ContinueWith(OnLicenseInfoRefreshed);
    }

    public void ActivateLicense(string email, string licenseKey)
    {
        // Each of the four request methods passes its own action name, which GetStatusCode maps to
        // codes 1 to 4.
        SendRequest(Module.DecipherText("7651465F47533256", "0722412F37543224"), email, licenseKey);
    }

    public void DeactivateLicense(string email, string licenseKey)
    {
        SendRequest(Module.DecipherText("66535E5E5F533257", "1020592F25543224"), email, licenseKey);
    }

    public void ValidateLicense(string email, string licenseKey)
    {
        SendRequest(Module.DecipherText("76575556405D43524150", "02245425355C30204123"), email, licenseKey);
    }

    public void ReleaseActivation(string email)
    {
        // Sends an empty license key; only the email identifies the activation.
        SendRequest(Module.DecipherText("6657454151404766465F575H79544E", "1424443324463215472F20590D244C"), email, string.Empty);
    }

    // Validates the license that is currently held in memory
    public void ValidateStoredLicense()
    {
        // Reads email and key from LicenseInfo under the same field names BuildRequest writes
        // them.
        ValidateLicense(LicenseInfo.GetString(Module.DecipherText("565H225E58", "232C542F2D")), LicenseInfo.GetString(Module.DecipherText("2FAD048A7B51875D92C9", "2ABBCA2ABAC8DE66A3AC")));
    }

    #endregion Public Members

    #region Private Members

    // Sends the request to the server unless another request is still running
    private void SendRequest(string action, string email, string licenseKey)
    {
        // A call made while another request is in flight is dropped without raising any event.
        if (currentAction != Module.DecipherText("0H565950", "0F255923"))
            return;

        // Set before the task starts so that BuildRequest, which runs inside the task, writes this
        // action into the request.
        currentAction = action;

        // Passes tooltip, a dictionary holding the encoded request under the key request, and
        // HandleResponse as the callback to FormSubmitter.G36090F08252B1A16.
        Task.Factory.StartNew(() => FormSubmitter.G36090F08252B1A16(tooltip, new Dictionary<string, string>()
        {
            ["request"] = BuildRequest(email, licenseKey)
        }, new Action<string, string>(HandleResponse)));
    }

    // Processes the server response, updates the stored license and reports the result
    private void HandleResponse(string response, string error)
    {
        // Snapshot of the action in flight; a decoded reply may replace it before the status code
        // is computed.
        string action = currentAction;
        string message = error;

        // Three known error values are passed through unchanged as the message; any other
        // unmatched error is also reported as given.
        if (error == Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723"))
        {
            message = Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723");
        }
        else if (error == Module.DecipherText("665D5550574747", "122858232E4032"))
        {
            message = Module.DecipherText("665D5550574747", "122858232E4032");
        }
        else if (error == Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451"))
        {
            message = Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451");
        }
        else if (error == Module.DecipherText("66465756534146", "15345625244635"))
        {
            // For this error the message starts from a default value and is replaced according to
            // the markers found in the response body.
            message = Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668");

            if (!string.IsNullOrEmpty(response))
            {
                if (response.Contains(Module.DecipherText("060705107H594210005C345F56", "727CF17A102D67A913248A04DD")))
                {
                    message = Module.DecipherText("765F31725G455G56710404", "082E41002E402825017675");
                }
                else if (response.Contains(Module.DecipherText("767G156966637673746964647862677274", "020F661911670903701912610713610305"))
                    || response.Contains(Module.DecipherText("767G156966637673746971797779607H7575667G6H730E7F797976", "02D8F079232E941D670CA9C582C5F8522CCC323902493AFAAC1455"))
                    || response.Contains(Module.DecipherText("7653465F5453325D595D14475F124E5F24124H53534450555E164655421226535C52505H5F5750", "0820432F265432285A2861412961412E241531245736205223614227321525205B2524592A2451")))
                {
                    message = Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668");
                }
                else if (response.Contains(Module.DecipherText("767G156966637673746971797779607H7575667G78680C7G6E756C787364", "0202AF430033675D7C1C709548ECE535D9D9ACEB2B31FDF4B0FB02A95FA7")))
                {
                    message = Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723");
                }
                else if (response.Contains(Module.DecipherText("46574744595F4557", "342446362E5B3524")))
                {
                    try
                    {
                        // The reply is read from a named field of the response, decoded and parsed
                        // into a JsonObject before any state changes.
                        JsonObject reply = WindowUtilities.ToConfig(WindowUtilities.DecodeEntry(WindowUtilities.ReadConfigValue(response, Module.DecipherText("46574744595F4557", "342446362E5B3524"))));

                        // State is updated only when the reply carries a non-empty status field;
                        // otherwise only the message computed above is reported.
                        if (!string.IsNullOrEmpty(reply.GetString(Module.DecipherText("464754414140", "353554323446"))))
                        {
                            action = reply.GetString(Module.DecipherText("46574541514047", "34244433244632"));
                            message = reply.GetString(Module.DecipherText("464754414140", "353554323446"));
                            string token = reply.GetString(Module.DecipherText("2F5D5D5058415600", "2A4480FBFCB033E1"));
                            string tokenKey = reply.GetString(Module.DecipherText("2F5D5D5058415600294046", "2A82FD20DE088EC1F76C48"));
                            // The token and its key retrieve the saved license text; ParseLicense
                            // turns it into the default record if the required fields are empty or
                            // the machine field differs from this machine's name.
                            string stored = WindowUtilities.ReadStoredValue(token, tokenKey);
                            JsonObject license = ParseLicense(stored);
                            string status = license.GetString(Module.DecipherText("464754414140", "353554323446"));

                            // A validate reply keeps the current LicenseInfo, except that this
                            // particular message resets it to the default record; every other
                            // action adopts the parsed license.
                            if (action == Module.DecipherText("76575556405D43524150", "02245425355C30204123"))
                            {
                                if (message == Module.DecipherText("66465756534146", "15345625244635"))
                                    LicenseInfo = CreateDefaultLicense();
                            }
                            else
                            {
                                LicenseInfo = license;
                            }

                            // The token is persisted for two status values; any other status
                            // clears the stored record through ClearToken.
                            if (status == Module.DecipherText("7651465F4757", "0722412F3750") || status == Module.DecipherText("764D495F475722", "0339452F335022"))
                                SaveToken(token, tokenKey);
                            else
                                ClearToken();

                            // activationCount rises after a deactivate reply or this status, never
                            // beyond maxActivationCount, which gates CheckLicenseStatus.
                            if ((action == Module.DecipherText("66535E5E5F533257", "1020592F25543224") || status == Module.DecipherText("7651465F4757", "0722412F3750"))
                                && activationCount < maxActivationCount)
                                activationCount++;

                            // After a deactivate reply whose status is not this value, the window
                            // opens with its countdown.
                            if (action == Module.DecipherText("66535E5E5F533257", "1020592F25543224") && status != Module.DecipherText("7651465F4757", "0722412F3750"))
                                ShowLicensingForm(false);
                        }
                    }
                    catch
                    {
                        // A failure while decoding or parsing only changes the message;
                        // assignments made before the failure remain in place.
                        message = Module.DecipherText("0F5D5D505841567D2842575G5C54", "0A72FE790AB3A94228C8F829CA89");
                    }
                }
            }
        }

        // Listeners run while currentAction still holds the request's action, so ComputeStatusCode
        // reports that request during the event; restoring the idle marker afterwards lets the
        // next SendRequest through.
        RaiseLicensingChanged(GetStatusCode(action), message);
        currentAction = Module.DecipherText("0H565950", "0F255923");
    }

    // Maps a request action to the status code reported to listeners
    private int GetStatusCode(string action)
    {
        if (action == Module.DecipherText("7651465F47533256", "0722412F37543224"))
            return 1;
        if (action == Module.DecipherText("66535E5E5F533257", "1020592F25543224"))
            return 2;
        if (action == Module.DecipherText("76575556405D43524150", "02245425355C30204123"))
            return 3;
        if (action == Module.DecipherText("6657454151404766465F575H79544E", "1424443324463215472F20590D244C"))
            return 4;
        return 0;
    }

    private void ShowLicensingForm(bool silent = false)
    {
        // Runs RunForm on another worker; the default false gives an 11-second countdown.
        Task.Factory.StartNew(() => RunForm(silent));
    }

    private void RaiseLicensingChanged(int id, string status)
    {
        LicensingChanged?.Invoke(id, status);
    }

    // This method generates the license data used when nothing valid is stored
    private JsonObject CreateDefaultLicense()
    {
        // Every text field is empty, except the three date fields, which are set to now in the
        // same format ParseLicense parses, and a fixed status value; remainingActivations is
        // numeric 0.
        JsonObject license = new JsonObject();
        license[Module.DecipherText("464057477957", "333250340851")] = "";
        license["email"] = "";
        license["licenseKey"] = "";
        license["activations"] = "";
        license["createdAt"] = DateTime.Now.ToString(Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"));
        license[Module.DecipherText("2F5343406556575H", "2A2046321250232F")] = DateTime.Now.ToString(Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"));
        license[Module.DecipherText("564D495F474D02524751", "23388D89A98C4CF2C6AF")] = DateTime.Now.ToString(Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"));
        license[Module.DecipherText("46415E51345146674F4553", "36335A22345632154C3624")] = "";
        license["productName"] = "";
        license["licenseType"] = "";
        license["status"] = Module.DecipherText("0H5E30555H5D53", "0F2F43272D5C22");
        license[Module.DecipherText("56534451565F414D", "25204123265A3438")] = "";
        license["remainingActivations"] = 0;
        return license;
    }

    // Parses the stored license and marks it as expired when its end date has passed
    private JsonObject ParseLicense(string text)
    {
        JsonObject license = new JsonObject(text);

        // A record missing either credential field, or bound to another machine name, is replaced
        // by the default record.
        if (string.IsNullOrEmpty(license.GetString(Module.DecipherText("565H225E58", "232C542F2D")))
            || string.IsNullOrEmpty(license.GetString(Module.DecipherText("2FAD048A7B51875D92C9", "2ABBCA2ABAC8DE66A3AC")))
            || license.GetString(Module.DecipherText("5657425F50570H56", "2224432F22500F25")) != WindowUtilities.GetMachineName())
            return CreateDefaultLicense();

        if (license.GetString(Module.DecipherText("464754414140", "353554323446")) == Module.DecipherText("7651465F4757", "0722412F3750"))
        {
            DateTime expiresAt = DateTime.ParseExact(license.GetString(Module.DecipherText("564D495F474D02524751", "23388D89A98C4CF2C6AF")),
                Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"),
                CultureInfo.CreateSpecificCulture(Module.DecipherText("565E6D646D", "232F181312")));
            // The cast truncates, so any remaining time under one whole day marks the record; for
            // example, 0.6 days gives 0 and changes the status, while 3 days keeps it.
            TimeSpan remaining = expiresAt - DateTime.Now.Date;

            if ((int)remaining.TotalDays < 1)
                license[Module.DecipherText("464754414140", "353554323446")] = Module.DecipherText("764D495F475722", "0339452F335022");
        }

        return license;
    }

    // Stores the license token for future reference
    private bool SaveToken(string token, string tokenKey)
    {
        // Empty input stores an empty string under the same label, name and version and returns
        // true without checking SaveRecord.
        if (string.IsNullOrEmpty(token) || string.IsNullOrEmpty(tokenKey))
        {
            WindowUtilities.SaveRecord(label, Module.DecipherText("0F5D5D50584156", "0A2856232F4623"), productVersion, string.Empty);
            return true;
        }

        JsonObject record = new JsonObject();
        // These two field names match the ones LoadStoredToken reads back.
        record[Module.DecipherText("2F5D5D50584156", "2A2856232F4623")] = token;
        record[Module.DecipherText("564745", "293545")] = tokenKey;

        return WindowUtilities.SaveRecord(label, Module.DecipherText("0F5D5D50584156", "0A2856232F4623"), productVersion, record.ToString());
    }

    private bool ClearToken()
    {
        return SaveToken(string.Empty, string.Empty);
    }

    // Reads the stored token and uses it to retrieve the saved license
    private string LoadStoredToken()
    {
        // A missing record, or the empty string stored by ClearToken, yields an empty result.
        string stored = WindowUtilities.LoadRecord(label, Module.DecipherText("0F5D5D50584156", "0A2856232F4623"), productVersion);

        if (string.IsNullOrEmpty(stored))
            return string.Empty;

        string result;

        try
        {
            JsonObject record = new JsonObject(stored);
            string token = record.GetString(Module.DecipherText("2F5D5D50584156", "2A2856232F4623"));
            string tokenKey = record.GetString(Module.DecipherText("564745", "293545"));

            // A token containing this deciphered character is treated as no license.
            if (token.Contains(Module.DecipherText("79", "7C")))
                result = string.Empty;
            else
                result = WindowUtilities.ReadStoredValue(token, tokenKey);
        }
        catch
        {
            // Any parse or read failure yields an empty string instead of throwing to the caller.
            return string.Empty;
        }

        return result;
    }

    // Builds the encoded request that is sent to the server
    private string BuildRequest(string email, string licenseKey)
    {
        // Collects the action, credentials, priority, product version, machine values and two
        // timestamps, one in the fixed format and one from the default DateTime.ToString; the
        // serialized object then goes through WindowUtilities.DecodeLowerEntry.
        JsonObject request = new JsonObject();
        request[Module.DecipherText("46574541514047", "34244433244632")] = currentAction;
        request[Module.DecipherText("565H225E58", "232C542F2D")] = email;
        request[Module.DecipherText("2FAD048A7B51875D92C9", "2ABBCA2ABAC8DE66A3AC")] = licenseKey;
        request[Module.DecipherText("46415E51345146674F45537C56", "363AA5A4020644633F9000AC07")] = priority.ToString();
        request[Module.DecipherText("2F5D5D505841567728535H5E56665147315D5G5E", "2AF3BC913D66028E98657E461036BEAD470D83FF")] = productVersion;
        request[Module.DecipherText("5657425F50570H56", "2224432F22500F25")] = machineId;
        request[Module.DecipherText("2H53535F5H5E207E595827", "2B2A6A6C3955FD15AEC2E4")] = machineName;
        request[Module.DecipherText("2F5F26545C76564621", "2A0D4E56773638485D")] = DateTime.Now.ToString(Module.DecipherText("3H4C414F6G7G0D1D2753", "3F085AB0E52F8F4761C1"));
        request[Module.DecipherText("2F5F26545C7656462163585H52", "2ABE8CD30073E22CBF9EC0AC2C")] = DateTime.Now.ToString();
        return WindowUtilities.DecodeLowerEntry(request.ToString());
    }

    // Waits until the application is ready and no request is running, then reloads the stored license
    private void RefreshLicenseInfo()
    {
        // Waits one second, then polls every 500 ms until AppState.G2C1F201A142D0503071E0C is true
        // and no request is in flight; InRequest stays true for as long as this loop runs.
        InRequest = true;
        Thread.Sleep(1000);

        while (!AppState.G2C1F201A142D0503071E0C || currentAction != Module.DecipherText("0H565950", "0F255923"))
            Thread.Sleep(500);

        LicenseInfo = ParseLicense(LoadStoredToken());
        InRequest = false;
    }

    /// <summary>
    /// The task argument is not read; the outcome depends only on the reloaded LicenseInfo, sending
    /// a deactivate request with its credentials or opening the window.
    /// </summary>
    private void OnLicenseInfoRefreshed(Task task)
    {
        if (LicenseInfo.GetString(Module.DecipherText("464754414140", "353554323446")) == Module.DecipherText("7651465F4757", "0722412F3750"))
            DeactivateLicense(LicenseInfo.GetString(Module.DecipherText("565H225E58", "232C542F2D")), LicenseInfo.GetString(Module.DecipherText("2FAD048A7B51875D92C9", "2ABBCA2ABAC8DE66A3AC")));
        else
            ShowLicensingForm(false);
    }

    // Creates the licensing window and shows it as a dialog; only one instance runs at a time
    private void RunForm(bool silent)
    {
        // One window per instance; the named mutex below also blocks other threads or processes
        // that use the same name.
        if (LicensingStatusForm != null)
            return;

        bool createdNew = false;
        // If createdNew is false another holder already exists, so the mutex is disposed and no
        // window is shown.
        var mutex = new Mutex(true, AppConstants.G2C08, out createdNew);

        if (!createdNew)
        {
            mutex.Dispose();
            return;
        }

        using (mutex)
        {
            // Silent mode gives 0 seconds; otherwise the window counts down from 11, which is also
            // the value set at the next assignment because elapsedTicks is still 0.
            var totalSeconds = silent ? 0 : 11;
            var elapsedTicks = 0;
            var remainingSeconds = 0;
            var lastLocation = Point.Empty;
            var countdownTimer = new System.Windows.Forms.Timer() { Interval = 1000 };
            var fadeTimer = new System.Windows.Forms.Timer() { Interval = 20 };

            LicensingStatusForm = new LicenseForm()
            {
                Name = AppConstants.G2C08,
                StartPosition = FormStartPosition.CenterScreen,
                FormBorderStyle = FormBorderStyle.None
            };

            remainingSeconds = totalSeconds - elapsedTicks;

            //Form Properties
            LicensingStatusForm.Opacity = 0.0;
            LicensingStatusForm.BrandColor = tint;
            LicensingStatusForm.LicenseKey = icon;
            LicensingStatusForm.ServerUrl = category;
            LicensingStatusForm.ProductName = group;
            LicensingStatusForm.Email = label;
            LicensingStatusForm.Token = title;
            LicensingStatusForm.StatusMessage = subtitle;
            LicensingStatusForm.ProductVersion = productVersion;
            LicensingStatusForm.ActivationCode = LicenseInfo.GetString("email");
            LicensingStatusForm.DeviceId = LicenseInfo.GetString("licenseKey");
            LicensingStatusForm.StatusCode = remainingSeconds;

            // Both handlers run in subscription order and the second overwrites Cancel, so closing
            // is refused while remainingSeconds is 1 or more; a silent window can close at once.
            LicensingStatusForm.FormClosing += ((name, args) =>
            {
                args.Cancel = remainingSeconds < totalSeconds;
            });
            LicensingStatusForm.FormClosing += ((name, args) =>
            {
                args.Cancel = remainingSeconds >= 1;
            });

            // Starts the countdown and records the position that fadeTimer restores later.
            LicensingStatusForm.Load += ((name, args) =>
            {
                LicensingStatusForm.TopMost = false;
                countdownTimer.Start();
                LicensingStatusForm.TopMost = true;
                lastLocation = LicensingStatusForm.Location;
            });

            // Each one-second tick increments elapsedTicks; a status of Active zeroes the count,
            // otherwise it is 11 minus elapsedTicks. After 4 ticks the title ends in - 7; at 11
            // the count is dropped from the title and the timer stops. In silent mode the first
            // tick gives -1 and stops it.
            countdownTimer.Tick += ((fName, fArgs) =>
            {
                elapsedTicks += 1;

                if (LicenseInfo.GetString("status") == "Active")
                    remainingSeconds = 0;
                else
                    remainingSeconds = totalSeconds - elapsedTicks;

                LicensingStatusForm.StatusCode = remainingSeconds;

                if (LicensingStatusForm.StatusCode < 1)
                    LicensingStatusForm.Text = label + " " + title + " " + subtitle;
                else
                    LicensingStatusForm.Text = string.Format("{0} {1} {2} - {3}", label, title, subtitle, LicensingStatusForm.StatusCode);

                if (remainingSeconds < 1)
                    countdownTimer.Stop();
            });

            // Adds 0.05 every 20 ms, reaching full opacity after about 20 ticks; from then on it
            // runs every 500 ms, keeping the window restored, on top and at lastLocation while
            // IsDesignerWindowActive returns true, and clearing TopMost otherwise.
            fadeTimer.Tick += ((fitName, fitArgs) =>
            {
                if (LicensingStatusForm.Opacity >= 0.99)
                {
                    if (fadeTimer.Interval != 500)
                        fadeTimer.Interval = 500;

                    if (WindowUtilities.IsDesignerWindowActive())
                    {
                        LicensingStatusForm.TopMost = true;
                        LicensingStatusForm.WindowState = FormWindowState.Normal;
                        LicensingStatusForm.Opacity = 1.0;
                        LicensingStatusForm.Location = lastLocation;
                        Application.DoEvents();
                    }
                    else LicensingStatusForm.TopMost = false;
                }
                else
                {
                    LicensingStatusForm.TopMost = true;

                    double num = LicensingStatusForm.Opacity + 0.05;
                    LicensingStatusForm.Opacity = num > 1.0 ? 1.0 : num;
                }
            });

            //Form event handlers
            LicensingStatusForm.StatusChangedHandler = new Action<string, string>(ActivateLicense);
            LicensingStatusForm.CompletedHandler = new Action(ValidateStoredLicense);
            LicensingStatusForm.ErrorHandler = new Action<string>(ReleaseActivation);
            LicensingStatusForm.SettingsProvider = new Func<Dictionary<string, string>>(GetLicenseDictionary);
            LicensingStatusForm.ConnectionCheck = new Func<bool>(IsNotIdle);
            LicensingStatusForm.AttemptCounter = new Func<int>(ComputeStatusCode);

            // Lets HandleResponse results reach the open window; the handler is removed after the
            // dialog closes.
            LicensingChanged += LicensingStatusForm.OnLicensingChanged;
            LicensingStatusForm.OnLicensingFormLoad();
            LicensingStatusForm.OnLicensingChanged(0, string.Concat("License", LicenseInfo.GetString("status")));

            fadeTimer.Start();
            // Blocks this worker thread in the dialog's message loop, on which both Forms timers
            // tick, until the window closes; clearing LicensingStatusForm afterwards allows a new
            // window.
            LicensingStatusForm.ShowDialog();

            LicensingChanged -= LicensingStatusForm.OnLicensingChanged;
            countdownTimer.Dispose();
            fadeTimer.Dispose();
            LicensingStatusForm = null;
        }
    }

    /// <summary>
    /// Copies each license entry as a string for the window's SettingsProvider.
    /// </summary>
    private Dictionary<string, string> GetLicenseDictionary()
    {
        var values = new Dictionary<string, string>();

        foreach (KeyValuePair<string, object> entry in LicenseInfo)
        {
            values.Add(entry.Key, entry.Value.ToString());
        }

        return values;
    }

    /// <summary>
    /// Compares with the literal Idle rather than the deciphered marker that SendRequest checks.
    /// </summary>
    private bool IsNotIdle()
    {
        return currentAction != "Idle";
    }

    /// <summary>
    /// Reports the code of the request in flight, or 0 when currentAction matches no request
    /// action.
    /// </summary>
    private int ComputeStatusCode()
    {
        return GetStatusCode(currentAction);
    }

    #endregion Private Members
}
