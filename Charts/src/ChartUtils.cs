using System.IO;
using System.IO.Compression;
using System.Text;

internal static class ChartUtils
{
    /// <summary>
    /// Returns the UTF-8 text of gzip-compressed data, such as the chart page in Resources.core.
    /// </summary>
    internal static string DecompressText(byte[] data)
    {
        using (var stream = new GZipStream(new MemoryStream(data), CompressionMode.Decompress))
        using (var reader = new StreamReader(stream, Encoding.UTF8))
        {
            return reader.ReadToEnd();
        }
    }
}
