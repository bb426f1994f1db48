/*
 * Shows a list of servers taken from a semicolon-separated string, two status text lines and a
 * rescan button inside a wizard page. AddServers, EnableRescan, OnSelection and the Line
 * properties may be called from any thread, because each marshals onto the UI thread through
 * Invoke. Selecting a server enables and focuses the wizard's Next button. Both the rescan button
 * and each selection of the page raise RescanServers so a listener can refill the list. Validation
 * raises SetServer with the chosen item and cancels leaving the page when the handler reports an
 * error.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;

using DormeTo.Utilities;
using DormeTo.Utilities.Language;
using LAC.UI;
using LAC.UI.Pages;

namespace LAC.UI.Pages
{
    [NonTranslatable]
    internal partial class PageServerList : PageActionBase
    {
        #region Events

        public event EventHandler RescanServers;
        public event EventHandler<ServerListEventArgs> SetServer;

        #endregion

        #region Properties

        public string Line1
        {
            get
            {
                // Off the UI thread, the read runs through Invoke, which blocks the caller until
                // the label text is returned.
                if (InvokeRequired)
                    return (string)Invoke(new ReturnInvoker<string>(delegate() { return labelLine1.Text; }));
                return labelLine1.Text;
            }            
            set
            {
                if (InvokeRequired)
                    Invoke(new MethodInvoker(delegate() { labelLine1.Text = value; }));
                else
                    labelLine1.Text = value;
            }
        }

        public string Line2
        {
            get
            {
                if (InvokeRequired)
                    return (string)Invoke(new ReturnInvoker<string>(delegate () { return labelLine2.Text; }));
                return labelLine2.Text;
            }
            set
            {
                if (InvokeRequired)
                    Invoke(new MethodInvoker(delegate () { labelLine2.Text = value; }));
                else
                    labelLine2.Text = value;
            }
        }

        #endregion

        private readonly LanguageCollection langManager = LanguageManagerCollection.GetCreateLanguageManager("LAC");

        public PageServerList()
        {
            InitializeComponent();

            // Set default texts.
            Line1 = String.Empty;
            Line2 = String.Empty;
            Line1 = Line1;
            Line2 = Line2;

            Dock = DockStyle.Fill;

            langManager.LanguageChanged += langManager_LanguageChanged;
            langManager.TranslateNow(this);
        }

        private void langManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            buttonRescan.Text = langManager.GetScreenText(Properties.Resources.Rescan);
        }

        public bool AddServers(string serverList, string defaultServer)
        {
            // Off the UI thread, the method re-enters itself through Invoke, so the list is
            // changed on the UI thread and its bool result comes back to the caller.
            if (InvokeRequired)
                return (bool)Invoke(new ReturnInvoker<bool>(delegate () { return AddServers(serverList, defaultServer); }));

            listServers.Items.Clear();
            // Empty pieces are dropped, so "a;;b;" yields the two items "a" and "b".
            listServers.Items.AddRange(serverList.Split(";".ToCharArray(), StringSplitOptions.RemoveEmptyEntries));
            EnableRescan(true);

            // Contains compares whole items, so the default must match an entry exactly. On a
            // match, the selection handler is called directly so the Next button state is updated,
            // and true tells the caller the default was found.
            if (listServers.Items.Contains(defaultServer))
            {
                listServers.SelectedItem = defaultServer;
                listServers_SelectedIndexChanged(listServers, EventArgs.Empty);
                return true;
            }

            return false;
        }

        private void buttonRescan_Click(object sender, EventArgs e)
        {
            if (RescanServers != null)
                RescanServers(this, EventArgs.Empty);
        }

        public void EnableRescan(bool enable)
        {
            if (InvokeRequired)
                Invoke(new MethodInvoker(delegate() { EnableRescan(enable); }));
            else
                buttonRescan.Enabled = enable;
        }

        private void listServers_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Until the page is hosted by a wizard, there are no buttons to update.
            if (WizardHost == null)
                return;

            // Next stays enabled only while an item is selected.
            WizardHost.EnableButtton(WizardButton.Next, listServers.SelectedItem != null);
            WizardHost.SetFocusOn(WizardButton.Next);
        }

        public override void ValidatePage(CancelEventArgs e)
        {
            base.ValidatePage(e);

            if (listServers.SelectedItem != null)
            {
                var serverSelected = new ServerListEventArgs(listServers.SelectedItem.ToString());

                if (SetServer != null)
                {
                    SetServer(this, serverSelected);
                    // The handler reports failure through the Error flag on the event args, and
                    // that flag cancels leaving the page.
                    e.Cancel = serverSelected.Error;
                }
            }
        }

        public override void OnSelection()
        {
            if (InvokeRequired)
            {
                Invoke(new MethodInvoker(delegate() { OnSelection(); }));
                // Returning here keeps the body from running a second time on the calling thread.
                return;
            }
            // Each time the page is shown, listeners are asked to rescan, so the list is refreshed
            // on every visit.
            if (RescanServers != null)
                RescanServers(this, EventArgs.Empty);
            buttonRescan.Redraw();
            base.OnSelection();
        }
    }
}
