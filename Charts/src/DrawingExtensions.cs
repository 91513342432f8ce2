using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Text;
using System.Windows.Forms;

/// <summary>
/// This file contains extensions and auxiliary methods designed for internal use only.
/// </summary>
internal static class DrawingExtensions
{
    #region Extension Methods

    #region ColorHelper

    /// <summary>
    /// Returns the average of the two passed colors.
    /// </summary>
    internal static Color AverageColor(Color c1, Color c2)
    {
        // Integer division truncates each channel: A 255 and A 0 average to 127, not 128.
        var a = (c1.A + c2.A) / 2;
        var r = (c1.R + c2.R) / 2;
        var g = (c1.G + c2.G) / 2;
        var b = (c1.B + c2.B) / 2;
        return Color.FromArgb(a, r, g, b);
    }

    /// <summary>
    /// Returns a new color that is the result of blending the passed foreground color with the passed background color.
    /// </summary>
    /// <param name="foreColor">The top color of the two.</param>
    /// <param name="backColor">The bottom color of the two.</param>
    /// <param name="opacity">A value (0 to 255) specifying how much of the background color is mixed into the result.</param>
    /// <param name="forceAlpha">If <c>true</c> then the alpha value of the blend is kept; otherwise the result is fully opaque.</param>
    internal static Color InterpolateColor(Color foreColor, Color backColor, double opacity, bool forceAlpha = true)
    {
        // Transparent and Empty are both fully transparent but do not compare equal as Color
        // values. Mapping both to Empty lets the equality test below treat them as the same, and
        // makes their RGB channels blend as 0.
        if (backColor == Color.Transparent) backColor = Color.Empty;
        if (foreColor == Color.Transparent) foreColor = Color.Empty;
        // Equal colors return at once, so no rounding from the blend arithmetic can change them.
        if (foreColor == backColor) return foreColor;

        // Only exactly 255 short-circuits here. Values above 255 reach the blend with d > 1 and a
        // negative d1, and the Max/Min clamps then keep each channel within 0..255.
        if (opacity == 255)
        {
            return forceAlpha ? backColor : Color.FromArgb(255, backColor);
        }

        if (opacity <= 0d)
        {
            return forceAlpha ? foreColor : Color.FromArgb(255, foreColor);
        }

        // d is the share of the back color and d1 the share of the fore color. Example: opacity 51
        // gives d = 0.2 and d1 = 0.8. A fore R of 200 and a back R of 100 blend to 200*0.8 +
        // 100*0.2 = 180. The cast to int truncates rather than rounds.
        double d = opacity / 255;
        double d1 = 1d - d;
        int a = ((int)(foreColor.A * d1 + backColor.A * d)).Max(0).Min(255);
        int r = ((int)(foreColor.R * d1 + backColor.R * d)).Max(0).Min(255);
        int g = ((int)(foreColor.G * d1 + backColor.G * d)).Max(0).Min(255);
        int b = ((int)(foreColor.B * d1 + backColor.B * d)).Max(0).Min(255);

        // A fully transparent fore color contributes no hue. The result keeps the back color's RGB
        // with only the alpha blended, and forceAlpha is ignored on this path.
        if (foreColor.A == 0)
        {
            return Color.FromArgb(a, backColor);
        }

        // With forceAlpha false the blended RGB is returned fully opaque and the blended alpha is
        // dropped.
        return forceAlpha ? Color.FromArgb(a, r, g, b) : Color.FromArgb(255, r, g, b);
    }
    #endregion

    #region ImageAttributHelper

    /// <summary>
    /// Draws the specified image into the specified rectangle, replacing one color with another.
    /// </summary>
    internal static void DrawImageWithColorRemap(this Graphics graphics, Image image, Rectangle destRect, Color remapFrom, Color remapTo)
    {
        ColorMap[] colorMaps = new ColorMap[1];
        colorMaps[0] = new ColorMap();
        colorMaps[0].OldColor = remapFrom;
        colorMaps[0].NewColor = remapTo;
        ImageAttributes imageAttributes = new ImageAttributes();
        imageAttributes.SetRemapTable(colorMaps, ColorAdjustType.Bitmap);
        graphics.DrawImage(image, destRect, 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, imageAttributes);
        imageAttributes.Dispose();
    }
    #endregion

    #region GraphicsPath


    /// <summary>  
    /// Converts the passed <see cref="RectangleF"/> to a <see cref="GraphicsPath"/> using the same value for all four corners.
    /// </summary>  
    /// <param name="rect">The 'source' <see cref="RectangleF"/> to use to build the <see cref="GraphicsPath"/>.</param>  
    /// <param name="percent">A <see cref="float"/> value used to calculate the <see cref="GraphicsPath"/>'s corner arcs.</param>  
    /// <param name="roundedType">A <see cref="CornerRadiusMode"/> value specifying how the corner values are interpreted.</param>
    /// <returns>A <see cref="GraphicsPath"/></returns> 
    internal static GraphicsPath CreateRoundedRectanglePath(RectangleF rect, float percent, CornerRadiusMode roundedType = CornerRadiusMode.Standard)
    {
      return CreateRoundedRectanglePath(rect, percent, percent, percent, percent, roundedType);
    }


