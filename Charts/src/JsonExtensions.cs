/*
 * Extension helpers that turn JSON text into an instance of a data-contract type, and an object
 * back into JSON text. Both use DataContractJsonSerializer with UTF-8 and return null on failure.
 */
using System.IO;
using System.Runtime.Serialization.Json;
using System.Text;

internal static class JsonExtensions
{
    public static T FromJson<T>(this string json) where T : class
    {
        try
        {
            DataContractJsonSerializer serializer = new DataContractJsonSerializer(typeof(T));
            using (MemoryStream stream = new MemoryStream(Encoding.UTF8.GetBytes(json)))
            {
                return (T)serializer.ReadObject(stream);
            }
        }
        catch
        {
        }
        // Malformed JSON, a null string or a type the serializer rejects all end here and give
        // null.
        return default(T);
    }

    public static string ToJson(this object value)
    {
        try
        {
            DataContractJsonSerializer serializer = new DataContractJsonSerializer(value.GetType());
            using (MemoryStream stream = new MemoryStream())
            {
                serializer.WriteObject(stream, value);
                // Rewinds the stream so the reader starts at the written JSON instead of at its
                // end.
                stream.Position = 0L;
                using (StreamReader reader = new StreamReader(stream))
                {
                    return reader.ReadToEnd();
                }
            }
        }
        catch
        {
        }
        return null;
    }
}
