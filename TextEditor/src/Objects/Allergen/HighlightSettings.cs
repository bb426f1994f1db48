/*
 * Holds the editor control's highlight options as plain settable properties. Only the allergen
 * list is get-only and created with the object, so it is never null and callers fill it in place.
 */
using System.Collections.Generic;
using System.Drawing;

namespace TextEditor.Objects.Allergen
{
    /// <summary>
    /// What the editor's control highlights (allergens, substitution codes, numbers, comments) and how.
    /// </summary>
    public class HighlightSettings
    {
        /// <summary>
        /// Text is the first member, so an unset AllergenStyle is Text.
        /// </summary>
        public enum AllergenStyleEnum
        {
            Text,
            Bold,
            Inverse
        }

        public List<string> Allergens { get; } = new List<string>();

        public AllergenStyleEnum AllergenStyle { get; set; }

        /// <summary>
        /// Colours that are never set stay Color.Empty, and an unset Comment stays null.
        /// </summary>
        public Color AllergenForeColor { get; set; }

        public Color AllergenBackColor { get; set; }

        public bool EnableAllergens { get; set; }

        public bool EnableIntegers { get; set; }

        public bool EnableDeweyCodes { get; set; }

        public bool EnableComments { get; set; }

        public Color DeweyCodeForeColor { get; set; }

        public Color DeweyCodeBackColor { get; set; }

        public string Comment { get; set; }
    }
}
