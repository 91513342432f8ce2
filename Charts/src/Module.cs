/*
 * Decodes text in two passes: each letter is rotated back two places within its case, then the
 * result is read as two-digit hex pairs, each XORed with a key character. Any exception yields an
 * empty string.
 */
using System;
using System.Text;

internal class Module
{
    internal static string DecipherText(string cipherText, string key)
    {
        try
        {
            var builder = new StringBuilder();
            foreach (char current in cipherText)
            {
                if (char.IsLetter(current))
                {
                    char baseChar = char.IsUpper(current) ? 'A' : 'a';
                    // For example 'c' gives (99 + 24 - 97) % 26 = 0, so 'a', while 'a' wraps to
                    // 'y'.
                    builder.Append((char)(((current + 24 - baseChar) % 26) + baseChar));
                }
                else
                {
                    builder.Append(current);
                }
            }

            cipherText = builder.ToString();
            int keyLength = key.Length;
            // Integer division drops an odd trailing character.
            int length = cipherText.Length / 2;
            var chars = new char[length];

            for (int position = 1; position <= length; position++)
            {
                // Pair n (from 1) uses key[n % keyLength], so the first pair uses key[1] and every
                // keyLength-th pair wraps to key[0].
                int value = Convert.ToInt32(cipherText.Substring((position - 1) * 2, 2), 16) ^ Convert.ToInt32(key[position % keyLength]);
                chars[position - 1] = Convert.ToChar(value);
            }

            return new string(chars);
        }
        catch
        {
            return String.Empty;
        }
    }
}
