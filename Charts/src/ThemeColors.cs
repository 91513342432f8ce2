/*
 * Holds a process-wide primary and secondary color as static fields; both stay Color.Empty until
 * assigned.
 */
using System.Drawing;
using System.Windows.Forms;

internal class ThemeColors
{
	private static Color primaryColor;
	private static Color secondaryColor;
	public static Color Primary
	{
		get
		{
			return primaryColor;
		}
		set
		{
			primaryColor = value;
		}
	}
	public static Color Secondary
	{
		get
		{
			return secondaryColor;
		}
		set
		{
			secondaryColor = value;
		}
	}
}
