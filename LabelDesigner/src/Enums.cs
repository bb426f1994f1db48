using System;
using System.Windows.Forms;

namespace LabelDesigner
{
    /// <summary>
    /// Kind of value an attribute holds; set while reading the capability file (Attributes.GetAttributesFromXml).
    /// </summary>
    public enum FieldAttributeType
    {
        Alphanumeric,
        Bool,
        Color,
        ConditionEnumeration,
        Data,
        Enumeration,
        FixedString,
        Number,
        Select,
        SelectType,
        SingleLineFixedString,
        String,
        TableRef
    }

    /// <summary>
    /// Status flags of a field and of a design. The form reads the flags under the names on the right
    /// of each group, the design sets them under the first name: each group is one flag.
    /// </summary>
    [Flags]
    public enum FieldStatus
    {
        ValidDesign = 0,
        FieldCopyCountExceeded = 1,
        FieldCopyCountError = FieldCopyCountExceeded,
        CopyCountExceeded = FieldCopyCountExceeded,
        LabelFieldCountExceeded = 2,
        ExceedFieldCount = LabelFieldCountExceeded,
        ExceededLabelFieldCount = LabelFieldCountExceeded,
        OffLabel = 4,
        FieldOut = OffLabel,
        Overlapping = 8,
        FieldOverlap = Overlapping
    }

    /// <summary>
    /// Kind of change kept in the undo history.
    /// </summary>
    public enum ActionHistory
    {
        None,
        FieldAdded,
        FieldDeleted,
        FieldMoveResize,
        AttributeChanged
    }

    /// <summary>
    /// Direction the label leaves the printer.
    /// </summary>
    public enum LabelFeedDirection
    {
        Up,
        Down,
        Left,
        Right
    }

    /// <summary>
    /// Edge the selected fields are aligned on.
    /// </summary>
    public enum FieldAlignment
    {
        Left,
        Right,
        Top,
        Bottom
    }

    /// <summary>
    /// Key set shown by the touch keyboard.
    /// </summary>
    public enum KeyboardLayout
    {
        ALPHA,
        EXTENDED,
        SYSMBOLS
    }

    /// <summary>
    /// Forwards a key pressed in a floating dock window to the designer's shortcut handling.
    /// </summary>
    public delegate void Callback(Keys keys);

    /// <summary>
    /// Names of the attribute mappings (see MappingSectionHandler).
    /// </summary>
    public static class DataConstants
    {
        public const string MapToScreenName = "screenName";
        public const string NameAttribute = "name";
        public const string LabelId = "labelId";
        public const string OrientationVar = "orientationVar";
        public const string OrientationFixed = "orientationFixed";
        public const string PositionX = "positionX1";
        public const string PositionY = "positionY1";
        public const string PositionX2 = "positionX2";
        public const string PositionY2 = "positionY2";
        public const string SectionId = "sectionID";
    }

    /// <summary>
    /// A label design or capability file could not be read or written.
    /// </summary>
    [Serializable]
    public class XmlProcessingException : Exception
    {
        public XmlProcessingException() { }
        public XmlProcessingException(string message) : base(message) { }
        public XmlProcessingException(string message, Exception innerException) : base(message, innerException) { }
        protected XmlProcessingException(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) { }
    }

    /// <summary>
    /// An XML file does not match its schema.
    /// </summary>
    [Serializable]
    public class XmlValidationException : Exception
    {
        public XmlValidationException() { }
        public XmlValidationException(string message) : base(message) { }
        public XmlValidationException(string message, Exception innerException) : base(message, innerException) { }
        protected XmlValidationException(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) { }
    }
}
