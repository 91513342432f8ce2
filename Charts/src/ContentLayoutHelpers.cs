/*
 * Provides the geometry, color and text-format helpers that WinForms painting and layout code
 * calls to place and draw text, images and rounded shapes. ContentAlignment values are turned,
 * through the row and column masks built once in the static constructor, into GDI+ StringFormat
 * settings or GDI TextFormatFlags, so both measuring paths share the same alignment rules.
 * AlignInRectangle is the core placement step: ArrangeTextAndImage aligns text and image with it
 * and then shifts one beside or below the other. The rectangle helpers take their struct argument
 * by value and return a changed copy, so no shared state is mutated.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Text;
using System.Windows.Forms;

internal static class ContentLayoutHelpers
{

    /// <summary>
    /// Serves as the layout bounds when MeasureTextSize measures text, so neither GDI nor GDI+
    /// wraps or clips against a real width or height.
    /// </summary>
    internal static readonly Size MaxSize;
    internal static readonly Size MinSize;
    internal static readonly Rectangle MaxRectangle;
    /// <summary>
    /// ContentAlignment members are distinct single bits, so OR-ing one column's or row's three
    /// members gives a mask that any value in that column or row intersects. The alignment
    /// translators test against these masks rather than comparing for equality.
    /// </summary>
    private static readonly ContentAlignment AnyRight;
    private static readonly ContentAlignment AnyBottom;
    private static readonly ContentAlignment AnyCenter;
    private static readonly ContentAlignment AnyMiddle;
    /// <summary>
    /// These three masks hold the top row, the middle row and the bottom row of ContentAlignment.
    /// MirrorForRightToLeft relies on that row grouping, so a mask must keep exactly the values
    /// assigned below.
    /// </summary>
    internal static readonly ContentAlignment TopRowMask;
    internal static readonly ContentAlignment MiddleRowMask;
    internal static readonly ContentAlignment BottomRowMask;

    /// <summary>
    /// Runs before any static member is first used, so the masks are already set when the alignment
    /// methods read them.
    /// </summary>
    static ContentLayoutHelpers()
    {
      MaxSize = new Size(int.MaxValue, int.MaxValue);
      MinSize = new Size(int.MinValue, int.MinValue);
      MaxRectangle = new Rectangle(0, 0, int.MaxValue, int.MaxValue);
      AnyRight = ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight;
      AnyBottom = ContentAlignment.BottomLeft | ContentAlignment.BottomCenter | ContentAlignment.BottomRight;
      AnyCenter = ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter;
      AnyMiddle = ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight;
      TopRowMask = ContentAlignment.TopLeft | ContentAlignment.TopCenter | ContentAlignment.TopRight;
      MiddleRowMask = ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight;
      BottomRowMask = ContentAlignment.BottomLeft | ContentAlignment.BottomCenter | ContentAlignment.BottomRight;
    }

    /// <summary>
    /// Averages each channel with integer division, which truncates. Example: opaque (255, 0, 0)
    /// and opaque (0, 0, 255) give alpha (255 + 255) / 2 = 255, red 127, green 0, blue 127.
    /// </summary>
    internal static Color AverageColor(Color first, Color second)
    {
      var alpha = (first.A + second.A) / 2;
      var red = (first.R + second.R) / 2;
      var green = (first.G + second.G) / 2;
      var blue = (first.B + second.B) / 2;

      return Color.FromArgb(alpha, red, green, blue);
    }

    /// <summary>
    /// Moves from color toward target. amount runs from 0 (stay at color) to 255 (reach target),
    /// not 0 to 1. With blend false the result is forced fully opaque, except on the
    /// transparent-start path below, which ignores blend.
    /// </summary>
    internal static Color InterpolateColor(this Color color, Color target,
      double amount, bool blend = true)
    {
      // Transparent is swapped for Color.Empty, whose channels are all zero. This makes a
      // transparent end contribute zero alpha and zero RGB to the arithmetic below.
      if (target == Color.Transparent)
      {
        target = Color.Empty;
      }

      if (color == Color.Transparent)
      {
        color = Color.Empty;
      }

      // Identical ends return early. This also covers two transparent inputs, which are both Empty
      // by now.
      if (color == target)
      {
        return color;
      }

      // Only an exact 255 takes this shortcut. A value above 255 falls through to the arithmetic,
      // where the clamping keeps each channel inside 0..255.
      if (amount == 255)
      {
        if (blend)
        {
          return target;
        }

        return Color.FromArgb(255, target);
      }

      // Written as a negated test so that zero, negative amounts and NaN all return the starting
      // color unchanged.
      if (!(amount > 0))
      {
        if (blend)
        {
          return color;
        }

        return Color.FromArgb(255, color);
      }

      // Each channel is a weighted mix. Example: amount 51 gives ratio 0.2 and inverse 0.8, so red
      // 200 toward red 0 becomes 200 × 0.8 = 160, and blue 0 toward blue 100 becomes 100 × 0.2 =
      // 20.
      var ratio = amount / 255.0;
      var inverse = 1.0 - ratio;

      // The cast truncates toward zero. The clamp matters when amount exceeds 255, because inverse
      // then turns negative and a mixed channel can leave the byte range.
      var alpha = Min(Max((int) (color.A * inverse + target.A * ratio), 0), 255);
      var red = Min(Max((int) (color.R * inverse + target.R * ratio), 0), 255);
      var green = Min(Max((int) (color.G * inverse + target.G * ratio), 0), 255);
      var blue = Min(Max((int) (color.B * inverse + target.B * ratio), 0), 255);

      // When the start color has no alpha, only the mixed alpha is kept and the target's RGB is
      // used. Example: Transparent to opaque blue at amount 127.5 gives alpha 127 with pure blue
      // RGB, instead of a blue halved toward black.
      if (color.A == 0)
      {
        return Color.FromArgb(alpha, target);
      }

      if (blend)
      {
        return Color.FromArgb(alpha, red, green, blue);
      }

      return Color.FromArgb(255, red, green, blue);
    }

    /// <summary>
    /// Draws the whole source image scaled into bounds. Pixels that exactly match oldColor are
    /// painted as newColor, and all other pixels are drawn as they are.
    /// </summary>
    internal static void DrawRemappedImage(this Graphics graphics, Image image,
      Rectangle bounds, Color oldColor, Color newColor)
    {
      using (var attributes = new ImageAttributes())
      {
        var map = new ColorMap();

        map.OldColor = oldColor;
        map.NewColor = newColor;

        // The remap table has a single entry and applies to bitmap drawing. ImageAttributes is
        // disposed by the using block once DrawImage returns.
        attributes.SetRemapTable(new[] { map }, ColorAdjustType.Bitmap);

        // The source rectangle is given in pixels and spans the full image. The image is stretched
        // to bounds, so its aspect ratio is not preserved.
        graphics.DrawImage(
          image: image,
          destRect: bounds,
          srcX: 0,
          srcY: 0,
          srcWidth: image.Width,
          srcHeight: image.Height,
          srcUnit: GraphicsUnit.Pixel,
          imageAttr: attributes);
      }
    }

    /// <summary>
    /// Uses the same radius for all four corners. The returned GraphicsPath belongs to the caller,
    /// who must dispose it.
    /// </summary>
    internal static GraphicsPath CreateRoundedPath(RectangleF rectangle, float radius,
      ToggleState mode = ToggleState.Off)
    {
      return CreateRoundedPath(rectangle,
        radius, radius, radius, radius, mode);
    }

    /// <summary>
    /// Corner values are diameters, not radii: each one is the side of the square its arc is drawn
    /// in, so 10 gives a curve of radius 5. With mode On, corner values are percentages of the
    /// rectangle's shorter side. Otherwise they are in the rectangle's own units.
    /// </summary>
    internal static GraphicsPath CreateRoundedPath(RectangleF rectangle, float topLeft,
      float topRight, float bottomLeft, float bottomRight,
      ToggleState mode = ToggleState.Off)
    {
      // uniformRadius stays at -1 unless all four corners are equal. Because of that, the circle
      // and plain-rectangle shortcuts only apply to uniform corners.
      var uniformRadius = -1.0f;

      if (topLeft == topRight && bottomLeft == bottomRight && topLeft == bottomLeft)
      {
        uniformRadius = topLeft;
      }

      var isCircle = false;

      // In percentage mode, a circle needs a square rectangle and a uniform corner of 100 percent
      // or more.
      if (mode == ToggleState.On)
      {
        isCircle = uniformRadius >= 100.0f && rectangle.Width == rectangle.Height;
      }
      else if (uniformRadius > 0.0f && rectangle.Width == rectangle.Height)
      {
        // In absolute mode, a square becomes a circle once the corner reaches its width. Example:
        // for 40 × 40, corner 50 is capped to 40, which is 100 percent, so an ellipse results.
        // Corner 30 is 75 percent, so it gets rounded corners.
        isCircle = PercentOf(Min(uniformRadius, rectangle.Width), rectangle.Width) == 100.0f;
      }

      if (isCircle)
      {
        var ellipse = new GraphicsPath();
        ellipse.AddEllipse(rectangle);
        return ellipse;
      }

      // All-zero corners give square corners with no arcs. This check comes before the size test,
      // so a zero-sized rectangle still gets AddRectangle.
      if (uniformRadius == 0.0f)
      {
        var plain = new GraphicsPath();
        plain.AddRectangle(rectangle);
        return plain;
      }

      // The shorter side bounds every corner, so opposite arcs on that side cannot overlap past
      // it.
      var size = rectangle.Height < rectangle.Width ? rectangle.Height : rectangle.Width;

      float topLeftSize;
      float topRightSize;
      float bottomLeftSize;
      float bottomRightSize;

      // Each percentage is clamped to 0..100 and converted to a length of the shorter side, then
      // kept within [2, size − 2]. Example: size 40 and 25 percent give 10. When size is below 4,
      // the lower bound of 2 wins.
      if (mode == ToggleState.On)
      {
        topLeftSize = Max(Min(ValueFromPercent(Min(Max(topLeft, 0.0f), 100.0f), size), size - 2.0f), 2.0f);
        topRightSize = Max(Min(ValueFromPercent(Min(Max(topRight, 0.0f), 100.0f), size), size - 2.0f), 2.0f);
        bottomLeftSize = Max(Min(ValueFromPercent(Min(Max(bottomLeft, 0.0f), 100.0f), size), size - 2.0f), 2.0f);
        bottomRightSize = Max(Min(ValueFromPercent(Min(Max(bottomRight, 0.0f), 100.0f), size), size - 2.0f), 2.0f);
      }
      else
      {
        // An absolute corner is clamped the same way. Because of the floor, a zero corner mixed
        // with non-zero ones is still drawn as a 2-unit arc.
        topLeftSize = Max(Min(topLeft, size - 2.0f), 2.0f);
        topRightSize = Max(Min(topRight, size - 2.0f), 2.0f);
        bottomLeftSize = Max(Min(bottomLeft, size - 2.0f), 2.0f);
        bottomRightSize = Max(Min(bottomRight, size - 2.0f), 2.0f);
      }

      var path = new GraphicsPath();

      // An empty or inverted rectangle yields an empty path, which the caller still has to
      // dispose.
      if (rectangle.Width <= 0.0f || rectangle.Height <= 0.0f)
      {
        return path;
      }

      // The bottom arcs are drawn one unit larger than the top ones with the same settings.
      // Changing this alters the shape of every rounded path.
      bottomLeftSize++;
      bottomRightSize++;

      // Arcs are added clockwise: top-left from 180°, top-right from 270°, bottom-right from 0°
      // and bottom-left from 90°, each sweeping 90°. GraphicsPath joins consecutive arcs in one
      // figure with straight edges.
      path.AddArc(rectangle.X, rectangle.Y, topLeftSize, topLeftSize, 180.0f, 90.0f);
      path.AddArc(rectangle.X + rectangle.Width - topRightSize, rectangle.Y, topRightSize, topRightSize, 270.0f, 90.0f);
      path.AddArc(rectangle.X + rectangle.Width - bottomRightSize, rectangle.Y + rectangle.Height - bottomRightSize,
        bottomRightSize, bottomRightSize, 0.0f, 90.0f);
      path.AddArc(rectangle.X, rectangle.Y + rectangle.Height - bottomLeftSize, bottomLeftSize, bottomLeftSize, 90.0f, 90.0f);
      // Closing the figure adds the final left edge, from the end of the bottom-left arc back to
      // the start of the top-left arc.
      path.CloseAllFigures();

      return path;
    }

    /// <summary>
    /// Fills and outlines a rounded rectangle inside the given bounds. The brush fills the inset
    /// path, so the outer half of a thick pen is not underfilled. The Graphics smoothing and
    /// pixel-offset settings are restored before returning.
    /// </summary>
    internal static void DrawRoundedBorder(this Graphics graphics, Brush brush, Pen pen, int radius,
      ToggleState mode, RectangleF rectangle)
    {
      // A one-pixel square outline covers the column at X + Width and the row at Y + Height.
      // Shrinking by one keeps that stroke inside the given bounds.
      if (pen.Width == 1.0f && radius == 0)
      {
        rectangle.Width--;
        rectangle.Height--;
      }
      else
      {
        // A pen stroke is centered on the path, so insetting by half its width keeps the whole
        // stroke inside. Example: a 4-unit pen moves a 100 × 50 rectangle to +2, +2 at 96 × 46.
        var inset = pen.Width / 2.0f;
        rectangle = RectangleF.Inflate(rectangle, -inset, -inset);
      }

      using (var path = CreateRoundedPath(rectangle, radius, radius, radius, radius, mode))
      {
        // These settings are saved here and put back at the end, so callers see the Graphics
        // unchanged after drawing.
        var smoothingMode = graphics.SmoothingMode;
        var pixelOffsetMode = graphics.PixelOffsetMode;

        // Curved corners are antialiased with half-pixel offset. Square corners use default
        // smoothing to keep edges crisp.
        if (radius != 0)
        {
          graphics.SmoothingMode = SmoothingMode.AntiAlias;
          graphics.PixelOffsetMode = PixelOffsetMode.Half;
        }
        else
        {
          graphics.SmoothingMode = SmoothingMode.Default;
        }

        // Filling first lets the outline paint over the fill's edge.
        graphics.FillPath(brush, path);

        if (pen.Width > 0.0f)
        {
          // Round dash caps are curved even on square borders, so they get antialiasing as well.
          if (pen.DashCap == DashCap.Round)
          {
            graphics.SmoothingMode = SmoothingMode.AntiAlias;
            graphics.PixelOffsetMode = PixelOffsetMode.Half;
          }

          graphics.DrawPath(pen, path);
        }

        graphics.SmoothingMode = smoothingMode;
        graphics.PixelOffsetMode = pixelOffsetMode;
      }
    }

    /// <summary>
    /// The Min overloads are extension helpers that return the smaller of value and limit. The
    /// class's own clamping code calls them by the bare name Min.
    /// </summary>
    internal static int Min(this int value, int limit)
    {
      return Math.Min(limit, value);
    }

    internal static double Min(this double value, double limit)
    {
      return Math.Min(limit, value);
    }

    internal static float Min(this float value, float limit)
    {
      return Math.Min(limit, value);
    }

    internal static ulong Min(this ulong value, ulong limit)
    {
      return Math.Min(limit, value);
    }

    internal static long Min(this long value, long limit)
    {
      return Math.Min(limit, value);
    }

    internal static uint Min(this uint value, uint limit)
    {
      return Math.Min(limit, value);
    }

    internal static ushort Min(this ushort value, ushort limit)
    {
      return Math.Min(limit, value);
    }

    internal static short Min(this short value, short limit)
    {
      return Math.Min(limit, value);
    }

    internal static sbyte Min(this sbyte value, sbyte limit)
    {
      return Math.Min(limit, value);
    }

    internal static byte Min(this byte value, byte limit)
    {
      return Math.Min(limit, value);
    }

    internal static decimal Min(this decimal value, decimal limit)
    {
      return Math.Min(limit, value);
    }

    /// <summary>
    /// The Max overloads return the larger of value and limit. Paired with Min, they serve as a
    /// lower bound.
    /// </summary>
    internal static int Max(this int value, int limit)
    {
      return Math.Max(limit, value);
    }

    internal static double Max(this double value, double limit)
    {
      return Math.Max(limit, value);
    }

    internal static float Max(this float value, float limit)
    {
      return Math.Max(limit, value);
    }

    internal static ulong Max(this ulong value, ulong limit)
    {
      return Math.Max(limit, value);
    }

    internal static long Max(this long value, long limit)
    {
      return Math.Max(limit, value);
    }

    internal static uint Max(this uint value, uint limit)
    {
      return Math.Max(limit, value);
    }

    internal static ushort Max(this ushort value, ushort limit)
    {
      return Math.Max(limit, value);
    }

    internal static short Max(this short value, short limit)
    {
      return Math.Max(limit, value);
    }

    internal static sbyte Max(this sbyte value, sbyte limit)
    {
      return Math.Max(limit, value);
    }

    internal static byte Max(this byte value, byte limit)
    {
      return Math.Max(limit, value);
    }

    internal static decimal Max(this decimal value, decimal limit)
    {
      return Math.Max(limit, value);
    }

    /// <summary>
    /// Clamp applies the lower bound first, then the upper bound. If minimum exceeds maximum,
    /// maximum wins. Example: Clamp(5, 10, 3) → Max gives 10 → Min gives 3.
    /// </summary>
    internal static int Clamp(this int value, int minimum, int maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static double Clamp(this double value, double minimum, double maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static float Clamp(this float value, float minimum, float maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static ulong Clamp(this ulong value, ulong minimum, ulong maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static long Clamp(this long value, long minimum, long maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static uint Clamp(this uint value, uint minimum, uint maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static ushort Clamp(this ushort value, ushort minimum, ushort maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static short Clamp(this short value, short minimum, short maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static sbyte Clamp(this sbyte value, sbyte minimum, sbyte maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static byte Clamp(this byte value, byte minimum, byte maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    internal static decimal Clamp(this decimal value, decimal minimum, decimal maximum)
    {
      return Min(Max(value, minimum), maximum);
    }

    /// <summary>
    /// Multiplies before dividing, so a ratio such as 2/3 is not rounded before it is applied.
    /// </summary>
    internal static float Scale(this float value, float multiplier, float divisor)
    {
      return ((value * multiplier) / divisor);
    }

    /// <summary>
    /// The integer overload works in float and truncates toward zero. Example: Scale(7, 3, 2) = 21
    /// / 2 = 10.5, which becomes 10.
    /// </summary>
    internal static int Scale(this int value, int multiplier, int divisor)
    {
      return (int) Scale((float) value, (float) multiplier, (float) divisor);
    }

    internal static double Scale(this double value, double multiplier, double divisor)
    {
      return ((value * multiplier) / divisor);
    }

    /// <summary>
    /// Computed in double and then narrowed. Example: PercentOf(30, 40) = 3000 / 40 = 75.
    /// CreateRoundedPath uses it to test whether a radius reaches the full width.
    /// </summary>
    internal static float PercentOf(this float value, float total)
    {
      return (float) ((value * 100.0d) / total);
    }

    /// <summary>
    /// The inverse of PercentOf. Example: ValueFromPercent(25, 40) = 1000 / 100 = 10.
    /// </summary>
    internal static float ValueFromPercent(this float percent, float total)
    {
      return (float) ((percent * total) / 100.0d);
    }

    /// <summary>
    /// The integer overloads truncate the float result. Example: PercentOf(1, 3) = 33.33, which
    /// becomes 33.
    /// </summary>
    internal static int PercentOf(this int value, int total)
    {
      return (int) PercentOf((float) value, (float) total);
    }

    internal static int ValueFromPercent(this int percent, int total)
    {
      return (int) ValueFromPercent((float) percent, (float) total);
    }

    /// <summary>
    /// Returns character repeated once for each character of text, ignoring what text contains.
    /// Example: "abc" with '*' gives "***", and an empty text gives an empty string. A null text
    /// throws when Length is read.
    /// </summary>
    internal static string RepeatCharToLength(this string text, char character)
    {
      int index = 0;

      var result = string.Empty;

      while (index < text.Length)
      {
        result += character.ToString();

        index++;
      }

      return result;
    }

    /// <summary>
    /// A null or empty text, or one whose first character is already lowercase, is returned as
    /// given. Otherwise the first character goes through culture-aware ToLower. Example: "Hello"
    /// gives "hello". A digit or symbol is rebuilt unchanged.
    /// </summary>
    internal static string DecapitalizeFirst(this string text)
    {
      if (!string.IsNullOrEmpty(text) && !char.IsLower(text[0]))
      {
        char first = char.ToLower(text[0]);

        return first + text.Substring(1);
      }

      return text;
    }

    /// <summary>
    /// Returns defaultValue only when font is null. Otherwise the given font is returned as it is.
    /// </summary>
    internal static Font OrDefault(this Font font, Font defaultValue)
    {
      if (font == null)
      {
        return defaultValue;
      }

      return font;
    }

    /// <summary>
    /// IsEmpty is true only when both coordinates are zero. A genuine (0, 0) point is therefore
    /// replaced by defaultValue, and so is a zero-by-zero size in the Size overloads.
    /// </summary>
    internal static Point OrDefault(this Point point, Point defaultValue)
    {
      if (point.IsEmpty)
      {
        return defaultValue;
      }

      return point;
    }

    internal static PointF OrDefault(this PointF point, PointF defaultValue)
    {
      if (point.IsEmpty)
      {
        return defaultValue;
      }

      return point;
    }

    internal static Size OrDefault(this Size size, Size defaultValue)
    {
      if (size.IsEmpty)
      {
        return defaultValue;
      }

      return size;
    }

    internal static SizeF OrDefault(this SizeF size, SizeF defaultValue)
    {
      if (size.IsEmpty)
      {
        return defaultValue;
      }

      return size;
    }

    /// <summary>
    /// Gives a single-line text size with an odd width trimmed by a padding tied to font height.
    /// The height is always font.Height, whatever height was measured.
    /// </summary>
    internal static Size MeasureTextSize(string text, Font font)
    {
      // The padding is a third of the font height, forced odd. Example: height 16 gives 5, which
      // stays. Height 18 gives 6, which becomes 7.
      var padding = font.Height / 3;

      if (padding % 2 == 0)
      {
        padding++;
      }

      var measured = TextRenderer.MeasureText(text, font);

      // The trimmed width is forced odd as well. Example: measured 61 minus padding 5 is 56, which
      // becomes 55.
      var width = measured.Width - padding;

      if (width % 2 == 0)
      {
        width--;
      }

      return new Size(width, font.Height);
    }

    /// <summary>
    /// Measures text with word wrap on, mnemonics off, no ellipsis and left-to-right reading. The
    /// bounds are MaxSize, so only explicit line breaks make more lines. useGraphics picks GDI+
    /// measuring through the control's Graphics; otherwise GDI TextRenderer is used.
    /// </summary>
    internal static Size MeasureTextSize(Control control, string text, Font font,
      ContentAlignment alignment, bool useGraphics = false)
    {
      // The Graphics and the StringFormat are created per call and disposed here. The GDI+ size is
      // rounded up to whole pixels by Size.Ceiling.
      if (useGraphics)
      {
        SizeF measured = SizeF.Empty;

        using (var graphics = control.CreateGraphics())
        {
          using (var format =
            CreateStringFormat(alignment, RightToLeft.No, false, false, true))
          {
            measured =
              graphics.MeasureString(text, font, MaxSize, format);
          }
        }

        return Size.Ceiling(measured);
      }

      // The same alignment and option flags are built in TextFormatFlags form, so both branches
      // request the same text layout.
      return TextRenderer.MeasureText(text, font, MaxSize,
        GetTextFormatFlags(alignment, RightToLeft.No, false, false, true));
    }

    /// <summary>
    /// Sets only the two alignments from ContentAlignment. The returned StringFormat must be
    /// disposed by the caller.
    /// </summary>
    internal static StringFormat CreateStringFormat(ContentAlignment alignment)
    {
      var format = new StringFormat();

      format.Alignment = GetHorizontalStringAlignment(alignment);
      format.LineAlignment = GetVerticalStringAlignment(alignment);
      return format;
    }

    /// <summary>
    /// The GDI+ twin of GetTextFormatFlags: each argument maps to one setting.
    /// </summary>
    internal static StringFormat CreateStringFormat(ContentAlignment textAlignment,
      RightToLeft rightToLeft, bool showEllipsis, bool useMnemonic,
      bool wordWrap)
    {
      var format = CreateStringFormat(textAlignment);

      if (rightToLeft == RightToLeft.Yes)
      {
        format.FormatFlags |= StringFormatFlags.DirectionRightToLeft;
      }

      // Ellipsis trimming is paired with LineLimit, so only whole lines are laid out and a cut-off
      // last line ends with an ellipsis.
      if (showEllipsis)
      {
        format.Trimming = StringTrimming.EllipsisCharacter;
        format.FormatFlags |= StringFormatFlags.LineLimit;
      }

      // Show underlines the character after an ampersand. None draws the ampersand as ordinary
      // text.
      if (useMnemonic)
      {
        format.HotkeyPrefix = HotkeyPrefix.Show;
      }
      else
      {
        format.HotkeyPrefix = HotkeyPrefix.None;
      }

      if (!wordWrap)
      {
        format.FormatFlags |= StringFormatFlags.NoWrap;
      }

      return format;
    }

    /// <summary>
    /// The GDI counterpart of CreateStringFormat. TextBoxControl is always added, and each option
    /// adds its flag.
    /// </summary>
    internal static TextFormatFlags GetTextFormatFlags(
      ContentAlignment textAlignment, RightToLeft rightToLeft, bool showEllipsis,
      bool useMnemonic, bool wordWrap)
    {
      var flags = GetBaseTextFormatFlags(textAlignment);

      flags |= TextFormatFlags.TextBoxControl;

      if (wordWrap)
      {
        flags |= TextFormatFlags.WordBreak;
      }

      if (showEllipsis)
      {
        flags |= TextFormatFlags.EndEllipsis;
      }

      if (rightToLeft == RightToLeft.Yes)
      {
        flags |= TextFormatFlags.RightToLeft;
      }

      // The prefix logic is inverted here compared with StringFormat: mnemonics are on unless
      // NoPrefix is set.
      if (!useMnemonic)
      {
        flags |= TextFormatFlags.NoPrefix;
      }

      return flags;
    }

    /// <summary>
    /// TextFormatFlags.Default, Top and Left are all zero. Top and left alignment therefore add no
    /// bits, and only bottom, middle, right or center contribute.
    /// </summary>
    internal static TextFormatFlags GetBaseTextFormatFlags(
      ContentAlignment alignment)
    {
      return TextFormatFlags.Default
             | GetVerticalTextFormatFlags(alignment)
             | GetHorizontalTextFormatFlags(alignment);
    }

    /// <summary>
    /// Each bit test uses the column mask, so right takes priority over center when a value has
    /// several bits set. A zero or unknown value falls back to Near. Example: MiddleRight gives
    /// Far.
    /// </summary>
    internal static StringAlignment GetHorizontalStringAlignment(ContentAlignment alignment)
    {
      var result = default(StringAlignment);

      if ((alignment & AnyRight) != 0)
      {
        result = StringAlignment.Far;
      }
      else if ((alignment & AnyCenter) != 0)
      {
        result = StringAlignment.Center;
      }
      else
      {
        result = StringAlignment.Near;
      }

      return result;
    }

    /// <summary>
    /// Row priority is bottom, then middle, then top by default. The same order is used by
    /// GetVerticalStringAlignment below, so GDI and GDI+ agree.
    /// </summary>
    internal static TextFormatFlags GetVerticalTextFormatFlags(
      ContentAlignment alignment)
    {
      var result = default(TextFormatFlags);

      if ((alignment & AnyBottom) != 0)
      {
        result = TextFormatFlags.Bottom;
      }
      else if ((alignment & AnyMiddle) != 0)
      {
        result = TextFormatFlags.VerticalCenter;
      }
      else
      {
        result = TextFormatFlags.Default;
      }

      return result;
    }

    internal static StringAlignment GetVerticalStringAlignment(ContentAlignment alignment)
    {
      var result = default(StringAlignment);

      if ((alignment & AnyBottom) != 0)
      {
        result = StringAlignment.Far;
      }
      else if ((alignment & AnyMiddle) != 0)
      {
        result = StringAlignment.Center;
      }
      else
      {
        result = StringAlignment.Near;
      }

      return result;
    }

    internal static TextFormatFlags GetHorizontalTextFormatFlags(
      ContentAlignment alignment)
    {
      var result = default(TextFormatFlags);

      if ((alignment & AnyRight) != 0)
      {
        result = TextFormatFlags.Right;
      }
      else if ((alignment & AnyCenter) != 0)
      {
        result = TextFormatFlags.HorizontalCenter;
      }
      else
      {
        result = TextFormatFlags.Default;
      }

      return result;
    }

    /// <summary>
    /// Matches the nine single alignments exactly. Any other value, including combined flags,
    /// returns Left.
    /// </summary>
    internal static HorizontalAlignment ToHorizontalAlignment(this ContentAlignment alignment)
    {
      if (alignment == ContentAlignment.TopRight)
      {
        return HorizontalAlignment.Right;
      }

      if (alignment == ContentAlignment.MiddleRight)
      {
        return HorizontalAlignment.Right;
      }

      if (alignment == ContentAlignment.BottomRight)
      {
        return HorizontalAlignment.Right;
      }

      if (alignment == ContentAlignment.TopLeft)
      {
        return HorizontalAlignment.Left;
      }

      if (alignment == ContentAlignment.MiddleLeft)
      {
        return HorizontalAlignment.Left;
      }

      if (alignment == ContentAlignment.BottomLeft)
      {
        return HorizontalAlignment.Left;
      }

      if (alignment == ContentAlignment.TopCenter)
      {
        return HorizontalAlignment.Center;
      }

      if (alignment == ContentAlignment.MiddleCenter)
      {
        return HorizontalAlignment.Center;
      }

      if (alignment == ContentAlignment.BottomCenter)
      {
        return HorizontalAlignment.Center;
      }

      return HorizontalAlignment.Left;
    }

    /// <summary>
    /// Takes away the content's extent from the proposed size along the axis that the relation
    /// stacks on.
    /// </summary>
    public static Size ShrinkSizeForRelation(Size proposedSize,
      Size contentSize, TextImageRelation relation)
    {
      return ShrinkSizeForRelation(proposedSize,
        contentSize,
        IsVerticalRelation(relation));
    }

    /// <summary>
    /// The result can go negative, since nothing clamps it. Example: proposed 100 × 40 with content
    /// 16 × 16, horizontal, gives 84 × 40.
    /// </summary>
    public static Size ShrinkSizeForRelation(Size proposedSize,
      Size contentSize, bool vertical)
    {
      if (vertical)
      {
        proposedSize.Height -= contentSize.Height;
      }
      else
      {
        proposedSize.Width -= contentSize.Width;
      }

      return proposedSize;
    }

    /// <summary>
    /// Overlay is zero, so it is neither vertical nor horizontal. ShrinkSizeForRelation therefore
    /// sends it down the width branch.
    /// </summary>
    public static bool IsVerticalRelation(TextImageRelation relation)
    {
      return (relation & (TextImageRelation.ImageAboveText | TextImageRelation.TextAboveImage)) != 0;
    }

    public static bool IsHorizontalRelation(TextImageRelation relation)
    {
      return (relation & (TextImageRelation.ImageBeforeText | TextImageRelation.TextBeforeImage)) != 0;
    }

    /// <summary>
    /// Each set side is mapped to its opposite side, so a combination maps side by side. Example:
    /// Top | Left gives Bottom | Right. None gives None.
    /// </summary>
    private static AnchorStyles GetOppositeAnchor(AnchorStyles anchor)
    {
      var result = AnchorStyles.None;
      if (anchor == AnchorStyles.None)
      {
        return result;
      }

      // Walks the four single-bit sides, 1, 2, 4 and 8, which are the only values the switch
      // recognizes.
      for (var flag = 0x1; flag <= 0x8; flag <<= 1)
      {
        var side = anchor & (AnchorStyles) flag;

        switch (side)
        {
          case AnchorStyles.Left:
            result |= AnchorStyles.Right;
            break;
          case AnchorStyles.Bottom:
            result |= AnchorStyles.Top;
            break;
          case AnchorStyles.Right:
            result |= AnchorStyles.Left;
            break;
          case AnchorStyles.Top:
            result |= AnchorStyles.Bottom;
            break;
        }
      }

      return result;
    }

    /// <summary>
    /// Relies on TextImageRelation's bits lining up with AnchorStyles sides: ImageAboveText is Top,
    /// TextAboveImage is Bottom, ImageBeforeText is Left and TextBeforeImage is Right. Example:
    /// ImageAboveText → Top → Bottom → TextAboveImage. Overlay maps to itself.
    /// </summary>
    public static TextImageRelation GetOppositeRelation(
      TextImageRelation relation)
    {
      return (TextImageRelation) GetOppositeAnchor((AnchorStyles) relation);
    }

    /// <summary>
    /// The RectangleF and Rectangle With, Offset, Inflate and Deflate helpers all change a by-value
    /// copy and return it. The caller's variable stays as it was until the result is assigned back.
    /// </summary>
    internal static RectangleF WithWidth(this RectangleF rectangle, float width)
    {
      rectangle.Width = width;

      return rectangle;
    }

    internal static RectangleF WithHeight(this RectangleF rectangle, float height)
    {
      rectangle.Height = height;

      return rectangle;
    }

    internal static RectangleF WithX(this RectangleF rectangle, float x)
    {
      rectangle.X = x;

      return rectangle;
    }

    internal static RectangleF WithY(this RectangleF rectangle, float y)
    {
      rectangle.Y = y;

      return rectangle;
    }

    internal static RectangleF WithLocation(this RectangleF rectangle, float x, float y)
    {
      rectangle.X = x;
      rectangle.Y = y;

      return rectangle;
    }

    internal static RectangleF WithLocation(this RectangleF rectangle, PointF location)
    {
      return WithLocation(rectangle, location.X, location.Y);
    }

    internal static RectangleF ToOriginRectangle(this RectangleF rectangle)
    {
      return new RectangleF(PointF.Empty, rectangle.Size);
    }

    internal static RectangleF WithSize(this RectangleF rectangle, float width, float height)
    {
      rectangle.Width = width;
      rectangle.Height = height;

      return rectangle;
    }

    internal static RectangleF WithSize(this RectangleF rectangle, SizeF size)
    {
      return WithSize(rectangle, size.Width, size.Height);
    }

    internal static RectangleF OffsetBy(this RectangleF rectangle, float x, float y)
    {
      rectangle.Offset(x, y);

      return rectangle;
    }

    internal static RectangleF OffsetBy(this RectangleF rectangle, PointF point)
    {
      return OffsetBy(rectangle, point.X, point.Y);
    }

    internal static RectangleF OffsetX(this RectangleF rectangle, float x)
    {
      rectangle.X += x;

      return rectangle;
    }

    internal static RectangleF OffsetY(this RectangleF rectangle, float y)
    {
      rectangle.Y += y;

      return rectangle;
    }

    /// <summary>
    /// Grows each edge outward by its own amount. Example: (10, 10, 50, 20) with left 2, top 3,
    /// right 4, bottom 5 gives (8, 7, 56, 28). Negative amounts shrink the rectangle, and nothing
    /// stops the size from going below zero.
    /// </summary>
    internal static RectangleF Inflate(this RectangleF rectangle, float left, float top,
      float right, float bottom)
    {
      rectangle.X -= left;
      rectangle.Y -= top;
      rectangle.Width += left + right;
      rectangle.Height += top + bottom;

      return rectangle;
    }

    internal static RectangleF Inflate(this RectangleF rectangle, float value)
    {
      return Inflate(rectangle, value, value, value, value);
    }

    /// <summary>
    /// Padding's integer edges widen to float and map one to one onto left, top, right and bottom.
    /// </summary>
    internal static RectangleF Inflate(this RectangleF rectangle, Padding value)
    {
      return Inflate(rectangle, value.Left, value.Top, value.Right, value.Bottom);
    }

    internal static RectangleF InflateHorizontal(this RectangleF rectangle, float left, float right)
    {
      return Inflate(rectangle, left, 0.0f, right, 0.0f);
    }

    internal static RectangleF InflateHorizontal(this RectangleF rectangle, float value)
    {
      return Inflate(rectangle, value, 0.0f, value, 0.0f);
    }

    internal static RectangleF InflateVertical(this RectangleF rectangle, float top, float bottom)
    {
      return Inflate(rectangle, 0.0f, top, 0.0f, bottom);
    }

    internal static RectangleF InflateVertical(this RectangleF rectangle, float value)
    {
      return Inflate(rectangle, 0.0f, value, 0.0f, value);
    }

    /// <summary>
    /// The mirror of Inflate: each edge moves inward by its amount. Example: (10, 10, 50, 20)
    /// deflated by 2 on every side gives (12, 12, 46, 16).
    /// </summary>
    internal static RectangleF Deflate(this RectangleF rectangle, float left, float top,
      float right, float bottom)
    {
      rectangle.X += left;
      rectangle.Y += top;
      rectangle.Width -= left + right;
      rectangle.Height -= top + bottom;

      return rectangle;
    }

    internal static RectangleF Deflate(this RectangleF rectangle, float value)
    {
      return Deflate(rectangle, value, value, value, value);
    }

    internal static RectangleF Deflate(this RectangleF rectangle, Padding value)
    {
      return Deflate(rectangle, value.Left, value.Top, value.Right, value.Bottom);
    }

    internal static RectangleF DeflateHorizontal(this RectangleF rectangle, float left, float right)
    {
      return Deflate(rectangle, left, 0.0f, right, 0.0f);
    }

    internal static RectangleF DeflateHorizontal(this RectangleF rectangle, float value)
    {
      return Deflate(rectangle, value, 0.0f, value, 0.0f);
    }

    internal static RectangleF DeflateVertical(this RectangleF rectangle, float top, float bottom)
    {
      return Deflate(rectangle, 0.0f, top, 0.0f, bottom);
    }

    internal static RectangleF DeflateVertical(this RectangleF rectangle, float value)
    {
      return Deflate(rectangle, 0.0f, value, 0.0f, value);
    }

    /// <summary>
    /// Returns the top that centers a band of the given height. Example: Y 10, Height 40, band 10
    /// gives 10 + 20 − 5 = 25. A band taller than the rectangle starts above Y.
    /// </summary>
    internal static float CenterVertically(this RectangleF rectangle, float height)
    {
      return rectangle.Y + (rectangle.Height / 2.0f - height / 2.0f);
    }

    internal static float CenterHorizontally(this RectangleF rectangle, float width)
    {
      return rectangle.X + (rectangle.Width / 2.0f - width / 2.0f);
    }

    internal static float AlignRight(this RectangleF rectangle, float width)
    {
      return rectangle.X + (rectangle.Width - width);
    }

    internal static float AlignBottom(this RectangleF rectangle, float height)
    {
      return rectangle.Y + (rectangle.Height - height);
    }

    /// <summary>
    /// Works on a copy, so only the centered location is returned and the size is ignored.
    /// </summary>
    internal static PointF CenterPoint(this RectangleF rectangle, float width,
      float height)
    {
      rectangle.X = CenterHorizontally(rectangle, width);
      rectangle.Y = CenterVertically(rectangle, height);

      return rectangle.Location;
    }

    internal static RectangleF AlignInRectangle(this RectangleF rectangle, SizeF size,
      ContentAlignment alignment)
    {
      return AlignInRectangle(rectangle, size.Width, size.Height, alignment);
    }

    /// <summary>
    /// Positions a width-by-height box inside the rectangle, then gives the result that size.
    /// TopLeft and any value not listed, including combined flags, keep the rectangle's own X and
    /// Y.
    /// </summary>
    internal static RectangleF AlignInRectangle(this RectangleF rectangle, float width,
      float height, ContentAlignment alignment)
    {
      // The cases read the container's Width and Height while choosing X and Y. The box size must
      // stay unassigned until after the switch, or centering and right or bottom alignment would
      // use the wrong extent.
      switch (alignment)
      {
        case ContentAlignment.TopCenter:
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.TopRight:
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.MiddleLeft:
          rectangle.Y = CenterVertically(rectangle, height);
          break;
        case ContentAlignment.MiddleCenter:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.MiddleRight:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.BottomLeft:
          rectangle.Y = AlignBottom(rectangle, height);
          break;
        case ContentAlignment.BottomCenter:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.BottomRight:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
      }

      // Example: container (0, 0, 100, 40) with a 20 × 10 box at MiddleRight gives Y = 0 + 20 − 5
      // = 15 and X = 0 + 80 = 80, so (80, 15, 20, 10).
      rectangle.Width = width;
      rectangle.Height = height;

      return rectangle;
    }

    internal static Rectangle WithWidth(this Rectangle rectangle, int width)
    {
      rectangle.Width = width;

      return rectangle;
    }

    internal static Rectangle WithHeight(this Rectangle rectangle, int height)
    {
      rectangle.Height = height;

      return rectangle;
    }

    internal static Rectangle WithX(this Rectangle rectangle, int x)
    {
      rectangle.X = x;

      return rectangle;
    }

    internal static Rectangle WithY(this Rectangle rectangle, int y)
    {
      rectangle.Y = y;

      return rectangle;
    }

    internal static Rectangle WithLocation(this Rectangle rectangle, int x, int y)
    {
      rectangle.X = x;
      rectangle.Y = y;

      return rectangle;
    }

    internal static Rectangle WithLocation(this Rectangle rectangle, Point location)
    {
      return WithLocation(rectangle, location.X, location.Y);
    }

    internal static Rectangle ToOriginRectangle(this Rectangle rectangle)
    {
      return new Rectangle(Point.Empty, rectangle.Size);
    }

    internal static Rectangle WithSize(this Rectangle rectangle, int width, int height)
    {
      rectangle.Width = width;
      rectangle.Height = height;

      return rectangle;
    }

    internal static Rectangle WithSize(this Rectangle rectangle, Size size)
    {
      return WithSize(rectangle, size.Width, size.Height);
    }

    internal static Rectangle OffsetBy(this Rectangle rectangle, int x, int y)
    {
      rectangle.Offset(x, y);

      return rectangle;
    }

    internal static Rectangle OffsetBy(this Rectangle rectangle, Point point)
    {
      return OffsetBy(rectangle, point.X, point.Y);
    }

    internal static Rectangle OffsetX(this Rectangle rectangle, int x)
    {
      rectangle.X += x;

      return rectangle;
    }

    internal static Rectangle OffsetY(this Rectangle rectangle, int y)
    {
      rectangle.Y += y;

      return rectangle;
    }

    internal static Rectangle Inflate(this Rectangle rectangle, int left, int top,
      int right, int bottom)
    {
      rectangle.X -= left;
      rectangle.Y -= top;
      rectangle.Width += left + right;
      rectangle.Height += top + bottom;

      return rectangle;
    }

    internal static Rectangle Inflate(this Rectangle rectangle, int value)
    {
      return Inflate(rectangle, value, value, value, value);
    }

    internal static Rectangle Inflate(this Rectangle rectangle, Padding value)
    {
      return Inflate(rectangle, value.Left, value.Top, value.Right, value.Bottom);
    }

    internal static Rectangle InflateHorizontal(this Rectangle rectangle, int left, int right)
    {
      return Inflate(rectangle, left, 0, right, 0);
    }

    internal static Rectangle InflateHorizontal(this Rectangle rectangle, int value)
    {
      // The single-value versions of InflateHorizontal, InflateVertical, DeflateHorizontal and
      // DeflateVertical apply the value to both edges.
      return Inflate(rectangle, value, 0, value, 0);
    }

    internal static Rectangle InflateVertical(this Rectangle rectangle, int top, int bottom)
    {
      return Inflate(rectangle, 0, top, 0, bottom);
    }

    internal static Rectangle InflateVertical(this Rectangle rectangle, int value)
    {
      return Inflate(rectangle, 0, value, 0, value);
    }

    internal static Rectangle Deflate(this Rectangle rectangle, int left, int top, int right,
      int bottom)
    {
      rectangle.X += left;
      rectangle.Y += top;
      rectangle.Width -= left + right;
      rectangle.Height -= top + bottom;

      return rectangle;
    }

    internal static Rectangle Deflate(this Rectangle rectangle, int value)
    {
      return Deflate(rectangle, value, value, value, value);
    }

    internal static Rectangle Deflate(this Rectangle rectangle, Padding value)
    {
      return Deflate(rectangle, value.Left, value.Top, value.Right, value.Bottom);
    }

    internal static Rectangle DeflateHorizontal(this Rectangle rectangle, int left, int right)
    {
      return Deflate(rectangle, left, 0, right, 0);
    }

    internal static Rectangle DeflateHorizontal(this Rectangle rectangle, int value)
    {
      return Deflate(rectangle, value, 0, value, 0);
    }

    internal static Rectangle DeflateVertical(this Rectangle rectangle, int top, int bottom)
    {
      return Deflate(rectangle, 0, top, 0, bottom);
    }

    internal static Rectangle DeflateVertical(this Rectangle rectangle, int value)
    {
      return Deflate(rectangle, 0, value, 0, value);
    }

    /// <summary>
    /// The four-sided Deflate2 overloads behave the same as Deflate. The family differs only in its
    /// single-value horizontal and vertical overloads.
    /// </summary>
    internal static RectangleF Deflate2(this RectangleF rectangle, float left, float top,
      float right, float bottom)
    {
      rectangle.X += left;
      rectangle.Y += top;
      rectangle.Width -= left + right;
      rectangle.Height -= top + bottom;

      return rectangle;
    }

    internal static RectangleF Deflate2(this RectangleF rectangle, float value)
    {
      return Deflate2(rectangle, value, value, value, value);
    }

    internal static RectangleF Deflate2(this RectangleF rectangle, Padding value)
    {
      return Deflate2(rectangle, value.Left, value.Top, value.Right, value.Bottom);
    }

    internal static RectangleF DeflateHorizontal2(this RectangleF rectangle, float left, float right)
    {
      return Deflate2(rectangle, left, 0.0f, right, 0.0f);
    }

    /// <summary>
    /// Unlike DeflateHorizontal(value), this trims only the left edge, so the right edge stays put.
    /// Example: (10, 0, 100, 20) with 5 gives (15, 0, 95, 20).
    /// </summary>
    internal static RectangleF DeflateHorizontal2(this RectangleF rectangle, float value)
    {
      return Deflate2(rectangle, value, 0.0f, 0.0f, 0.0f);
    }

    internal static RectangleF DeflateVertical2(this RectangleF rectangle, float top, float bottom)
    {
      return Deflate2(rectangle, 0.0f, top, 0.0f, bottom);
    }

    /// <summary>
    /// Trims only the top edge, so the bottom edge stays where it was. Example: (0, 10, 50, 100)
    /// with 5 gives (0, 15, 50, 95).
    /// </summary>
    internal static RectangleF DeflateVertical2(this RectangleF rectangle, float value)
    {
      return Deflate2(rectangle, 0.0f, value, 0.0f, 0.0f);
    }

    /// <summary>
    /// Both halves are integer-divided before subtracting, so odd sizes round down separately.
    /// Example: Height 41 with a band of 10 gives 20 − 5 = 15, and Height 40 with a band of 11 also
    /// gives 15.
    /// </summary>
    internal static int CenterVertically(this Rectangle rectangle, int height)
    {
      return rectangle.Y + (rectangle.Height / 2 - height / 2);
    }

    internal static int CenterHorizontally(this Rectangle rectangle, int width)
    {
      return rectangle.X + (rectangle.Width / 2 - width / 2);
    }

    internal static int AlignRight(this Rectangle rectangle, int width)
    {
      return rectangle.X + (rectangle.Width - width);
    }

    internal static int AlignBottom(this Rectangle rectangle, int height)
    {
      return rectangle.Y + (rectangle.Height - height);
    }

    internal static Point CenterPoint(this Rectangle rectangle, int width, int height)
    {
      rectangle.X = CenterHorizontally(rectangle, width);
      rectangle.Y = CenterVertically(rectangle, height);

      return rectangle.Location;
    }

    internal static Rectangle AlignInRectangle(this Rectangle rectangle, Size size,
      ContentAlignment alignment)
    {
      return AlignInRectangle(rectangle, size.Width, size.Height, alignment);
    }

    /// <summary>
    /// The integer version of the same placement, using the truncating center helpers above. The
    /// same order matters: the size is set only after the switch.
    /// </summary>
    internal static Rectangle AlignInRectangle(this Rectangle rectangle, int width, int height,
      ContentAlignment alignment)
    {
      switch (alignment)
      {
        case ContentAlignment.TopCenter:
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.TopRight:
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.MiddleLeft:
          rectangle.Y = CenterVertically(rectangle, height);
          break;
        case ContentAlignment.MiddleCenter:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.MiddleRight:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.BottomLeft:
          rectangle.Y = AlignBottom(rectangle, height);
          break;
        case ContentAlignment.BottomCenter:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.BottomRight:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
      }

      rectangle.Width = width;
      rectangle.Height = height;

      return rectangle;
    }

    internal static RectangleF AlignInRectangleF(this RectangleF rectangle, SizeF size,
      ContentAlignment alignment)
    {
      return AlignInRectangleF(rectangle, size.Width, size.Height, alignment);
    }

    internal static RectangleF AlignInRectangleF(this RectangleF rectangle, float width,
      float height, ContentAlignment alignment)
    {
      switch (alignment)
      {
        case ContentAlignment.TopCenter:
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.TopRight:
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.MiddleLeft:
          rectangle.Y = CenterVertically(rectangle, height);
          break;
        case ContentAlignment.MiddleCenter:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.MiddleRight:
          rectangle.Y = CenterVertically(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
        case ContentAlignment.BottomLeft:
          rectangle.Y = AlignBottom(rectangle, height);
          break;
        case ContentAlignment.BottomCenter:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = CenterHorizontally(rectangle, width);
          break;
        case ContentAlignment.BottomRight:
          rectangle.Y = AlignBottom(rectangle, height);
          rectangle.X = AlignRight(rectangle, width);
          break;
      }

      rectangle.Width = width;
      rectangle.Height = height;

      return rectangle;
    }

    /// <summary>
    /// These row and column tests use exact equality, so a value with several flags set matches
    /// none of them.
    /// </summary>
    internal static bool IsCenterColumn(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.TopCenter
             || alignment == ContentAlignment.BottomCenter
             || alignment == ContentAlignment.MiddleCenter;
    }

    internal static bool IsLeftColumn(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.TopLeft
             || alignment == ContentAlignment.MiddleLeft
             || alignment == ContentAlignment.BottomLeft;
    }

    internal static bool IsRightColumn(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.TopRight
             || alignment == ContentAlignment.MiddleRight
             || alignment == ContentAlignment.BottomRight;
    }

    internal static bool IsTopRow(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.TopLeft
             || alignment == ContentAlignment.TopCenter
             || alignment == ContentAlignment.TopRight;
    }

    internal static bool IsBottomRow(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.BottomLeft
             || alignment == ContentAlignment.BottomCenter
             || alignment == ContentAlignment.BottomRight;
    }

    internal static bool IsMiddleRow(this ContentAlignment alignment)
    {
      return alignment == ContentAlignment.MiddleLeft
             || alignment == ContentAlignment.MiddleCenter
             || alignment == ContentAlignment.MiddleRight;
    }

    /// <summary>
    /// Holds where the text and the image go. Both rectangles are in the same coordinate space as
    /// the container handed to ArrangeTextAndImage.
    /// </summary>
    internal struct TextImageLayout
    {
      private Rectangle textRectangle;
      private Rectangle imageRectangle;

      internal Rectangle TextRectangle
      {
        get
        {
          return textRectangle;
        }

        set
        {
          textRectangle = value;
        }
      }

      internal Rectangle ImageRectangle
      {
        get
        {
          return imageRectangle;
        }

        set
        {
          imageRectangle = value;
        }
      }

      /// <summary>
      /// Both rectangles are Rectangle.Empty, the same values a default TextImageLayout holds.
      /// </summary>
      internal static readonly TextImageLayout Empty =
        new TextImageLayout(
          Rectangle.Empty,
          Rectangle.Empty);

      internal TextImageLayout(
        Rectangle textRectangle, Rectangle imageRectangle)
      {
        this.textRectangle = textRectangle;
        this.imageRectangle = imageRectangle;
      }
    }

    /// <summary>
    /// Places text and an image in container by alignment and relation. Only the text is shrunk to
    /// fit, never the image. Horizontal relations are resolved by column and return early. Vertical
    /// relations are then resolved by row. Overlay, or an alignment that matches no single column
    /// or row, leaves both aligned in the same spot.
    /// </summary>
    internal static TextImageLayout
      ArrangeTextAndImage(Rectangle container,
        Size textSize, Size imageSize, int gap,
        TextImageRelation relation, ContentAlignment alignment)
    {
      Rectangle combined = default, imageRectangle = default, textRectangle = default;

      int excess = 0;

      // Text wider or taller than the container is cut to the container's size first, since the
      // image cannot give up space.
      if (textSize.Width > container.Width)
      {
        excess = textSize.Width - container.Width;
        textSize = new Size(textSize.Width - excess, textSize.Height);
      }

      if (textSize.Height > container.Height)
      {
        excess = textSize.Height - container.Height;
        textSize = new Size(textSize.Width, textSize.Height - excess);
      }

      // The combined box adds the text size, the image size and the gap on both axes. Each axis
      // thus holds the stacked extent for a relation along it. Example: text 60 × 16, image 16 ×
      // 16, gap 4 gives 80 × 36.
      combined = AlignInRectangle(container,
        textSize + imageSize + new Size(gap, gap), alignment);

      // Width overflow shrinks the text only for side-by-side relations. Example: container width
      // 100 with text 90, image 16 and gap 4 makes 110. The excess is 10, so the text becomes 80
      // and the combined width 100.
      if (combined.Width > container.Width)
      {
        excess = combined.Width - container.Width;

        if (relation == TextImageRelation.ImageBeforeText || relation == TextImageRelation.TextBeforeImage)
        {
          textSize = new Size(textSize.Width - excess, textSize.Height);
          combined = AlignInRectangle(container,
            textSize + imageSize + new Size(gap, gap), alignment);
        }
      }

      // Height overflow is handled the same way, but only for stacked relations. A side-by-side
      // layout keeps its text height here.
      if (combined.Height > container.Height)
      {
        excess = combined.Height - container.Height;

        if (relation == TextImageRelation.ImageAboveText || relation == TextImageRelation.TextAboveImage)
        {
          textSize = new Size(textSize.Width, textSize.Height - excess);
          combined = AlignInRectangle(container,
            textSize + imageSize + new Size(gap, gap), alignment);
        }
      }

      // Each piece is first aligned alone in the full container. The branches below then move only
      // one axis, so the other axis keeps this independent alignment.
      imageRectangle = AlignInRectangle(container, imageSize, alignment);
      textRectangle = AlignInRectangle(container, textSize, alignment);

      // For centered alignments, the pair starts at the centered combined box's left edge. Its
      // width holds exactly image, gap and text, so the pair ends up centered.
      if (IsCenterColumn(alignment))
      {
        if (relation == TextImageRelation.ImageBeforeText)
        {
          imageRectangle.X = combined.Left;
          textRectangle.X = imageRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }

        if (relation == TextImageRelation.TextBeforeImage)
        {
          textRectangle.X = combined.Left;
          imageRectangle.X = textRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }
      }
      else if (IsLeftColumn(alignment))
      {
        // A left-aligned image already sits at the container's left, so only the text is moved to
        // follow it.
        if (relation == TextImageRelation.ImageBeforeText)
        {
          textRectangle.X = imageRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }

        if (relation == TextImageRelation.TextBeforeImage)
        {
          imageRectangle.X = textRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }
      }
      else if (IsRightColumn(alignment))
      {
        // Both pieces start flush right. The leading one is pulled left by the other's width plus
        // the gap, and the trailing one follows. Example: container X 0, width 200, image 16, text
        // 80, gap 4 gives image at 100 and text at 120, ending at 200.
        if (relation == TextImageRelation.ImageBeforeText)
        {
          imageRectangle.X -= textRectangle.Width + gap;
          textRectangle.X = imageRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }

        if (relation == TextImageRelation.TextBeforeImage)
        {
          textRectangle.X -= imageRectangle.Width + gap;
          imageRectangle.X = textRectangle.Right + gap;

          return new TextImageLayout(textRectangle, imageRectangle);
        }
      }

      // For a top row, the leading piece stays at the container top and the other is placed below
      // it after the gap.
      if (IsTopRow(alignment))
      {
        if (relation == TextImageRelation.ImageAboveText)
        {
          textRectangle.Y = imageRectangle.Bottom + gap;
        }
        else if (relation == TextImageRelation.TextAboveImage)
        {
          imageRectangle.Y = textRectangle.Bottom + gap;
        }
      }
      else if (IsBottomRow(alignment))
      {
        // For a bottom row, the upper piece is lifted by the lower piece's height plus the gap.
        // Example: container bottom 100, image 16, text 20, gap 4 gives image Y 60 and text Y 80.
        if (relation == TextImageRelation.ImageAboveText)
        {
          imageRectangle.Y -= textRectangle.Height + gap;
          textRectangle.Y = imageRectangle.Bottom + gap;
        }
        else if (relation == TextImageRelation.TextAboveImage)
        {
          textRectangle.Y -= imageRectangle.Height + gap;
          imageRectangle.Y = textRectangle.Bottom + gap;
        }
      }
      else if (IsMiddleRow(alignment))
      {
        // For a middle row, the stack starts at the combined box's top. Its height is exactly
        // image, gap and text, so the stack is vertically centered.
        if (relation == TextImageRelation.ImageAboveText)
        {
          imageRectangle.Y = combined.Top;
          textRectangle.Y = imageRectangle.Bottom + gap;
        }
        else if (relation == TextImageRelation.TextAboveImage)
        {
          textRectangle.Y = combined.Top;
          imageRectangle.Y = textRectangle.Bottom + gap;
        }
      }

      return new TextImageLayout(textRectangle, imageRectangle);
    }

    /// <summary>
    /// Lays out size against container as a docked child would be. Left and Right fill the height,
    /// and Top and Bottom fill the width. Example: container (10, 10, 200, 100), size 30 × 20,
    /// Right gives (180, 10, 30, 100).
    /// </summary>
    internal static Rectangle LayoutDocked(this Size size,
      Rectangle container, DockStyle dock)
    {
      Rectangle result = default;

      if (dock == DockStyle.Fill)
      {
        return container;
      }

      // An undocked size is placed at (0, 0), not at the container's location.
      if (dock == DockStyle.None)
      {
        return new Rectangle(Point.Empty, size);
      }

      // Starting from the container sets X and Y to its top-left. Left and Top keep that position,
      // while Right and Bottom move it to the far edge.
      result = container;

      result.Size = size;

      if (dock == DockStyle.Left || dock == DockStyle.Right)
      {
        result.Height = container.Height;

        if (dock == DockStyle.Right)
        {
          result.X = AlignRight(container, result.Width);
        }
      }
      else if (dock == DockStyle.Top || dock == DockStyle.Bottom)
      {
        result.Width = container.Width;

        if (dock == DockStyle.Bottom)
        {
          result.Y = AlignBottom(container, result.Height);
        }
      }

      return result;
    }

    /// <summary>
    /// Under right-to-left reading, swaps the two side-by-side relations so the leading element
    /// stays at the reading start. Stacked relations and Overlay are unchanged, and
    /// RightToLeft.Inherit is treated like No.
    /// </summary>
    internal static TextImageRelation MirrorForRightToLeft(
      this TextImageRelation relation, RightToLeft rightToLeft)
    {
      if (rightToLeft == RightToLeft.Yes)
      {
        if (relation == TextImageRelation.ImageBeforeText)
        {
          return TextImageRelation.TextBeforeImage;
        }

        if (relation == TextImageRelation.TextBeforeImage)
        {
          return TextImageRelation.ImageBeforeText;
        }
      }

      return relation;
    }

    /// <summary>
    /// Under right-to-left reading, swaps left and right within the same row. Center alignments
    /// come back unchanged, because the row branch matches but neither equality test does.
    /// </summary>
    internal static ContentAlignment MirrorForRightToLeft(this ContentAlignment alignment,
      RightToLeft rightToLeft)
    {
      if (rightToLeft == RightToLeft.Yes)
      {
        // The row mask only picks which pair to compare. A combined value that hits a mask but
        // equals neither side goes through unchanged.
        if ((alignment & TopRowMask) != 0)
        {
          if (alignment == ContentAlignment.TopLeft)
          {
            return ContentAlignment.TopRight;
          }

          if (alignment == ContentAlignment.TopRight)
          {
            return ContentAlignment.TopLeft;
          }
        }
        else if ((alignment & MiddleRowMask) != 0)
        {
          if (alignment == ContentAlignment.MiddleLeft)
          {
            return ContentAlignment.MiddleRight;
          }

          if (alignment == ContentAlignment.MiddleRight)
          {
            return ContentAlignment.MiddleLeft;
          }
        }
        else if ((alignment & BottomRowMask) != 0)
        {
          if (alignment == ContentAlignment.BottomLeft)
          {
            return ContentAlignment.BottomRight;
          }

          if (alignment == ContentAlignment.BottomRight)
          {
            return ContentAlignment.BottomLeft;
          }
        }
      }

      // Reached for left-to-right input, center columns and any value that no branch swapped.
      return alignment;
    }
  }
