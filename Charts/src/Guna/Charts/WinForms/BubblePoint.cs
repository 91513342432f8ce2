using System.ComponentModel;
using System.Globalization;
using Guna.Charts.WinForms.Design;

namespace Guna.Charts.WinForms
{
    [TypeConverter(typeof(BubblePointConverter))]
    public class BubblePoint : ChartElement
    {
        private double x;
        private double y;
        private double radius;

        public BubblePoint(double x, double y, double radius)
        {
            this.x = x;
            this.y = y;
            this.radius = radius;
        }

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

        public double Radius
        {
            get { return radius; }
            set { SetValue(ref radius, value); }
        }

        /// <summary>
        /// The text the property grid shows: x, y and radius in the current culture, as
        /// BubblePointConverter reads them.
        /// </summary>
        public override string ToString()
        {
            return string.Join(PartSeparator(CultureInfo.CurrentCulture), X.ToString(CultureInfo.CurrentCulture), Y.ToString(CultureInfo.CurrentCulture), Radius.ToString(CultureInfo.CurrentCulture));
        }
    }
}
