using DormeTo.Utilities.Language;

namespace LAC.UI.Pages
{
    partial class PageServerList 
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.listServers = new System.Windows.Forms.ListBox();
            this.flowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
            this.labelLine1 = new System.Windows.Forms.Label();
            this.labelLine2 = new System.Windows.Forms.Label();
            this.buttonRescan = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
            this.tableLayoutPanel1.SuspendLayout();
            this.flowLayoutPanel2.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 2;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.listServers, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.flowLayoutPanel2, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.buttonRescan, 1, 1);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 67);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.Padding = new System.Windows.Forms.Padding(10);
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.Size = new System.Drawing.Size(649, 450);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // listServers
            // 
            this.tableLayoutPanel1.SetColumnSpan(this.listServers, 2);
            this.listServers.Dock = System.Windows.Forms.DockStyle.Fill;
            this.listServers.FormattingEnabled = true;
            this.listServers.Location = new System.Drawing.Point(13, 13);
            this.listServers.Name = "listServers";
            this.listServers.Size = new System.Drawing.Size(623, 381);
            this.listServers.TabIndex = 0;
            this.listServers.SelectedIndexChanged += new System.EventHandler(this.listServers_SelectedIndexChanged);
            // 
            // flowLayoutPanel2
            // 
            this.flowLayoutPanel2.AutoSize = true;
            this.flowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.flowLayoutPanel2.Controls.Add(this.labelLine1);
            this.flowLayoutPanel2.Controls.Add(this.labelLine2);
            this.flowLayoutPanel2.Location = new System.Drawing.Point(10, 399);
            this.flowLayoutPanel2.Margin = new System.Windows.Forms.Padding(0);
            this.flowLayoutPanel2.Name = "flowLayoutPanel2";
            this.flowLayoutPanel2.Size = new System.Drawing.Size(38, 41);
            this.flowLayoutPanel2.TabIndex = 0;
            // 
            // labelLine1
            // 
            this.labelLine1.AutoSize = true;
            this.flowLayoutPanel2.SetFlowBreak(this.labelLine1, true);
            this.labelLine1.Location = new System.Drawing.Point(3, 6);
            this.labelLine1.Margin = new System.Windows.Forms.Padding(3, 6, 3, 0);
            this.labelLine1.Name = "labelLine1";
            this.labelLine1.Size = new System.Drawing.Size(32, 13);
            this.labelLine1.TabIndex = 0;
            this.labelLine1.Text = "line 1";
            // 
            // labelLine2
            // 
            this.labelLine2.AutoSize = true;
            this.labelLine2.Location = new System.Drawing.Point(3, 25);
            this.labelLine2.Margin = new System.Windows.Forms.Padding(3, 6, 3, 3);
            this.labelLine2.Name = "labelLine2";
            this.labelLine2.Size = new System.Drawing.Size(32, 13);
            this.labelLine2.TabIndex = 1;
            this.labelLine2.Text = "line 2";
            // 
            // buttonRescan
            // 
            this.buttonRescan.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.buttonRescan.BackColor = System.Drawing.Color.Transparent;
            this.buttonRescan.BaseColor = System.Drawing.SystemColors.ButtonFace;
            this.buttonRescan.BaseDownColor = System.Drawing.SystemColors.ControlDark;
            this.buttonRescan.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
            this.buttonRescan.CornerRadius = 3;
            this.buttonRescan.Location = new System.Drawing.Point(556, 399);
            this.buttonRescan.Margin = new System.Windows.Forms.Padding(0, 0, 3, 0);
            this.buttonRescan.MinimumSize = new System.Drawing.Size(80, 40);
            this.buttonRescan.Name = "buttonRescan";
            this.buttonRescan.RoundButton = false;
            this.buttonRescan.Size = new System.Drawing.Size(80, 40);
            this.buttonRescan.TabIndex = 1;
            this.buttonRescan.Text = "RESCAN";
            this.buttonRescan.UseVisualStyleBackColor = false;
            this.buttonRescan.Click += new System.EventHandler(this.buttonRescan_Click);
            // 
            // PageServerList
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.tableLayoutPanel1);
            this.Heading = "Heading";
            this.Name = "PageServerList";
            this.Size = new System.Drawing.Size(649, 517);
            this.SubHeading = "SubHeading";
            this.Controls.SetChildIndex(this.tableLayoutPanel1, 0);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.flowLayoutPanel2.ResumeLayout(false);
            this.flowLayoutPanel2.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel2;
        private System.Windows.Forms.Label labelLine1;
        private System.Windows.Forms.ListBox listServers;
        private System.Windows.Forms.Label labelLine2;
        private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonRescan;
    }
}
