using System.Windows.Forms;
using DormeTo.Utilities;
using DormeTo.Utilities.Language;

namespace LAC.UI.Pages
{
    /// <summary>
    /// The licence status page (used for the status, licensed, continue-trial and activated steps):
    /// a title, three lines of text, the licence details and a footer. Every property may be used from
    /// any thread; calls are marshalled to the UI thread. Once the page's window is gone (the wizard
    /// cancelled while its check runs) Mono still reports InvokeRequired, where Invoke throws: the
    /// labels are then used directly, as .NET does.
    /// </summary>
    [NonTranslatable]
    internal partial class PageStatus : PageActionBase
    {
        public PageStatus()
        {
            InitializeComponent();
            SubHeading = string.Empty;
            ClearDetails();
            Dock = DockStyle.Fill;
        }

        public string Title { get { return Heading; } set { Heading = value; } }
        public string Line1 { get { return GetText(labelLine1); } set { SetText(labelLine1, value); } }
        public string Line2 { get { return GetText(labelLine2); } set { SetText(labelLine2, value); } }
        public string Line3 { get { return GetText(labelLine3); } set { SetText(labelLine3, value); } }
        public string Footer { get { return GetText(labelFooter); } set { SetText(labelFooter, value); } }
        public string LockingCode { get { return GetText(labelLockingCode); } set { SetText(labelLockingCode, value); } }
        public string LicenseType { get { return GetText(labelLicenseType); } set { SetText(labelLicenseType, value); } }
        public string TimeRemaining { get { return GetText(labelTimeRemaining); } set { SetText(labelTimeRemaining, value); } }
        public string RequiredCapacity { get { return GetText(labelRequiredCapacity); } set { SetText(labelRequiredCapacity, value); } }
        public string ActualCapacity { get { return GetText(labelActualCapacity); } set { SetText(labelActualCapacity, value); } }
        public string LicenseServer { get { return GetText(labelLicenseServer); } set { SetText(labelLicenseServer, value); } }
        public string OtherInformation { get { return GetText(labelOtherInformation); } set { SetText(labelOtherInformation, value); } }

        public bool StatusPanelVisible
        {
            get
            {
                if (InvokeRequired) return (bool)Invoke(new ReturnInvoker<bool>(() => tableStatus.Visible));
                return tableStatus.Visible;
            }
            set
            {
                if (InvokeRequired) { Invoke(new MethodInvoker(() => tableStatus.Visible = value)); return; }
                tableStatus.Visible = value;
            }
        }

        /// <summary>
        /// Empties the title, the lines, the footer and every licence detail, and shows the details again.
        /// </summary>
        public override void ClearDetails()
        {
            Title = Line1 = Line2 = Line3 = Footer = string.Empty;
            LockingCode = LicenseType = TimeRemaining = RequiredCapacity = ActualCapacity = LicenseServer = OtherInformation = string.Empty;
            StatusPanelVisible = true;
        }

        private string GetText(Label label)
        {
            if (InvokeRequired && IsHandleCreated) return (string)Invoke(new ReturnInvoker<string>(() => label.Text));
            return label.Text;
        }

        private void SetText(Label label, string value)
        {
            if (InvokeRequired && IsHandleCreated) { Invoke(new MethodInvoker(() => label.Text = value)); return; }
            label.Text = value;
        }
    }
}
