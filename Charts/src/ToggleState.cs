/*
 * Defines an on/off flag and a plain struct of chart label texts, priority, affixes and tint.
 */
using System.Drawing;

internal enum ToggleState
{

    Off = 0,

    On = 1,


}
internal struct ChartLabelStyle
{
    public string Title,
    Subtitle,
    Footer;

    public int Priority;
    public string Prefix, Suffix, Unit;
    public string Symbol;
    public Color Tint;
}
