/*
 * Looks up translated screen text for an enum value, keyed by its type name and member name.
 */
using System;
using Localisation;

namespace Driver_Adapter
{
    static class EnumExtensions
    {
        public static string GetEnumScreenText(this Enum Enumeration)
        {
            string EnumString = string.Format("{0}.{1}", Enumeration.GetType().Name, Enumeration);
            return Translate.GetScreenText(EnumString);
        }
    }
}
