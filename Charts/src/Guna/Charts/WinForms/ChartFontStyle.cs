namespace Guna.Charts.WinForms
{
    /// <summary>
    /// Written in lower case as the font style of the chart's texts.
    /// </summary>
    public enum ChartFontStyle
    {
        Normal,

        Bold,

        Italic
    }
}
