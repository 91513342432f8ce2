namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The labels drawn on a dataset's points, kept in a ChartDataLabelsCollection.
    /// </summary>
    public class ChartDataLabels : ChartElement
    {
    }
}
