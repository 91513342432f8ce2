/*
 * Stores fixed title-and-body message pairs for licensing dialogs, grouped into three nested
 * classes: activation, license-key checks and deactivation. Each field is a two-element string
 * array where index 0 is a short heading and index 1 is the full explanation. The fields are
 * static but not readonly, so any code in the assembly can replace an array or change its entries
 * at runtime. Several pairs in different groups share the same heading, so only the body text
 * tells them apart.
 */
using System;

internal sealed class LicenseMessages
{
    /// <summary>
    /// Messages for activation outcomes such as blocked, invalid, maxed-out, missing, server error,
    /// offline and timeout.
    /// </summary>
    internal sealed class ActivationMessages
    {
        /// <summary>
        /// Code reading element [1] relies on each array having exactly two entries; an array with
        /// fewer entries would throw IndexOutOfRangeException.
        /// </summary>
        internal static string[] LicenseBlocked = new string[] { "License Is Blocked", "Your license key is blocked and you cannot proceed with activation. If you think that this is an error please contact us for assistance." };
        internal static string[] LicenseInvalid = new string[] { "License Is Invalid", "Your license key is invalid. Please verify your key for accuracy and refer to the email you received when you purchased the license key." };
        internal static string[] ActivationMaximum = new string[] { "Activation Maximum Reached", "You have reached your license key activation maximum. If you think that this is an error, please contact us for immediate assistance." };
        internal static string[] LicenseNotFound = new string[] { "License Not Found", "The licensing server cannot find your license key. Please verify that you have provided an accurate license key. Refer to the email you received." };
        /// <summary>
        /// Shares its body opening with ActionServerError below, but only that one quotes an error
        /// code for the user to report.
        /// </summary>
        internal static string[] ActivationServerError = new string[] { "Activation Server Error", "The activation server has encountered an error. Please verify that you have stable internet connection or contact us for immediate assistance." };
        internal static string[] NoInternetConnection = new string[] { "No Internet Connection", "It looks like you are not connected to the internet. Please verify that you have a stable and working internet connection and try again." };
        /// <summary>
        /// The quoted code lets support tell this failure apart from the 404 messages in the other
        /// two groups, which quote different codes.
        /// </summary>
        internal static string[] ActionServerError = new string[] { "Action Server Error", "The activation server has encountered an error. Please ensure your internet is stable. If not resolved, contact us with this code '404_Not_Found'." };
        internal static string[] ActivationTimeout = new string[] { "Activation Timeout", "Your activation window period has timed out. Please verify that your internet connection is stable and working to activate your license key." };
    }

    /// <summary>
    /// Parallel set covering the same outcomes as ActivationMessages with separate wording, so
    /// either set can be shown for the same condition.
    /// </summary>
    internal sealed class LicenseKeyMessages
    {
        internal static string[] LicenseKeyBlocked = new string[] { "License Key Blocked", "Your license key has been blocked. Please contact us for assistance or report tous if you think that this is an error." };
        internal static string[] InvalidLicenseKey = new string[] { "Invalid License Key", "The license key is invalid. Please verify that you have entered a correct license key. You may refer to the email you received." };
        internal static string[] MaximumActivationReached = new string[] { "Maximum Activation Reached", "You have reached the maximum number of allowed activations. If you think that this is an error, please contact us." };
        /// <summary>
        /// Has the same heading as LicenseNotFound in the activation group, even though the field
        /// names differ.
        /// </summary>
        internal static string[] LicenseKeyNotFound = new string[] { "License Not Found", "The license key cannot be found. Please verify your license key for accuracy and refer to the email you received on purchase." };
        /// <summary>
        /// Three arrays in this file use the heading "Activation Server Error", so a caller that
        /// keys on element [0] cannot distinguish them.
        /// </summary>
        internal static string[] ActivationResponseError = new string[] { "Activation Server Error", "The activation server has responded with an activation error. Please ensure you have stable connection and try again." };
        internal static string[] NoInternetConnectionWithKey = new string[] { "No Internet Connection", "It looks like you are not connected to the internet. Please connect to the internet and activate your premium license key." };
        /// <summary>
        /// Quotes '404_Not_Found_Error', which differs from the codes quoted in the activation and
        /// deactivation groups.
        /// </summary>
        internal static string[] NotFoundResponseError = new string[] { "Activation Server Error", "The activation server has responded with a 404 Not Found error. Please report this error to us and quote '404_Not_Found_Error'." };
        internal static string[] LicenseActivationTimeout = new string[] { "Activation Timeout", "Your activation window has timed out. Please ensure that you have stable internet connection and activate your license key." };
    }

    /// <summary>
    /// Messages for deactivation outcomes; several bodies use the word activation even though they
    /// belong to this group.
    /// </summary>
    internal sealed class DeactivationMessages
    {
        internal static string[] DeactivationFailed = new string[] { "Deactivation Failed", "Your license key activation request has failed. Please verify that you have provided a correct license key and try again..." };
        internal static string[] DeactivationServerError = new string[] { "Deactivation Server Error", "Your have encountered a DNS server issue. Please ensure that you have full internet access and try again or contact us for help." };
        internal static string[] DeactivationNoInternet = new string[] { "No Internet Connection", "It looks like you do not have internet access or your connection is too weak. Please verify that you have full internet access." };
        /// <summary>
        /// The heading alone identifies the 404 case here, unlike the activation group, where the
        /// heading is the generic server-error title.
        /// </summary>
        internal static string[] ServerNotFoundError = new string[] { "404 Not Found Error", "Activation server could not be found. Please report to us with this error code '404_Server_Not_Found' for help with your activation." };
        /// <summary>
        /// Uses a heading distinct from the two activation-timeout messages.
        /// </summary>
        internal static string[] DeactivationTimeout = new string[] { "Deactivation Request Timeout", "Your activation window period has timed out. Please retry your activation and ensure that your internet connection is stable." };
    }
}
