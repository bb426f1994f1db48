using KeyboardDesigner.BL.KB;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>The cut/copy state of one design: what was done and to which keys.</summary>
    internal class EditData
    {
        public EditData(EditOption action)
        {
            Action = action;
        }

        public EditOption Action { get; set; }
        public KeyboardKey CurrentKey { get; set; }
        public KeyboardKey SourceKey { get; set; }
        public KeyboardKey DestKey { get; set; }
    }
}
