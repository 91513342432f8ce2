using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

public class LicensingTests
{
    private const BindingFlags Private = BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.Static;

    /// <summary>
    /// Replied is passed as the outcome of a request that got an answer. Activate is the action put
    /// in currentAction and echoed in the reply.
    /// </summary>
    private static readonly string Replied = Module.DecipherText("66465756534146", "15345625244635");
    private static readonly string Activate = Module.DecipherText("7651465F47533256", "0722412F37543224");

    private static T Field<T>(object target, string name, Type type = null)
    {
        return (T)(type ?? target.GetType()).GetField(name, Private).GetValue(target);
    }

    private static T WaitFor<T>(Func<T> probe) where T : class
    {
        for (int tries = 0; tries < 300; tries++)
        {
            T found = probe();
            if (found != null)
                return found;
            Thread.Sleep(100);
        }
        throw new TimeoutException();
    }

    /// <summary>
    /// A site that reports design mode, so the component counts as placed on a designer surface.
    /// </summary>
    private sealed class DesignSite : ISite
    {
        public IComponent Component { get; set; }
        public IContainer Container => null;
        public bool DesignMode => true;
        public string Name { get; set; }
        public object GetService(Type serviceType) => null;
    }

    [Fact]
    public void ADesignTimeComponentOpensTheLicensingWindowWhereAnActivationIsRefused()
    {
        var server = LicenseServerStandIn.Start("http://127.0.0.1:8643/");
        Environment.SetEnvironmentVariable("LICENCE_SERVER_URL", "http://127.0.0.1:8643/");
        try
        {
            var component = new Component();
            component.Site = new DesignSite { Component = component };
            // What a chart's page does when it has loaded.
            AppState.G2C1F201A142D0503071E0C = true;

            // Starts the licence manager for this component. Its window appears asynchronously,
            // hence the waits below.
            DesignerBootstrap.InitializeIfRuntime(component);

            object manager = Field<object>(null, "licenseManager", typeof(DesignerBootstrap));
            // Polls until the manager's status form is a visible LicenseForm.
            LicenseForm form = WaitFor(() => Field<LicensingForm>(manager, "LicensingStatusForm") is LicenseForm shown && shown.Visible ? shown : null);
            var activateButton = Field<ThemedButton>(form, "activateButton");
            // The text is set and the click performed on the form's own thread through Invoke.
            form.Invoke((MethodInvoker)(() =>
            {
                Field<WatermarkTextBox>(form, "primaryTextBox").Text = "someone@example.com";
                Field<WatermarkTextBox>(form, "secondaryTextBox").Text = "KEY-1";
                activateButton.PerformClick();
            }));

            MessageDialog dialog = WaitFor(() => Application.OpenForms.OfType<MessageDialog>().FirstOrDefault(shown => shown.Visible));
            // The refusal shows up as a message dialog titled with the first server-error message.
            Assert.Equal(LicenseMessages.ActivationMessages.ActivationServerError[0], Field<Label>(dialog, "titleLabel").Text);
            // Setting DialogResult closes the modal dialog so that the activation can finish.
            dialog.Invoke((MethodInvoker)(() => dialog.DialogResult = DialogResult.OK));

            // The activation has finished once the button is enabled again and StatusCode is below
            // 1. Only then is the form closed.
            WaitFor(() => activateButton.Enabled ? activateButton : null);
            WaitFor(() => form.StatusCode < 1 ? form : null);
            form.Invoke((MethodInvoker)form.Close);
        }
        finally
        {
            Environment.SetEnvironmentVariable("LICENCE_SERVER_URL", null);
            server.Stop();
        }
    }

