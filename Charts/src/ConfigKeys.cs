/// <summary>
/// Holds string keys for the chart code as static fields, each filled by passing a pair of string
/// arguments to Module.DecipherText. The outer class assigns its fields in an explicit static
/// constructor. The nested DatasetKeys assigns its own fields through field initializers. The
/// nested ChartTypes holds plain string constants that need no setup. A field has its value only
/// once the owning type's initializer has run, which the runtime arranges before first use, so
/// callers never have to make an initialization call themselves.
/// </summary>
internal static class ConfigKeys
{
    /// <summary>
    /// Like every ConfigKeys field declared before the constructor, this one has no initializer and
    /// is not readonly. Its value comes only from the static constructor, and any code in the
    /// assembly could later reassign it, changing what every later reader sees.
    /// </summary>
    public static string Dot;

    public static string Comma;

    public static string Colon;

    public static string Candle;

    public static string False;

    public static string True;

    public static string Display;

    public static string Text;

    public static string FullWidth;

    public static string Position;

    public static string Font;

    public static string FontColor;

    public static string Enabled;

    public static string CornerRadius;

    public static string BackgroundColor;

    public static string DisplayColors;

    public static string BorderColor;

    public static string BorderWidth;

    public static string TitleFont;

    public static string TitleFontColor;

    public static string BodyFont;

    public static string BodyFontColor;

    public static string Max;

    public static string Min;

    public static string BeginAtZero;

    public static string BackdropColor;

    public static string Transparent;

    public static string GridLines;

    public static string PointLabels;

    public static string Ticks;

    public static string AngleLines;

    public static string Color;

    public static string LineWidth;

    public static string Labels;

    public static string BoxWidth;

    public static string Align;

    public static string Rtl;

    public static string DrawTicks;

    public static string TickMarkLength;

    public static string ZeroLineWidth;

    public static string ZeroLineColor;

    public static string Datasets;

    public static string Options;

    public static string Animation;

    public static string Legend;

    public static string Title;

    public static string Scales;

    public static string XAxes;

    public static string YAxes;

    public static string Tooltips;

    public static string Responsive;

    public static string MaintainAspectRatio;

    public static string Scale;

    public static string Misc;

    public static string Easing;

    public static string Duration;

    public static string Palettes;

    public static string Data;

    public static string X;

    public static string Y;

    public static string R;

    public static string Null;

    public static string Bars;

    public static string BorderRadius;

    public static string Rgba;

    public static string ColonSign;

    public static string Quote;

    public static string OpenParen;

    public static string CloseParen;

    public static string OpenBrace;

    public static string CloseBrace;

    public static string OpenBracket;

    public static string CloseBracket;

    public static string Blank;

    public static string Zoom;

    public static string Line;

    public static string Bar;

    public static string Bubble;

    public static string Doughnut;

    public static string HorizontalBar;

    public static string Pie;

    public static string Radar;

    public static string Scatter;

    public static string PolarArea;

