using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using Guna.Charts.Interfaces;
using Guna.Charts.WinForms.Design;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// Draws its datasets on a chart page shown in an embedded browser (View). The page is loaded
    /// once the chart has a handle; every change to a setting or dataset then asks the controller
    /// for an update, which sends the configuration and data to the page.
    /// </summary>
    public class GunaChart : Control
    {
        private readonly ChartController controller;
        private Control loading;
        private Legend legend;
        private Title title;
        private Tooltips tooltips;
        private Animation animation;
        private Axes xAxes;
        private Axes yAxes;
        private Axes zAxes;
        private Palettes paletteCustomColors;
        private ZoomMode zoom;

        /// <summary>
        /// The embedded browser's settings for this program are written once, before any chart
        /// page loads.
        /// </summary>
        static GunaChart()
        {
            BrowserRegistrySettings.EnableObjectCaching();
        }

        public GunaChart()
        {
            View = new WebBrowser { Dock = DockStyle.Fill };
            loading = new Label { Dock = DockStyle.Fill, Text = "Loading...", TextAlign = ContentAlignment.MiddleCenter };
            Controls.Add(View);
            Controls.Add(loading);
            loading.BringToFront();

            controller = new ChartController(this);

            Datasets = new ChartElementCollection<IGunaDataset>();
            Datasets.Invalidated += OnElementInvalidated;
            Legend = new Legend();
            Title = new Title();
            Tooltips = new Tooltips();
            Animation = new Animation();
            XAxes = new Axes();
            YAxes = new Axes();
            ZAxes = new Axes();
            PaletteCustomColors = new Palettes();
        }

        [Browsable(false)]
        public WebBrowser View { get; }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ChartElementCollection<IGunaDataset> Datasets { get; }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Legend Legend
        {
            get { return legend; }
            set { legend = Swap(legend, value); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Title Title
        {
            get { return title; }
            set { title = Swap(title, value); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Tooltips Tooltips
        {
            get { return tooltips; }
            set { tooltips = Swap(tooltips, value); }
        }

        public Animation Animation
        {
            get { return animation; }
            set { animation = Swap(animation, value); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Axes XAxes
        {
            get { return xAxes; }
            set { xAxes = Swap(xAxes, value); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Axes YAxes
        {
            get { return yAxes; }
            set { yAxes = Swap(yAxes, value); }
        }

        /// <summary>
        /// The radial axis of radar and polar area charts.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Axes ZAxes
        {
            get { return zAxes; }
            set { zAxes = Swap(zAxes, value); }
        }

        public Palettes PaletteCustomColors
        {
            get { return paletteCustomColors; }
            set { paletteCustomColors = Swap(paletteCustomColors, value); }
        }

        public ZoomMode Zoom
        {
            get { return zoom; }
            set
            {
                zoom = value;
                controller.UpdateAsync();
            }
        }

        public void Reset() => controller.Reset();

        public void ZoomIn() => controller.ZoomIn();

        public void ZoomOut() => controller.ZoomOut();

        public void ResetZoom() => controller.ResetZoom();

        public void Export() => controller.Export();

        public void Export(string filePath) => controller.Export(filePath);

        public void Export(string filePath, ImageFormat format) => controller.Export(filePath, format);

        public Image ToImage() => controller.ToImage();

        /// <summary>
        /// Removes the loading indicator; the controller calls this once the page has drawn.
        /// </summary>
        internal void HideLoading()
        {
            if (loading != null)
            {
                Controls.Remove(loading);
                loading.Dispose();
                loading = null;
            }
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            controller.InitializeAsync();
        }

        protected override void OnBackColorChanged(EventArgs e)
        {
            base.OnBackColorChanged(e);
            controller?.SetBackColor(BackColor);
        }

        private T Swap<T>(T oldElement, T newElement) where T : class, IChartElement
        {
            if (oldElement != null)
                oldElement.Invalidated -= OnElementInvalidated;

            if (newElement != null)
                newElement.Invalidated += OnElementInvalidated;

            controller.UpdateAsync();
            return newElement;
        }

        private void OnElementInvalidated(object sender, EventArgs e)
        {
            controller.UpdateAsync();
        }
    }
}
