using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DormeTo.Utilities.Controls;

namespace LAC.UI.Pages
{
    partial class PageActionBase
    {
        private IContainer components;
        private FlowLayoutPanel flowLayoutPanel1;
        private Label labelHeading;
        private Label labelSubHeading;
        private LineControl lineControl1;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.flowLayoutPanel1 = new FlowLayoutPanel();
            this.labelHeading = new Label();
            this.labelSubHeading = new Label();
            this.lineControl1 = new LineControl();
            this.flowLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // flowLayoutPanel1
            // 
            this.flowLayoutPanel1.BackColor = Color.White;
            this.flowLayoutPanel1.Controls.Add(this.labelHeading);
            this.flowLayoutPanel1.Controls.Add(this.labelSubHeading);
            this.flowLayoutPanel1.Dock = DockStyle.Top;
            this.flowLayoutPanel1.Location = new Point(0, 0);
            this.flowLayoutPanel1.Margin = new Padding(0);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new Size(574, 65);
            this.flowLayoutPanel1.TabIndex = 0;
            // 
            // labelHeading
            // 
            this.labelHeading.AutoSize = true;
            this.flowLayoutPanel1.SetFlowBreak(this.labelHeading, true);
            this.labelHeading.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.labelHeading.Location = new Point(18, 16);
            this.labelHeading.Margin = new Padding(18, 16, 3, 0);
            this.labelHeading.Name = "labelHeading";
            this.labelHeading.Size = new Size(52, 13);
            this.labelHeading.TabIndex = 0;
            this.labelHeading.Text = "heading";
            // 
            // labelSubHeading
            // 
            this.labelSubHeading.AutoSize = true;
            this.labelSubHeading.Location = new Point(50, 32);
            this.labelSubHeading.Margin = new Padding(50, 3, 30, 0);
            this.labelSubHeading.Name = "labelSubHeading";
            this.labelSubHeading.Size = new Size(64, 13);
            this.labelSubHeading.TabIndex = 0;
            this.labelSubHeading.Text = "subHeading";
            // 
            // lineControl1
            // 
            this.lineControl1.Dock = DockStyle.Top;
            this.lineControl1.LineStyle = LineStyle.Inset;
            this.lineControl1.Location = new Point(0, 65);
            this.lineControl1.Name = "lineControl1";
            this.lineControl1.Size = new Size(574, 2);
            this.lineControl1.TabIndex = 1;
            this.lineControl1.Text = "lineControl1";
            // 
            // PageActionBase
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.lineControl1);
            this.Controls.Add(this.flowLayoutPanel1);
            this.Name = "PageActionBase";
            this.Size = new Size(574, 497);
            this.flowLayoutPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
