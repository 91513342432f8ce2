/*
 * Builds JSON text in a StringBuilder through chained extension methods, with all literal tokens
 * taken from ConfigKeys. AppendValue picks a form for each kind of value: quoted strings,
 * invariant-culture numbers and booleans, rgba colour strings and enum names. Chart objects write
 * themselves, lists become arrays, and point types become small objects. Any value it does not
 * recognise becomes the null token. Opening and closing calls must be paired by the caller, since
 * nothing here tracks nesting.
 */
using Guna.Charts.WinForms;
using Guna.Charts.Interfaces;
using System;
using System.Collections;
using System.Drawing;
using System.Text;
using System.Linq;
using System.Xml;

internal static class JsonWriter
{
    /// <summary>
    /// Set only at the end of the static constructor, after the suffixes and the Random instance
    /// exist.
    /// </summary>
    internal static bool IsInitialized = false;
    static string FontFamilySuffix;
    static string FontSizeSuffix;
    static string FontStyleSuffix;
    static Random random;

    /// <summary>
    /// Runs once before any member is used, so the deciphered suffixes are ready for the first
    /// ChartFont property.
    /// </summary>
    static JsonWriter()
    {
        FontFamilySuffix = Module.DecipherText("76535F5E544D", "0020582F2D4C");
        FontSizeSuffix = Module.DecipherText("665D4251", "15284F23");
        FontStyleSuffix = Module.DecipherText("66474E5826", "15354C2A24");
        random = new Random();
        IsInitialized = true;
    }
    /// <summary>
    /// The deciphered alphabet is repeated length times and one random character is drawn from each
    /// copy. Length 0 gives an empty string.
    /// </summary>
    internal static string RandomString(int length)
    {
        return new string(Enumerable.Repeat
                (Module.DecipherText("76727073737675787F7F787E7E7G76671262106414616G681D6C76067302020406010H08",
                                     "07037602047301097C0C0A790B0F7A16106715156010166D1F1B0577730672740371790C"),
                  length)
          .Select(s => s[random.Next(s.Length)])
          .ToArray());
    }
    /// <summary>
    /// The text is written between two ConfigKeys.Quote tokens exactly as given.
    /// </summary>
    static void AppendQuoted(this StringBuilder builder, string text)
    {
        builder.Append(ConfigKeys.Quote);
        builder.Append(text);
        builder.Append(ConfigKeys.Quote);
    }

    /// <summary>
    /// Writes the key and colon, then the opening brace. The caller must close it with EndObject.
    /// </summary>
    public static StringBuilder BeginObject(this StringBuilder builder, string name)
    {
        AppendProperty(builder, name);

        builder.Append(ConfigKeys.OpenBrace);

        return builder;
    }

    public static StringBuilder BeginObject(this StringBuilder builder)
    {
        builder.Append(ConfigKeys.OpenBrace);
        return builder;
    }

    /// <summary>
    /// Writes only the quoted key and colon. The caller must append a value next, or the JSON is
    /// left incomplete.
    /// </summary>
    public static StringBuilder AppendProperty(this StringBuilder builder, string name)
    {
        AppendQuoted(builder, name);

        builder.Append(ConfigKeys.Colon);

        return builder;
    }

    public static StringBuilder AppendProperty(this StringBuilder builder, string name, object value)
    {
        // A ChartFont becomes three comma-separated key/value pairs, each key being name plus a
        // suffix, rather than one nested value. So this call must sit inside an object.
        if (value is ChartFont font)
        {
            return builder.AppendProperty(name + FontFamilySuffix, font.FontName).AppendSeparator()
                .AppendProperty(name + FontSizeSuffix, font.Size).AppendSeparator()
                .AppendProperty(name + FontStyleSuffix, font.Style);
        }

        return AppendValue(builder.AppendProperty(name), value);
    }

    public static StringBuilder EndObject(this StringBuilder builder)
    {
        builder.Append(ConfigKeys.CloseBrace);
        return builder;
    }

    public static StringBuilder BeginArray(this StringBuilder builder)
    {
        builder.Append(ConfigKeys.OpenBracket);
        return builder;
    }

    public static StringBuilder EndArray(this StringBuilder builder)
    {
        builder.Append(ConfigKeys.CloseBracket);
        return builder;
    }

    public static StringBuilder AppendSeparator(this StringBuilder builder)
    {
        builder.Append(ConfigKeys.Comma);
        return builder;
    }

    /// <summary>
    /// Alpha 0 or an empty colour maps to the Transparent token. Otherwise alpha is scaled to 0–1:
    /// A=255 gives 1 and A=0x80 gives 128/255.0. XmlConvert keeps a dot as the decimal mark in
    /// every culture.
    /// </summary>
    public static string ToColorString(Color color)
    {
        return color.A == 0 || color.IsEmpty ?
                   ConfigKeys.Transparent :
                   ConfigKeys.Rgba + ConfigKeys.OpenParen +
                   String.Join(ConfigKeys.Comma,
                    color.R, color.G, color.B,
                    XmlConvert.ToString(color.A / 255.0)) +
                   ConfigKeys.CloseParen;
    }

