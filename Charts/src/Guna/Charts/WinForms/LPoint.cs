namespace Guna.Charts.WinForms
{
    /// <summary>
    /// A value with a label, written with the label as x.
    /// </summary>
    public class LPoint : ChartElement
    {
        private string label;
        private double y;

        public string Label
        {
            get { return label; }
            set { SetValue(ref label, value); }
        }

        public double Y
        {
            get { return y; }
            set { SetValue(ref y, value); }
        }
    }
}
