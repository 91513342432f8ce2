/*
 * Holds fixed names and machine facts for the licensing code: whether the OS build counts as
 * Windows 11, and a machine identifier hashed from four hardware queries. Both computed values are
 * cached in static fields on first read. The other properties read the clock, the machine name and
 * the user name on every access.
 */
using System;
using System.Management;
using System.Security.Cryptography;
using System.Text;
using Microsoft.Win32;

internal static class AppConstants
{
    /// <summary>
    /// The licensing window's name, and the name of the mutex that keeps it to one window.
    /// </summary>
    public const string G2C08 = "LicensingWindow";

    private static bool? _isWindows11;

    private static string _machineId = string.Empty;

    public static bool IsWindows11
    {
        get
        {
            // Computed once. A missing key, a missing value or a failed parse leaves the flag
            // false instead of throwing.
            if (!_isWindows11.HasValue)
            {
                try
                {
                    int build = int.Parse((string)Registry.LocalMachine.OpenSubKey("REGISTRY_KEY_PATH").GetValue("REGISTRY_VALUE_NAME"));
                    // Builds from 22000 upward count as Windows 11, so 22621 gives true and 19045
                    // gives false.
                    _isWindows11 = build >= 22000;
                }
                catch
                {
                    _isWindows11 = false;
                }
            }
            return _isWindows11.GetValueOrDefault();
        }
    }

    public static string MachineId
    {
        get
        {
            if (string.IsNullOrEmpty(_machineId))
            {
                string part1 = GetHardwarePart1();
                string part2 = GetHardwarePart2();
                string part3 = GetHardwarePart3();
                string part4 = GetHardwarePart4();
                string fingerprint = "LABEL_1" + part1 + "LABEL_2" + part2 + "LABEL_3" + part3 + "LABEL_4" + part4;
                MD5CryptoServiceProvider md5 = new MD5CryptoServiceProvider();
                // The 16-byte MD5 digest fills a Guid exactly, so the same hardware answers always
                // give the same upper-case identifier. Four empty parts still produce an
                // identifier.
                Guid guid = new Guid(md5.ComputeHash(Encoding.UTF8.GetBytes(fingerprint)));
                _machineId = guid.ToString().ToUpper();
            }
            return _machineId;
        }
    }

    public static string MachineName
    {
        get { return Environment.MachineName; }
    }

    public static string DateStamp
    {
        get { return DateTime.Now.ToString("DATE_FORMAT"); }
    }

    public static string CurrentTimestamp
    {
        get { return DateTime.Now.ToString(); }
    }

    public static string UserName
    {
        get { return Environment.UserName; }
    }

    private static string QueryHardware(string className, string properties)
    {
        string result = string.Empty;
        // Each comma-separated property is read from every returned object in turn, so values are
        // grouped by property, not by object.
        string[] propertyNames = properties.Split(new char[] { ',' });
        try
        {
            ManagementObjectSearcher searcher = new ManagementObjectSearcher("QUERY_PREFIX" + properties + "QUERY_INFIX" + className);
            ManagementObjectCollection objects = searcher.Get();
            foreach (string propertyName in propertyNames)
            {
                foreach (ManagementBaseObject item in objects)
                {
                    object value = item[propertyName];
                    if (value == null)
                        continue;

                    string text = value.ToString();
                    if (string.IsNullOrWhiteSpace(text))
                        continue;

                    result = result + text + "SEPARATOR";
                }
            }
        }
        catch
        {
        }
        // Trailing spaces and semicolons are trimmed. A failing query returns whatever was
        // gathered before the failure, possibly an empty string.
        return result.TrimEnd(new char[] { ' ', ';' });
    }

    private static string GetHardwarePart1()
    {
        return QueryHardware("CLASS_1", "PROPERTIES_1");
    }

    private static string GetHardwarePart2()
    {
        return QueryHardware("CLASS_2", "PROPERTIES_2");
    }

    private static string GetHardwarePart3()
    {
        return QueryHardware("CLASS_3", "PROPERTIES_3");
    }

    private static string GetHardwarePart4()
    {
        return QueryHardware("CLASS_4", "PROPERTIES_4");
    }
}
