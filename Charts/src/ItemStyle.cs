/*
 * Mutable value record of seven text fields, an integer priority and a color; assignment copies
 * all nine.
 */
using System.Drawing;

internal struct ItemStyle
{
	public string Label;

	public string Title;

	public string Subtitle;

	public int Priority;

	public string Tooltip;

	public string Icon;

	public string Category;

	public string Group;

	public Color Tint;
}
