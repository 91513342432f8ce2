/*
 * A Windows Forms form that carries licensing state, such as key, server address, product details,
 * device and activation identifiers and status, together with delegates that outside code assigns.
 * These delegates count attempts, supply settings, check connectivity and receive status,
 * completion and error notifications. Each property reads or writes its backing field directly
 * with no validation, so unset values stay null or zero. Invoking an unset delegate throws
 * NullReferenceException. Two virtual hooks have empty bodies for subclasses to override.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

internal class LicensingForm : Form
{
    private Color _brandColor;
    private string _licenseKey;
    private string _serverUrl;
    private string _productName;
    /// <summary>
    /// Defaults to 0 until assigned.
    /// </summary>
    private int _statusCode;
    private string _statusMessage;
    private string _email;
    private string _token;
    private string _productVersion;
    private string _activationCode;
    private string _deviceId;
    /// <summary>
    /// Stored only; this class never invokes any of the delegates it holds.
    /// </summary>
    private Func<int> _attemptCounter;
    private Func<Dictionary<string, string>> _settingsProvider;
    private Func<bool> _connectionCheck;
    private Action<string, string> _statusChangedHandler;
    private Action _completedHandler;
    private Action<string> _errorHandler;

    #region Properties
    internal Color BrandColor
    {
        get { return _brandColor; }
        set { _brandColor = value; }
    }

    internal string LicenseKey
    {
        get { return _licenseKey; }
        set { _licenseKey = value; }
    }

    internal string ServerUrl
    {
        get { return _serverUrl; }
        set { _serverUrl = value; }
    }

    /// <summary>
    /// The new modifier hides Control.ProductName, so code holding the form as Form or Control
    /// reaches the base member instead of this field.
    /// </summary>
    internal new string ProductName
    {
        get { return _productName; }
        set { _productName = value; }
    }

    internal int StatusCode
    {
        get { return _statusCode; }
        set { _statusCode = value; }
    }

    internal string StatusMessage
    {
        get { return _statusMessage; }
        set { _statusMessage = value; }
    }

    internal string Email
    {
        get { return _email; }
        set { _email = value; }
    }

    internal string Token
    {
        get { return _token; }
        set { _token = value; }
    }

    /// <summary>
    /// Hides Control.ProductVersion in the same way, so the member used depends on the static type
    /// of the reference.
    /// </summary>
    internal new string ProductVersion
    {
        get { return _productVersion; }
        set { _productVersion = value; }
    }

    internal string ActivationCode
    {
        get { return _activationCode; }
        set { _activationCode = value; }
    }

    internal string DeviceId
    {
        get { return _deviceId; }
        set { _deviceId = value; }
    }

    internal Func<int> AttemptCounter
    {
        get { return _attemptCounter; }
        set { _attemptCounter = value; }
    }

    internal Func<Dictionary<string, string>> SettingsProvider
    {
        get { return _settingsProvider; }
        set { _settingsProvider = value; }
    }

    internal Func<bool> ConnectionCheck
    {
        get { return _connectionCheck; }
        set { _connectionCheck = value; }
    }

    /// <summary>
    /// The empty body makes overriding optional; the base class does nothing on a status change.
    /// </summary>
    internal virtual void OnLicensingChanged(int id, string status)
    { }

    internal virtual void OnLicensingFormLoad()
    { }

    /// <summary>
    /// Takes two strings, unlike the int-and-string OnLicensingChanged hook.
    /// </summary>
    internal Action<string, string> StatusChangedHandler
    {
        get { return _statusChangedHandler; }
        set { _statusChangedHandler = value; }
    }

    internal Action CompletedHandler
    {
        get { return _completedHandler; }
        set { _completedHandler = value; }
    }

    internal Action<string> ErrorHandler
    {
        get { return _errorHandler; }
        set { _errorHandler = value; }
    }
    #endregion
}
