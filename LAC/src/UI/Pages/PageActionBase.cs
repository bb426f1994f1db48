/*
 * A wizard page base: a user control with a bold heading and an indented subheading above an inset
 * line, with empty virtual hooks for derived pages to override. Both texts go through properties
 * that marshal to the UI thread.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DormeTo.Utilities;
using DormeTo.Utilities.Language;

namespace LAC.UI.Pages
{
    [NonTranslatable]
    partial class PageActionBase : UserControl, IWizardPage
    {
        public IWizardHost WizardHost { get; set; }

        public PageActionBase()
        {
            InitializeComponent();
            Heading = Heading;
            SubHeading = SubHeading;
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
        }

        public string Heading
        {
            get
            {
                // Off the UI thread, Invoke runs the read on the control's thread and blocks until
                // the text comes back.
                if (InvokeRequired) return (string)Invoke(new ReturnInvoker<string>(() => labelHeading.Text));
                return labelHeading.Text;
            }
            set
            {
                // Off the UI thread the write is marshalled through Invoke, and the early return
                // keeps the label from being set from the calling thread.
                if (InvokeRequired) { Invoke(new MethodInvoker(() => labelHeading.Text = value)); return; }
                labelHeading.Text = value;
            }
        }

        public string SubHeading
        {
            get
            {
                if (InvokeRequired) return (string)Invoke(new ReturnInvoker<string>(() => labelSubHeading.Text));
                return labelSubHeading.Text;
            }
            set
            {
                if (InvokeRequired) { Invoke(new MethodInvoker(() => labelSubHeading.Text = value)); return; }
                labelSubHeading.Text = value;
            }
        }

        /// <summary>
        /// WizardHost stays null until this runs, and an override that skips the base call leaves
        /// it unset.
        /// </summary>
        public virtual void InitlizePage(IWizardHost host)
        {
            WizardHost = host;
        }

        public virtual void ValidatePage(CancelEventArgs e)
        {
        }

        public Control UIControl => this;

        public virtual void OnSelection()
        {
        }

        public virtual void ClearDetails()
        {
        }
    }
}
