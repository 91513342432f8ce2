/*
 * Reads one JSON value from a StreamReader, one character at a time, and builds it as .NET
 * objects: JsonObject for objects, ArrayList for arrays, Int32 or Double for numbers, Boolean,
 * String, a UTC DateTime for some strings, or null. ParseValue looks at the next non-blank
 * character and hands off to the matching Parse method. Objects and arrays call ParseValue again
 * for each member, so the instance field depth goes up and down with the nesting. That count caps
 * recursion and marks the outermost call, which alone checks that nothing but whitespace follows
 * the value.
 */
using System;
using System.Collections;
using System.Globalization;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;

/// <summary>
/// Each instance keeps a read position in its reader and a nesting count, so one parser reads one
/// stream from start to end.
/// </summary>
internal sealed class JsonParser {

    /// <summary>
    /// Ticks of midnight on 1 January 1970 UTC. Date strings give milliseconds from that instant,
    /// so this is added to turn them into DateTime ticks.
    /// </summary>
    private static readonly Int64 EpochTicks = (new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).Ticks;

    /// <summary>
    /// Built on first use, when a string that starts with an escape is tested as a date, so a
    /// pattern that does not compile fails that parse alone and not every parse.
    /// </summary>
    private static Regex dateRegex;

    /// <summary>
    /// Builds the pattern only when the first escaped string is tested, then caches it in dateRegex
    /// for later calls.
    /// </summary>
    private static Regex DateRegex => dateRegex ?? (dateRegex =
        new Regex(Module.DecipherText("6619015645576D1D1F0C0E45285552427C1C066E7419086H6F1D6G1E6C", "18E80AC2B52EC4683311890A724A6A092D1B319F780C9BBF7462E8BB7B"),
        RegexOptions.Compiled));

    /// <summary>
    /// EnterNesting throws when the count reaches this value, so at most 199 values can be open at
    /// once.
    /// </summary>
    private const Int32 MaxDepth = 200;

    /// <summary>
    /// Only read and peeked here, never closed, so the caller keeps ownership of the reader.
    /// </summary>
    private readonly StreamReader input;

    /// <summary>
    /// Number of ParseValue calls now open; zero after the outermost value returns.
    /// </summary>
    private Int32 depth;

    public JsonParser(StreamReader reader) {
        input = reader;
    }

    /// <summary>
    /// Returns the next value, or null for a null literal. Throws ArgumentException on end of
    /// input, on a character no value can start with, or, at the outermost level only, on text left
    /// after the value.
    /// </summary>
    public Object ParseValue() {
        Object value = null;
        Boolean isNull = false;
        EnterNesting();
        Char next = PeekNonWhitespace();
        if (next == '{') {
            value = ParseObject();
        } else if (next == '\'' || next == '"') {
            Boolean escaped;
            String text = ParseString(out escaped);
            value = text;
            // Only strings whose first character after the quote is a backslash are tested as
            // dates. For example, a captured value of 1000 gives 1000 × 10,000 ticks past
            // EpochTicks, which is one second after the epoch, in UTC.
            if (escaped) {
                Match match = DateRegex.Match(text);
                Int64 milliseconds;
                if (match.Success && Int64.TryParse(match.Groups[Module.DecipherText("465D5D5G45", "3228562D32")].Value, NumberStyles.Integer, NumberFormatInfo.InvariantInfo, out milliseconds)) {
                    value = new DateTime(milliseconds * TimeSpan.TicksPerMillisecond + EpochTicks, DateTimeKind.Utc);
                }
            }
        } else if (next == '[') {
            value = ParseArray();
        } else if (Char.IsDigit(next) || next == '-' || next == '.') {
            value = ParseNumber();
        } else if (next == 't' || next == 'f') {
            value = ParseBoolean();
        } else if (next == 'n') {
            ParseNull();
            isNull = true;
        }

        // A null value without the null flag means no branch matched, or input ended, since
        // PeekNonWhitespace returns '\0' there.
        if (value == null && !isNull) {
            throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
        }

        ExitNesting();

        // Nested calls return with depth above zero, so only the outermost call requires the rest
        // of the stream to be whitespace.
        if (depth == 0 && PeekNonWhitespace() != '\0') {
            throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
        }

        return value;
    }

    /// <summary>
    /// Used inside tokens, where every character is required, so end of stream is an error here
    /// rather than a sentinel.
    /// </summary>
    private Char ReadChar() {
        Int32 value = input.Read();

        if (value < 0) {
            throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
        }

        return (Char)value;
    }

