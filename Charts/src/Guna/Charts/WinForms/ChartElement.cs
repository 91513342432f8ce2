using System;
using System.ComponentModel;
using System.Globalization;
using Guna.Charts.Interfaces;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// Base of the chart's settings and points: raises Invalidated when a setting changes, and
    /// passes on the Invalidated of the elements it holds.
    /// </summary>
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public abstract class ChartElement : IChartElement
    {
        public event EventHandler Invalidated;

        public void Invalidate()
        {
            Invalidated?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>
        /// Stores a new value and raises Invalidated; an element value is hooked so that its own
        /// changes are passed on, and the element it replaces is unhooked.
        /// </summary>
        protected void SetValue<T>(ref T field, T value)
        {
            if (Equals(field, value))
                return;

            if (field is IChartElement oldElement)
                oldElement.Invalidated -= OnElementInvalidated;

            field = value;

            if (value is IChartElement newElement)
                newElement.Invalidated += OnElementInvalidated;

            Invalidate();
        }

        protected void OnElementInvalidated(object sender, EventArgs e)
        {
            Invalidate();
        }

        /// <summary>
        /// Splits the text that the property grid shows for a setting into its trimmed parts; the
        /// parts are joined with the same separator that BubblePointConverter splits on.
        /// </summary>
        internal static string[] SplitParts(string text, CultureInfo culture)
        {
            string[] parts = (text ?? string.Empty).Split(new string[] { PartSeparator(culture) }, StringSplitOptions.None);

            for (int i = 0; i < parts.Length; i++)
                parts[i] = parts[i].Trim();

            return parts;
        }

        internal static string PartSeparator(CultureInfo culture)
        {
            return (culture ?? CultureInfo.CurrentCulture).TextInfo.ListSeparator + Module.DecipherText("16", "66");
        }
    }
}
