using System;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.UI.Prompts
{
    /// <summary>
    /// A prompt shown inside a CustomDialog. DialogValidated is raised when ValidateInput accepts
    /// the input.
    /// </summary>
    internal class BaseCustomDialog : UserControl, ICustomDialog
    {
        public event EventHandler<DialogValidatedEventArgs> DialogValidated;

        public virtual LoadResult<string> ValidateInput() { return OnDialogValidated(); }
        public virtual LoadResult<string> OnCancel() { return new LoadResult<string>(true, string.Empty); }
        public virtual Control GetDialog() { return this; }
        public virtual Control GetDefaultControl() { return null; }
        public virtual void DisposeDialog(bool disposing) { Dispose(disposing); }
        protected virtual void OnShown(CustomDialog host) { }

        void ICustomDialog.OnShown(CustomDialog host) { OnShown(host); }

        /// <summary>Called before a prompt checks its input.</summary>
        protected virtual void OnValidateDialog() { }

        /// <summary>Raises DialogValidated; a handler that cancels refuses the input with its message.</summary>
        protected LoadResult<string> OnDialogValidated()
        {
            DialogValidatedEventArgs e = new DialogValidatedEventArgs();
            if (DialogValidated != null)
                DialogValidated(this, e);
            return new LoadResult<string>(!e.Cancel, e.Message ?? string.Empty, string.Empty);
        }
    }

    internal class DialogValidatedEventArgs : System.ComponentModel.CancelEventArgs
    {
        public string Message { get; set; }
    }
}