    /// <summary>
    /// Returns '\0' at end of stream, which every loop here uses as its stop value.
    /// </summary>
    private Char PeekChar() {
        if (input.EndOfStream) {
            return '\0';
        }

        return (Char)input.Peek();
    }

    private String ReadChars(Int32 count) {
        StringBuilder builder = new StringBuilder();
        for (Int32 index = 0; index < count; index++) {
            builder.Append(ReadChar());
        }

        return builder.ToString();
    }

    /// <summary>
    /// Consumes whitespace and returns the first other character without consuming it, or '\0' at
    /// end.
    /// </summary>
    private Char PeekNonWhitespace() {
        Char current = PeekChar();

        while (current != '\0' && Char.IsWhiteSpace(current)) {
            ReadChar();
            current = PeekChar();
        }

        return current;
    }

    /// <summary>
    /// Consumes the '[' and then alternates values and commas until ']'. "[]" gives an empty list.
    /// In "[1,]" and "[,1]", ParseValue meets ']' or ',' and throws.
    /// </summary>
    private ArrayList ParseArray() {
        ReadChar();
        ArrayList list = new ArrayList();
        while (true) {
            Char current = PeekNonWhitespace();
            if (current == '\0') {
                throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
            }

            if (current == ']') {
                ReadChar();
                return list;
            }

            // A comma is needed only between elements, so the first element is read without one.
            if (list.Count != 0) {
                if (current != ',') {
                    throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H13785846405E5F521456404153491555522G5454451841234353465746294068", "0420516633503734503535153535472320587C61782F32462F2F5266204734204C662C502B235034614623315434204129331B"));
                }

                ReadChar();
            }

            list.Add(ParseValue());
        }
    }

    /// <summary>
    /// Reads a bare word and compares it ordinally, so case must match exactly. A quoted word makes
    /// ParseName return null, and that falls through to the throw.
    /// </summary>
    private Boolean ParseBoolean() {
        String word = ParseName(false);
        if (word != null) {
            if (word.Equals(Module.DecipherText("46414651", "32334023"), StringComparison.Ordinal)) {
                return true;
            }

            if (word.Equals(Module.DecipherText("56535E465E", "2020593524"), StringComparison.Ordinal)) {
                return false;
            }
        }

        throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C51145E574C455H475E176D", "0420516633503734503535153535472320587C617C2837542A2851662A503F365A3425156E") + word + Module.DecipherText("6H18", "6F6F"));
    }

    /// <summary>
    /// With allowString, a quoted name is read as a string; otherwise a quote gives null. A bare
    /// name is the run of letters, digits, '_' and '$', which may be empty if the next character is
    /// none of these.
    /// </summary>
    private String ParseName(Boolean allowString) {
        Char current = PeekNonWhitespace();
        if (current == '"' || current == '\'') {
            if (allowString) {
                return ParseString();
            }

            return null;
        }

        StringBuilder builder = new StringBuilder();
        while (true) {
            current = PeekChar();
            if (current != '_' && !Char.IsLetterOrDigit(current) && current != '$') {
                return builder.ToString();
            }

            ReadChar();
            builder.Append(current);
        }
    }

    /// <summary>
    /// Accepts only the exact word. A quote gives a null word and its own error.
    /// </summary>
    private void ParseNull() {
        String word = ParseName(false);
        if (word == null) {
            throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H13785846405E5F52145C575G5055471859225D5419", "0420516633503734503535153535472320587C61782F32462F2F52662C502B235034615B272C5068"));
        }

        if (!word.Equals(Module.DecipherText("56465859", "2834592A"), StringComparison.Ordinal)) {
            throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C51145E574C455H475E1H", "0420516633503734503535153535472320587C617C2837542A2851662A503F365A34251D") + word + Module.DecipherText("6H18", "6F6F"));
        }
    }

    /// <summary>
    /// The first character is taken as is; after it, digits, '.', 'e', 'E', '+' and '-' are read
    /// greedily. "42" gives Int32 42, "3000000000" overflows Int32 and gives Double 3E9, ".5" gives
    /// 0.5, and "1-2" fails both parses and throws.
    /// </summary>
    private Object ParseNumber() {
        Char current = ReadChar();
        StringBuilder builder = new StringBuilder();
        builder.Append(current);
        while (true) {
            current = PeekChar();
            if (!Char.IsDigit(current) && current != '.' && current != 'E' && current != 'e' && current != '-' && current != '+') {
                break;
            }

            ReadChar();
            builder.Append(current);
        }

        String text = builder.ToString();

        Int32 integer;
        if (Int32.TryParse(text, NumberStyles.Integer, NumberFormatInfo.InvariantInfo, out integer)) {
            return integer;
        }

        Double real;
        if (Double.TryParse(text, NumberStyles.Float, NumberFormatInfo.InvariantInfo, out real)) {
            return real;
        }

        throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
    }

