using Guna.Charts.WinForms;

namespace Guna.Charts.Interfaces
{
    /// <summary>
    /// A dataset of a chart: it raises Invalidated when its points or settings change and writes
    /// itself into the chart's data.
    /// </summary>
    public interface IGunaDataset : IChartElement, IGunaChartObject
    {
    }
}