    /// <summary>
    /// As an explicit static constructor, this runs once, under the runtime's own locking, just
    /// before the first access to any ConfigKeys static member. If any DecipherText call throws,
    /// every later access to ConfigKeys throws TypeInitializationException instead. Touching the
    /// nested DatasetKeys or ChartTypes does not run this constructor, and running it does not
    /// initialize them.
    /// </summary>
    static ConfigKeys()
    {
        // Each assignment passes literal arguments only and reads no other ConfigKeys field.
        // Reordering these lines changes the order in which DecipherText is called but not the
        // inputs any call receives.
        Dot = Module.DecipherText("16", "68");
        Comma = Module.DecipherText("6F", "6A");
        Colon = Module.DecipherText("79", "7C");
        // Candle gets exactly the same argument pair as Comma two lines above, so both fields come
        // from identical inputs.
        Candle = Module.DecipherText("6F", "6A");
        False = Module.DecipherText("56535E465E", "2020593524");
        True = Module.DecipherText("46414651", "32334023");
        Display = Module.DecipherText("565D4D445C524H", "222846362D543F");
        Text = Module.DecipherText("46574E40", "32244D32");
        FullWidth = Module.DecipherText("564658596G5D25455G", "205C329ADBB96CD4D5");
        Position = Module.DecipherText("465F365F425D295F", "3620681350EAC981");
        Font = Module.DecipherText("565F2D41", "202E5B32");
        FontColor = Module.DecipherText("565F2D41015E5G5H40", "20E82D8FBADB750ECD");
        Enabled = Module.DecipherText("565E2757585750", "232F54242D5022");
        CornerRadius = Module.DecipherText("565F375C52406C53505F4242", "252E472824471420512F3446");
        BackgroundColor = Module.DecipherText("5653535G51402D475850745F555E46", "24BC4B5AD9F0D1C8DFEEEB5EAFF065");
        DisplayColors = Module.DecipherText("565D4D445C524H712D595D4135", "22C6FD0C73DF80DC9BC418D9F6");
        BorderColor = Module.DecipherText("565F37505240715F585D45", "242E47222447052E592933");
        BorderWidth = Module.DecipherText("565F37505240655D50405H", "242E472224471128513229");
        TitleFont = Module.DecipherText("465D4E5854742G5E40", "32E29BDCBBF7DA3B19");
        TitleFontColor = Module.DecipherText("465D4E5854742G5E40745E5G5640", "32B9333ACAE13D03339E137827F6");
        BodyFont = Module.DecipherText("565F214E775E2844", "24522C16DF4B375A");
        BodyFontColor = Module.DecipherText("565F214E775E2844745C2F5F4C", "249A21C72E04DA8E80041B73F7");
        Max = Module.DecipherText("2H5348", "2B204D");
        Min = Module.DecipherText("2H5D56", "2B285B");
        BeginAtZero = Module.DecipherText("5657535E5E73326823455D", "242FA6A1EA970A493A9D88");
        BackdropColor = Module.DecipherText("5653535G52402D42765D5D5F4D", "24FCB76747B92EAAF9639393F7");
        Transparent = Module.DecipherText("4641525D47425941575C41", "3233542832452733502835");
        GridLines = Module.DecipherText("56415C510H5D5E5537", "2127C566F2A61CE23E");
        PointLabels = Module.DecipherText("465F2E5D377G5951505D4C", "36445B8D74B6D2F8988A74");
        Ticks = Module.DecipherText("465D5D5G45", "3228562D32");
        AngleLines = Module.DecipherText("565E2159577G285E5144", "27482085465EA7D1285F");
        Color = Module.DecipherText("565F295C4D", "252E592933");
        LineWidth = Module.DecipherText("2F5D5650155D57455G", "2A7B7A20096D7E11B0");
        Labels = Module.DecipherText("2F5352505D41", "2A2057232D46");
        BoxWidth = Module.DecipherText("565F3F632F55455C", "24A734868CEC9517");
        Align = Module.DecipherText("565G2F522F", "272D5C212F");
        Rtl = Module.DecipherText("464759", "343559");
        DrawTicks = Module.DecipherText("56415242605C525C46", "2229D7E094D3A32F9E");
        TickMarkLength = Module.DecipherText("465D5D5G7D53365D0H505C54405C", "32D518495A7383F55FE855F6D885");
        ZeroLineWidth = Module.DecipherText("3957465D7D5D5755135E274650", "3C4AB494F7CA00FD26C4418259");
        ZeroLineColor = Module.DecipherText("3957465D7D5D5755075C2H5F4C", "3CC35D11B3EC288759096B9F12");
        Datasets = Module.DecipherText("5653445542574340", "2220412732503232");
        Options = Module.DecipherText("5643455F5G5E35", "2931412F2E5B35");
        Animation = Module.DecipherText("565E2H5822462D5F5G", "2717F5E56745C52744");
        Legend = Module.DecipherText("2F5753505E56", "2A2452232F51");
        Title = Module.DecipherText("465D4E5854", "3228412A24");
        Scales = Module.DecipherText("465153595141", "3522542A2446");
        XAxes = Module.DecipherText("3F71485137", "3E004D2332");
        YAxes = Module.DecipherText("3H71485137", "3F004D2332");
        Tooltips = Module.DecipherText("465F2C59355D3140", "322E5A2A355C3632");
        Responsive = Module.DecipherText("46574744595F455D3350", "34D14D4E025A40A8E2C1");
        MaintainAspectRatio = Module.DecipherText("2H53595D3753515F7446445725461456405C5C", "2B2CEBD0623C3658300598BEA5AC59583C7017");
        Scale = Module.DecipherText("4651535951", "3522542A24");
        Misc = Module.DecipherText("2H5D4D57", "2B284625");
        Easing = Module.DecipherText("5653435F5855", "2320462F2F52");
        Duration = Module.DecipherText("56464655435D585F", "22344727355C292F");
        Palettes = Module.DecipherText("46535E544F465240", "3620592735412332");
        Data = Module.DecipherText("56534455", "22204127");
        X = Module.DecipherText("3F", "3E");
        Y = Module.DecipherText("3H", "3F");
        R = Module.DecipherText("46", "34");
        Null = Module.DecipherText("56465859", "2834592A");
        Bars = Module.DecipherText("56534247", "24204735");
        // The arguments here are close to CornerRadius's but not equal in either string, so the
        // two fields are filled from different inputs.
        BorderRadius = Module.DecipherText("565F375052406053505F4242", "242E472224471420512F3446");
        Rgba = Module.DecipherText("46555454", "34265727");
        // ColonSign gets the same argument pair as Colon, assigned near the top of this
        // constructor.
        ColonSign = Module.DecipherText("79", "7C");
        // Quote shares its first argument with Dot but has a different second one, so the two
        // calls do not receive the same input pair.
        Quote = Module.DecipherText("16", "64");
        OpenParen = Module.DecipherText("6F", "6E");
        CloseParen = Module.DecipherText("6H", "6F");
        // OpenBrace and CloseBrace share a first argument and differ only in the second. The same
        // holds for OpenBracket and CloseBracket below.
        OpenBrace = Module.DecipherText("3H", "3D");
        CloseBrace = Module.DecipherText("3H", "3B");
        OpenBracket = Module.DecipherText("1H", "1D");
        CloseBracket = Module.DecipherText("1H", "1B");
        Blank = Module.DecipherText("565G255D5H", "242D54282A");
        Zoom = Module.DecipherText("395F2C58", "3C2E5A2B");
        Line = Module.DecipherText("2F5D5650", "2A285B23");
        Bar = Module.DecipherText("565342", "242047");
        Bubble = Module.DecipherText("564656575D57", "243457242D50");
        Doughnut = Module.DecipherText("565F3053585E4446", "22F88587930F680F");
        HorizontalBar = Module.DecipherText("2F5F375F4F5F2847235903534C", "2EBA21669B0B454B4BADA954C4");
        Pie = Module.DecipherText("465D5F", "362850");
        Radar = Module.DecipherText("4653545443", "3420512733");
        Scatter = Module.DecipherText("46515341405640", "35225432355034");
        PolarArea = Module.DecipherText("465F29544D73455652", "362E59273374342454");
    }

