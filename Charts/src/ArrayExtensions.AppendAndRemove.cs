using System;
using System.Collections.Generic;
using System.Linq;

internal static partial class ArrayExtensions
{
    /// <summary>
    /// Resizes the array by one element and stores the item in the new last slot.
    /// </summary>
    /// <param name="array">Source array; the caller's variable receives the resized array.</param>
    /// <param name="item">Item to store.</param>
    public static void AppendItemInPlace<T>(ref T[] array, T item)
    {
        Array.Resize(ref array, array.Length + 1);
        array[array.Length - 1] = item;
    }

    /// <summary>
    /// Returns a new array with the item added at the end.
    /// </summary>
    /// <param name="array">Source array.</param>
    /// <param name="item">Item to add.</param>
    /// <returns>New array.</returns>
    public static T[] Append<T>(this T[] array, T item)
    {
        // Builds a new array and leaves the source unchanged; for example, [1, 2] with item 3
        // gives [1, 2, 3].
        return array.Concat(new T[] { item }).ToArray();
    }

    /// <summary>
    /// Returns a new array with the items added at the end.
    /// </summary>
    /// <param name="array">Source array.</param>
    /// <param name="items">Items to add.</param>
    /// <returns>New array.</returns>
    public static T[] AppendRange<T>(this T[] array, IEnumerable<T> items)
    {
        List<T> list = array.ToList();
        // A null items sequence throws ArgumentNullException.
        list.AddRange(items);
        return list.ToArray();
    }


    /// <summary>
    /// Returns a new array without the first occurrence of the item.
    /// </summary>
    /// <param name="array">Source array.</param>
    /// <param name="item">Item to remove.</param>
    /// <returns>New array.</returns>
    public static T[] Remove<T>(this T[] array, T item)
    {
        List<T> list = array.ToList();
        // Only the first match is removed, by default equality; an absent item gives an unchanged
        // copy. For example, [1, 2, 1] without 1 gives [2, 1].
        list.Remove(item);
        return list.ToArray();
    }

    /// <summary>
    /// Returns a new array without the element at the given index; an invalid index is ignored.
    /// </summary>
    /// <param name="array">Source array.</param>
    /// <param name="index">Index to remove.</param>
    /// <returns>New array.</returns>
    public static T[] RemoveAtSafe<T>(this T[] array, int index)
    {
        List<T> list = array.ToList();
        try
        {
            // An index below zero, or not less than the length, throws; the empty catch drops it,
            // so the copy comes back unchanged.
            list.RemoveAt(index);
        }
        catch
        {
        }
        return list.ToArray();
    }


    /// <summary>
    /// Wraps the text in double quotes.
    /// </summary>
    /// <param name="text">Source text.</param>
    /// <returns>Quoted text.</returns>
    public static string Quote(this string text)
    {
        // Inner quotes are not escaped, and null text gives only a pair of quotes; for example,
        // abc gives "abc".
        return "\"" + text + "\"";
    }


    /// <summary>
    /// Turns the first character of the text to lower case.
    /// </summary>
    /// <param name="text">Source text.</param>
    /// <returns>Changed text.</returns>
    public static string LowercaseFirst(this string text)
    {
        if (string.IsNullOrEmpty(text))
        {
            return text;
        }
        char first = text.First();
        // ToLower follows the current culture; for one-character text, Substring(1) yields an
        // empty string.
        return first.ToString().ToLower() + text.Substring(1);
    }
}