    /// <summary>
    /// Converts the passed <see cref="RectangleF"/> to a <see cref="GraphicsPath"/> with rounded corners.
    /// An ellipse is returned when the corners cover the whole square, and a plain rectangle when all corner values are <c>0</c>.
    /// </summary>
    /// <param name="rect">The 'source' <see cref="RectangleF"/> to use to build the <see cref="GraphicsPath"/>.</param>
    /// <param name="topLeftCornerPercent">A <see cref="float"/> value used to calculate the <see cref="GraphicsPath"/>'s top-left corner arc.</param>
    /// <param name="topRightCornerPercent">A <see cref="float"/> value used to calculate the <see cref="GraphicsPath"/>'s top-right corner arc.</param>
    /// <param name="bottomLeftCornerPercent">A <see cref="float"/> value used to calculate the <see cref="GraphicsPath"/>'s bottom-left corner arc.</param>
    /// <param name="bottomRightCornerPercent">A <see cref="float"/> value used to calculate the <see cref="GraphicsPath"/>'s bottom-right corner arc.</param>
    /// <param name="roundedType">A <see cref="CornerRadiusMode"/> value specifying how the corner values are interpreted.
    /// With <see cref="CornerRadiusMode.Extended"/> they are percentages of the shorter side; otherwise they are arc sizes.</param>
    /// <returns>A <see cref="GraphicsPath"/></returns>
    internal static GraphicsPath CreateRoundedRectanglePath(RectangleF rect, float topLeftCornerPercent, float topRightCornerPercent, float bottomLeftCornerPercent, float bottomRightCornerPercent, CornerRadiusMode roundedType = CornerRadiusMode.Standard)
    {
        // -1 marks "the corners differ". It can never equal 0 or pass the >= 100 and > 0 tests, so
        // mixed corners always skip the ellipse and plain-rectangle shortcuts.
        float percent = -1f;
        float topLeft = 0f, topRight = 0f, bottomLeft = 0f, bottomRight = 0f;
        bool roundIt = false;
        GraphicsPath gp;

        if (topLeftCornerPercent == topRightCornerPercent && bottomLeftCornerPercent == bottomRightCornerPercent && topLeftCornerPercent == bottomLeftCornerPercent)
        {
            percent = topLeftCornerPercent;
        }

        if (roundedType == CornerRadiusMode.Extended)
        {
            // In Extended mode the value is a percentage, so 100 or more on a square means full
            // rounding. A non-square rectangle never becomes an ellipse, whatever the value.
            roundIt = percent >= 100f && rect.Width == rect.Height;
        }
        else if (percent > 0f && rect.Width == rect.Height)
        {
            // This is true only when the corner value is at least the side length. With Width 40
            // and percent 50, Min gives 40, and 40 is 100% of 40, so the square becomes an
            // ellipse. With percent 30 it is 75%, so the corners are rounded instead.
            roundIt = percent.Min(rect.Width).PercentOf(rect.Width) == 100f;
        }

        if (roundIt)
        {
            gp = new GraphicsPath();
            gp.AddEllipse(rect);
            return gp;
        }

        // This is reached only when all four values were 0, and then only if they did not already
        // produce an ellipse. In Extended mode 0 is caught here before the Max(2f) below could
        // turn it into a 2-unit arc.
        if (percent == 0f)
        {
            gp = new GraphicsPath();
            gp.AddRectangle(rect);
            return gp;
        }

        // Corner sizes are limited by the shorter side so that two arcs on one edge cannot overlap
        // past the rectangle.
        float size = rect.Height < rect.Width ? rect.Height : rect.Width;

        if (roundedType == CornerRadiusMode.Extended)
        {
            // The percentage is clamped to 0..100 and applied to the shorter side, then kept
            // between 2 and size - 2. Example: 25% of an 80-unit side gives a 20-unit arc. On a
            // 3-unit side Min(1) then Max(2) gives 2, so the lower bound wins when the two meet.
            topLeft = topLeftCornerPercent.Max(0f).Min(100f).ApplyPercent(size).Min(size - 2f).Max(2f);
            topRight = topRightCornerPercent.Max(0f).Min(100f).ApplyPercent(size).Min(size - 2f).Max(2f);
            bottomLeft = bottomLeftCornerPercent.Max(0f).Min(100f).ApplyPercent(size).Min(size - 2f).Max(2f);
            bottomRight = bottomRightCornerPercent.Max(0f).Min(100f).ApplyPercent(size).Min(size - 2f).Max(2f);
        }
        else
        {
            // In Standard mode the value is used as the arc size directly and clamped to
            // 2..size-2. A value of 0 here still becomes a 2-unit arc when the other corners
            // differ.
            topLeft = topLeftCornerPercent.Min(size - 2f).Max(2f);
            topRight = topRightCornerPercent.Min(size - 2f).Max(2f);
            bottomLeft = bottomLeftCornerPercent.Min(size - 2f).Max(2f);
            bottomRight = bottomRightCornerPercent.Min(size - 2f).Max(2f);
        }

        gp = new GraphicsPath();
        // An empty or zero-sized rectangle returns an empty path rather than arcs of clamped size
        // at a collapsed location. The path is created first so the caller still gets an object it
        // can dispose.
        if (rect.IsEmpty)
        {
            if (rect.Width <= 0f || rect.Height <= 0f)
            {
                return gp;
            }
        }

        // Both bottom arcs are drawn one unit larger than the top arcs, so the bottom corners come
        // out slightly rounder than a top corner with the same input value.
        bottomLeft++;
        bottomRight++;

        // The four arcs go clockwise from the left end of the top-left corner (180°) round to the
        // bottom-left corner. CloseAllFigures then joins them with straight edges, so this order
        // sets the outline's winding and where it starts.
        gp.AddArc(rect.X, rect.Y, topLeft, topLeft, 180, 90);
        gp.AddArc((rect.X + rect.Width) - topRight, rect.Y, topRight, topRight, 270, 90);
        gp.AddArc((rect.X + rect.Width) - bottomRight, (rect.Y + rect.Height) - bottomRight, bottomRight, bottomRight, 0, 90);
        gp.AddArc(rect.X, (rect.Y + rect.Height) - bottomLeft, bottomLeft, bottomLeft, 90, 90);
        gp.CloseAllFigures();
        return gp;
    }
    #endregion

    #region GraphicsHelper

    /// <summary>
    /// Fills and outlines a rounded rectangle using the specified <see cref="Brush"/> and <see cref="Pen"/> values.
    /// </summary>
    /// <param name="percent">The corner value passed to <see cref="CreateRoundedRectanglePath(RectangleF, float, float, float, float, CornerRadiusMode)"/>.</param>
    internal static void PaintRoundedRectangle(this Graphics graphics, Brush fill, Pen border, int percent, CornerRadiusMode roundedType, RectangleF rect)
    {
        float penWidthHalf = 0f;

        // A 1-unit border on a square-cornered rectangle: GDI+ draws a rectangle outline on the
        // pixels just inside its right and bottom edges. Shrinking width and height by 1 keeps
        // that outline within the given area.
        if (border.Width == 1f && percent == 0)
        {
          rect.Width--;
          rect.Height--;
        }
        else
        {
          // In every other case the stroke is centred on the path. Deflating by half the pen width
          // keeps the whole border inside rect. Example: a 4-unit pen deflates each side by 2.
          penWidthHalf = border.Width / 2f;
          rect = RectangleF.Inflate(rect, -penWidthHalf, -penWidthHalf);
        }

        // The path is disposed at the end of the using block. The corner value is passed as the
        // same float for all four corners.
        using (GraphicsPath gp = CreateRoundedRectanglePath(rect, percent, percent, percent, percent, roundedType))
        {
            // The caller's smoothing and pixel-offset modes are saved and restored after drawing,
            // so this method leaves the Graphics as it found it.
            var oldSmoothingMode = graphics.SmoothingMode;
            var oldPixelOffsetMode = graphics.PixelOffsetMode;
            // Square corners are drawn without anti-aliasing so that straight edges stay crisp.
            // Rounded corners use AntiAlias with half-pixel offset for smooth arcs.
            if (percent == 0)
            {
                graphics.SmoothingMode = SmoothingMode.Default;
            }
            else
            {
                graphics.SmoothingMode = SmoothingMode.AntiAlias;
                graphics.PixelOffsetMode = PixelOffsetMode.Half;
            }
            graphics.FillPath(fill, gp);
            // The fill is always drawn. A zero-width pen skips only the outline.
            if (border.Width > 0f)
            {
                // Round dash caps get anti-aliasing even on a square-cornered border, so the cap
                // ends are smoothed.
                if (border.DashCap == DashCap.Round)
                {
                    graphics.SmoothingMode = SmoothingMode.AntiAlias;
                    graphics.PixelOffsetMode = PixelOffsetMode.Half;
                }
                graphics.DrawPath(border, gp);
            }
            graphics.SmoothingMode = oldSmoothingMode;
            graphics.PixelOffsetMode = oldPixelOffsetMode;
        }
    }

    #endregion

