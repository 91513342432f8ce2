/*
 * Checks JsonObject. ToString output must parse back to the same keys and values, including a
 * nested object and nested lists. Malformed text, or text nested too deeply, must give an empty
 * object instead of throwing.
 */
using System.Collections;
using Xunit;

public class JsonTests
{
    [Fact]
    public void ToStringParsesBackToTheSameKeysAndValues()
    {
        var inner = new JsonObject();
        inner.Add("n", 42);
        var source = new JsonObject();
        // Quotes and a slash must survive both escaping and unescaping.
        source.Add("text", "a \"quoted\" / value");
        source.Add("flag", true);
        source.Add("real", 1.5);
        source.Add("inner", inner);
        source.Add("list", new ArrayList { 1, "two", new ArrayList { 3 } });

        var parsed = new JsonObject(source.ToString());

        Assert.Equal(5, parsed.Count);
        Assert.Equal("a \"quoted\" / value", parsed.GetString("text"));
        Assert.True(parsed.GetBool("flag"));
        // Numbers come back with their types: 1.5 as a double, and 42 and 1 as ints.
        Assert.Equal(1.5, parsed.GetValue("real"));
        Assert.Equal(42, parsed.GetJsonObject("inner").GetInt("n"));
        var list = (ArrayList)parsed.GetValue("list");
        Assert.Equal(new object[] { 1, "two" }, list.GetRange(0, 2).ToArray());
        Assert.Equal(3, ((ArrayList)list[2])[0]);
    }

    /// <summary>
    /// The rows cover trailing text, a missing comma, a missing colon, an unclosed string and an
    /// array with no comma. Each one rejects the whole document.
    /// </summary>
    [Theory]
    [InlineData("{\"a\":1} x")]
    [InlineData("{\"a\":1 \"b\":2}")]
    [InlineData("{\"a\" 1}")]
    [InlineData("{\"a\":\"open}")]
    [InlineData("[1 2]")]
    public void MalformedTextGivesAnEmptyObject(string json)
    {
        Assert.Equal(0, new JsonObject(json).Count);
    }

    [Fact]
    public void TooDeepNestingGivesAnEmptyObject()
    {
        // 100 nested arrays parse and 250 do not, so the depth limit lies between those two
        // counts.
        var json = "{\"a\":" + new string('[', 250) + new string(']', 250) + "}";
        Assert.Equal(0, new JsonObject(json).Count);
        Assert.Equal(1, new JsonObject("{\"a\":" + new string('[', 100) + new string(']', 100) + "}").Count);
    }
}
