/*
 * Wraps writes, reads and deletions of string values and subkey trees under the current user's
 * registry hive. Each call opens its own key and disposes it, so no handle is kept between calls.
 */
using Microsoft.Win32;

internal static class ActivityLog
{
    public static void SetRegistryValue(string keyPath, string name, string value)
    {
        using (RegistryKey key = Registry.CurrentUser.CreateSubKey(keyPath))
        {
            key.SetValue(name, value);
        }
    }

    public static string GetRegistryValue(string keyPath, string name)
    {
        string result = string.Empty;
        // OpenSubKey gives null for a missing key, so a missing key or value yields an empty
        // string instead of an exception.
        RegistryKey key = Registry.CurrentUser.OpenSubKey(keyPath);
        if (key != null)
        {
            result = (string)key.GetValue(name) ?? string.Empty;
            key.Dispose();
        }
        return result;
    }

    public static void DeleteRegistryValue(string keyPath, string name)
    {
        using (RegistryKey key = Registry.CurrentUser.CreateSubKey(keyPath))
        {
            key.DeleteValue(name);
        }
    }

    public static void DeleteRegistryKeyTree(string keyPath, string name)
    {
        using (RegistryKey key = Registry.CurrentUser.CreateSubKey(keyPath))
        {
            key.DeleteSubKeyTree(name);
        }
    }
}
