/*
 * Checks the HTML page that the chart control loads once it is decompressed from the resource. The
 * page must be a complete document with Chart.js, the zoom plugin and Hammer.JS inside it, and it
 * must define each function that ChartController calls and make the callbacks that it listens for.
 */
using Guna.Charts.Properties;
using Xunit;

public class ChartPageTests
{
    /// <summary>
    /// Decompressed once and shared by every test in the class.
    /// </summary>
    private static readonly string Page = ChartUtils.DecompressText(Resources.core);

    [Fact]
    public void PageComesOutWholeWithChartJsAndTheZoomPluginInside()
    {
        Assert.StartsWith("<!DOCTYPE html>", Page);
        Assert.EndsWith("</html>", Page.TrimEnd());
        Assert.Contains("Chart.js v2.9.4", Page);
        Assert.Contains("chartjs-plugin-zoom", Page);
        Assert.Contains("Hammer.JS", Page);
        Assert.DoesNotContain("/*inline:", Page);
    }

    [Theory]
    [InlineData("function update(config, data)")]
    [InlineData("function reset()")]
    [InlineData("function zoomIn()")]
    [InlineData("function zoomOut()")]
    [InlineData("function base64Img()")]
    [InlineData("function setAttribute(selector, attribute, value)")]
    [InlineData("e.OnLoad()")]
    [InlineData("e.OnUpdated()")]
    public void PageHasWhatChartControllerCallsAndIsCalledBack(string code)
    {
        Assert.Contains(code, Page);
    }
}
