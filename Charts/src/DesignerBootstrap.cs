/*
 * Holds one LicenseManager2, built in the static constructor from an ItemStyle whose text fields
 * come from Module.DecipherText and whose tint is a fixed green. Open starts the background
 * license display, and InitializeIfRuntime runs the status check only when IsDesignTime reports a
 * design-time host for the component.
 */
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;

internal static class DesignerBootstrap
{
	private static readonly LicenseManager2 licenseManager;
	/// <summary>
	/// Runs once before the class is first used, so licenseManager is set before Open or
	/// InitializeIfRuntime reads it.
	/// </summary>
	static DesignerBootstrap()
	{
        string title = Module.DecipherText("2F4741444209191E554528574E5H6D565F5G1E53365E1D5H5C515F5H315D5D556D455046", "2E28FF87F3D0A97E80831238AF2CB755C2173920452F6E592F225028325C28261B362945");
		string price = Module.DecipherText("2F4741444209191E554528574E5H6D565F5G1E","2E28FF87F3D0A97E80831238AF2CB755C21739");
		string gcc = Module.DecipherText("2F4741444209191E554528574E5H6D565F5G1E42345E575C5F55","2ED72733F43B2827B28104A64A209762266CB254234F2C81AFC0");
		string euro = Module.DecipherText("2F4741444209191E554528574E5H6D565F5G1E","2E28FF87F3D0A97E80831238AF2CB755C21739");
		ItemStyle style = default(ItemStyle);
		style.Label = Module.DecipherText("76465C546E715H57344345", "013EE91731A2F54EF083EA");
		style.Title = Module.DecipherText("665D56732F425F41", "11806AA70C6C14E2");
		style.Subtitle = Module.DecipherText("46061G016E0H", "30701B766F0D");
		style.Priority = 2;
		style.Tooltip = title;
		style.Icon = price;
		style.Category = gcc;
		style.Group = euro;
		style.Tint = Color.FromArgb(24, 173, 99);
		licenseManager = new LicenseManager2(style);
	}
	internal static void Open()
	{
		LicenseManager2 manager = licenseManager;
		manager.ShowLicenseInBackground();
	}
	internal static void InitializeIfRuntime(System.ComponentModel.IComponent component)
	{
		if (IsDesignTime(component))
		{
			LicenseManager2 manager = licenseManager;
			manager.CheckLicenseStatus();
		}
	}
	/// <summary>
	/// A null component or one without a site yields false; a sited component yields true when its
	/// site is in design mode, and otherwise only when the license usage mode is Designtime.
	/// </summary>
	internal static bool IsDesignTime(System.ComponentModel.IComponent component)
	{
		bool result;
		if (component != null)
		{
			ISite site = component.Site;
			if (site != null)
			{
				if (site.DesignMode)
				{
					result = true;
				}
				else
				{
					result = (LicenseManager.UsageMode == LicenseUsageMode.Designtime);
				}
			}
			else
			{
				result = false;
			}
		}
		else
		{
			result = false;
		}
		return result;
	}
}
