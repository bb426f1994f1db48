/*
 * Removes one surrounding pair of double quotes when both ends have one; otherwise returns the
 * value unchanged, so a lone quote stays.
 */
namespace Import.Augmentation
{
    class Helpers
    {
        public static string StripDoubleQuotes(string value)
        {
            if (value.Length >= 2 && value[0] == '"' && value[value.Length - 1] == '"')
                return value.Substring(1, value.Length - 2);

            return value;
        }
    }
}
