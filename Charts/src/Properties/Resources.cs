using System.Drawing;
using System.IO;

namespace Guna.Charts.Properties
{
    /// <summary>
    /// The library's resources: the chart page, which the build makes from Page/core.html and
    /// embeds gzip-compressed (see Guna.Charts.WinForms.csproj), and the licensing windows' banner.
    /// </summary>
    internal class Resources
    {
        internal static byte[] core
        {
            get
            {
                using (var stream = typeof(Resources).Assembly.GetManifestResourceStream("Guna.Charts.Properties.Resources.core"))
                using (var memory = new MemoryStream())
                {
                    stream.CopyTo(memory);
                    return memory.ToArray();
                }
            }
        }

        /// <summary>
        /// A blank placeholder banner.
        /// </summary>
        internal static Bitmap Banner
        {
            get { return new Bitmap(1, 1); }
        }
    }
}