    /// <summary>
    /// A malformed e-mail, or an empty key without key-only mode, is stopped before anything is
    /// sent. With key-only checked, an empty key goes to ErrorHandler. A valid pair goes to
    /// StatusChangedHandler.
    /// </summary>
    [Theory]
    [InlineData("not-an-e-mail", "KEY-1", false, null)]
    [InlineData("someone@example.com", "", false, null)]
    [InlineData("someone@example.com", "", true, "release")]
    [InlineData("someone@example.com", "KEY-1", false, "activate")]
    public void ActivationChecksTheEmailAndTheKeyBeforeAnythingIsSent(string email, string key, bool keyOnly, string expected)
    {
        string sent = null;
        var done = new ManualResetEventSlim();
        // ConnectionCheck returns false, and each handler records which path ran. Done releases
        // the wait as soon as either handler runs.
        var form = new LicenseForm
        {
            BrandColor = Color.Blue,
            ConnectionCheck = () => false,
            StatusChangedHandler = (e, k) => { sent = "activate"; done.Set(); },
            ErrorHandler = e => { sent = "release"; done.Set(); }
        };
        var primary = Field<WatermarkTextBox>(form, "primaryTextBox");
        var secondary = Field<WatermarkTextBox>(form, "secondaryTextBox");
        primary.Text = email;
        secondary.Text = key;
        Field<ColorCheckBox>(form, "modeCheckBox").Checked = keyOnly;

        typeof(LicenseForm).GetMethod("activateButton_Click", Private).Invoke(form, new object[] { null, EventArgs.Empty });

        // When nothing is expected, the test waits only 500 ms to confirm that no handler runs.
        done.Wait(expected == null ? 500 : 5000);
        Assert.Equal(expected, sent);
        // A bad e-mail turns the e-mail box's hover border coral, while a good one keeps the brand
        // colour.
        Assert.Equal(email.Contains("@") ? Color.Blue : Color.Coral, primary.HoverBorderColor);
        // The key box turns coral only when a valid e-mail led to nothing being sent, which is the
        // case of an empty key without key-only mode.
        Assert.Equal(expected == null && email.Contains("@"), secondary.HoverBorderColor == Color.Coral);
    }

    [Fact]
    public void HandleResponseReportsEachOutcome()
    {
        string noConnection = Module.DecipherText("765F0658585E5E51325E2F5E", "0817F2A51701EA892F4BE723");
        string timeout = Module.DecipherText("665D5550574747", "122858232E4032");
        string unreachable = Module.DecipherText("66574642524173535C5C5844775762502351505721", "15244730244705205B282E410424672320562E2451");
        string serverError = Module.DecipherText("765E3564445G545H5658", "02F0C958F213C0597668");
        var manager = new LicenseManager2(new ItemStyle { Label = "LicensingTests" });
        var reports = new List<string>();
        manager.LicensingChanged += (id, status) => reports.Add(id + ":" + status);
        void Handle(string response, string outcome)
        {
            // Set before every call so that each response is handled as the answer to an
            // activation.
            typeof(LicenseManager2).GetField("currentAction", Private).SetValue(manager, Activate);
            typeof(LicenseManager2).GetMethod("HandleResponse", Private).Invoke(manager, new object[] { response, outcome });
        }

        var reply = new JsonObject();
        reply[Module.DecipherText("464754414140", "353554323446")] = "Refused";
        reply[Module.DecipherText("46574541514047", "34244433244632")] = Activate;
        var body = new JsonObject();
        // The reply object becomes hex UTF-8 text inside an outer object, which is the shape
        // HandleResponse reads.
        body[Module.DecipherText("46574744595F4557", "342446362E5B3524")] = WindowUtilities.DecodeLowerEntry(reply.ToString());

        // The first three have no response text and are each reported as their own outcome. A
        // reply that is not JSON is reported as a server error, and a well-formed reply is
        // reported with its status, Refused.
        Handle("", noConnection);
        Handle("", timeout);
        Handle("", unreachable);
        Handle("Request refused", Replied);
        Handle(body.ToString(), Replied);

        // Every report carries the id 1.
        Assert.Equal(new[] { "1:" + noConnection, "1:" + timeout, "1:" + unreachable, "1:" + serverError, "1:Refused" }, reports);
    }

    [Fact]
    public void AStoredTokenThatCannotBeReadCountsAsNoLicence()
    {
        var record = new JsonObject();
        // A record with a token that is not hex, saved under the label the manager below uses, so
        // that constructing the manager reads this record.
        record[Module.DecipherText("2F5D5D50584156", "2A2856232F4623")] = "not a token";
        record[Module.DecipherText("564745", "293545")] = "key";
        WindowUtilities.SaveRecord("LicensingTests.Token", Module.DecipherText("0F5D5D50584156", "0A2856232F4623"), Module.DecipherText("46011902", "30771B75"), record.ToString());

        var manager = new LicenseManager2(new ItemStyle { Label = "LicensingTests.Token" });

        // Constructing the manager does not throw on the unreadable token. LicenseInfo's status
        // holds the expected value instead.
        Assert.Equal(Module.DecipherText("0H5E30555H5D53", "0F2F43272D5C22"), Field<JsonObject>(manager, "LicenseInfo").GetString("status"));
    }

    [Fact]
    public void TheRequestEncodingReadsBackWhatItWrote()
    {
        // The ü takes two UTF-8 bytes, so the text checks that encoding works on bytes and not on
        // characters.
        string text = "{\"email\":\"über@example.com\"}";
        string encoded = WindowUtilities.DecodeLowerEntry(text);

        // The encoded text must come out lowercase already.
        Assert.Equal(encoded.ToLowerInvariant(), encoded);
        Assert.Equal(text, WindowUtilities.DecodeEntry(encoded));
    }
}
