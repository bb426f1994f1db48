using System;
using System.Windows.Forms;

using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.UI.Forms
{
	internal partial class CustomDialog : Form
	{
		#region [ Constructors ]

		/// <summary>
		/// Initializes a new instance of the <see cref="CustomDialog"/> class.
		/// </summary>
		private CustomDialog()
		{
			InitializeComponent();
			LanguageManager.LanguageChanged+=new EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);
			// Calling the handler once here translates the form for the language already active;
			// the subscription alone would only react to later changes.
			LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));
		}

        #endregion [ Constructors ]

        #region [ Properties ]

        /// <summary>
        /// Gets or sets the dialog.
        /// </summary>
        /// <value>The dialog.</value>
        public ICustomDialog Dialog
        {
            get
            {
                return _dialog;
            }
            set
            {
                // Both the form and the panel suspend layout so that swapping the hosted control
                // causes one layout pass, not one per step.
                this.SuspendLayout();

                panelContainer.SuspendLayout();

                // Removing the previous control from the panel does not dispose it; its dialog
                // still owns it.
                panelContainer.Controls.Clear();

                // Assigned before the null check, so setting null detaches the dialog and the OK,
                // Cancel, Shown, Activated and Dispose paths skip it.
                _dialog = value;
                if (value != null)
                {
                    Control dlg = value.GetDialog();

                    if (dlg != null)
                    {
                        panelContainer.Controls.Add(dlg);
                    }
                }

                // Resume without an immediate layout, then lay out once so the auto-sizing form
                // grows or shrinks to the new content.
                panelContainer.ResumeLayout(false);
                panelContainer.PerformLayout();

                this.ResumeLayout(false);
                this.PerformLayout();
            }
        }

        #endregion [ Properties ]

        #region [ Methods ]

        #region -- Internal --

        /// <summary>
        /// Shows the custom dialog.
        /// </summary>
        /// <param name="owner">The owner.</param>
        /// <param name="dialog">The dialog.</param>
        /// <returns></returns>
        public static DialogResult ShowCustomDialog(IWin32Window owner, ICustomDialog dialog, string title)
        {
            // The default margin around the hosted content is 10 pixels on every side.
            return ShowCustomDialog(owner, dialog, title, 10);
        }

        /// <summary>
        /// Shows the custom dialog.
        /// </summary>
        /// <param name="owner">The owner.</param>
        /// <param name="dialog">The dialog.</param>
        /// <param name="padding">The padding.</param>
        /// <returns></returns>
        public static DialogResult ShowCustomDialog(IWin32Window owner, ICustomDialog dialog, string title, int padding)
        {
            CustomDialog dlg = new CustomDialog();
            try
            {
                dlg.panelContainer.Margin = new Padding(padding);

                dlg.Dialog = dialog;

                // The title is a text key that is translated here, not the literal caption.
                dlg.Text = LanguageManager.GetScreenText(title);

                return dlg.ShowDialog(owner);
            }
            finally
            {
                //Clears the dialog so that the controls within the dialog
                //do not get disposed along with the custom dialog form
                dlg.Dialog = null;
                // With Dialog already null, Dispose below skips DisposeDialog, so the caller's
                // dialog object and its control outlive this form.
                dlg.Hide();
                dlg.Dispose();
            }
        }

        /// <summary>
        /// Forces the perform validate.
        /// </summary>
        public void ForcePerformValidate()
        {
            // Runs the same validation as the OK button. On success it sets DialogResult to OK,
            // which closes the form when it is shown modally.
            buttonOk_Click(buttonOk, EventArgs.Empty); //need to trigger this for custom control render
        }

        #endregion -- Internal --

        #region -- Private --

        /// <summary>
        /// Handles the LanguageChanged event of the LanguageManager control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="KeyboardDesigner.BL.Language.LanguageChangedEventArgs"/> instance containing the event data.</param>
        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            LanguageManager.TranslateForm(this);
        }

        /// <summary>
        /// Handles the Click event of the buttonOk control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        private void buttonOk_Click(object sender, EventArgs e)
        {
            if (Dialog != null)
            {
                // Enter also reaches this handler, because this button is the form's AcceptButton.
                // The button's own DialogResult is None, so only the assignment below closes the
                // form.
                LoadResult<string> result = Dialog.ValidateInput();
                if (!result.Success)
                {
                    KDLogger.RaiseError(result.ReturnObject, result.Message);
                    // On failure the error is reported and DialogResult is left unset, so the
                    // dialog stays open for correction.
                    return;
                }
            }

            DialogResult = DialogResult.OK;
        }

        /// <summary>
        /// Handles the Click event of the buttonCancel control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        private void buttonCancel_Click(object sender, EventArgs e)
        {
            if (Dialog != null)
            {
                // The hosted dialog can refuse cancellation. A failed result is reported and this
                // handler then does not set DialogResult.
                LoadResult<string> result = Dialog.OnCancel();
                if (!result.Success)
                {
                    KDLogger.RaiseError(result.ReturnObject, result.Message);
                    return;
                }
            }

            DialogResult = DialogResult.Cancel;
        }

        #endregion -- Private --

        #region -- Overrides --

        /// <summary>
        /// Raises the <see cref="E:System.Windows.Forms.Form.Shown"/> event.
        /// </summary>
        /// <param name="e">An <see cref="T:System.EventArgs"/> that contains the event data.</param>
        protected override void OnShown(EventArgs e)
        {
            if (Dialog != null)
            {
                // The hosted dialog receives the host form before the Shown event is raised to
                // other listeners.
                Dialog.OnShown(this);
            }

            base.OnShown(e);
        }

        /// <summary>
        /// Releases the unmanaged resources used by the <see cref="T:System.Windows.Forms.Control"/> and its child controls and optionally releases the managed resources.
        /// </summary>
        /// <param name="disposing">true to release both managed and unmanaged resources; false to release only unmanaged resources.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                LanguageManager.LanguageChanged -= new EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);

                if (Dialog != null)
                {
                    panelContainer.Controls.Clear();
                    // Reached only when a dialog is still attached, that is, when the form is
                    // disposed other than through ShowCustomDialog. Controls are removed from the
                    // panel first and their disposal is left to the dialog.
                    Dialog.DisposeDialog(disposing);
                }

                if (components != null)
                {
                    components.Dispose();
                }
            }

            base.Dispose(disposing);
        }

        /// <summary>
        /// Called when [activated].
        /// </summary>
        /// <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
        protected override void OnActivated(EventArgs e)
        {
            //Set the default focus when the dialog is activated
            if ((Dialog != null) && (Dialog.GetDefaultControl() != null))
            {
                // This runs on every activation, not only the first, so returning to the window
                // moves focus back to the default control.
                Dialog.GetDefaultControl().Focus();
            }

            base.OnActivated(e);
        }

        #endregion -- Overrides --

        #endregion [ Methods ]
    }
}
