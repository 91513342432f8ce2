using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;

/// <summary>
/// Window, machine and storage help for the licensing windows and the licence manager. The
/// request, reply and stored token use one plain encoding: UTF-8 bytes written as lowercase hex,
/// the stored token also XORed with its key.
/// </summary>
internal static class WindowUtilities
{
	private const int WM_NCLBUTTONDOWN = 0xA1;
	private const int HTCAPTION = 2;
	private const int DWMWA_WINDOW_CORNER_PREFERENCE = 33;
	private const int DWMWCP_ROUND = 2;

	[DllImport("user32.dll")]
	private static extern bool ReleaseCapture();

	[DllImport("user32.dll")]
	private static extern IntPtr SendMessage(IntPtr hWnd, int msg, IntPtr wParam, IntPtr lParam);

	internal static string GetMachineId()
	{
		return AppConstants.MachineId;
	}

	internal static string GetMachineName()
	{
		return AppConstants.MachineName;
	}

	/// <summary>
	/// Records live under the current user, one key per product and version.
	/// </summary>
	internal static bool SaveRecord(string product, string name, string version, string value)
	{
		ActivityLog.SetRegistryValue(RecordPath(product, version), name, value);
		return true;
	}

	internal static string LoadRecord(string product, string name, string version)
	{
		return ActivityLog.GetRegistryValue(RecordPath(product, version), name);
	}

	private static string RecordPath(string product, string version)
	{
		return "Software\\" + product + "\\" + version;
	}

	/// <summary>
	/// Encodes text for the request: its UTF-8 bytes as lowercase hex.
	/// </summary>
	internal static string DecodeLowerEntry(string text)
	{
		StringBuilder builder = new StringBuilder();
		foreach (byte value in Encoding.UTF8.GetBytes(text))
		{
			builder.Append(value.ToString("x2"));
		}
		return builder.ToString();
	}

	/// <summary>
	/// Reads back what DecodeLowerEntry wrote; text that is not hex throws.
	/// </summary>
	internal static string DecodeEntry(string hex)
	{
		return Encoding.UTF8.GetString(FromHex(hex));
	}

	private static byte[] FromHex(string hex)
	{
		byte[] bytes = new byte[hex.Length / 2];
		for (int index = 0; index < bytes.Length; index++)
		{
			bytes[index] = Convert.ToByte(hex.Substring(index * 2, 2), 16);
		}
		return bytes;
	}

	/// <summary>
	/// The value of one field of the server's JSON reply, or an empty string.
	/// </summary>
	internal static string ReadConfigValue(string response, string name)
	{
		return new JsonObject(response).GetString(name);
	}

	internal static JsonObject ToConfig(string text)
	{
		return new JsonObject(text);
	}

	/// <summary>
	/// The licence text that a token holds: the token's hex bytes XORed with the key's characters
	/// in turn. A token that is no hex, or a key that is empty while the token is not, throws.
	/// </summary>
	internal static string ReadStoredValue(string token, string key)
	{
		byte[] bytes = FromHex(token);
		for (int index = 0; index < bytes.Length; index++)
		{
			bytes[index] ^= (byte)key[index % key.Length];
		}
		return Encoding.UTF8.GetString(bytes);
	}

	internal static bool MatchesPattern(string email)
	{
		return Regex.IsMatch(email, @"^[^@\s]+@[^@\s]+\.[^@\s]+$");
	}

	/// <summary>
	/// Asks for rounded corners, which only Windows 11 draws.
	/// </summary>
	internal static void SetWindowCornerPreference(IntPtr handle)
	{
		if (AppConstants.IsWindows11)
		{
			int preference = DWMWCP_ROUND;
			RoundedWindow.DwmSetWindowAttribute(handle, DWMWA_WINDOW_CORNER_PREFERENCE, ref preference, sizeof(int));
		}
	}

	internal static bool IsDesignerWindowActive()
	{
		return Form.ActiveForm != null;
	}

	/// <summary>
	/// Moves a borderless window with the mouse while the left button is held. Where user32 is
	/// absent, the window follows the pointer from here until the button is released.
	/// </summary>
	internal static void DragWindow(IntPtr handle)
	{
		try
		{
			ReleaseCapture();
			SendMessage(handle, WM_NCLBUTTONDOWN, (IntPtr)HTCAPTION, IntPtr.Zero);
			return;
		}
		catch (DllNotFoundException)
		{
		}
		catch (EntryPointNotFoundException)
		{
		}

		Control window = Control.FromHandle(handle);
		Point start = Control.MousePosition;
		Point origin = window.Location;
		while (Control.MouseButtons == MouseButtons.Left)
		{
			Point current = Control.MousePosition;
			window.Location = new Point(origin.X + current.X - start.X, origin.Y + current.Y - start.Y);
			Application.DoEvents();
			Thread.Sleep(10);
		}
	}
}
