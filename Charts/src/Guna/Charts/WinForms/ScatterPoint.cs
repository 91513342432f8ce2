namespace Guna.Charts.WinForms
{
    public class ScatterPoint : ChartElement
    {
        private double x;
        private double y;

        public double X
        {
            get { return x; }
            set { SetValue(ref x, value); }
        }

        public double Y
        {
            get { return y; }
            set { SetValue(ref y, value); }
        }
    }
}
