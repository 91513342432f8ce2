/*
 * Connects a chart control to the page hosted in its embedded browser: the constructor sets itself
 * as the page's scripting object, so page script can call back into the interface methods for
 * tooltip text, for the first load and for each finished redraw. Once OnLoad sets the ready flag,
 * chart settings and data are written out as two JSON strings and sent to the page's update
 * function by a background worker that groups quick repeated calls into one pass. Until that flag
 * is set, script calls, updates and image capture all do nothing or return null. Images come back
 * from the page as base64 text and are drawn onto a bitmap the size of the control.
 */
using Guna.Charts.Interfaces;
using Guna.Charts.Properties;
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace Guna.Charts.WinForms.Design
{
    [ComVisible(true)]
    [ComDefaultInterface(typeof(IChartController))]
    [PermissionSet(SecurityAction.Demand, Name = "FullTrust")]
    public class ChartController : IChartController
    {
        private GunaChart chart;

        private bool isUpdating;
        private int queueCount;
        private bool isInitializing;
        private bool isReady;

        /// <summary>
        /// Exposing this object through ObjectForScripting relies on the ComVisible attribute
        /// above, and page script reaches it through window.external; the browser's drop, context
        /// menu and shortcut features are turned off.
        /// </summary>
        public ChartController(GunaChart chart)
        {
            this.chart = chart;
            chart.View.AllowWebBrowserDrop = false;
            chart.View.IsWebBrowserContextMenuEnabled = false;
            chart.View.WebBrowserShortcutsEnabled = false;
            chart.View.ObjectForScripting = this;
        }

        /// <summary>
        /// Returns an empty string when Tooltips is null or x is empty; otherwise x, y and z are
        /// formatted and joined, e.g. label "A" with x "1", y "2", z "3" and formats "0.0" gives
        /// "A: 1.0, 2.0, 3.0" in a culture that uses a dot.
        /// </summary>
        string IChartController.TooltipFormatXYZValue(string datasetLabel, string x, string y, string z, string xFormat, string yFormat, string zFormat)
        {
            string text = string.Empty;

            if (chart.Tooltips != null)
            {
                if (!string.IsNullOrEmpty(x))
                {
                    text = ((IChartController)this).FormatXYZValue(x, y, z, xFormat, yFormat, zFormat);

                    return datasetLabel + ": " + text;
                }
            }

            return text;
        }
        /// <summary>
        /// Unlike the XY and XYZ versions, an empty dataset label rather than an empty x decides
        /// the fallback, and that fallback is the raw y, not an empty string.
        /// </summary>
        string IChartController.TooltipFormatYValue(string datasetLabel, string y, string yFormat)
        {
            if (chart.Tooltips != null)
            {
                if (!string.IsNullOrEmpty(datasetLabel))
                {
                    y = ((IChartController)this).FormatYValue(y, yFormat);

                    return datasetLabel + ": " + y;
                }
            }
            return y;
        }
        string IChartController.TooltipFormatXYValue(string datasetLabel, string x, string y, string xFormat, string yFormat)
        {
            string text = string.Empty;

            if (chart.Tooltips != null)
            {
                if (!string.IsNullOrEmpty(x))
                {
                    text = ((IChartController)this).FormatXYValue(x, y, xFormat, yFormat);

                    return datasetLabel + ": " + text;
                }
            }

            return text;
        }

        /// <summary>
        /// Formats all three values whether or not Tooltips is set, unlike the XY and Y versions.
        /// </summary>
        string IChartController.FormatXYZValue(string x, string y, string z, string xFormat, string yFormat, string zFormat)
        {
            x = FormatValue(x, xFormat);
            y = FormatValue(y, yFormat);
            z = FormatValue(z, zFormat);

            return x + ", " + y + ", " + z;
        }
        string IChartController.FormatYValue(string y, string yFormat)
        {
            if (chart.Tooltips != null)
            {
                y = FormatValue(y, yFormat);
            }

            return y;
        }
        void IChartController.OnLoad()
        {
            // Only the first call does any setup. The flag is set before SetBackColor because
            // InvokeScript does nothing while the controller is not ready.
            if (!isReady)
            {
                isReady = true;
                // The program is ready once a chart's page has loaded; the licence check waits for it.
                AppState.G2C1F201A142D0503071E0C = true;

                SetBackColor(chart.BackColor);
                // Sends the first full set of options and data, since UpdateAsync calls made
                // before this point returned without queuing anything.
                UpdateAsync();
            }
        }
        void IChartController.OnUpdated()
        {
            // Calls that come before the first OnLoad are ignored, so the loading overlay stays up
            // until the page is ready.
            if (isReady)
            {
                chart.HideLoading();
            }
        }

        /// <summary>
        /// Returns the input unchanged when it does not parse, when format is null (Contains throws
        /// and the catch keeps value) or when format holds "}" without "{". A format with no braces
        /// is a numeric format string, e.g. "1234.5" with "N1" gives "1,234.5" in en-US; one
        /// holding "{" is a composite pattern such as "{0:C}".
        /// </summary>
        private string FormatValue(string value, string format)
        {
            try
            {
                // The page sends numbers as script writes them, with a dot; formatting uses the
                // current culture.
                var number = double.Parse(value, CultureInfo.InvariantCulture);

                if (!format.Contains("{"))
                {
                    if (!format.Contains("}"))
                    {
                        value = number.ToString(format);
                    }
                }
                else
                {
                    value = string.Format(format, number);
                }
            }
            catch
            {
            }

            return value;
        }
        /// <summary>
        /// The two parts are joined with ", " even when Tooltips is null and neither value was
        /// formatted.
        /// </summary>
        string IChartController.FormatXYValue(string x, string y, string xFormat, string yFormat)
        {
            if (chart.Tooltips != null)
            {
                x = FormatValue(x, xFormat);
                y = FormatValue(y, yFormat);
            }

            return x + ", " + y;
        }

        public void SetBackColor(Color color)
        {
            InvokeScript("setAttribute", new object[] { "body", "style", "background-color:" + JsonWriter.ColorToHex(color) });
        }

        /// <summary>
        /// Returns null, running nothing, before OnLoad or after the control is disposed, so
        /// ZoomIn, ZoomOut and the others do nothing at those times.
        /// </summary>
        private object InvokeScript(string script, object[] args)
        {
            if (isReady)
            {
                if (!chart.IsDisposed)
                {
                    return chart.View?.Document.InvokeScript(script, args);
                }
            }

            return null;
        }
        private object InvokeScript(string scriptName)
        {
            if (isReady)
            {
                if (!chart.IsDisposed)
                {
                    return chart.View?.Document.InvokeScript(scriptName);
                }
            }

            return null;
        }
        /// <summary>
        /// Returns without queuing when the control or its browser has no handle, is disposed, or
        /// the page has not yet called OnLoad.
        /// </summary>
        public void UpdateAsync()
        {
            if (!chart.IsHandleCreated)
            {
                return;
            }
            if (!chart.View.IsHandleCreated)
            {
                return;
            }
            if (chart.IsDisposed)
            {
                return;
            }
            if (!isReady)
            {
                return;
            }

            DesignerBootstrap.InitializeIfRuntime(chart);

            if (queueCount < 0)
            {
                queueCount = 0;
            }

            // Clamping to the range 0 to 1 means a call made during an update only schedules one
            // further pass; it does not add to a growing backlog. The worker takes passes off the
            // count from its own thread, so both sides change it atomically.
            Interlocked.Increment(ref queueCount);

            if (queueCount > 1)
            {
                queueCount = 1;
            }

            if (chart.IsDisposed)
            {
                return;
            }

            if (!chart.IsHandleCreated)
            {
                return;
            }

            if (!isUpdating)
            {
                // Set before the worker starts, so a second call made before it runs starts no
                // second worker.
                isUpdating = true;

                // The 300 ms sleep before each pass lets calls made in that window merge: three
                // calls made within it raise the count to 1, then clamp it at 1 twice, and the
                // worker runs a single pass, takes the count to 0 and stops.
                Task.Factory.StartNew(() =>
                {
                    // The queue count is capped at 1 by UpdateAsync, so any number of calls made
                    // while a pass runs collapse into at most one more pass; each pass takes its
                    // request off the count before it reads the chart, and the loop ends once no
                    // call has come since.
                    while (queueCount != 0)
                    {
                        try
                        {
                            Thread.Sleep(300);

                            Interlocked.Decrement(ref queueCount);

                            var data = GetData();
                            var config = GetConfig();

                            Update(config.ToString(), data.ToString());

                            data.Clear();
                            config.Clear();
                        }
                        catch
                        {
                            // An exception ends the worker; isUpdating is still cleared below, so
                            // a later UpdateAsync starts a new worker.
                            break;
                        }
                    }

                    isUpdating = false;
                });
            }
        }
        
        /// <summary>
        /// Gives an empty builder when JsonWriter is not initialized; Update makes the same check
        /// and then sends nothing. Labels are always sent as an empty array.
        /// </summary>
        private StringBuilder GetData()
        {
            var sb = new StringBuilder();

            if (JsonWriter.IsInitialized)
            {
                sb.BeginObject()
                    .AppendProperty(ConfigKeys.Datasets, chart.Datasets).AppendSeparator()
                    .AppendProperty(ConfigKeys.Labels, new string[0]).AppendSeparator()
                    .AppendProperty(ConfigKeys.Palettes, chart.PaletteCustomColors)
                    .EndObject();
            }

            return sb;
        }
        /// <summary>
        /// Builds one object holding options; the X and Y axes sit inside the scales object, while
        /// ZAxes is written after zoom under the Scale key.
        /// </summary>
        private StringBuilder GetConfig()
        {
            var sb = new StringBuilder();

            if (JsonWriter.IsInitialized)
            {
                sb.BeginObject()
                    .BeginObject(ConfigKeys.Options)
                    .AppendProperty(ConfigKeys.Responsive, true).AppendSeparator()
                    .AppendProperty(ConfigKeys.MaintainAspectRatio, false).AppendSeparator()
                    .AppendProperty(ConfigKeys.Tooltips, chart.Tooltips).AppendSeparator()
                    .AppendProperty(ConfigKeys.Animation, chart.Animation).AppendSeparator()
                    .AppendProperty(ConfigKeys.Legend, chart.Legend).AppendSeparator()
                    .AppendProperty(ConfigKeys.Title, chart.Title).AppendSeparator()
                    .BeginObject(ConfigKeys.Scales)
                    .AppendProperty(ConfigKeys.XAxes, chart.XAxes).AppendSeparator()
                    .AppendProperty(ConfigKeys.YAxes, chart.YAxes)
                    .EndObject().AppendSeparator()
                    .AppendProperty(ConfigKeys.Zoom, chart.Zoom).AppendSeparator()
                    .AppendProperty(ConfigKeys.Scale, chart.ZAxes)
                    .EndObject()
                    .EndObject();
            }

            return sb;
        }
        /// <summary>
        /// Called from the worker thread; Invoke moves the call to the browser's UI thread and
        /// blocks the worker until the page's update function returns. The document is used
        /// directly, without InvokeScript's ready and disposal checks.
        /// </summary>
        private void Update(string configJson, string dataJson)
        {
            if (!JsonWriter.IsInitialized)
            {
                return;
            }
            if (chart.View.InvokeRequired)
            {
                chart.View.Invoke((MethodInvoker)(() => Update(configJson, dataJson)));
                return;
            }
            chart.View.Document.InvokeScript("update", new string[]
            {
                configJson,
                dataJson
            });
            configJson = null;
            dataJson = null;
        }

        internal void InitializeAsync()
        {
            // Guards against starting a second page load while one is in progress; isInitializing
            // is set before the task starts, so of two calls made close together only one passes.
            if (isInitializing)
            {
                return;
            }
            isInitializing = true;
            // Decompressing the embedded page text runs off the UI thread; only setting
            // DocumentText is marshalled back in Initialize.
            Task.Factory.StartNew(() =>
            {
                Initialize(ChartUtils.DecompressText(Resources.core));

                isInitializing = false;
            });
        }
        private void Initialize(string text)
        {
            if (chart.View.InvokeRequired)
            {
                chart.View.Invoke(new MethodInvoker(() =>
                {
                    chart.View.DocumentText = text;
                }));
                return;
            }
            chart.View.DocumentText = text;
        }
        /// <summary>
        /// Clears the page's state and then sends the current options and data again, which redraws
        /// the chart.
        /// </summary>
        public void Reset()
        {
            InvokeScript("reset");
            UpdateAsync();
        }
        public void ZoomIn()
        {
            InvokeScript("zoomIn");
        }
        public void ZoomOut()
        {
            InvokeScript("zoomOut");
        }
        /// <summary>
        /// Does a full Reset, so it re-sends options and data as well as clearing the zoom.
        /// </summary>
        public void ResetZoom()
        {
            Reset();
        }

        /// <summary>
        /// The image is disposed in finally whether saving succeeds or fails; a save failure is
        /// raised again as a plain Exception carrying only the original message.
        /// </summary>
        public void Export(string filePath, ImageFormat format)
        {
            var image = ToImage();

            if (image == null)
            {
                throw new ArgumentNullException("image", "Cannot export chart image as it is not available.");
            }

            try
            {
                image.Save(filePath, format);
            }
            catch(Exception ex)
            {
                throw new Exception("Failed to export the chart image: " + ex.Message);
            }
            finally
            {
                image.Dispose();
            }
        }
        /// <summary>
        /// Choosing "All Files" (index 3) saves as PNG, as only index 2 selects JPEG. If the dialog
        /// is cancelled, the image is disposed by the using block and nothing is written.
        /// </summary>
        public void Export()
        {
            var image = ToImage();

            if (image == null)
            {
                throw new ArgumentNullException("image", "Cannot export chart image as it is not available.");
            }

            using (image)
            using (var sfd = new SaveFileDialog())
            {
                // The filter index is 1-based, so 1 selects PNG and 2 JPEG.
                sfd.Filter = "PNG Files|*.png|JPEG Files|*.jpg|All Files|*.*";
                sfd.FilterIndex = 1;
                sfd.RestoreDirectory = true;

                if (sfd.ShowDialog() == DialogResult.OK)
                {
                    try
                    {
                        image.Save(sfd.FileName, sfd.FilterIndex == 2 ? ImageFormat.Jpeg : ImageFormat.Png);
                    }
                    catch (Exception ex)
                    {
                        throw new Exception("Failed to export the chart image: " + ex.Message);
                    }
                }
                sfd.Dispose();
            }
        }
        /// <summary>
        /// Always writes PNG data, whatever extension the path has.
        /// </summary>
        public void Export(string filePath)
        {
            var image = ToImage();

            if (image == null)
            {
                throw new ArgumentNullException("image", "Cannot export chart image as it is not available.");
            }

            try
            {
                image.Save(filePath, ImageFormat.Png);
            }
            catch (Exception ex)
            {
                throw new Exception("Failed to export the chart image: " + ex.Message);
            }
            finally
            {
                image.Dispose();
            }
        }

        /// <summary>
        /// Returns null when the controller is not ready, the script gives back no string, or the
        /// text is too short or not valid base64: each of these throws inside the try and the empty
        /// catch swallows it. The caller owns the returned bitmap.
        /// </summary>
        public Image ToImage()
        {
            try
            {
                string base64Img = InvokeScript("base64Img") as string;
                if(base64Img != null)
                {
                    base64Img = base64Img.Substring(22);
                }

                Image img;

                // The stream stays open while the image is drawn: GDI+ reads it again then.
                using (var stream = new System.IO.MemoryStream(Convert.FromBase64String(base64Img)))
                {
                    img = Image.FromStream(stream);

                    // The bitmap is the size of the control and filled with its back colour; the
                    // page image is drawn 5 pixels in from the top-left corner, so anything wider
                    // than Width - 5 or taller than Height - 5 is cut off.
                    var bmp = new Bitmap(chart.Width, chart.Height);
                    var graphics = Graphics.FromImage(bmp);

                    graphics.Clear(chart.BackColor);
                    graphics.SmoothingMode = SmoothingMode.AntiAlias;
                    graphics.PixelOffsetMode = PixelOffsetMode.HighQuality;
                    graphics.CompositingQuality = CompositingQuality.GammaCorrected;

                    graphics.DrawImage(img, new PointF(5, 5));

                    img.Dispose();
                    graphics.Dispose();

                    base64Img = "";

                    return bmp;
                }
            }
            catch
            {
            }

            return null;
        }
    }
}
