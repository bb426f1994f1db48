/*
 * Shows a wizard page where the user types an activation code or loads it from an .act file, and
 * hands it to ActivateLicense subscribers when the page is validated. The Line1 to Line4 and
 * ActivationCode properties pass through Invoke, so the wizard can drive them from any thread. The
 * Next button follows the text box: typing enables it only for non-blank text, and OnSelection
 * enables it when a code is already present. ValidatePage adds a leading asterisk before raising
 * the event, and it cancels navigation when the event args report an error.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using DormeTo.Utilities;
using DormeTo.Utilities.Language;

// ReSharper disable once CheckNamespace
namespace LAC.UI.Pages
{
    [NonTranslatable]
    internal partial class PageManualActivation : PageActionBase
    {
        /// <summary>
        /// Raised by ValidatePage with the asterisk-prefixed code; a handler reports failure
        /// through the args' Error, which keeps the wizard on this page.
        /// </summary>
        public event EventHandler<ActivationEventArgs> ActivateLicense;

        /// <summary>
        /// When called off the UI thread, the getter and setter run the label access through Invoke
        /// and block until it finishes, so worker threads can read and set the first line.
        /// </summary>
        public string Line1
        {
            get
            {
                if (InvokeRequired)
                {
                    ReturnInvoker<string> rInvoke = () => labelLine1.Text;
                    return (string)Invoke(rInvoke);
                }
                return labelLine1.Text;
            }
            set
            {
                if (InvokeRequired)
                {
                    MethodInvoker invoke = () => labelLine1.Text = value;
                    Invoke(invoke);
                    return;
                }

                labelLine1.Text = value;
            }
        }


        /// <summary>
        /// Line2 to Line4 use the same Invoke pattern as Line1 for their own labels.
        /// </summary>
        public string Line2
        {
            get
            {
                if (InvokeRequired)
                {
                    ReturnInvoker<string> rInvoke = () => labelLine2.Text;
                    return (string)Invoke(rInvoke);
                }
                return labelLine2.Text;
            }
            set
            {
                if (InvokeRequired)
                {
                    MethodInvoker invoke = () => labelLine2.Text = value;
                    Invoke(invoke);
                    return;
                }

                labelLine2.Text = value;
            }
        }

        public string Line3
        {
            get
            {
                if (InvokeRequired)
                {
                    ReturnInvoker<string> rInvoke = () => labelLine3.Text;
                    return (string)Invoke(rInvoke);
                }
                return labelLine3.Text;
            }
            set
            {
                if (InvokeRequired)
                {
                    MethodInvoker invoke = () => labelLine3.Text = value;
                    Invoke(invoke);
                    return;
                }
                labelLine3.Text = value;
            }
        }

        public string Line4
        {
            get
            {
                if (InvokeRequired)
                {
                    ReturnInvoker<string> rInvoke = () => labelLine4.Text;
                    return (string)Invoke(rInvoke);
                }
                return labelLine4.Text;
            }
            set
            {
                if (InvokeRequired)
                {
                    MethodInvoker invoke = () => labelLine4.Text = value;
                    Invoke(invoke);
                    return;
                }

                labelLine4.Text = value;
            }
        }


        /// <summary>
        /// Reads return the text trimmed of surrounding whitespace, while writes store the value as
        /// given, so " ab " reads back as "ab".
        /// </summary>
        public string ActivationCode
        {
            get
            {
                if (InvokeRequired)
                {
                    ReturnInvoker<string> rInvoke = () => textActivationCode.Text.Trim();
                    return (string)Invoke(rInvoke);
                }
                return textActivationCode.Text.Trim();
            }
            set
            {
                if (InvokeRequired)
                {
                    MethodInvoker invoke = () => textActivationCode.Text = value;
                    Invoke(invoke);
                    return;
                }

                textActivationCode.Text = value;
            }
        }

        private readonly OpenFileDialog fileDialogActFile = new OpenFileDialog();

        public PageManualActivation()
        {
            InitializeComponent();
            
            //Set heading text
            Line1 = string.Empty;
            Line2 = string.Empty;
            Line3 = string.Empty;
            Line4 = string.Empty;
            Line1 = Line1;
            Line2 = Line2;
            Line3 = Line3;
            Line4 = Line4;
            ActivationCode = string.Empty;

            Dock = DockStyle.Fill;
        }

        private void PageManualActivation_Resize(object sender, EventArgs e)
        {
            // Ties the box width to the page width; for example, a 671-pixel page gives a
            // 591-pixel box.
            textActivationCode.Width = Width - 80;
        }

        public override void ValidatePage(CancelEventArgs e)
        {
            // For example, a typed " ABC " is read trimmed as "ABC" and written back as "*ABC",
            // and an empty box becomes "*"; a code that already starts with * is left alone.
            if (!ActivationCode.StartsWith("*", StringComparison.OrdinalIgnoreCase))
            {
                ActivationCode = "*" + ActivationCode;
            }

            ActivationEventArgs ev = new ActivationEventArgs(ActivationCode);
            if (ActivateLicense != null)
            {
                if (WizardHost != null)
                {
                    WizardHost.EnableButttons(WizardButtons.Cancel,true);
                }
                ActivateLicense(this,ev);
            }

            // Only the args' Error decides whether the wizard stays on this page.
            e.Cancel = (ev.Error);
            base.ValidatePage(e);
        }

        public override void OnSelection()
        {
                
            // Re-enters itself on the UI thread when called from elsewhere, since it touches
            // controls and focus.
            if (InvokeRequired)
            {
                MethodInvoker invoke = () => OnSelection();
                Invoke(invoke);
                return;
            }
            

            // Only enables Next here; an empty code leaves the button as it was, and TextChanged
            // handles later edits.
            if (WizardHost != null && ActivationCode.Trim().Length > 0)
            {
                WizardHost.EnableButtton(WizardButton.Next, true);
            }

            textActivationCode.SelectAll();
            textActivationCode.Focus();

            buttonBrowseActFile.Redraw();
            base.OnSelection();
        }

        private void textActivationCode_TextChanged(object sender, EventArgs e)
        {
            if (WizardHost == null)
            {
                return;
            }

            // Whitespace-only text counts as empty, so Next stays disabled until a non-blank
            // character is typed or loaded.
            WizardHost.EnableButtton(WizardButton.Next, (textActivationCode.Text.Trim().Length > 0));
        }
        
        /// <summary>
        /// Runs on the thread started by the browse click; obj is unused and only matches the
        /// thread-start signature, which passes null here.
        /// </summary>
        private void ReadFile(object obj)
        {
            fileDialogActFile.Filter = "Activation Files (*.act)|*.act||";
            fileDialogActFile.Title = "Select Activation File";
            fileDialogActFile.FileName = "";
            
            CheckForIllegalCrossThreadCalls = false;
            if (fileDialogActFile.ShowDialog(this) == DialogResult.OK)
            {
                if (File.Exists(fileDialogActFile.FileName))
                {
                    try
                    {
                        // The file is read and its text assigned on the UI thread; the assignment
                        // fires TextChanged, which updates Next before focus moves to it for a
                        // non-blank code.
                        MethodInvoker invoke = () =>
                        {
                            textActivationCode.Text = File.ReadAllText(fileDialogActFile.FileName);
                            if (ActivationCode.Length > 0 && WizardHost != null)
                            {
                                WizardHost.SetFocusOn(WizardButton.Next);
                            }
                        };
                        // A read that fails with one of the caught exceptions leaves the box
                        // unchanged and shows no message.
                        Invoke(invoke);
                    }
                    catch (TargetInvocationException)
                    {
                    }
                    catch (IOException)
                    {
                    }
                    catch (UnauthorizedAccessException)
                    {
                    }

                }
            }
            CheckForIllegalCrossThreadCalls = true;
        }

        private void buttonBrowseActFile_Click(object sender, EventArgs e)
        {
            // The dialog is shown from a new single-threaded-apartment thread because file dialogs
            // need STA, and the click handler returns at once.
            Thread t = new Thread(ReadFile);
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
        }

        
    }
}