    #region MethodExtensionMethods

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static int Min(int @this, int val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static double Min(double @this, double val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static float Min(float @this, float val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static ulong Min(ulong @this, ulong val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static long Min(long @this, long val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static uint Min(uint @this, uint val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static ushort Min(ushort @this, ushort val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static short Min(short @this, short val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static sbyte Min(sbyte @this, sbyte val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static byte Min(byte @this, byte val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the minimum value between the current instance and the specified value.
    /// </summary>
    internal static decimal Min(decimal @this, decimal val) =>
          Math.Min(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static int Max(int @this, int val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static double Max(double @this, double val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static float Max(float @this, float val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static ulong Max(ulong @this, ulong val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static long Max(long @this, long val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static uint Max(uint @this, uint val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static ushort Max(ushort @this, ushort val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static short Max(short @this, short val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static sbyte Max(sbyte @this, sbyte val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static byte Max(byte @this, byte val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the maximum value between the current instance and the specified value.
    /// </summary>
    internal static decimal Max(decimal @this, decimal val) =>
          Math.Max(val, @this);

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static int Clamp(int @this, int min, int max)
    {
        // Max is applied before Min, so when min is greater than max the result is always max.
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static double Clamp(double @this, double min, double max)
    {
        // Math.Max and Math.Min return NaN when either input is NaN, so a NaN value or bound gives
        // NaN.
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static float Clamp(float @this, float min, float max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static ulong Clamp(ulong @this, ulong min, ulong max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static long Clamp(long @this, long min, long max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static uint Clamp(uint @this, uint min, uint max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static ushort Clamp(ushort @this, ushort min, ushort max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static short Clamp(short @this, short min, short max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static sbyte Clamp(sbyte @this, sbyte min, sbyte max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static byte Clamp(byte @this, byte min, byte max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// Returns the current instance raised to at least <paramref name="min"/> and then limited to at most <paramref name="max"/>.
    /// </summary>
    internal static decimal Clamp(decimal @this, decimal min, decimal max)
    {
        return (@this.Max(min)).Min(max);
    }

    /// <summary>
    /// This is evaluated left to right as (n1 * n2) / n3. Division by zero gives infinity or NaN,
    /// not an exception.
    /// </summary>
    internal static float MultiplyThenDivide(this float n1, float n2, float n3) => n1 * n2 / n3;

    /// <summary>
    /// The integer inputs are computed in float and truncated toward zero. Example: 7 * 3 / 2 =
    /// 10.5 gives 10. Large products can lose precision in float.
    /// </summary>
    internal static int MultiplyThenDivide(this int n1, int n2, int n3) => (int)MultiplyThenDivide((float)n1, (float)n2, (float)n3);
    internal static double MultiplyThenDivide(this double n1, double n2, double n3) => n1 * n2 / n3;

    /// <summary>
    /// Example: 25 of 200 is 12.5 percent. A total of 0 gives infinity or NaN.
    /// </summary>
    internal static float PercentOf(float value, float total) => (float)(value * 100d / total);
    /// <summary>
    /// Example: 25 percent of 80 is 20.
    /// </summary>
    internal static float ApplyPercent(this float percent, float total) => (float)(percent * total / 100d);

    /// <summary>
    /// This truncates toward zero: 1 of 3 is 33.33 percent, returned as 33.
    /// </summary>
    internal static int PercentOf(int value, int total) => (int)PercentOf((float)value, (float)total);
    internal static int ApplyPercent(this int percent, int total) => (int)ApplyPercent((float)percent, (float)total);

    /// <summary>
    /// Returns a string the same length as val, made only of ch. For example "abc" with '*' gives
    /// "***". An empty val gives an empty string.
    /// </summary>
    internal static string RepeatChar(this string val, char ch)
    {
        int i = 0;
        string output = string.Empty;

        // Building the string by concatenation allocates a new string on every character, so the
        // cost grows with the square of the length.
        while (i < val.Length)
        {
            output += ch;
            i++;
        }

        return output;
    }
    #endregion

    #region MiscExtensions

    /// <summary>
    /// Only the first character changes, and only when it is not already lower-case. Null and empty
    /// strings are returned as they are.
    /// </summary>
    internal static string LowerFirstLetter(this string val)
    {
        if (!string.IsNullOrEmpty(val))
        {
            if (!char.IsLower(val[0]))
            {
                return char.ToLower(val[0]).ToString() + val.Substring(1);
            }
        }
        return val;
    }

    internal static Font FontOrDefault(this Font font, Font defaultFont)
    {
        // The cast to object makes this a plain reference test for null.
        return (object)font == null ? defaultFont : font;
    }

    internal static Point OrDefaultIfEmpty(this Point point, Point defaultPoint)
    {
        // IsEmpty is true only when both coordinates are zero, so a point at the origin is also
        // replaced.
        return point.IsEmpty ? defaultPoint : point;
    }

    internal static PointF OrDefaultIfEmpty(this PointF point, PointF defaultPoint)
    {
        return point.IsEmpty ? defaultPoint : point;
    }

    internal static Size OrDefaultIfEmpty(this Size size, Size defaultSize)
    {
        // IsEmpty is true only when both dimensions are zero. A size with just one zero dimension
        // is kept.
        return size.IsEmpty ? defaultSize : size;
    }

    internal static SizeF OrDefaultIfEmpty(this SizeF size, SizeF defaultSize)
    {
        return size.IsEmpty ? defaultSize : size;
    }

    /// <summary>
    /// Measures the specified string when drawn with 
    /// the specified <see cref="Font"/>, taking in 
    /// consideration all padding within margins.
    /// </summary>
    /// <param name="text">The string to measure.</param>
    /// <param name="font">The <see cref="Font"/> that defines the text format of the string.</param>
    /// <returns>
    /// A <see cref="Size"/>
    /// representation of the string.
    /// </returns>
    internal static Size MeasureTextSize(string text, Font font)
    {
        // Padding is height / 3, forced odd. Example: a 15-unit font gives 5, and an 18-unit font
        // gives 6, raised to 7.
        int padding = font.Height / 3;
        if (padding % 2 == 0)
        {
            padding++;
        }

        Size textSize = TextRenderer.MeasureText(text, font);
        // The width is measured by TextRenderer, reduced by the padding, then forced odd. Example:
        // 60 - 7 = 53 stays 53, and 60 - 5 = 55 also stays. The height is always font.Height,
        // whatever the text.
        int width = textSize.Width - padding;
        if (width % 2 == 0)
        {
            width--;
        }

        return new Size(width, font.Height);
    }

    /// <summary>
    /// Measures the specified string when drawn with 
    /// the specified <see cref="Font"/>, taking in 
    /// consideration all padding within margins.
    /// </summary>
    /// <param name="control">
    /// The <see cref="Control"/> passed to provide graphics to 
    /// measure the string.
    /// </param>
    /// <param name="text">The string to measure.</param>
    /// <param name="font">The <see cref="Font"/> that defines the text format of the string.</param>
    /// <param name="textAlign">The alignment of the text within the control.</param>
    /// <param name="useCompatibleTextRendering">Whether to measure the text with <see cref="Graphics.MeasureString(string, Font, SizeF, StringFormat)"/> instead of <see cref="TextRenderer"/>. <c>False</c> by default.</param>
    /// <returns>
    /// A <see cref="Size"/>
    /// representation of the string.
    /// </returns>
    internal static Size MeasureTextSize(Control control, string text, Font font, ContentAlignment textAlign, bool useCompatibleTextRendering = false)
    {
        if (useCompatibleTextRendering)
        {
            SizeF size = SizeF.Empty;
            // A Graphics is created from the control only for this measurement and is disposed by
            // the using block. The control must therefore have a handle that can supply one.
            using (Graphics newGraphics = control.CreateGraphics())
            {
                using (StringFormat sf = CreateStringFormat(textAlign, RightToLeft.No, false, false, true))
                {
                    // MaxSize gives an effectively unlimited layout area, so only explicit line
                    // breaks and word wrap (which is on here) affect the result.
                    size = newGraphics.MeasureString(text, font, MaxSize, sf);
                }
            }

            // GDI+ returns fractional sizes. Size.Ceiling rounds up so the text is never clipped
            // by a truncated width.
            return Size.Ceiling(size);
        }

        // Left-to-right, without ellipsis or mnemonic processing, with word break enabled, to
        // match the compatible path above.
        return TextRenderer.MeasureText(text, font, MaxSize, GetTextFormatFlags(textAlign, RightToLeft.No, false, false, true));
    }

    internal static StringFormat CreateStringFormat(ContentAlignment textAlign)
    {
        // The returned StringFormat wraps a GDI+ object, and the caller owns it and must dispose
        // it.
        return new StringFormat()
        {
            Alignment = GetStringAlignment(textAlign),
            LineAlignment = GetLineStringAlignment(textAlign)
        };
    }

    internal static StringFormat CreateStringFormat(ContentAlignment textAlign, RightToLeft textDirection, bool showEllipsis, bool useMnemonic, bool wordWrap)
    {
        StringFormat sf = CreateStringFormat(textAlign);

        // The flags are ORed into the format, so the settings from the alignment are kept.
        if (textDirection == RightToLeft.Yes)
        {
            sf.FormatFlags |= StringFormatFlags.DirectionRightToLeft;
        }

        if (!wordWrap)
        {
            sf.FormatFlags |= StringFormatFlags.NoWrap;
        }

        if (showEllipsis)
        {
            sf.Trimming = StringTrimming.EllipsisCharacter;
            // LineLimit stops a partly visible last line from being shown, so the ellipsis falls
            // on the last line that fully fits.
            sf.FormatFlags |= StringFormatFlags.LineLimit;
        }

        // Without mnemonics an '&' is drawn literally. With them it underlines the next character.
        if (!useMnemonic)
        {
            sf.HotkeyPrefix = HotkeyPrefix.None;
        }
        else
        {
            sf.HotkeyPrefix = HotkeyPrefix.Show;
        }

        return sf;
    }

    internal static TextFormatFlags GetTextFormatFlags(ContentAlignment textAlign, RightToLeft textDirection, bool showEllipsis, bool useMnemonic, bool wordWrap)
    {
        var tff = GetBaseTextFormatFlags(textAlign);

        if (textDirection == RightToLeft.Yes)
        {
            tff |= TextFormatFlags.RightToLeft;
        }

        if (wordWrap)
        {
            tff |= TextFormatFlags.WordBreak;
        }

        if (showEllipsis)
        {
            tff |= TextFormatFlags.EndEllipsis;
        }

        if (!useMnemonic)
        {
            tff |= TextFormatFlags.NoPrefix;
        }

        // TextBoxControl is always added, whatever the other options.
        tff |= TextFormatFlags.TextBoxControl;

        return tff;
    }

    internal static TextFormatFlags GetBaseTextFormatFlags(ContentAlignment textAlign)
    {
        return TextFormatFlags.Default |
               GetVerticalTextFlags(textAlign) |
               GetHorizontalTextFlags(textAlign);
    }

    internal static StringAlignment GetStringAlignment(ContentAlignment textAlign)
    {
        // The masks cover one column each, and ContentAlignment values are single bits. Right is
        // tested before center, so a combined value containing both resolves to Far.
        if ((textAlign & AnyRight) != 0)
        {
            return StringAlignment.Far;
        }

        if ((textAlign & AnyCenter) != 0)
        {
            return StringAlignment.Center;
        }

        return StringAlignment.Near;
    }

    internal static TextFormatFlags GetVerticalTextFlags(ContentAlignment textAlign)
    {
        // Bottom is tested before middle. A value matching neither gets Default, which
        // TextRenderer treats as top.
        if ((textAlign & AnyBottom) != 0)
        {
            return TextFormatFlags.Bottom;
        }

        if ((textAlign & AnyMiddle) != 0)
        {
            return TextFormatFlags.VerticalCenter;
        }

        return TextFormatFlags.Default;
    }

    internal static StringAlignment GetLineStringAlignment(ContentAlignment textAlign)
    {
        if ((textAlign & AnyBottom) != 0)
        {
            return StringAlignment.Far;
        }

        if ((textAlign & AnyMiddle) != 0)
        {
            return StringAlignment.Center;
        }

        return StringAlignment.Near;
    }

    internal static TextFormatFlags GetHorizontalTextFlags(ContentAlignment textAlign)
    {
        if ((textAlign & AnyRight) != 0)
        {
            return TextFormatFlags.Right;
        }

        if ((textAlign & AnyCenter) != 0)
        {
            return TextFormatFlags.HorizontalCenter;
        }

        return TextFormatFlags.Default;
    }

    internal static HorizontalAlignment ToHorizontalAlignment(ContentAlignment align)
    {
        switch (align)
        {
            case ContentAlignment.TopLeft:
            case ContentAlignment.MiddleLeft:
            case ContentAlignment.BottomLeft:
                return HorizontalAlignment.Left;

            case ContentAlignment.TopCenter:
            case ContentAlignment.MiddleCenter:
            case ContentAlignment.BottomCenter:
                return HorizontalAlignment.Center;

            case ContentAlignment.TopRight:
            case ContentAlignment.MiddleRight:
            case ContentAlignment.BottomRight:
                return HorizontalAlignment.Right;

            // Combined flag values or undefined values fall back to Left.
            default: return HorizontalAlignment.Left;
        }
    }

    public static Size SubtractTextImageSize(Size bounds, Size imageSize, TextImageRelation relation)
    {
        // The bool passed here is true for the above/below relations. The overload then subtracts
        // the image height in that case, and the image width otherwise.
        return SubtractTextImageSize(bounds, imageSize, IsVerticalRelation(relation));
    }

    public static Size SubtractTextImageSize(Size bounds, Size imageSize, bool vertical)
    {
        if (vertical)
        {
            // The result is not limited to zero, so an image larger than the bounds yields a
            // negative size.
            bounds.Height -= imageSize.Height;
        }
        else
        {
            bounds.Width -= imageSize.Width;
        }

        return bounds;
    }

    public static bool IsVerticalRelation(TextImageRelation relation)
    {
        // True for ImageAboveText and TextAboveImage. Any combination that includes one of these
        // also counts.
        return (relation & (TextImageRelation.ImageAboveText | TextImageRelation.TextAboveImage)) != 0;
    }

    public static bool IsHorizontalRelation(TextImageRelation relation)
    {
        return (relation & (TextImageRelation.ImageBeforeText | TextImageRelation.TextBeforeImage)) != 0;
    }

    private static AnchorStyles RotateAnchorStyles(AnchorStyles anchor)
    {
        AnchorStyles rotatedAnchor = AnchorStyles.None;

        if (anchor == AnchorStyles.None) return rotatedAnchor;

        // The bits 1, 2, 4 and 8 are AnchorStyles Top, Bottom, Left and Right, and each is
        // replaced by its opposite side. Combined anchors are flipped bit by bit, so Top|Left
        // becomes Bottom|Right.
        for (int bit = 1; bit <= 8; bit <<= 1)
        {
            switch (anchor & (AnchorStyles)bit)
            {
                case AnchorStyles.Right:
                    rotatedAnchor |= AnchorStyles.Left;
                    break;

                case AnchorStyles.Top:
                    rotatedAnchor |= AnchorStyles.Bottom;
                    break;

                case AnchorStyles.Left:
                    rotatedAnchor |= AnchorStyles.Right;
                    break;

                case AnchorStyles.Bottom:
                    rotatedAnchor |= AnchorStyles.Top;
                    break;
            }
        }

        return rotatedAnchor;
    }

    public static TextImageRelation RotateTextImageRelation(TextImageRelation relation)
    {
        // TextImageRelation reuses the same bit values (ImageAboveText 1, TextAboveImage 2,
        // ImageBeforeText 4, TextBeforeImage 8). Rotating them as anchors swaps each relation with
        // its mirror, and Overlay (0) stays 0.
        return (TextImageRelation)RotateAnchorStyles((AnchorStyles)relation);
    }
    #endregion

    #region RectangleHelper

    /// <summary>
    /// Changes the width of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="width">The new width of the <see cref="Rectangle"/>.</param>
    internal static RectangleF WithWidth(RectangleF r, float width)
    {
        // RectangleF is a struct, so r is a copy. The caller's rectangle stays unchanged unless
        // the result is assigned back.
        r.Width = width;
        return r;
    }

    /// <summary>
    /// Changes the height of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="height">The new height of the <see cref="Rectangle"/>.</param>
    internal static RectangleF WithHeight(RectangleF r, float height)
    {
        r.Height = height;
        return r;
    }

    /// <summary>
    /// Changes the X-coordinate of the specified<see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="x">The new X-coordinate value.</param>
    internal static RectangleF WithX(RectangleF r, float x)
    {
        r.X = x;
        return r;
    }

    /// <summary>
    /// Changes the Y-coordinate of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="y">The new Y-coordinate value.</param>
    internal static RectangleF WithY(RectangleF r, float y)
    {
        r.Y = y;
        return r;
    }

    /// <summary>
    /// Changes the X and Y-coordinates of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static RectangleF WithLocation(RectangleF r, float x, float y)
    {
        r.X = x;
        r.Y = y;
        return r;
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static RectangleF WithLocation(RectangleF r, PointF loc)
    {
        return r.WithLocation(loc.X, loc.Y);
    }

    internal static RectangleF WithZeroLocation(this RectangleF r)
    {
        return new RectangleF(PointF.Empty, r.Size);
    }

    /// <summary>
    /// Changes the width and height of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static RectangleF WithSize(RectangleF r, float width, float height)
    {
        r.Width = width;
        r.Height = height;
        return r;
    }

    /// <summary>
    /// Changes the width and height of the specified <see cref="Rectangle"/> using the given <see cref="Size"/> structure.
    /// </summary>
    internal static RectangleF WithSize(RectangleF r, SizeF sz)
    {
        return r.WithSize(sz.Width, sz.Height);
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/> by the specified amounts.
    /// </summary>
    /// <param name="x">The amount to offset the <see cref="Rectangle.X"/> by.</param>
    /// <param name="y">The amount to offset the <see cref="Rectangle.Y"/> by.</param>
    internal static RectangleF Translate(this RectangleF r, float x, float y)
    {
        r.Offset(x, y);
        return r;
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/> by the specified amounts.
    /// </summary>
    /// <param name="pos">The <see cref="float"/> structure to get the amounts to offset from.</param>
    internal static RectangleF Translate(this RectangleF r, PointF pos)
    {
        return r.Translate(pos.X, pos.Y);
    }

    /// <summary>
    /// Incrementally changes the location of the specified <see cref="Rectangle"/> by the specified amount.
    /// </summary>
    /// <param name="x">The amount to offset the <see cref="Rectangle.X"/> property with.</param>
    internal static RectangleF MoveX(this RectangleF r, float x)
    {
        r.X += x;
        return r;
    }

    /// <summary>
    /// Incrementally changes the location of the specified <see cref="Rectangle"/> by the specified amount.
    /// </summary>
    /// <param name="y">The amount to offset the <see cref="Rectangle.Y"/> property with.</param>
    internal static RectangleF MoveY(this RectangleF r, float y)
    {
        r.Y += y;
        return r;
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="top">The amount to inflate the top edge of the control with.</param>
    /// <param name="bottom">The amount to inflate the bottom edge of the control with.</param>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static RectangleF ExpandBy(this RectangleF r, float left, float top, float right, float bottom)
    {
        // Moving X left by left and widening by left + right keeps the right edge moving outward
        // by exactly right. Negative amounts shrink the rectangle instead.
        r.X -= left;
        r.Width += left + right;
        r.Y -= top;
        r.Height += top + bottom;
        return r;
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="topLeftBottomRight">The amount to inflate the top, left and bottom edges of the control with.</param>
    internal static RectangleF ExpandBy(this RectangleF r, float topLeftBottomRight)
    {
        return r.ExpandBy(topLeftBottomRight, topLeftBottomRight, topLeftBottomRight, topLeftBottomRight);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    internal static RectangleF ExpandBy(this RectangleF r, Padding padding)
    {
        return r.ExpandBy(padding.Left, padding.Top, padding.Right, padding.Bottom);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static RectangleF ExpandHorizontal(this RectangleF r, float left, float right)
    {
        return r.ExpandBy(left, 0f, right, 0f);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="leftright">The amount to inflate the left and right edge of the control concurrently with.</param>
    internal static RectangleF ExpandHorizontal(this RectangleF r, float leftright)
    {
        return r.ExpandBy(leftright, 0f, leftright, 0f);
    }


    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    internal static RectangleF ExpandVertical(this RectangleF r, float top, float bottom)
    {
        return r.ExpandBy(0f, top, 0f, bottom);
    }


    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="topbottom">The amount to inflate the top and bottom edges of the control concurrently with.</param>
    internal static RectangleF ExpandVertical(this RectangleF r, float topbottom)
    {
        return r.ExpandBy(0f, topbottom, 0f, topbottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="top">The amount to inflate the top edge of the control with.</param>
    /// <param name="bottom">The amount to inflate the bottom edge of the control with.</param>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static RectangleF ShrinkBy(this RectangleF r, float left, float top, float right, float bottom)
    {
        // The size is not limited to zero. Shrinking a 10-wide rectangle by 6 on each side leaves
        // a width of -2.
        r.X += left;
        r.Width -= left + right;
        r.Y += top;
        r.Height -= top + bottom;
        return r;
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkBy(this RectangleF r, float topLeftBottomRight)
    {
        return r.ShrinkBy(topLeftBottomRight, topLeftBottomRight, topLeftBottomRight, topLeftBottomRight);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkBy(this RectangleF r, Padding padding)
    {
        return r.ShrinkBy(padding.Left, padding.Top, padding.Right, padding.Bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkHorizontal(this RectangleF r, float left, float right)
    {
        return r.ShrinkBy(left, 0f, right, 0f);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkHorizontal(this RectangleF r, float leftright)
    {
        return r.ShrinkBy(leftright, 0f, leftright, 0f);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkVertical(this RectangleF r, float top, float bottom)
    {
        return r.ShrinkBy(0f, top, 0f, bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkVertical(this RectangleF r, float topbottom)
    {
        return r.ShrinkBy(0f, topbottom, 0f, topbottom);
    }

    /// <summary>
    /// Y-Coordinate of the point that is the center of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="height">Height of the object to draw in the returned point.</param>
    internal static float CenteredTop(this RectangleF r, float height)
    {
        // Example: Y 10, Height 100 and an object 20 high give 10 + 50 - 10 = 50. An object taller
        // than the rectangle gives a top above r.Y.
        return r.Y + (r.Height / 2 - height / 2);
    }

    /// <summary>
    /// X-Coordinate of the point that is the center of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="width">Width of the object to draw in the returned point.</param>
    internal static float CenteredLeft(this RectangleF r, float width)
    {
        return r.X + (r.Width / 2 - width / 2);
    }

    /// <summary>
    /// Right-coordinate of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="width">Width of the object.</param>
    internal static float RightAlignedLeft(this RectangleF r, float width)
    {
        return r.X + (r.Width - width);
    }

    /// <summary>
    /// Bottom-coordinate of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="height">Height of the object.</param>
    internal static float BottomAlignedTop(this RectangleF r, float height)
    {
        return r.Y + (r.Height - height);
    }

    /// <summary>
    /// Location at which an object of the given size is centered within the <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="width">Width of the object.</param>
    /// <param name="height">Height of the object.</param>
    internal static PointF CenterLocation(this RectangleF r, float width, float height)
    {
        // r is a copy, so changing it here does not touch the caller's rectangle. Only the centred
        // location is returned.
        r.X = r.CenteredLeft(width);
        r.Y = r.CenteredTop(height);

        return r.Location;
    }

    /// <summary>
    /// X,Y-Coordinate within the rectangle of the specified <see cref="ContentAlignment"/>.
    /// </summary>
    internal static RectangleF PlaceInAlignment(this RectangleF r, SizeF size, ContentAlignment align)
    {
        return r.PlaceInAlignment(size.Width, size.Height, align);
    }

    /// <summary>
    /// X,Y-Coordinate within the rectangle of the specified <see cref="ContentAlignment"/>.
    /// </summary>
    internal static RectangleF PlaceInAlignment(this RectangleF r, float width, float height, ContentAlignment align)
    {
        // TopLeft, and any value not listed such as a combined flag, keeps the rectangle's own X
        // and Y.
        switch (align)
        {
            case ContentAlignment.TopLeft:
                break;

            case ContentAlignment.TopCenter:
                r.X = r.CenteredLeft(width);
                break;

            case ContentAlignment.TopRight:
                r.X = r.RightAlignedLeft(width);
                break;

            case ContentAlignment.MiddleLeft:
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.BottomLeft:
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;
        }
        // The size is always replaced, so the result is the placed object's rectangle rather than
        // the container.
        r.Width = width;
        r.Height = height;

        return r;
    }

    #region Integral
    /// <summary>
    /// Changes the width of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="width">The new width of the <see cref="Rectangle"/>.</param>
    internal static Rectangle WithWidth(Rectangle r, int width)
    {
        // Rectangle is a struct passed by value, so the change applies only to the returned copy.
        r.Width = width;
        return r;
    }

    /// <summary>
    /// Changes the height of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="height">The new height of the <see cref="Rectangle"/>.</param>
    internal static Rectangle WithHeight(Rectangle r, int height)
    {
        r.Height = height;
        return r;
    }

    /// <summary>
    /// Changes the X-coordinate of the specified<see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="x">The new X-coordinate value.</param>
    internal static Rectangle WithX(Rectangle r, int x)
    {
        r.X = x;
        return r;
    }

    /// <summary>
    /// Changes the Y-coordinate of the specified <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="r">The source <see cref="Rectangle"/> to change.</param>
    /// <param name="y">The new Y-coordinate value.</param>
    internal static Rectangle WithY(Rectangle r, int y)
    {
        r.Y = y;
        return r;
    }

    /// <summary>
    /// Changes the X and Y-coordinates of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static Rectangle WithLocation(Rectangle r, int x, int y)
    {
        r.X = x;
        r.Y = y;
        return r;
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static Rectangle WithLocation(Rectangle r, Point loc)
    {
        return r.WithLocation(loc.X, loc.Y);
    }

    internal static Rectangle WithZeroLocation(this Rectangle r)
    {
        return new Rectangle(Point.Empty, r.Size);
    }

    /// <summary>
    /// Changes the width and height of the specified <see cref="Rectangle"/>.
    /// </summary>
    internal static Rectangle WithSize(Rectangle r, int width, int height)
    {
        r.Width = width;
        r.Height = height;
        return r;
    }

    /// <summary>
    /// Changes the width and height of the specified <see cref="Rectangle"/> using the given <see cref="Size"/> structure.
    /// </summary>
    internal static Rectangle WithSize(Rectangle r, Size sz)
    {
        return r.WithSize(sz.Width, sz.Height);
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/> by the specified amounts.
    /// </summary>
    /// <param name="x">The amount to offset the <see cref="Rectangle.X"/> by.</param>
    /// <param name="y">The amount to offset the <see cref="Rectangle.Y"/> by.</param>
    internal static Rectangle Translate(this Rectangle r, int x, int y)
    {
        r.Offset(x, y);
        return r;
    }

    /// <summary>
    /// Changes the location of the specified <see cref="Rectangle"/> by the specified amounts.
    /// </summary>
    /// <param name="pos">The <see cref="Point"/> structure to get the amounts to offset from.</param>
    internal static Rectangle Translate(this Rectangle r, Point pos)
    {
        return r.Translate(pos.X, pos.Y);
    }

    /// <summary>
    /// Incrementally changes the location of the specified <see cref="Rectangle"/> by the specified amount.
    /// </summary>
    /// <param name="x">The amount to offset the <see cref="Rectangle.X"/> property with.</param>
    internal static Rectangle MoveX(this Rectangle r, int x)
    {
        r.X += x;
        return r;
    }

    /// <summary>
    /// Incrementally changes the location of the specified <see cref="Rectangle"/> by the specified amount.
    /// </summary>
    /// <param name="y">The amount to offset the <see cref="Rectangle.Y"/> property with.</param>
    internal static Rectangle MoveY(this Rectangle r, int y)
    {
        r.Y += y;
        return r;
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="top">The amount to inflate the top edge of the control with.</param>
    /// <param name="bottom">The amount to inflate the bottom edge of the control with.</param>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static Rectangle ExpandBy(this Rectangle r, int left, int top, int right, int bottom)
    {
        r.X -= left;
        r.Width += left + right;
        r.Y -= top;
        r.Height += top + bottom;
        return r;
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="topLeftBottomRight">The amount to inflate the top, left and bottom edges of the control with.</param>
    internal static Rectangle ExpandBy(this Rectangle r, int topLeftBottomRight)
    {
        return r.ExpandBy(topLeftBottomRight, topLeftBottomRight, topLeftBottomRight, topLeftBottomRight);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    internal static Rectangle ExpandBy(this Rectangle r, Padding padding)
    {
        return r.ExpandBy(padding.Left, padding.Top, padding.Right, padding.Bottom);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static Rectangle ExpandHorizontal(this Rectangle r, int left, int right)
    {
        return r.ExpandBy(left, 0, right, 0);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="leftright">The amount to inflate the left and right edge of the control concurrently with.</param>
    internal static Rectangle ExpandHorizontal(this Rectangle r, int leftright)
    {
        return r.ExpandBy(leftright, 0, leftright, 0);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    internal static Rectangle ExpandVertical(this Rectangle r, int top, int bottom)
    {
        return r.ExpandBy(0, top, 0, bottom);
    }

    /// <summary>
    /// Inflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="topbottom">The amount to inflate the top and bottom edges of the control concurrently with.</param>
    internal static Rectangle ExpandVertical(this Rectangle r, int topbottom)
    {
        return r.ExpandBy(0, topbottom, 0, topbottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="top">The amount to inflate the top edge of the control with.</param>
    /// <param name="bottom">The amount to inflate the bottom edge of the control with.</param>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static Rectangle ShrinkBy(this Rectangle r, int left, int top, int right, int bottom)
    {
        // Width and height can become negative when the amounts exceed the size.
        r.X += left;
        r.Width -= left + right;
        r.Y += top;
        r.Height -= top + bottom;
        return r;
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkBy(this Rectangle r, int topLeftBottomRight)
    {
        return r.ShrinkBy(topLeftBottomRight, topLeftBottomRight, topLeftBottomRight, topLeftBottomRight);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkBy(this Rectangle r, Padding padding)
    {
        return r.ShrinkBy(padding.Left, padding.Top, padding.Right, padding.Bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkHorizontal(this Rectangle r, int left, int right)
    {
        return r.ShrinkBy(left, 0, right, 0);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkHorizontal(this Rectangle r, int leftright)
    {
        return r.ShrinkBy(leftright, 0, leftright, 0);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkVertical(this Rectangle r, int top, int bottom)
    {
        return r.ShrinkBy(0, top, 0, bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="Rectangle"/> instance by the specified amounts.
    /// </summary>
    internal static Rectangle ShrinkVertical(this Rectangle r, int topbottom)
    {
        return r.ShrinkBy(0, topbottom, 0, topbottom);
    }
    #endregion

    #region AdvancedInflate
    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts without resizing the control.
    /// </summary>
    /// <param name="top">The amount to inflate the top edge of the control with.</param>
    /// <param name="bottom">The amount to inflate the bottom edge of the control with.</param>
    /// <param name="left">The amount to inflate the left edge of the control with.</param>
    /// <param name="right">The amount to inflate the right edge of the control with.</param>
    internal static RectangleF ShrinkBy2(this RectangleF r, float left, float top, float right, float bottom)
    {
        // Width and height can become negative when the amounts exceed the size.
        r.X += left;
        r.Width -= left + right;
        r.Y += top;
        r.Height -= top + bottom;
        return r;
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkBy2(this RectangleF r, float topLeftBottomRight)
    {
        return r.ShrinkBy2(topLeftBottomRight, topLeftBottomRight, topLeftBottomRight, topLeftBottomRight);
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkBy2(this RectangleF r, Padding padding)
    {
        return r.ShrinkBy2(padding.Left, padding.Top, padding.Right, padding.Bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkHorizontal2(this RectangleF r, float left, float right)
    {
        return r.ShrinkBy2(left, 0f, right, 0f);
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkHorizontal2(this RectangleF r, float leftright)
    {
        return r.ShrinkBy2(leftright, 0f, 0f, 0f);
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkVertical2(this RectangleF r, float top, float bottom)
    {
        return r.ShrinkBy2(0f, top, 0f, bottom);
    }

    /// <summary>
    /// Deflates the current <see cref="RectangleF"/> instance by the specified amounts.
    /// </summary>
    internal static RectangleF ShrinkVertical2(this RectangleF r, float topbottom)
    {
        return r.ShrinkBy2(0f, topbottom, 0f, 0f);
    }
    #endregion

    /// <summary>
    /// Y-Coordinate of the point that is the center of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="height">Height of the object to draw in the returned point.</param>
    internal static int CenteredTop(this Rectangle r, int height)
    {
        // Each half is divided separately with integer truncation. Height 11 and height 4 give 5 -
        // 2 = 3, which can be one unit off a float centre.
        return r.Y + (r.Height / 2 - height / 2);
    }

    /// <summary>
    /// X-Coordinate of the point that is the center of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="width">Width of the object to draw in the returned point.</param>
    internal static int CenteredLeft(this Rectangle r, int width)
    {
        // Each half is truncated separately, as in CenteredTop. Width 11 and width 4 give 3.
        return r.X + (r.Width / 2 - width / 2);
    }

    /// <summary>
    /// Right-coordinate of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="width">Width of the object.</param>
    internal static int RightAlignedLeft(this Rectangle r, int width)
    {
        return r.X + (r.Width - width);
    }

    /// <summary>
    /// Bottom-coordinate of the <see cref="Rectangle"/> instance.
    /// </summary>
    /// <param name="height">Height of the object.</param>
    internal static int BottomAlignedTop(this Rectangle r, int height)
    {
        return r.Y + (r.Height - height);
    }

    /// <summary>
    /// Location at which an object of the given size is centered within the <see cref="Rectangle"/>.
    /// </summary>
    /// <param name="width">Width of the object.</param>
    /// <param name="height">Height of the object.</param>
    internal static Point CenterLocation(this Rectangle r, int width, int height)
    {
        r.X = r.CenteredLeft(width);
        r.Y = r.CenteredTop(height);

        return r.Location;
    }

    /// <summary>
    /// X,Y-Coordinate within the rectangle of the specified <see cref="ContentAlignment"/>.
    /// </summary>
    internal static Rectangle PlaceInAlignment(this Rectangle r, Size size, ContentAlignment align)
    {
        return r.PlaceInAlignment(size.Width, size.Height, align);
    }

    /// <summary>
    /// X,Y-Coordinate within the rectangle of the specified <see cref="ContentAlignment"/>.
    /// </summary>
    internal static Rectangle PlaceInAlignment(this Rectangle r, int width, int height, ContentAlignment align)
    {
        switch (align)
        {
            case ContentAlignment.TopLeft:
                break;

            case ContentAlignment.TopCenter:
                r.X = r.CenteredLeft(width);
                break;

            case ContentAlignment.TopRight:
                r.X = r.RightAlignedLeft(width);
                break;

            case ContentAlignment.MiddleLeft:
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.BottomLeft:
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;
        }
        // The size is always replaced, so the result describes the placed object rather than the
        // container.
        r.Width = width;
        r.Height = height;

        return r;
    }

    internal static RectangleF PlaceInAlignment2(this RectangleF r, SizeF size, ContentAlignment align)
    {
        return r.PlaceInAlignment2(size.Width, size.Height, align);
    }

    internal static RectangleF PlaceInAlignment2(this RectangleF r, float width, float height, ContentAlignment align)
    {
        switch (align)
        {
            case ContentAlignment.TopLeft:
                break;

            case ContentAlignment.TopCenter:
                r.X = r.CenteredLeft(width);
                break;

            case ContentAlignment.TopRight:
                r.X = r.RightAlignedLeft(width);
                break;

            case ContentAlignment.MiddleLeft:
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.MiddleRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.CenteredTop(height);
                break;

            case ContentAlignment.BottomLeft:
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomCenter:
                r.X = r.CenteredLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;

            case ContentAlignment.BottomRight:
                r.X = r.RightAlignedLeft(width);
                r.Y = r.BottomAlignedTop(height);
                break;
        }
        // The size is always replaced, so the result describes the placed object rather than the
        // container.
        r.Width = width;
        r.Height = height;

        return r;
    }


    internal static bool IsCenterColumnAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.TopCenter || textAlign == ContentAlignment.BottomCenter || textAlign == ContentAlignment.MiddleCenter;
    }

    internal static bool IsLeftColumnAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.TopLeft || textAlign == ContentAlignment.MiddleLeft || textAlign == ContentAlignment.BottomLeft;
    }

    internal static bool IsRightColumnAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.TopRight || textAlign == ContentAlignment.MiddleRight || textAlign == ContentAlignment.BottomRight;
    }

    internal static bool IsTopRowAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.TopLeft || textAlign == ContentAlignment.TopCenter || textAlign == ContentAlignment.TopRight;
    }

    internal static bool IsBottomRowAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.BottomLeft || textAlign == ContentAlignment.BottomCenter || textAlign == ContentAlignment.BottomRight;
    }

    internal static bool IsMiddleRowAligned(this ContentAlignment textAlign)
    {
        return textAlign == ContentAlignment.MiddleLeft || textAlign == ContentAlignment.MiddleCenter || textAlign == ContentAlignment.MiddleRight;
    }
    /// <summary>        
    /// Computes the location of the text rectangle and the image rectangle depending on the TextImageRelation.        
    /// <para>The text size is first limited to the given bounds; both rectangles are placed</para>
    /// <para>according to the ContentAlignment and then moved apart according to the</para>
    /// <para>TextImageRelation.</para>        
    /// </summary>        
    internal static TextImageLayout LayoutTextAndImage(Rectangle bounds, Size textSize, Size imageSize, int margin, TextImageRelation relation, ContentAlignment align)
    {
        int value = 0;

        // The text is first clamped to the bounds on each axis independently. The image size is
        // never reduced.
        if (textSize.Width > bounds.Width)
        {
            value = textSize.Width - bounds.Width;
            textSize = new Size(textSize.Width - value, textSize.Height);
        }

        if (textSize.Height > bounds.Height)
        {
            value = textSize.Height - bounds.Height;
            textSize = new Size(textSize.Width, textSize.Height - value);
        }

        // tempRect is the combined text-plus-image block with one margin added on both axes,
        // placed at the requested alignment. The centered and middle branches below use its Left
        // or Top edge as the start of the pair.
        Rectangle tempRect = bounds.PlaceInAlignment(textSize + imageSize + new Size(margin, margin), align);
        if (tempRect.Width > bounds.Width)
        {
            value = tempRect.Width - bounds.Width;
            // The extra width of the combined block is taken from the text only when text and
            // image sit side by side. For above/below relations the block may stay wider than
            // bounds.
            if (relation == TextImageRelation.ImageBeforeText || relation == TextImageRelation.TextBeforeImage)
            {
                textSize = new Size(textSize.Width - value, textSize.Height);
                tempRect = bounds.PlaceInAlignment(textSize + imageSize + new Size(margin, margin), align);
            }
        }

        if (tempRect.Height > bounds.Height)
        {
            value = tempRect.Height - bounds.Height;
            // The same applies vertically: the text height is reduced only for the above/below
            // relations.
            if (relation == TextImageRelation.ImageAboveText || relation == TextImageRelation.TextAboveImage)
            {
                textSize = new Size(textSize.Width, textSize.Height - value);
                tempRect = bounds.PlaceInAlignment(textSize + imageSize + new Size(margin, margin), align);
            }
        }

        Rectangle textRectangle, imageRectangle;

        // Both rectangles start at the same aligned position. The branches below then move one of
        // them so that text and image do not overlap, separated by margin.
        imageRectangle = bounds.PlaceInAlignment(imageSize, align);

        textRectangle = bounds.PlaceInAlignment(textSize, align);

        // True for every centered column value (top, middle and bottom), not only top and middle.
        if (align.IsCenterColumnAligned())
        {
            if (relation == TextImageRelation.ImageBeforeText)
            {
                imageRectangle.X = tempRect.Left;
                textRectangle.X = imageRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextBeforeImage)
            {
                textRectangle.X = tempRect.Left;
                imageRectangle.X = textRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }
        else
        if (align.IsLeftColumnAligned())
        {
            if (relation == TextImageRelation.ImageBeforeText)
            {
                textRectangle.X = imageRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextBeforeImage)
            {
                imageRectangle.X = textRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }
        else
        if (align.IsRightColumnAligned())
        {
            if (relation == TextImageRelation.ImageBeforeText)
            {
                // For right alignment the image moves left by the text width plus margin, and the
                // text takes the freed space. Example: a 16-wide image at X 84, text 40 wide and
                // margin 4 puts the image at X 40 and the text at X 60.
                imageRectangle.X -= textRectangle.Width + margin;
                textRectangle.X = imageRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextBeforeImage)
            {
                textRectangle.X -= imageRectangle.Width + margin;
                imageRectangle.X = textRectangle.Right + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }

        // The horizontal checks return early. This vertical block is reached only for the
        // above/below relations, or when the alignment matched no column test.
        if (align.IsTopRowAligned())
        {
            if (relation == TextImageRelation.ImageAboveText)
            {
                textRectangle.Y = imageRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextAboveImage)
            {
                imageRectangle.Y = textRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }
        else
        if (align.IsBottomRowAligned())
        {
            if (relation == TextImageRelation.ImageAboveText)
            {
                imageRectangle.Y -= textRectangle.Height + margin;
                textRectangle.Y = imageRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextAboveImage)
            {
                textRectangle.Y -= imageRectangle.Height + margin;
                imageRectangle.Y = textRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }
        else
        if (align.IsMiddleRowAligned())
        {
            if (relation == TextImageRelation.ImageAboveText)
            {
                imageRectangle.Y = tempRect.Top;
                textRectangle.Y = imageRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
            else
            if (relation == TextImageRelation.TextAboveImage)
            {
                textRectangle.Y = tempRect.Top;
                imageRectangle.Y = textRectangle.Bottom + margin;
                return new TextImageLayout(textRectangle, imageRectangle);
            }
        }

        // Overlay, or an alignment value that matches none of the row or column tests, leaves both
        // rectangles at the same aligned position, overlapping.
        return new TextImageLayout(textRectangle, imageRectangle);
    }


    /// <summary>        
    /// Computes the location of rectangle depending on the align specified.        
    /// <para>The rectangle returned will be of the specified size and the</para>
    /// <para>location of the rectangle will be decided by the specified align</para>        
    /// </summary>        
    internal static Rectangle GetDockedBounds(this Size sizeImage, Rectangle bounds, DockStyle align)
    {
        Rectangle rect = bounds;
        switch (align)
        {
            // Fill ignores the given size and returns the bounds unchanged. None returns the size
            // at the origin, not at bounds.Location.
            case DockStyle.Fill:
                return bounds;

            case DockStyle.None:
                return new Rectangle(Point.Empty, sizeImage);

            case DockStyle.Top:
            case DockStyle.Bottom:
                // For Top and Bottom the height comes from the given size and the width stretches
                // to the bounds. Bottom then moves the rectangle to the lower edge.
                rect.Size = sizeImage;
                rect.Width = bounds.Width;
                if (align == DockStyle.Bottom)
                {
                    rect.Y = bounds.BottomAlignedTop(rect.Height);
                }
                return rect;

            case DockStyle.Left:
            case DockStyle.Right:
                // For Left and Right the width comes from the given size and the height stretches
                // to the bounds. Right then moves the rectangle to the right edge.
                rect.Size = sizeImage;
                rect.Height = bounds.Height;
                if (align == DockStyle.Right)
                {
                    rect.X = bounds.RightAlignedLeft(rect.Width);
                }
                return rect;
        }
        // Any DockStyle value not listed keeps bounds.Location and takes the given size.
        rect.Size = sizeImage;
        return rect;
    }


    internal static TextImageRelation MirrorForRightToLeft(TextImageRelation rel, RightToLeft dir)
    {
        // Only the before/after relations swap in right-to-left. Above/below and Overlay are
        // returned unchanged.
        if (dir != RightToLeft.Yes)
        {
            return rel;
        }
        if (rel == TextImageRelation.TextBeforeImage) return TextImageRelation.ImageBeforeText;
        if (rel == TextImageRelation.ImageBeforeText) return TextImageRelation.TextBeforeImage;
        return rel;
    }

    internal static ContentAlignment MirrorForRightToLeft(ContentAlignment align, RightToLeft dir)
    {
        if (dir == RightToLeft.Yes)
        {
            // Only the left and right variants swap. Center values pass through each row test
            // unchanged and reach the final return.
            if ((align & TopRowMask) != 0)
            {
                if (align == ContentAlignment.TopLeft) return ContentAlignment.TopRight;
                if (align == ContentAlignment.TopRight) return ContentAlignment.TopLeft;
            }

            if ((align & RtlMiddleRowMask) != 0)
            {
                if (align == ContentAlignment.MiddleLeft) return ContentAlignment.MiddleRight;
                if (align == ContentAlignment.MiddleRight) return ContentAlignment.MiddleLeft;
            }

            if ((align & RtlBottomRowMask) != 0)
            {
                if (align == ContentAlignment.BottomLeft) return ContentAlignment.BottomRight;
                if (align == ContentAlignment.BottomRight) return ContentAlignment.BottomLeft;
            }
        }
        return align;
    }
    #endregion

    #endregion
    #region Helper Structures (Internal Use)

    /// <summary>
    /// Struct used internally by <see cref="LayoutTextAndImage"/>.
    /// </summary>
    internal struct TextImageLayout
    {
        /// <summary>
        /// Holds the two rectangles computed by LayoutTextAndImage. This is a value type, so
        /// setting a property changes only that copy.
        /// </summary>
        internal TextImageLayout(Rectangle textRectangle, Rectangle imageRectangle)
        {
            TextBounds = textRectangle;
            ImageBounds = imageRectangle;
        }

        internal Rectangle TextBounds
        {
            get;
            set;
        }

        internal Rectangle ImageBounds
        {
            get;
            set;
        }

        /// <summary>
        /// Both rectangles are Rectangle.Empty.
        /// </summary>
        internal static readonly TextImageLayout Empty = new TextImageLayout(Rectangle.Empty, Rectangle.Empty);
    }
    #endregion
    #region Private Static Fields

    /// <summary>
    /// Represents an <see cref="Int32.MaxValue"/> 
    /// <see cref="Size"/>.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static Size MaxSize = new Size(Int32.MaxValue, Int32.MaxValue);

    /// <summary>
    /// Represents an <see cref="Int32.MinValue"/> 
    /// <see cref="Size"/>.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static Size MinSize = new Size(Int32.MinValue,
                                                                     Int32.MinValue);

    /// <summary>
    /// Represents a 
    /// <b>
    /// <c>0</c>, <c>0</c>, <c><see cref="Int32"/>.MaxValue</c> and <c><see cref="Int32"/>.MaxValue</c>
    /// </b>
    /// <see cref="Rectangle"/>.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static Rectangle MaxRectangle = new Rectangle(0, 0, Int32.MaxValue, Int32.MaxValue);

    /// <summary>
    /// Represents all right-aligned <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    private readonly static ContentAlignment AnyRight = ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight;

    /// <summary>
    /// Represents all bottom-aligned <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    private readonly static ContentAlignment AnyBottom = ContentAlignment.BottomLeft | ContentAlignment.BottomCenter | ContentAlignment.BottomRight;

    /// <summary>
    /// Represents all horizontally centered <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    private readonly static ContentAlignment AnyCenter = ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter;

    /// <summary>
    /// Represents all vertically centered <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    private readonly static ContentAlignment AnyMiddle = ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight;

    /// <summary>
    /// Represents all top-aligned <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static ContentAlignment TopRowMask = ContentAlignment.TopLeft | ContentAlignment.TopCenter | ContentAlignment.TopRight;

    /// <summary>
    /// Represents all vertically centered <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static ContentAlignment RtlMiddleRowMask = ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight;

    /// <summary>
    /// Represents all bottom-aligned <see cref="ContentAlignment"/> values.
    /// <para>This field is read-only.</para>
    /// </summary>
    internal readonly static ContentAlignment RtlBottomRowMask = ContentAlignment.BottomLeft | ContentAlignment.BottomCenter | ContentAlignment.BottomRight;
    #endregion
}
