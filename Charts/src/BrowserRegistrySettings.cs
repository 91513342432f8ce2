/*
 * Writes per-process Internet Explorer feature-control values into the registry for the running
 * executable. EnableObjectCaching writes the object-caching flag and then the browser emulation
 * mode, both under the current user. SetBrowserEmulation reads the WebBrowser control's major
 * version, picks a matching emulation mode and passes it to WriteBrowserEmulationValue. Both write
 * methods open the feature subkey for writing, create it when it is absent, and store a DWORD
 * named after the current process.
 */
using System;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Diagnostics;

internal sealed class BrowserRegistrySettings
{
	/// <summary>
	/// Wraps one of two top-level registry hives; the private constructor limits callers to
	/// LocalMachine and CurrentUser, and each property read builds a new wrapper.
	/// </summary>
	public sealed class RegistryRoot
	{
		public RegistryKey Key
		{
			get
			{
				return root;
			}
		}
		public static RegistryRoot LocalMachine
		{
			get
			{
				return new RegistryRoot(Registry.LocalMachine);
			}
		}
		public static RegistryRoot CurrentUser
		{
			get
			{
				return new RegistryRoot(Registry.CurrentUser);
			}
		}
		private RegistryRoot(RegistryKey root)
		{
			this.root = root;
		}
		private RegistryKey root;
	}
	/// <summary>
	/// Each number is the DWORD written to FEATURE_BROWSER_EMULATION; a Standards member differs
	/// from its plain counterpart, e.g. 9999 versus 9000.
	/// </summary>
	public enum BrowserEmulationMode
	{
		Emulate7 = 7000,
		Emulate8 = 8000,
		Emulate8Standards = 8888,
		Emulate9 = 9000,
		Emulate9Standards = 9999,
		Emulate10 = 10000,
		Emulate10Standards = 10001,
		Emulate11 = 11000,
		Emulate11Standards = 11001
	}
	/// <summary>
	/// Created once when the class is first used; only its Version is read, in SetBrowserEmulation.
	/// </summary>
	private static readonly WebBrowser browser = new WebBrowser();
	public const string InternetExplorerKey = "Software\\Microsoft\\Internet Explorer";
	public const string BrowserEmulationKey = "Software\\Microsoft\\Internet Explorer\\MAIN\\FeatureControl\\FEATURE_BROWSER_EMULATION";
	public const string ObjectCachingKey = "Software\\Microsoft\\Internet Explorer\\MAIN\\FeatureControl\\FEATURE_OBJECT_CACHING";
	public static void EnableObjectCaching()
	{
		WriteObjectCachingValue(BrowserRegistrySettings.RegistryRoot.CurrentUser, true);
		SetBrowserEmulation(BrowserRegistrySettings.RegistryRoot.CurrentUser);
	}
	public static void SetBrowserEmulation(BrowserRegistrySettings.RegistryRoot root)
	{
		BrowserRegistrySettings.BrowserEmulationMode mode = BrowserRegistrySettings.BrowserEmulationMode.Emulate7;
		int majorVersion = browser.Version.Major;
		// Example: Major 11 or higher writes 11001, Major 9 reaches the switch and writes 9999,
		// and any major below 8 keeps Emulate7, 7000.
		if (majorVersion >= 11)
		{
			mode = BrowserRegistrySettings.BrowserEmulationMode.Emulate11Standards;
		}
		else
		{
			switch (majorVersion)
			{
			case 10:
				mode = BrowserRegistrySettings.BrowserEmulationMode.Emulate10Standards;
				break;
			case 9:
				mode = BrowserRegistrySettings.BrowserEmulationMode.Emulate9Standards;
				break;
			case 8:
				mode = BrowserRegistrySettings.BrowserEmulationMode.Emulate8Standards;
				break;
			}
		}
		WriteBrowserEmulationValue(root, mode);
	}
	public static void WriteBrowserEmulationValue(BrowserRegistrySettings.RegistryRoot root, BrowserRegistrySettings.BrowserEmulationMode mode)
	{
		RegistryKey rootKey = root.Key;
		try
		{
			// Opened writable so SetValue can succeed; a null result means the key is absent, so
			// it is created with read-write access.
			RegistryKey registryKey = rootKey.OpenSubKey(BrowserRegistrySettings.BrowserEmulationKey, true);
			if (registryKey == null)
			{
				registryKey = rootKey.CreateSubKey(BrowserRegistrySettings.BrowserEmulationKey, RegistryKeyPermissionCheck.ReadWriteSubTree);
			}
			try
			{
				// The value name is the process name plus .exe, e.g. a process named Demo writes
				// Demo.exe, so the setting applies per executable.
				registryKey.SetValue(Process.GetCurrentProcess().ProcessName + ".exe", (int)mode, RegistryValueKind.DWord);
			}
			finally
			{
				if (registryKey != null)
				{
					registryKey.Dispose();
				}
			}
		}
		finally
		{
			if (rootKey != null)
			{
				rootKey.Dispose();
			}
		}
	}
	public static void WriteObjectCachingValue(BrowserRegistrySettings.RegistryRoot root, bool enabled)
	{
		RegistryKey rootKey = root.Key;
		try
		{
			RegistryKey registryKey = rootKey.OpenSubKey(BrowserRegistrySettings.ObjectCachingKey, true);
			if (registryKey == null)
			{
				registryKey = rootKey.CreateSubKey(BrowserRegistrySettings.ObjectCachingKey, RegistryKeyPermissionCheck.ReadWriteSubTree);
			}
			try
			{
				// enabled is stored as 1 and disabled as 0.
				registryKey.SetValue(Process.GetCurrentProcess().ProcessName + ".exe", (!enabled) ? 0 : 1, RegistryValueKind.DWord);
			}
			finally
			{
				if (registryKey != null)
				{
					registryKey.Dispose();
				}
			}
		}
		finally
		{
			if (rootKey != null)
			{
				rootKey.Dispose();
			}
		}
	}
}