    /// <summary>
    /// Unlike every other field in this file, these are compile-time constants whose literal values
    /// equal their own names. The compiler copies the literal into each place that uses it, so
    /// reading them triggers no type initializer and calls no DecipherText. The class is not
    /// static, so it could be instantiated, although it has no instance members.
    /// </summary>
    public class ChartTypes
    {
        /// <summary>
        /// Of the sixteen names here, nine (Line, Bar, Bubble, Doughnut, HorizontalBar, Pie,
        /// PolarArea, Radar, Scatter) also appear as ConfigKeys field names. Area, the spline,
        /// stepped and stacked names have no same-named field in ConfigKeys.
        /// </summary>
        public const string Area = "Area";

        public const string Line = "Line";

        public const string Bar = "Bar";

        public const string Bubble = "Bubble";

        public const string Doughnut = "Doughnut";

        public const string HorizontalBar = "HorizontalBar";

        public const string Pie = "Pie";

        public const string PolarArea = "PolarArea";

        public const string Radar = "Radar";

        public const string Scatter = "Scatter";

        public const string SplineArea = "SplineArea";

        public const string Spline = "Spline";

        public const string SteppedArea = "SteppedArea";

        public const string SteppedLine = "SteppedLine";

        public const string StackedHorizontalBar = "StackedHorizontalBar";

        public const string StackedBar = "StackedBar";
    }

    /// <summary>
    /// These fields use initializers rather than a static constructor, so they are assigned in
    /// textual order. Because there is no explicit static constructor, the runtime may run that
    /// initialization at any point before the first static field access, not necessarily at that
    /// access. A DecipherText failure here makes DatasetKeys unusable but leaves ConfigKeys
    /// unaffected, and the reverse also holds.
    /// </summary>
    internal static class DatasetKeys
    {
        public static string Type = Module.DecipherText("464C4851", "32384523");

        /// <summary>
        /// BackgroundColor, BorderColor, BorderWidth and Data in this class receive the same
        /// argument pairs as the ConfigKeys fields of those names. They are separate fields
        /// computed again here, not linked to the outer ones, so assigning to one does not change
        /// the other.
        /// </summary>
        public static string BackgroundColor = Module.DecipherText("5653535G51402D475850745F555E46", "24BC4B5AD9F0D1C8DFEEEB5EAFF065");

