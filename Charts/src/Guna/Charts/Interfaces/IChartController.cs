/*
 * Declares hooks for formatting x, y and z values as tooltip or label text, and for reacting to
 * load and update.
 */
namespace Guna.Charts.Interfaces
{
    public interface IChartController
    {
        /// <summary>
        /// Tooltip forms add the dataset label, and each value string comes with its own format
        /// string.
        /// </summary>
        string TooltipFormatXYZValue(string datasetLabel, string x, string y, string z, string xFormat, string yFormat, string zFormat);

        string TooltipFormatYValue(string datasetLabel, string y, string yFormat);

        string TooltipFormatXYValue(string datasetLabel, string x, string y, string xFormat, string yFormat);

        string FormatXYZValue(string x, string y, string z, string xFormat, string yFormat, string zFormat);

        string FormatYValue(string y, string yFormat);

        string FormatXYValue(string x, string y, string xFormat, string yFormat);

        void OnLoad();

        void OnUpdated();
    }
}
