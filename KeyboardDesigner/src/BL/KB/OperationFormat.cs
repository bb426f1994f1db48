namespace KeyboardDesigner.BL.KB
{
    /// <summary>Operation ids with a meaning of their own in a menu system.</summary>
    internal static class OperationFormat
    {
        /// <summary>Switch to the sub menu named by reference 1.</summary>
        public const int SwitchMenu = 304;

        /// <summary>Return to the menu named by reference 1.</summary>
        public const int ReturnMain = 999;
    }
}

namespace KeyboardDesigner
{
    using KeyboardDesigner.BL.KB;

    /// <summary>Operation kinds the renderer marks with an icon, and the pending-menu marker.</summary>
    internal static class Operation
    {
        public enum Type
        {
            OVERLAY = OperationFormat.SwitchMenu,
            DYNAMICSUB = 306
        }

        /// <summary>Marks a key whose sub menu is still to be assigned.</summary>
        public static readonly OperationData FORTHCOMING_MENU = new OperationData(OperationFormat.SwitchMenu);
    }
}
