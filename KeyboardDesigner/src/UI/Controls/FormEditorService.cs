using System;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// Editor service that hosts property editor UI controls.
    /// </summary>
    internal class FormEditorService :
        IServiceProvider,
        IWindowsFormsEditorService
    {
        #region events...
        /// <summary>
        /// This event is raised when a UI has changed. Current event
        /// handlers call DropDownControl, CloseDropDown and ShowDialog
        /// methods.
        /// </summary>
        public event EventHandler<UIEventArgs> UIChanged;
        /// <summary>
        /// This event is raised when a value is changed
        /// </summary>
        public event EventHandler ValueChanged;
        #endregion

        #region IWindowsFormsEditorService implementation...
        /// <summary>
        /// Implementation of IServiceProvider's method
        /// </summary>
        /// <param name="serviceType">service type to be asked</param>
        /// <returns> service or null if requested service is unkown</returns>
        public object GetService(Type serviceType)
        {
            // Only this editor service is offered; any other service type yields null to the
            // editor asking for it.
            if (serviceType == typeof(IWindowsFormsEditorService))
            {
                return this;
            }

            return null;
        }

        /// <summary>
        /// This method signals a value change without closing the shown UI control
        /// </summary>
        public void CloseDropDown()
        {
            CloseDropDown(false);
        }

        /// <summary>
        /// True asks handlers to remove the shown control by raising UIChanged with no control;
        /// false keeps the control shown and only reports a value change.
        /// </summary>
        public void CloseDropDown(bool realClose)
        {
            if (realClose)
            {
                if (UIChanged != null)
                {
                    // A null control in UIEventArgs is the signal to close, not to show.
                    UIChanged(this, new UIEventArgs(null));
                }
            }
            else
            {
                if (ValueChanged != null)
                {
                    ValueChanged(this, new EventArgs());
                }
            }
        }

        /// <summary>
        /// This method shows desired UI control. The control might be WinForms
        /// based depending on current implementation (hiding of Editor Service)
        /// </summary>
        /// <param name="control">UI control to be shown</param>
        public void DropDownControl(Control control)
        {
            // Returns as soon as the handlers have run; nothing here waits for the drop-down to
            // close, so later picks arrive through ValueChanged.
            if (UIChanged != null)
            {
                UIChanged(this, new UIEventArgs(control));
            }
        }

        /// <summary>
        /// This method does not show the dialog and always returns OK
        /// </summary>
        /// <param name="dialog">WinForms dialog</param>
        public DialogResult ShowDialog(Form dialog)
        {
            return DialogResult.OK;
        }
        #endregion
    }
   
    /// <summary>
    /// Contains data for generating different order in showing
    /// UI Controls from FormEditorService etc.
    /// </summary>
    internal class UIEventArgs : EventArgs
    {
        private readonly Control _uiControl;

        public UIEventArgs(Control control)
        {
            // May be null, meaning no control should be shown.
            _uiControl = control;
        }

        public Control UiControl
        {
            get { return _uiControl; }
        }
    }
}