    /// <summary>
    /// The colour as #RRGGBB, for the page's style; alpha is left out.
    /// </summary>
    internal static string ColorToHex(Color color)
    {
        // Example: R=255, G=0, B=128 gives "#FF0080". Each channel is always two upper-case hex
        // digits.
        return "#" + color.R.ToString("X2") + color.G.ToString("X2") + color.B.ToString("X2");
    }

    public static StringBuilder AppendValue(this StringBuilder builder, object value)
    {
        // Strings are tested first because a string is also IEnumerable and would otherwise be
        // written as an array of characters.
        string text = value as string;

        if (text != null)
        {
            AppendQuoted(builder, text);
            return builder;
        }

        if (value is int intValue)
        {
            // XmlConvert gives culture-independent text, such as "1.5" rather than "1,5" and
            // "true" rather than "True".
            return builder.Append(XmlConvert.ToString(intValue));
        }
        else if (value is float floatValue)
        {
            return builder.Append(XmlConvert.ToString(floatValue));
        }
        else if (value is double doubleValue)
        {
            return builder.Append(XmlConvert.ToString(doubleValue));
        }
        else if (value is decimal decimalValue)
        {
            return builder.Append(XmlConvert.ToString(decimalValue));
        }
        else if (value is byte byteValue)
        {
            return builder.Append(XmlConvert.ToString(byteValue));
        }
        else if (value is bool boolValue)
        {
            return builder.Append(XmlConvert.ToString(boolValue));
        }
        else if (value is Color color)
        {
            return AppendValue(builder, ToColorString(color));
        }
        else if (value is Enum)
        {
            var enumText = value.ToString();

            // An enum member whose lower-cased name equals the True or False token is written
            // bare, as a JSON boolean. Any other name goes through ArrayExtensions.LowerFirst and
            // is written as a quoted string.
            return (enumText.ToLower() == ConfigKeys.False | enumText.ToLower() == ConfigKeys.True) ?
                builder.Append(enumText.ToLower()) :
                AppendValue(builder, ArrayExtensions.LowerFirst(enumText));
        }

        var chartObject = value as IGunaChartObject;

        if (chartObject != null)
        {
            // An Axes object writes only its items, so the brackets around them are added here.
            if (value is Axes)
            {
                BeginArray(builder);
                chartObject.ToString(builder);
                EndArray(builder);
                return builder;
            }

            chartObject.ToString(builder);
            return builder;
        }

        // The IList and IEnumerable branches behave the same way. A separator goes before every
        // element after the first, and each element goes back through AppendValue, so nested lists
        // and points work.
        if (value is IList list)
        {
            BeginArray(builder);

            // An exception while enumerating is swallowed and the closing bracket is still
            // written. The array stays balanced but may hold fewer items.
            try
            {
                int i = 0;
                foreach (object d in list)
                {
                    if (i++ > 0)
                        AppendSeparator(builder);

                    AppendValue(builder, d);
                }
            }
            catch { }

            EndArray(builder);

            return builder;
        }
        else
        {
            if (value is IEnumerable enumerable)
            {
                BeginArray(builder);

                try
                {
                    int i = 0;
                    foreach (object d in enumerable)
                    {
                        if (i++ > 0)
                            AppendSeparator(builder);

                        AppendValue(builder, d);
                    }
                }
                catch { }

                EndArray(builder);

                return builder;
            }
        }

        // The point types are tested only after the chart-object and collection branches. For an
        // LPoint, x is its Label rather than a number.
        var labelPoint = value as LPoint;
        if (labelPoint != null)
        {
            return builder.BeginObject()
                .AppendProperty(ConfigKeys.X, labelPoint.Label).AppendSeparator()
                .AppendProperty(ConfigKeys.Y, labelPoint.Y)
                .EndObject();
        }

        var scatterPoint = value as ScatterPoint;
        if (scatterPoint != null)
        {
            return builder.BeginObject()
                .AppendProperty(ConfigKeys.X, scatterPoint.X).AppendSeparator()
                .AppendProperty(ConfigKeys.Y, scatterPoint.Y)
                .EndObject();
        }

        var bubblePoint = value as BubblePoint;
        if (bubblePoint != null)
        {
            return builder.BeginObject()
                .AppendProperty(ConfigKeys.X, bubblePoint.X).AppendSeparator()
                .AppendProperty(ConfigKeys.Y, bubblePoint.Y).AppendSeparator()
                .AppendProperty(ConfigKeys.R, bubblePoint.Radius)
                .EndObject();
        }

        // Null and any type not matched above reach this line and are written as the null token.
        builder.Append(ConfigKeys.Null);

        return builder;
    }
}
