using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.UI.DockWindows
{
    /// <summary>An item the assignment pane lists (operation, category, table row).</summary>
    internal interface TreeItemHelper
    {
        int ID { get; }
        int OperationID { get; set; }
        bool IsSingleton { get; }
        int CompareTo(object obj, SortType type, int level);
        bool GetIsConsumed(IKeyboard doc);
        void SetIsConsumed(IKeyboard doc, bool consumed);
        string ToString(SortType type, int level);
    }
}
