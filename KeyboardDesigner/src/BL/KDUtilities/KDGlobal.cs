/*
 * Keeps process-wide designer settings and limits in static fields, builds localized file-dialog
 * filters and messages through LanguageManager, and converts measurements between overlay units
 * (hundredths of a millimetre or pixels) and the user's display unit (millimetres or inches).
 * Settings such as UserDisplayUnit, AutoFitText and ShowKeyDecoration are read and written
 * directly by callers, and DisplayMaxLimitValue changes with UserDisplayUnit. The pixel and inch
 * arithmetic is delegated to Geometry, so both conversion directions follow whatever scale
 * Geometry applies.
 */
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.Properties;
using KeyboardDesigner.UI.Renderer;
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace KeyboardDesigner.BL.KDUtilities
{
    static class KDGlobal
    {
        /// <summary>
        /// Starts as true from its backing field; a new value is seen by every caller, since the
        /// class holds no per-document state.
        /// </summary>
        public static bool ShowKeyDecoration { get { return _showKeyDecoration; } set { _showKeyDecoration = value; } }

        //Overall maximum limit for any value of property of any key on the design
        public static int MaxLimitValue { get { return _maxLimitValue; } }

        //Overall limit for referenced value forany value of property of any key on the design
        public static int MaxReferenceLimit { get { return 999; } }

        //Overall limit for referenced value forany value of property of any key on the design
        public static int MinReferenceLimit { get { return 1; } }
        
        /// <summary>
        /// Expresses the overall limit in the current display unit so that the UI can bound the
        /// values a user enters.
        /// </summary>
        public static float DisplayMaxLimitValue
        {
            get
            {
                switch(UserDisplayUnit)
                {
                    case DisplayUnit.MM:
                    default:
                        return _maxLimitValue;
                    case DisplayUnit.INCHES:
                        // 6553500 hundredths of a millimetre is 65535 mm, so this branch shows the
                        // same limit as the MM branch, only converted to inches by Geometry.
                        return ConvertToDisplayUnit(6553500f, KeyboardOverlayUnit.MM100, DisplayUnit.INCHES);
                }
            }
        }

        /// <summary>
        /// Used both as the raw limit and, in DisplayMaxLimitValue, as a limit in millimetres.
        /// </summary>
        private const int _maxLimitValue = 65535;
        private static bool _autoFitText;
        /// <summary>
        /// Invariant culture keeps formatted numbers, such as operation ids, the same whatever the
        /// machine's regional settings are.
        /// </summary>
        public static CultureInfo FormatProvider { get { return _format; } }

        public static bool AutoFitText { get { return _autoFitText; } set { _autoFitText = value; } }
        /// <summary>
        /// Defaults to MM; both conversion methods take the unit as a parameter instead of reading
        /// this value.
        /// </summary>
        public static DisplayUnit UserDisplayUnit { get { return _userDisplayUnit; } set { _userDisplayUnit = value; } }
        /// <summary>
        /// Uses the file-dialog filter syntax of a label, a bar, then semicolon-separated patterns;
        /// only the label is localized.
        /// </summary>
        public static string SoundFileFilter
        {
            get
            {
                return LanguageManager.GetScreenText("ALL SUPPORTED") + " (*.mp3,*.wav)|*.mp3;*.wav||";
            }
        }
        public static string ImageFileFilter
        {
            get
            {
                return LanguageManager.GetScreenText("SUPPORTED IMAGES") + " (*.bmp,*.png,*.gif,*.jpg)|*.bmp;*.png;*.gif;*.jpg||";
            }
        }

        /// <summary>
        /// Picks the formula by source unit and then by destination unit; a pair with no case keeps
        /// the input value, which is still rounded.
        /// </summary>
        public static float ConvertToDisplayUnit(float value, KeyboardOverlayUnit sourceUnit, DisplayUnit destUnit)
        {
            // Zero returns at once and skips both the conversion and the rounding.
            if(value == 0)
            {
                return value;
            }
            float result = value;
            switch(sourceUnit)
            {
                case KeyboardOverlayUnit.MM100:
                    switch(destUnit)
                    {
                        case DisplayUnit.MM:
                            // For example, 1250 hundredths of a millimetre becomes 12.5 mm.
                            result = value / 100;
                            break;

                        case DisplayUnit.INCHES:
                            result = Geometry.MMToInches(value / 100);
                            break;
                    }
                    break;
                case KeyboardOverlayUnit.PIXELS:
                    switch(destUnit)
                    {
                        case DisplayUnit.MM:
                            // Pixels go through hundredths of a millimetre first and are then
                            // divided by 100 to give millimetres.
                            result = Geometry.PixelsToUnit(value, KeyboardOverlayUnit.MM100) / 100;
                            break;

                        case DisplayUnit.INCHES:
                            result = Geometry.MMToInches(Geometry.PixelstoMM(value));
                            break;
                    }
                    break;
            }
            // Rounds to four decimals, so 12.345678 becomes 12.3457 before it is displayed.
            return (float)Math.Round(result, 4);
        }

        /// <summary>
        /// Reverses ConvertToDisplayUnit without rounding; for example, 12.5 mm becomes 1250
        /// hundredths of a millimetre.
        /// </summary>
        public static float ConvertFromDisplayUnit(float value, DisplayUnit sourceUnit, KeyboardOverlayUnit destUnit)
        {
            if(value == 0)
            {
                return value;
            }
            
            switch(sourceUnit)
            {
                case DisplayUnit.MM:
                    switch(destUnit)
                    {
                        case KeyboardOverlayUnit.MM100:
                            return value * 100;

                        case KeyboardOverlayUnit.PIXELS:
                            return Geometry.MMtoPixels(value);
                    }
                    break;

                case DisplayUnit.INCHES:
                    switch(destUnit)
                    {
                        case KeyboardOverlayUnit.MM100:
                            // Inches are first turned into millimetres and then scaled by 100.
                            return Geometry.InchesToMM(value) * 100;

                        case KeyboardOverlayUnit.PIXELS:
                            return Geometry.MMtoPixels(Geometry.InchesToMM(value));
                    }
                    break;
            }
            // A unit pair with no matching case returns the input value unchanged.
            return value;
        }
        
        /// <summary>
        /// Get message string from the KD message type assigned
        /// </summary>
        /// <param name="messageType">The message identification</param>
        /// <returns>The local lauguage specific message string created from the ResourceID and template</returns>
        public static string GetKDMessage(KDMessageType messageType)
        {
            // Holds untranslated resource ids; each one is translated separately in the loop
            // below, so a message can be made of several lines.
            List<string> ls_MsgFormats = new List<string>();
            StringBuilder message;
            string messageFormat;
            switch(messageType)
            {
                case KDMessageType.KD_TITLE:
                    ls_MsgFormats.Add("KEYBOARD DESIGNER");
                    break;

                case KDMessageType.OPERATION_SINGULAR_KEY_ASSIGNED:
                    ls_MsgFormats.Add("A KEY HAS ALREADY BEEN ASSIGNED WITH THIS OPERATION DATA");
                    break;

                case KDMessageType.OPERATION_SINGULAR_KEY_GROUPED:
                    ls_MsgFormats.Add("SINGULAR OPERATION CAN NOT BE APPLIED TO GROUPED KEYS");
                    break;

                case KDMessageType.GROUP_CONTAINS_SINGULAR_OPERATION:
                    ls_MsgFormats.Add("ONE OR MORE KEY(S) IN SELECTION HAVE SINGULAR OPERATION. KEYS CAN NOT BE GROUPED.");
                    break;

                case KDMessageType.OPERATION_SINGULAR_ON_MORE_KEYS:
                    ls_MsgFormats.Add("SINGULAR OPERATION CAN NOT BE ASSIGNED TO MORE THAN ONE KEY");
                    break;
                case KDMessageType.KEY_MAIN_TEXT_MISMATCH:
                    ls_MsgFormats.Add("THE MAIN TEXT OF THE KEY DOES NOT MATCH THE OPERATION DESCRIPTION");
                    break;

                case KDMessageType.GENERAL_REPLACE_EXISTING:
                    ls_MsgFormats.Add("WOULD YOU LIKE TO OVERWRITE THE EXISTING DATA?");
                    break;

                case KDMessageType.OPERATION_PARTIAL_STATE:
                    ls_MsgFormats.Add("A KEY ON THE DESIGN HAS BEEN ASSIGNED INVALID REFERENCES, THIS MUST BE RESOLVED BEFORE THE DESIGN CAN BE SAVED.");
                    // This piece separates the two sentences; when its screen text ends with a
                    // newline, no space is added after it.
                    ls_MsgFormats.Add("\n");
                    ls_MsgFormats.Add("CLICK ON OK AND THE APPLICATION WILL FLASH THE BORDER OF THE KEY WITH THE PROBLEM.");
                    break;

                case KDMessageType.KeyContainsMenuOperation:
                    ls_MsgFormats.Add("KEY HAS ALREADY BEEN ASSIGNED WITH MENU OPERATION (304)");
                    ls_MsgFormats.Add("\n");
                    ls_MsgFormats.Add("WOULD YOU LIKE TO OVERWRITE THE EXISTING DATA?");
                    break;

                case KDMessageType.MaxSubMenuAlreadyCreated:
                    ls_MsgFormats.Add("MAX NUMBER OF ALLOWED SUB MENUS ARE ALREADY CREATED.");
                    break;

                case KDMessageType.InvalidReferences:
                    ls_MsgFormats.Add("THE DESIGN CONTAINS KEYS WHOSE ASSIGNED REFERENCES NO LONGER EXIST.");
                    break;
                // Unknown message types still go through the loop, with a single empty id.
                default:
                    ls_MsgFormats.Add(string.Empty);
                    break;

            }

            message = new StringBuilder();
            foreach(string format in ls_MsgFormats)
            {
                messageFormat = LanguageManager.GetScreenText(format);
                // A space follows every piece except those whose text ends in a newline, so a
                // message whose last piece is ordinary text ends with a trailing space.
                message.Append(messageFormat + (messageFormat.EndsWith("\n", StringComparison.OrdinalIgnoreCase) ? string.Empty : " "));
            }
            return message.ToString();
        }

        /// <summary>
        /// These fields are set when the type is initialized, so the defaults are in place before
        /// any property is first read.
        /// </summary>
        private static DisplayUnit _userDisplayUnit = DisplayUnit.MM;
        private readonly static CultureInfo _format = CultureInfo.InvariantCulture;
        private static bool _showKeyDecoration = true;
    }
}
