/*
 * Declares the designer's enumerations and generic delegate types across several namespaces; they
 * hold no logic, and the code that switches on them, such as Utils.GetPath over PathDir, gives
 * them meaning.
 */
namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>What an undo/redo entry records.</summary>
    internal enum UndoRedoAction { None, PropertyChanged, KeyAdded, KeyRemoved }

    internal enum UndoRedoEvent { UNDO, REDO }

    /// <summary>The schema a loaded XML file is validated against.</summary>
    internal enum Schema { NONE, CAPABILITY, DESIGN, TABLE, CONFIG, LANGUAGE, OPERATION, SETTING }

    internal enum KDMessageType
    {
        OPERATION_PARTIAL_STATE, InvalidReferences, KD_TITLE, GENERAL_REPLACE_EXISTING, GROUP_CONTAINS_SINGULAR_OPERATION,
        KEY_MAIN_TEXT_MISMATCH, KeyContainsMenuOperation, MaxSubMenuAlreadyCreated, OPERATION_SINGULAR_KEY_ASSIGNED,
        OPERATION_SINGULAR_KEY_GROUPED, OPERATION_SINGULAR_ON_MORE_KEYS
    }

    /// <summary>The folders the designer reads and writes (see Utils.GetPath).</summary>
    internal enum PathDir
    {
        /// <summary>
        /// BASE has no case in Utils.GetPath, so it resolves to the folder holding the running
        /// assembly.
        /// </summary>
        BASE, CAPABILITY, CONFIGURATION, DESIGNS, LANGUAGE, OPERATION, SCHEMAS, TABLES, IMAGES,
        /// <summary>
        /// Each COMMON path builds on the one before it, ending in the machine-wide application
        /// data folder, where KDConfiguration keeps its settings file.
        /// </summary>
        COMMON_APPLICATION_PATH, COMMON_DORMETO_PATH, COMMON_DORMETO_KD_PATH
    }

    /// <summary>Unit shown to the user.</summary>
    internal enum DisplayUnit { INCHES, MM }

    /// <summary>Unit the capability stores sizes in.</summary>
    internal enum KeyboardOverlayUnit { MM100, PIXELS }

    internal enum KeyboardLayoutType { Fixed, Configurable, SelfService }

    internal enum ReferenceType { Reference1, Reference2 }

    internal enum TranslationType { SCREEN_CAPTION, OPERATION, TYPE_CATEGORY }

    /// <summary>
    /// EditData stores one of these as the action done on a design's keys.
    /// </summary>
    internal enum EditOption { CUT, COPY, TEMP }

    /// <summary>
    /// Utils wraps loaders and throwing work in these delegates and runs them through DynamicInvoke
    /// or a BufferedLoader, so argument order must match the parameters.
    /// </summary>
    internal delegate R ReturnInvoker<R>();
    internal delegate R OneParameterInvoker<A, R>(A a);
    /// <summary>
    /// The void forms share names with the returning forms and differ only in type parameter count,
    /// so they are distinct types.
    /// </summary>
    internal delegate void OneParameterInvoker<A>(A a);
    internal delegate R TwoParameterInvoker<A, B, R>(A a, B b);
    internal delegate R ThreeParameterInvoker<A, B, C, R>(A a, B b, C c);
    internal delegate void TwoParameterInvoker<A, B>(A a, B b);
    internal delegate void ThreeParameterInvoker<A, B, C>(A a, B b, C c);
}

namespace KeyboardDesigner.BL.KB
{
    internal enum KeyTextAlignment { TOPLEFT, TOPMIDDLE, TOPRIGHT, MIDDLELEFT, MIDDLEMIDDLE, MIDDLERIGHT, BOTTOMLEFT, BOTTOMMIDDLE, BOTTOMRIGHT }

    internal enum KeyShape { RECTANGLE, OVAL }

    internal enum KeyBorderStyle { NONE, SOLID, DASH, DASHDOT, DASHDOTDOT }

    internal enum KeyGradientStyle { NONE, HORIZONTAL, VERTICAL, FORWARDDIAGONAL, BACKWARDDIAGONAL, CENTRAL }

    /// <summary>
    /// Stretch has the same value as STRETCH, so either name parses to one member and ToString may
    /// give either.
    /// </summary>
    internal enum KeyBackImageLayout { NONE, CENTRE, STRETCH, TILE, ZOOM, Stretch = STRETCH }
}

namespace KeyboardDesigner.UI.KeyboardUI
{
    internal enum KDKeyboardType { NONE, NORMAL, MENU, PAGED }

    internal enum KDDragAction { MOVE, COPY }

    internal enum ZoomAction { EXACT, FITWIDTH, FITHEIGHT, FITPAGE }

    internal enum SubHeaderButton { AddKey, RemoveKey, PreviousPage, NextPage, AddRow, RemoveRow, AddColumn, RemoveColumn }
}

namespace KeyboardDesigner.UI.Controls
{
    internal enum DropDownItemType { Operation, Functions }
}

namespace KeyboardDesigner.UI.Forms
{
    internal enum KDMessageBoxButtons { OKONLY, YESNO }

    internal enum KDMessageBoxIcon { ERROR, INFORMATION, QUESTION }

    internal enum KDMessageBoxResult { OK, YES, NO }
}
