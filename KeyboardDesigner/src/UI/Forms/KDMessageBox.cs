/*
 * Maps the designer's button, icon and default-answer enums onto MessageBox and its result back.
 * YESNO gives Yes/No and anything else gives OK; ERROR and QUESTION keep their icons and all other
 * icons show Information.
 */
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Forms
{
    /// <summary>The designer's message box: the designer's buttons, icon and default answer on a system message box.</summary>
    internal static class KDMessageBox
    {
        public static KDMessageBoxResult ShowMessageBox(IWin32Window owner, string message, string title,
            KDMessageBoxButtons buttons, KDMessageBoxIcon icon, KDMessageBoxResult defaultResponse)
        {
            MessageBoxButtons mbButtons = buttons == KDMessageBoxButtons.YESNO ? MessageBoxButtons.YesNo : MessageBoxButtons.OK;
            MessageBoxIcon mbIcon = icon == KDMessageBoxIcon.ERROR ? MessageBoxIcon.Error
                : icon == KDMessageBoxIcon.QUESTION ? MessageBoxIcon.Question : MessageBoxIcon.Information;
            // A NO default selects the second button, but only for YESNO.
            MessageBoxDefaultButton mbDefault = buttons == KDMessageBoxButtons.YESNO && defaultResponse == KDMessageBoxResult.NO
                ? MessageBoxDefaultButton.Button2 : MessageBoxDefaultButton.Button1;
            DialogResult result = owner == null
                ? MessageBox.Show(message, title, mbButtons, mbIcon, mbDefault)
                : MessageBox.Show(owner, message, title, mbButtons, mbIcon, mbDefault);
            switch (result)
            {
                case DialogResult.Yes: return KDMessageBoxResult.YES;
                case DialogResult.No: return KDMessageBoxResult.NO;
                case DialogResult.OK: return KDMessageBoxResult.OK;
                // Any other result returns the caller's defaultResponse.
                default: return defaultResponse;
            }
        }
    }
}
