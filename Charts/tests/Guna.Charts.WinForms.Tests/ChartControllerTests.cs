/*
 * Checks how ChartController turns the values and format strings the page passes into display
 * text, and that GunaChart's Export refuses when no image is available. Each format case goes
 * through Call, which builds a fresh chart and controller, switches the current culture for the
 * call and restores it afterwards, so a result depends only on the culture the test names.
 */
using System;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using Guna.Charts.Interfaces;
using Guna.Charts.WinForms;
using Guna.Charts.WinForms.Design;
using Xunit;

public class ChartControllerTests
{
    // The page's format callbacks, as the page calls them, with the current culture invariant
    // unless another is named.
    private static string Call(Func<IChartController, string> callback, string cultureName = "")
    {
        var culture = CultureInfo.CurrentCulture;
        CultureInfo.CurrentCulture = CultureInfo.GetCultureInfo(cultureName);
        try
        {
            using (var chart = new GunaChart())
            {
                return callback(new ChartController(chart));
            }
        }
        finally
        {
            // Restored in finally so that a throwing callback or a failed assertion does not leave
            // later tests running in another culture.
            CultureInfo.CurrentCulture = culture;
        }
    }

    /// <summary>
    /// The rows cover a plain numeric format, a composite one holding {0}, a malformed one with a
    /// stray brace, a value that is no number and a null format. The last three all give the value
    /// back unchanged.
    /// </summary>
    [Theory]
    [InlineData("1234.5", "N2", "1,234.50")]
    [InlineData("1234.5", "{0:N1} kg", "1,234.5 kg")]
    [InlineData("1234.5", "N2}", "1234.5")]
    [InlineData("many", "N2", "many")]
    [InlineData("1234.5", null, "1234.5")]
    public void ValuesAreFormattedByNumericOrCompositeFormat(string value, string format, string expected)
    {
        Assert.Equal(expected, Call(c => c.FormatYValue(value, format)));
    }

    [Fact]
    public void ValuesAsThePageSendsThemAreReadTheSameInACultureWithADecimalComma()
    {
        // The value still arrives with a period and is read the same way. Only the output takes
        // the German separators, so 1234.5 becomes 1.234,50.
        Assert.Equal("1.234,50", Call(c => c.FormatYValue("1234.5", "N2"), "de-DE"));
    }

    [Fact]
    public void EachValueOfAPointIsFormattedWithItsOwnFormat()
    {
        // X takes N2 and Y takes N1, so 1.5 becomes 1.50 and 2 becomes 2.0.
        Assert.Equal("1.50, 2.0", Call(c => c.FormatXYValue("1.5", "2", "N2", "N1")));
        Assert.Equal("S1: 1.0, 2.00, 3.000", Call(c => c.TooltipFormatXYZValue("S1", "1", "2", "3", "N1", "N2", "N3")));
    }

    [Theory]
    [InlineData("Bar1", "Bar1: 2.00")]
    [InlineData("", "2")]
    public void TooltipsPrefixTheDatasetLabelOrGiveTheValueAsSent(string label, string expected)
    {
        // With an empty label the value comes back as sent, without the N2 format, so "2" stays
        // "2" and not "2.00".
        Assert.Equal(expected, Call(c => c.TooltipFormatYValue(label, "2", "N2")));
    }

    [Fact]
    public void ExportRefusesWhenNoImageIsAvailable()
    {
        string path = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".png");
        using (var chart = new GunaChart())
        {
            // Each of the three Export overloads is tried on a new chart, which has no image yet.
            foreach (Action export in new Action[] { () => chart.Export(path), () => chart.Export(path, ImageFormat.Jpeg), () => chart.Export() })
            {
                var error = Assert.Throws<ArgumentNullException>(export);
                Assert.StartsWith("Cannot export chart image as it is not available.", error.Message);
            }
        }
        // No file may be left at the path even though all three exports were attempted.
        Assert.False(File.Exists(path));
    }
}
