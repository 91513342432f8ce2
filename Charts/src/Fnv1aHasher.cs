/// <summary>
/// Hashes a string with 32-bit FNV-1a over its UTF-16 chars; null hashes to zero.
/// </summary>
internal sealed class Fnv1aHasher
{

    internal static uint ComputeHash(string value)
    {
        unchecked
        {
            uint hash = 0;
            int index;
            if (value != null)
            {
                hash = 2166136261;
                for (index = 0; index < value.Length; index++)
                {
                    // XOR comes before multiply; unchecked lets the product wrap modulo 2^32.
                    hash = (hash ^ (value[index])) * 16777619;
                }
            }
            return hash;
        }
    }
}
