/*
 * Declares three enums listing button combinations, icon kinds and result values, from a single Ok
 * up to yes/no-to-all choices.
 */
using System.Windows.Forms;

namespace DormeTo.Utilities.Controls
{
    public enum CustomMessageBoxButton
    {
        OkOnly, OkCancel, YesNo, YesNoAll, YesNoCancel
    }
    public enum CustomMessageBoxIcon
    {
        Information, Warning, Question, Exclamation, Error
    }
    public enum CustomMessageBoxResult
    {
        Ok, Cancel, Yes, No, YesToAll, NoToAll
    }
}