        public static string BorderColor = Module.DecipherText("565F37505240715F585D45", "242E47222447052E592933");

        public static string BorderWidth = Module.DecipherText("565F37505240655D50405H", "242E472224471128513229");

        public static string Data = Module.DecipherText("56534455", "22204127");

        public static string Fill = Module.DecipherText("565D5459", "2028592A");

        public static string Label = Module.DecipherText("2F5352505D", "2A2057232D");

        public static string PointBackgroundColor = Module.DecipherText("465F2E5D377059505G50455F425E56762C5G5G41", "366141EEFB3B3EA6F0D38535CF348D6CDD8B806C");

        public static string PointBorderColor = Module.DecipherText("465F2E5D3770574151524571565H5E47", "3622A981439ED3C1579AB6D0B96B73D5");

        public static string PointBorderWidth = Module.DecipherText("465F2E5D37705741515245655057475F", "3647639A78E6C757EAD91829C93D7F79");

        public static string PointRadius = Module.DecipherText("465F2E5D376059575E4344", "367F2001AD242FC4D8D932");

        public static string PointRotation = Module.DecipherText("465F2E5D3760574754425G5F57", "36F093A4327673488C603FE82B");

        public static string PointStyle = Module.DecipherText("465F2E5D37614E4C5953", "36D1F710A65A475305D8");

        /// <summary>
        /// ShowLine and SteppedLine are filled through the same kind of initializer as the other
        /// DatasetKeys fields. SteppedLine shares its name with a ChartTypes constant but is filled
        /// from DecipherText, not from that constant's literal.
        /// </summary>
        public static string ShowLine = Module.DecipherText("465C56420F5C5H55", "3559204069FD4323");

        public static string SteppedLine = Module.DecipherText("464750454056527H585D55", "353550363150220D5C2824");

        public static string IndexLabel = Module.DecipherText("2H5E2250497G52515E5D", "2F030AD6A9EB8B66CBD1");

        public static string IndexLabelForeColor = Module.DecipherText("2H5E2250497G52515E5D7H5F4557705C5E5F33", "2F5B8BBD6D4F317889A77B480789D76C2524BB");

        public static string PointHoverRadius = Module.DecipherText("465F2E5D377C5745504516535F5C4246", "362E5C28357D29375034135422284035");

        public static string Stack = Module.DecipherText("464754565H", "353554252A");

        public static string CubicInterpolationMode = Module.DecipherText("5646565E547D28465745335F5452415E5H5F795E5550", "257E9F29375AC05FBDD643DA20B8F79051F3305DEC92");

        public static string Tension = Module.DecipherText("46575C462D5E5D", "32245B35285A28");

        public static string Rotation = Module.DecipherText("465F3155455D585F", "3469906FBB7702DF");

        public static string BarPercentage = Module.DecipherText("56534264524355575C40565550", "24204716244725245B32205223");

        /// <summary>
        /// IsArea sits among the dataset keys even though no ChartTypes constant is read here. Any
        /// link to the Area or SteppedArea constants would have to be made by calling code.
        /// </summary>
        public static string IsArea = Module.DecipherText("2H4073455152", "2F3274342454");

        /// <summary>
        /// XFormat, YFormat and RFormat differ only in the leading two characters of each argument.
        /// Those leading pairs match the arguments passed for ConfigKeys.X, Y and R respectively,
        /// for example "3F" and "3E" for X and XFormat.
        /// </summary>
        public static string XFormat = Module.DecipherText("3F7658472E5240", "3E075A342C5432");

        public static string YFormat = Module.DecipherText("3H7658472E5240", "3F075A342C5432");

        public static string RFormat = Module.DecipherText("467658472E5240", "34075A342C5432");

        /// <summary>
        /// AutoRoundedCorners and the two LegendBox fields below are, like the other DatasetKeys
        /// fields, assigned once during type initialization and then read as shared state by any
        /// caller.
        /// </summary>
        public static string AutoRoundedCorners = Module.DecipherText("5646405D635F4E5H575025705E4028504341", "27344129135A332F5123257629335B233346");

        public static string LegendBoxBackgroundColor = Module.DecipherText("2F5753505E56715F3G7750535H55375D315G50715H595940", "2A87018B17F455C8200570A817473FD0F9DC303C78609A43");

        public static string LegendBoxBorderColor = Module.DecipherText("2F5753505E56715F3G775G42505737772D5E5D40", "2A1740C8BE16DFC1B08276B996DBF3FD695EF124");
    }
}
