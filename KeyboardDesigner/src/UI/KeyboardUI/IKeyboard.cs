using System.Collections.ObjectModel;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.UI.KeyboardUI
{
    /// <summary>
    /// A design open in the designer: one keyboard (KeyboardDocument) or a set of them (a menu
    /// system or a paged keyboard, KeyboardCollection).
    /// </summary>
    internal interface IKeyboard
    {
        long ID { get; }
        string KeyboardName { get; set; }
        string FileName { get; set; }
        bool IsNew { get; }
        bool Dirty { get; set; }
        Capability Capability { get; }
        KDKeyboardType KeyboardType { get; }
        string NameString { get; }
        string ReferenceString { get; }
        FormKeyboardDesigner MainForm { get; set; }
        ReadOnlyCollection<KeyboardDocument> Designs { get; }
        System.Collections.Generic.IList<KeyboardKey> SelectedItems { get; }
        KeyboardDocument GetKeyboardToRender();
        LoadResult<KeyboardDocument> ValidateForSave();
        void SaveKeyboard();
        void Dispose();
    }
}
