/*
 * Holds a string-keyed dictionary of loosely typed values, filled either by JsonParser from a JSON
 * string or by Add and the indexer. Values are read back through typed getters that return null,
 * an empty string, false, 0 or a new empty object when a key is missing. ToString rebuilds JSON
 * text by hand: nested JsonObject and IList values recurse, and every other value, null included,
 * goes through DataContractJsonSerializer. Parse and serialize failures are swallowed, giving an
 * empty object or an empty string.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Runtime.Serialization.Json;
using System.Text;

internal class JsonObject : IEnumerable<KeyValuePair<string, object>>, IEnumerable
{
	private Dictionary<string, object> _values;

	public JsonObject()
	{
		_values = new Dictionary<string, object>();
	}

	public JsonObject(string json)
	{
		if (string.IsNullOrEmpty(json))
		{
			_values = new Dictionary<string, object>();
			return;
		}
		try
		{
			using (MemoryStream memoryStream = new MemoryStream(Encoding.UTF8.GetBytes(json)))
			{
				using (StreamReader readStream = new StreamReader(memoryStream))
				{
					// Any failure lands in the catch and leaves the object empty; this includes a
					// top-level value that is not a JsonObject, because the as cast yields null
					// and the next line then throws.
					JsonObject parsed = new JsonParser(readStream).ParseValue() as JsonObject;
					_values = parsed._values;
				}
			}
		}
		catch
		{
			_values = new Dictionary<string, object>();
		}
	}

	public object this[string key]
	{
		get
		{
			if (!_values.ContainsKey(key))
			{
				return null;
			}
			return _values[key];
		}
		set
		{
			// Unlike Add, the setter overwrites an existing key instead of throwing.
			_values[key] = value;
		}
	}

	public int Count
	{
		get
		{
			return _values.Count;
		}
	}

	public object GetValue(string key)
	{
		if (!_values.ContainsKey(key))
		{
			return null;
		}
		return _values[key];
	}

	public string GetString(string key)
	{
		object obj = GetValue(key);
		if (obj != null)
		{
			return obj.ToString();
		}
		return string.Empty;
	}

	public bool GetBool(string key)
	{
		object obj = GetValue(key);
		if (obj != null)
		{
			// Unboxing needs the stored value to be exactly a bool; any other boxed type throws
			// InvalidCastException.
			return (bool)obj;
		}
		return false;
	}

	public int GetInt(string key)
	{
		object obj = GetValue(key);
		if (obj != null)
		{
			// The stored value must be a boxed int; a stored long or double throws
			// InvalidCastException rather than converting.
			return (int)obj;
		}
		return 0;
	}

	public JsonObject GetJsonObject(string key)
	{
		object obj = GetValue(key);
		if (obj != null)
		{
			return (JsonObject)obj;
		}
		return new JsonObject();
	}

	public void Add(string key, object value)
	{
		_values.Add(key, value);
	}

	public bool Remove(string key)
	{
		return _values.Remove(key);
	}

	public bool ContainsKey(string key)
	{
		return _values.ContainsKey(key);
	}

	public T GetValue<T>(string key)
	{
		// Only string targets are converted; for any other T the raw value is cast, so a missing
		// key gives null, and unboxing null to a value type throws.
		return (T)ConvertValue(typeof(T), this[key]);
	}

	public override string ToString()
	{
		try
		{
			return Serialize(this);
		}
		catch
		{
		}
		return string.Empty;
	}

	private object ConvertValue(Type type, object value)
	{
		if (type == typeof(string))
		{
			if (value is JsonObject)
			{
				// Nested objects become their JSON text rather than the type name that the default
				// ToString would give.
				return ((JsonObject)value).ToString();
			}
			if (value != null)
			{
				return value.ToString();
			}
			return string.Empty;
		}
		return value;
	}

	private string Serialize(JsonObject obj)
	{
		int count = 0;
		StringBuilder stringBuilder = new StringBuilder();
		// Entries are written in dictionary enumeration order, comma-separated, with the key
		// quoted as is, inside braces.
		foreach (KeyValuePair<string, object> item in obj._values)
		{
			if (count > 0)
			{
				stringBuilder.Append(",");
			}
			stringBuilder.Append("\"" + item.Key + "\":");
			stringBuilder.Append(SerializeValue(item.Value));
			count++;
		}
		return string.Format("{{{0}}}", stringBuilder);
	}

	private string SerializeValue(object value)
	{
		if (value is JsonObject)
		{
			return Serialize((JsonObject)value);
		}
		if (value is IList)
		{
			return Serialize((IList)value);
		}
		// The static type here is object, so overload resolution picks the
		// DataContractJsonSerializer version; for example 5 is written as 5 and the string a as
		// "a" with quotes.
		return Serialize(value);
	}

	private string Serialize(IList list)
	{
		int count = 0;
		StringBuilder stringBuilder = new StringBuilder();
		foreach (object item in list)
		{
			if (count > 0)
			{
				stringBuilder.Append(",");
			}
			stringBuilder.Append(SerializeValue(item));
			count++;
		}
		return string.Format("[{0}]", stringBuilder);
	}

	private T Deserialize<T>(string json)
	{
		DataContractJsonSerializer serializer = new DataContractJsonSerializer(typeof(T));
		using (MemoryStream stream = new MemoryStream(Encoding.UTF8.GetBytes(json)))
		{
			return (T)serializer.ReadObject(stream);
		}
	}

	private string Serialize(object obj)
	{
		string result;
		if (obj == null)
		{
			// Null is written as {} rather than null, so a key added with a null value serialises
			// as "k":{}.
			return "{}";
		}
		try
		{
			DataContractJsonSerializer serializer = new DataContractJsonSerializer(obj.GetType());
			using (MemoryStream stream = new MemoryStream())
			{
				serializer.WriteObject(stream, obj);
				// Rewinds the stream so the reader starts at the first written byte instead of the
				// end.
				stream.Position = 0L;
				using (StreamReader reader = new StreamReader(stream))
				{
					result = reader.ReadToEnd();
				}
			}
		}
		catch
		{
			return "{}";
		}
		return result;
	}

	public IEnumerator<KeyValuePair<string, object>> GetEnumerator()
	{
		return _values.GetEnumerator();
	}

	IEnumerator IEnumerable.GetEnumerator()
	{
		return _values.GetEnumerator();
	}
}