    /// <summary>
    /// Consumes the '{' and reads name, colon and value triples, with a comma between them, until
    /// '}'.
    /// </summary>
    private JsonObject ParseObject() {
        ReadChar();
        JsonObject result = new JsonObject();
        while (true) {
            Char current = PeekNonWhitespace();
            if (current == '\0') {
                throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C5114545F5F46555D4E19", "0420516633503734503535153535472320587C617C2837542A285166225A28355028351B"));
            }

            if (current == '}') {
                ReadChar();
                return result;
            }

            if (result.Count != 0) {
                if (current != ',') {
                    throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H13785846405E5F52145C575G505547184426465045594629411E", "0420516633503734503535153535472320587C61782F32462F2F52662C502B235034614623315434204129331B"));
                }

                ReadChar();
            }

            String name = ParseName(true);
            // Empty names are refused, both bare and quoted ("").
            if (String.IsNullOrEmpty(name)) {
                throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C51145F415E5E105D595C26164247265151555G505012244C4E475016555F2H59571E", "0420516633503734503535153535472320587C617C2837542A2851662B46292F152820582361463624562F275C232515233941342015252E582B201B"));
            }

            current = PeekNonWhitespace();
            if (current != ':') {
                throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H13785846405E5F521459535G571043595D365311445F42274153405940661C", "0420516633503734503535153535472320587C61782F32462F2F52662F542B2415302059332415352445273354322E476669") + name + Module.DecipherText("6H18", "6F6F"));
            }

            ReadChar();
            result.Add(name, ParseValue());
        }
    }

    /// <summary>
    /// For names, where whether the string starts with an escape is not needed.
    /// </summary>
    private String ParseString() {
        return ParseString(out _);
    }

    /// <summary>
    /// The closing quote must match the opening one, so in a single-quoted string '"' is plain
    /// text. startsEscaped looks only at the first character after the quote. End of stream inside
    /// the string throws from ReadChar.
    /// </summary>
    private String ParseString(out Boolean startsEscaped) {
        Char quote = ReadChar();
        Char current = ReadChar();
        startsEscaped = current == '\\';
        StringBuilder builder = new StringBuilder();
        while (true) {
            if (current == '\\') {
                current = ReadChar();
                switch (current) {
                    case 'b':
                        builder.Append('\u0008');
                        break;
                    case 'f':
                        builder.Append('\u000C');
                        break;
                    case 'n':
                        builder.Append('\n');
                        break;
                    case 'r':
                        builder.Append('\r');
                        break;
                    case 't':
                        builder.Append('\t');
                        break;
                    case '\\':
                    case '"':
                    case '/':
                    case '\'':
                        builder.Append(current);
                        break;
                    case 'u':
                        current = (Char)Int32.Parse(ReadChars(4), NumberStyles.HexNumber, CultureInfo.InvariantCulture);
                        builder.Append(current);
                        break;
                    default:
                        throw new ArgumentException(Module.DecipherText("76535415435347465646441344474650515G0H137E5H4352595C51145F415E5E1040564526555G502F5D4256531551412253485011455343375158515E1E", "0420516633503734503535153535472320587C617C2837542A2851662B46292F15332F4723225A212F5C3C2451662446252045236146233040232F56236F"));
                }
            } else if (current == quote) {
                return builder.ToString();
            } else {
                builder.Append(current);
            }

            current = ReadChar();
        }
    }

    private void EnterNesting() {
        EnterNesting(MaxDepth, ref depth);
    }

    private void ExitNesting() {
        ExitNesting(ref depth);
    }

    /// <summary>
    /// Static, with the counter passed by ref, so the caller owns it. The count goes up before the
    /// check, so the call that makes depth equal maxDepth throws.
    /// </summary>
    internal static void EnterNesting(Int32 maxDepth, ref Int32 depth) {
        depth = depth + 1;
        if (depth == maxDepth) {
            throw new ArgumentException(String.Format(Module.DecipherText("76535415435347465646441344474650515G0H1376435052415615505257431242505D423145585858131E4904481F", "0420516633503734503535153535472320587C617634245432241522245036614723224034325C292F156E3A053B68"), maxDepth));
        }
    }

    /// <summary>
    /// Called only after a value has been parsed in full.
    /// </summary>
    internal static void ExitNesting(ref Int32 depth) {
        depth = depth - 1;
    }

    static JsonParser() {
    }

}
