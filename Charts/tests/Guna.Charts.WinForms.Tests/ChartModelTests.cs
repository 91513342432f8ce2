/*
 * Checks the model that GunaChart serialises for its page: the data and config JSON from Form1's
 * chart, how single values are written, the change notices that tell the chart to redraw, and the
 * design-time converters. Send invokes ChartController's private GetData or GetConfig by
 * reflection. Font reads the key suffixes from JsonWriter's private static fields, so the tests
 * follow whatever keys JsonWriter uses. Written serialises one value into a one-property object
 * and parses it back, so each assertion checks what a reader of the text gets.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Xml;
using Guna.Charts;
using Guna.Charts.WinForms;
using Guna.Charts.WinForms.Design;
using Xunit;

public class ChartModelTests
{
    // What the controller would send to the page: its private GetData or GetConfig.
    private static string Send(GunaChart chart, string part) =>
        typeof(ChartController).GetMethod(part, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(new ChartController(chart), null).ToString();

    // The family, size and style that JsonWriter writes for a font under the given name.
    private static object[] Font(JsonObject owner, string name) =>
        new[] { "FontFamilySuffix", "FontSizeSuffix", "FontStyleSuffix" }
            .Select(f => owner.GetValue(name + typeof(JsonWriter).GetField(f, BindingFlags.NonPublic | BindingFlags.Static).GetValue(null)))
            .ToArray();

    // The value as AppendValue writes it, read back from an object that must parse.
    private static object Written(object value)
    {
        var parsed = new JsonObject(new StringBuilder().BeginObject().AppendProperty("v", value).EndObject().ToString());
        // Exactly one property shows that the value was written as a single well-formed JSON value
        // and added no stray text to the object.
        Assert.Equal(1, parsed.Count);
        return parsed.GetValue("v");
    }

    [Fact]
    public void Form1ChartSendsItsDatasetAndFonts()
    {
        using (var form = new Form1())
        {
            var chart = form.Controls.OfType<GunaChart>().Single();

            var data = new JsonObject(Send(chart, "GetData"));
            // Form1's chart must hold exactly one dataset, because Single throws otherwise.
            var dataset = (JsonObject)((ArrayList)data.GetValue(ConfigKeys.Datasets)).Cast<object>().Single();
            var points = ((ArrayList)dataset.GetValue(ConfigKeys.DatasetKeys.Data)).Cast<JsonObject>();
            Assert.Equal("Bar1", dataset.GetString(ConfigKeys.DatasetKeys.Label));
            // Points keep the order in which they were added, not label order, so b comes before
            // a.
            Assert.Equal(new[] { "b=1", "a=2" }, points.Select(p => p.GetString(ConfigKeys.X) + "=" + p.GetString(ConfigKeys.Y)));

            var options = new JsonObject(Send(chart, "GetConfig")).GetJsonObject(ConfigKeys.Options);
            var tooltips = options.GetJsonObject(ConfigKeys.Tooltips);
            var scales = options.GetJsonObject(ConfigKeys.Scales);
            // Apart from the title and the tooltip title, every font is expected as Arial 9
            // normal. Sizes are compared as integers, so the writer must emit whole numbers.
            var normal = new object[] { "Arial", 9, "normal" };
            Assert.Equal(new object[] { "Arial", 12, "bold" }, Font(options.GetJsonObject(ConfigKeys.Title), ConfigKeys.Font));
            Assert.Equal(new object[] { "Arial", 9, "bold" }, Font(tooltips, ConfigKeys.TitleFont));
            Assert.Equal(normal, Font(tooltips, ConfigKeys.BodyFont));
            Assert.Equal(normal, Font(options.GetJsonObject(ConfigKeys.Legend).GetJsonObject(ConfigKeys.Labels), ConfigKeys.Font));
            // The x and y axes and the radial scale each keep their tick font in the first entry
            // of their list.
            foreach (var axes in new[] { scales.GetValue(ConfigKeys.XAxes), scales.GetValue(ConfigKeys.YAxes), options.GetValue(ConfigKeys.Scale) })
            {
                Assert.Equal(normal, Font(((JsonObject)((ArrayList)axes)[0]).GetJsonObject(ConfigKeys.Ticks), ConfigKeys.Font));
            }
            Assert.Equal(normal, Font(((JsonObject)((ArrayList)options.GetValue(ConfigKeys.Scale))[0]).GetJsonObject(ConfigKeys.PointLabels), ConfigKeys.Font));
        }
    }

    [Fact]
    public void ColoursAreWrittenAsRgbaWithAlphaFromZeroToOneOrAsTransparent()
    {
        // Builds the expected text from the same ConfigKeys pieces that the writer joins: red 1,
        // green 2, blue 3 and then the alpha.
        string Rgba(object alpha) => ConfigKeys.Rgba + ConfigKeys.OpenParen + string.Join(ConfigKeys.Comma, 1, 2, 3, alpha) + ConfigKeys.CloseParen;

        // An opaque colour has alpha 255, which is written as 1.
        Assert.Equal(Rgba(1), Written(Color.FromArgb(1, 2, 3)));
        // Alpha 128 is written as 128/255, about 0.502, in XmlConvert's culture-independent form.
        Assert.Equal(Rgba(XmlConvert.ToString(128 / 255.0)), Written(Color.FromArgb(128, 1, 2, 3)));
        // Alpha 0 is written as the transparent keyword, not as rgba with an alpha of 0.
        Assert.Equal(ConfigKeys.Transparent, Written(Color.FromArgb(0, 1, 2, 3)));
    }

    [Fact]
    public void EnumsListsPointsAndNullAreWrittenAsThePageReadsThem()
    {
        // Enum values use the page's spelling, so ZoomMode.XY becomes xY.
        Assert.Equal("xY", Written(ZoomMode.XY));
        Assert.Equal(new object[] { 1, "two" }, ((ArrayList)Written(new object[] { 1, "two" })).ToArray());
        Assert.Null(Written(null));

        // A labelled point writes its label under the x key, which lets bar data be read as label
        // and value.
        var label = (JsonObject)Written(new LPoint { Label = "b", Y = 1.5 });
        Assert.Equal(new object[] { "b", 1.5 }, new[] { label.GetValue(ConfigKeys.X), label.GetValue(ConfigKeys.Y) });
        var scatter = (JsonObject)Written(new ScatterPoint { X = -1, Y = 2.5 });
        Assert.Equal(new object[] { -1, 2.5 }, new[] { scatter.GetValue(ConfigKeys.X), scatter.GetValue(ConfigKeys.Y) });
        var bubble = (JsonObject)Written(new BubblePoint(1, 2, 3.5));
        Assert.Equal(new object[] { 1, 2, 3.5 }, new[] { bubble.GetValue(ConfigKeys.X), bubble.GetValue(ConfigKeys.Y), bubble.GetValue(ConfigKeys.R) });
    }

    [Fact]
    public void ChangesToAFontOrAPointReachTheElementsTheChartListensTo()
    {
        using (var form = new Form1())
        {
            var chart = form.Controls.OfType<GunaChart>().Single();
            int datasetChanges = 0, titleChanges = 0;
            chart.Datasets.Invalidated += (s, e) => datasetChanges++;
            chart.Title.Invalidated += (s, e) => titleChanges++;

            ((GunaBarDataset)chart.Datasets[0]).DataPoints[1].Y = 5;
            chart.Title.Font.Size = 20;

            // Two edits, a point's Y and the title's font size, each raise Invalidated exactly
            // once on the element that owns them.
            Assert.Equal(new[] { 1, 1 }, new[] { datasetChanges, titleChanges });

            // A point inserted before the others: the points it moves up still report changes.
            var points = ((GunaBarDataset)chart.Datasets[0]).DataPoints;
            // The insert adds one change, which makes 2. Editing index 1, the point that was first
            // before, adds another, which makes 3.
            points.Insert(0, new LPoint { Label = "c", Y = 3 });
            points[1].Y = 4;
            Assert.Equal(3, datasetChanges);
        }

        // A data-labels collection raises Invalidated when an item is added, even with no chart
        // attached.
        var labels = new ChartDataLabelsCollection();
        int labelChanges = 0;
        labels.Invalidated += (s, e) => labelChanges++;
        labels.Add(new ChartDataLabels());
        Assert.Equal(1, labelChanges);
    }

    [Fact]
    public void TheDesignerRecreatesADatasetThroughItsOwnConstructor()
    {
        // Converts a dataset to an InstanceDescriptor, as the designer does when it generates code
        // for the dataset.
        var descriptor = (InstanceDescriptor)new DatasetConverter().ConvertTo(null, CultureInfo.InvariantCulture, new GunaBarDataset { Label = "Bar1" }, typeof(InstanceDescriptor));

        Assert.IsType<GunaBarDataset>(descriptor.Invoke());
        // IsComplete is false, so the constructor call alone does not restore the dataset, and
        // properties such as Label must be set after it.
        Assert.False(descriptor.IsComplete);
    }

    /// <summary>
    /// Each row pairs a converter with a value and a text that the converter must refuse.
    /// </summary>
    public static TheoryData<TypeConverter, object, string> Settings => new TheoryData<TypeConverter, object, string>
    {
        { new ChartFontConverter(), new ChartFont { FontName = "Arial", Size = 12, Style = ChartFontStyle.Bold }, "Arial" },
        { new AnimationConverter(), new Animation { Duration = 500 }, "slow" },
        { new BubblePointConverter(), new BubblePoint(1.5, -2, 3), "x" },
    };

    [Theory]
    [MemberData(nameof(Settings))]
    public void ConvertersReadBackTheTextTheGridShowsAndRefuseBadText(TypeConverter converter, object value, string bad)
    {
        // Round trip: the grid's text for the value, parsed back, must give the same type and the
        // same text.
        string text = converter.ConvertToString(null, CultureInfo.CurrentCulture, value);

        object read = converter.ConvertFrom(null, CultureInfo.CurrentCulture, text);

        Assert.IsType(value.GetType(), read);
        Assert.Equal(text, read.ToString());
        // Bad text throws NotSupportedException rather than giving a default value.
        Assert.Throws<NotSupportedException>(() => converter.ConvertFrom(null, CultureInfo.CurrentCulture, bad));
    }
}
