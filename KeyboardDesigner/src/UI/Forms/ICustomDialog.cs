/*
 * Contract for content a CustomDialog hosts: its control and default control, accept and cancel
 * checks, and shown and dispose notices.
 */
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.UI.Forms
{
    /// <summary>The content a CustomDialog hosts.</summary>
    internal interface ICustomDialog
    {
        LoadResult<string> ValidateInput();
        LoadResult<string> OnCancel();
        Control GetDialog();
        Control GetDefaultControl();
        void OnShown(CustomDialog host);
        void DisposeDialog(bool disposing);
    }
}
