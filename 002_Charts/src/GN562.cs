internal enum HashMode
{
	Standard = 0,
	Extended = 1
}

internal sealed class Fnv1aHasher
{
	internal static uint ComputeHash(string value)
	{
		// Null input returns zero.
		uint hash = 0;
		if (value != null)
		{
			hash = 2166136261U;
			for (int index = 0; index < value.Length; index++)
			{
				// Each UTF-16 char is XORed in whole, then multiplied; uint arithmetic wraps
				// silently instead of overflowing.
				hash = (value[index] ^ hash) * 16777619U;
			}
		}
		return hash;
	}
}
