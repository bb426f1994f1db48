/*
 * Shows up to three radio-button choices for how to activate and reports the selected one through
 * OptionSelected. The wizard sets each button's caption and enabled state through SetOptionText
 * and SetOptionEnabled, which pass through Invoke to the UI thread. Each button raises the event
 * when it becomes checked, and again when space is pressed while it is already checked.
 */
using System;
using System.Windows.Forms;
using DormeTo.Utilities.Language;

// ReSharper disable once CheckNamespace
namespace LAC.UI.Pages
{
    [NonTranslatable]
    internal partial class PageSelectActivationMethod : PageActionBase
    {
        /// <summary>
        /// Carries which of the three buttons was chosen; with no subscribers, selections are
        /// ignored.
        /// </summary>
        public event EventHandler<OptionEventArgs> OptionSelected;

        public PageSelectActivationMethod()
        {
            InitializeComponent();
            Dock = DockStyle.Fill;
        }

        /// <summary>
        /// An option outside the three cases matches no branch and changes nothing.
        /// </summary>
        public void SetOptionText(ActivationOption option, string value)
        {
            if (InvokeRequired)
            {
                MethodInvoker invoke = () => SetOptionText(option, value);
                Invoke(invoke);
                return;
            }
            switch (option)
            {
                case ActivationOption.Option1:
                    radioButton1.Text = value;
                    break;
                case ActivationOption.Option2:
                    radioButton2.Text = value;
                    break;
                case ActivationOption.Option3:
                    radioButton3.Text = value;
                    break;
            }
        }

        /// <summary>
        /// Works through Invoke like SetOptionText; the first button starts disabled from the
        /// designer until this enables it.
        /// </summary>
        public void SetOptionEnabled(ActivationOption option,bool value)
        {
            if (InvokeRequired)
            {
                MethodInvoker invoke = () => SetOptionEnabled(option,value);
                Invoke(invoke);
                return;
            }
            switch (option)
            {
                case ActivationOption.Option1:
                    radioButton1.Enabled = value;
                    break;
                case ActivationOption.Option2:
                    radioButton2.Enabled = value;
                    break;
                case ActivationOption.Option3:
                    radioButton3.Enabled = value;
                    break;
            }
        }

        private void RaiseOptionChanged(ActivationOption option)
        {
            if (OptionSelected != null)
            {
                OptionSelected(this, new OptionEventArgs(option));
            }
        }


        /// <summary>
        /// CheckedChanged fires on both the button losing the check and the one gaining it;
        /// switching from option 2 to 3 calls both handlers, but only radioButton3 passes the
        /// Checked test, so one event is raised.
        /// </summary>
        private void radioButton1_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton1.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option1);
            }
        }

        private void radioButton2_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton2.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option2);
            }
        }

        private void radioButton3_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton3.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option3);
            }
        }

        /// <summary>
        /// Space on an already checked button leaves CheckedChanged silent, so this handler raises
        /// the event for it; any other key is ignored.
        /// </summary>
        private void radioButton1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != ' ')
            {
                return;
            }

            if (radioButton1.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option1);
            }
        }

        /// <summary>
        /// Same space-key rule as for the first button.
        /// </summary>
        private void radioButton2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != ' ')
            {
                return;
            }

            if (radioButton2.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option2);
            }

        }

        private void radioButton3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != ' ')
            {
                return;
            }

            if (radioButton3.Checked)
            {
                RaiseOptionChanged(ActivationOption.Option3);
            }

        }
    }
}
