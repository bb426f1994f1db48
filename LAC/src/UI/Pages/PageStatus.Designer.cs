using System.Drawing;
using System.Windows.Forms;

namespace LAC.UI.Pages
{
    partial class PageStatus
    {
        private Label labelLine1;
        private Label labelLine2;
        private Label labelLine3;
        private Label labelFooter;
        private TableLayoutPanel tableStatus;
        private Label labelLockingCode;
        private Label labelCaptionLockingCode;
        private Label labelLicenseType;
        private Label labelCaptionLicenseType;
        private Label labelTimeRemaining;
        private Label labelCaptionTimeRemaining;
        private Label labelRequiredCapacity;
        private Label labelCaptionRequiredCapacity;
        private Label labelActualCapacity;
        private Label labelCaptionActualCapacity;
        private Label labelLicenseServer;
        private Label labelCaptionLicenseServer;
        private Label labelOtherInformation;
        private Label labelCaptionOtherInformation;

        private void InitializeComponent()
        {
            this.labelLine1 = new Label();
            this.labelLine2 = new Label();
            this.labelLine3 = new Label();
            this.labelFooter = new Label();
            this.tableStatus = new TableLayoutPanel();
            this.labelLockingCode = new Label();
            this.labelCaptionLockingCode = new Label();
            this.labelLicenseType = new Label();
            this.labelCaptionLicenseType = new Label();
            this.labelTimeRemaining = new Label();
            this.labelCaptionTimeRemaining = new Label();
            this.labelRequiredCapacity = new Label();
            this.labelCaptionRequiredCapacity = new Label();
            this.labelActualCapacity = new Label();
            this.labelCaptionActualCapacity = new Label();
            this.labelLicenseServer = new Label();
            this.labelCaptionLicenseServer = new Label();
            this.labelOtherInformation = new Label();
            this.labelCaptionOtherInformation = new Label();
            this.tableStatus.SuspendLayout();
            this.SuspendLayout();
            // 
            // labelLine1
            // 
            this.labelLine1.AutoSize = true;
            this.labelLine1.Location = new Point(50, 80);
            this.labelLine1.Name = "labelLine1";
            this.labelLine1.Text = "line1";
            // 
            // labelLine2
            // 
            this.labelLine2.AutoSize = true;
            this.labelLine2.Location = new Point(50, 100);
            this.labelLine2.Name = "labelLine2";
            this.labelLine2.Text = "line2";
            // 
            // labelLine3
            // 
            this.labelLine3.AutoSize = true;
            this.labelLine3.Location = new Point(50, 120);
            this.labelLine3.Name = "labelLine3";
            this.labelLine3.Text = "line3";
            // 
            // tableStatus
            // 
            this.tableStatus.ColumnCount = 2;
            this.tableStatus.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 140F));
            this.tableStatus.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100F));
            this.tableStatus.Location = new Point(50, 150);
            this.tableStatus.Name = "tableStatus";
            this.tableStatus.RowCount = 7;
            this.tableStatus.Size = new Size(480, 200);
            this.labelCaptionLockingCode.AutoSize = true;
            this.labelCaptionLockingCode.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionLockingCode.Name = "labelCaptionLockingCode";
            this.labelCaptionLockingCode.Text = "Locking Code";
            this.labelLockingCode.AutoSize = true;
            this.labelLockingCode.MaximumSize = new Size(330, 0);
            this.labelLockingCode.Name = "labelLockingCode";
            this.tableStatus.Controls.Add(this.labelCaptionLockingCode, 0, 0);
            this.tableStatus.Controls.Add(this.labelLockingCode, 1, 0);
            this.labelCaptionLicenseType.AutoSize = true;
            this.labelCaptionLicenseType.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionLicenseType.Name = "labelCaptionLicenseType";
            this.labelCaptionLicenseType.Text = "Licence Type";
            this.labelLicenseType.AutoSize = true;
            this.labelLicenseType.MaximumSize = new Size(330, 0);
            this.labelLicenseType.Name = "labelLicenseType";
            this.tableStatus.Controls.Add(this.labelCaptionLicenseType, 0, 1);
            this.tableStatus.Controls.Add(this.labelLicenseType, 1, 1);
            this.labelCaptionTimeRemaining.AutoSize = true;
            this.labelCaptionTimeRemaining.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionTimeRemaining.Name = "labelCaptionTimeRemaining";
            this.labelCaptionTimeRemaining.Text = "Time Remaining";
            this.labelTimeRemaining.AutoSize = true;
            this.labelTimeRemaining.MaximumSize = new Size(330, 0);
            this.labelTimeRemaining.Name = "labelTimeRemaining";
            this.tableStatus.Controls.Add(this.labelCaptionTimeRemaining, 0, 2);
            this.tableStatus.Controls.Add(this.labelTimeRemaining, 1, 2);
            this.labelCaptionRequiredCapacity.AutoSize = true;
            this.labelCaptionRequiredCapacity.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionRequiredCapacity.Name = "labelCaptionRequiredCapacity";
            this.labelCaptionRequiredCapacity.Text = "Required Capacity";
            this.labelRequiredCapacity.AutoSize = true;
            this.labelRequiredCapacity.MaximumSize = new Size(330, 0);
            this.labelRequiredCapacity.Name = "labelRequiredCapacity";
            this.tableStatus.Controls.Add(this.labelCaptionRequiredCapacity, 0, 3);
            this.tableStatus.Controls.Add(this.labelRequiredCapacity, 1, 3);
            this.labelCaptionActualCapacity.AutoSize = true;
            this.labelCaptionActualCapacity.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionActualCapacity.Name = "labelCaptionActualCapacity";
            this.labelCaptionActualCapacity.Text = "Actual Capacity";
            this.labelActualCapacity.AutoSize = true;
            this.labelActualCapacity.MaximumSize = new Size(330, 0);
            this.labelActualCapacity.Name = "labelActualCapacity";
            this.tableStatus.Controls.Add(this.labelCaptionActualCapacity, 0, 4);
            this.tableStatus.Controls.Add(this.labelActualCapacity, 1, 4);
            this.labelCaptionLicenseServer.AutoSize = true;
            this.labelCaptionLicenseServer.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionLicenseServer.Name = "labelCaptionLicenseServer";
            this.labelCaptionLicenseServer.Text = "Licence Server";
            this.labelLicenseServer.AutoSize = true;
            this.labelLicenseServer.MaximumSize = new Size(330, 0);
            this.labelLicenseServer.Name = "labelLicenseServer";
            this.tableStatus.Controls.Add(this.labelCaptionLicenseServer, 0, 5);
            this.tableStatus.Controls.Add(this.labelLicenseServer, 1, 5);
            this.labelCaptionOtherInformation.AutoSize = true;
            this.labelCaptionOtherInformation.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold);
            this.labelCaptionOtherInformation.Name = "labelCaptionOtherInformation";
            this.labelCaptionOtherInformation.Text = "Other Information";
            this.labelOtherInformation.AutoSize = true;
            this.labelOtherInformation.MaximumSize = new Size(330, 0);
            this.labelOtherInformation.Name = "labelOtherInformation";
            this.tableStatus.Controls.Add(this.labelCaptionOtherInformation, 0, 6);
            this.tableStatus.Controls.Add(this.labelOtherInformation, 1, 6);
            // 
            // labelFooter
            // 
            this.labelFooter.AutoSize = true;
            this.labelFooter.Location = new Point(50, 370);
            this.labelFooter.Name = "labelFooter";
            this.labelFooter.Text = "footer";
            // 
            // PageStatus
            // 
            this.Controls.Add(this.labelLine1);
            this.Controls.Add(this.labelLine2);
            this.Controls.Add(this.labelLine3);
            this.Controls.Add(this.tableStatus);
            this.Controls.Add(this.labelFooter);
            this.Name = "PageStatus";
            this.tableStatus.ResumeLayout(false);
            this.tableStatus.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
