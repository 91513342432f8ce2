/*
 * Array helpers that copy the input into a List<T> or LINQ sequence, change the copy and return it
 * as a new array, leaving the original untouched; AppendInPlace instead replaces the caller's
 * array variable through ref. The string helpers wrap text or change the case of its first
 * character.
 */
using System;
using System.Collections.Generic;
using System.Linq;

internal static partial class ArrayExtensions
{

    public static void AppendInPlace<T>(ref T[] array, T item)
    {
        // Array.Resize allocates a longer array, copies the elements and rebinds the ref variable,
        // so other references still see the old array.
        Array.Resize(ref array, array.Length + 1);
        array[array.Length - 1] = item;
    }

    public static T[] WithItem<T>(this T[] array, T item)
    {
        return array.Concat(new[] { item }).ToArray();
    }

    public static T[] ConcatRange<T>(this T[] array, IEnumerable<T> items)
    {
        var list = array.ToList();
        list.AddRange(items);
        return list.ToArray();
    }

    public static bool ContainsItem<T>(this T[] array, T item)
    {
        var list = array.ToList();
        return list.Contains(item);
    }

    public static T[] RemoveItem<T>(this T[] array, T item)
    {
        var list = array.ToList();
        // List.Remove drops only the first equal item; an absent item leaves the copy unchanged.
        list.Remove(item);
        return list.ToArray();
    }

    public static T[] RemoveAt<T>(this T[] array, int index)
    {
        var list = array.ToList();

        try
        {
            // An out-of-range index throws here; the empty catch swallows it, so an unchanged copy
            // is returned.
            list.RemoveAt(index);
        }
        catch { }

        return list.ToArray();
    }

    public static T[] RemoveWhere<T>(this T[] array, Predicate<T> match)
    {
        var list = array.ToList();
        list.RemoveAll(match);
        return list.ToArray();
    }

    public static string Wrap(this string text)
    {
        // Both sides get the same deciphered string; if deciphering fails it is empty and text
        // comes back unchanged.
        return Module.DecipherText("16", "64") + text + Module.DecipherText("16", "64");
    }

    public static string CapitalizeFirst(this string text)
    {
        if (string.IsNullOrEmpty(text))
            return text;
        var firstChar = text.First();
        // Only the first character changes case, so "chart" becomes "Chart".
        return firstChar.ToString().ToUpper() + text.Substring(1);
    }

    public static string LowerFirst(this string text)
    {
        if (string.IsNullOrEmpty(text))
            return text;
        var firstChar = text.First();
        return firstChar.ToString().ToLower() + text.Substring(1);
    }
}
