namespace Guna.Charts.WinForms
{
    /// <summary>
    /// A list of chart elements, such as a chart's datasets or a dataset's points; it raises
    /// Invalidated when an item is added, removed or changed.
    /// </summary>
    public class ChartElementCollection<T> : ChartElementCollectionBase<T>
    {
    }
}
