using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// A part of the chart that writes itself into the configuration or data through
    /// JsonWriter.
    /// </summary>
    public interface IGunaChartObject
    {
        void ToString(StringBuilder builder);
    }
}
