namespace LAC.UI.Pages
{
    partial class PageManualActivation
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
            this.flowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
            this.labelLine1 = new System.Windows.Forms.Label();
            this.labelLine2 = new System.Windows.Forms.Label();
            this.labelLine3 = new System.Windows.Forms.Label();
            this.labelLine4 = new System.Windows.Forms.Label();
            this.flowLayoutPanel3 = new System.Windows.Forms.FlowLayoutPanel();
            this.textActivationCode = new System.Windows.Forms.TextBox();
            this.buttonBrowseActFile = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
            this.flowLayoutPanel2.SuspendLayout();
            this.flowLayoutPanel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // flowLayoutPanel2
            // 
            this.flowLayoutPanel2.Controls.Add(this.labelLine1);
            this.flowLayoutPanel2.Controls.Add(this.labelLine2);
            this.flowLayoutPanel2.Controls.Add(this.labelLine3);
            this.flowLayoutPanel2.Controls.Add(this.labelLine4);
            this.flowLayoutPanel2.Controls.Add(this.flowLayoutPanel3);
            this.flowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flowLayoutPanel2.Location = new System.Drawing.Point(0, 67);
            this.flowLayoutPanel2.Name = "flowLayoutPanel2";
            this.flowLayoutPanel2.Size = new System.Drawing.Size(671, 453);
            this.flowLayoutPanel2.TabIndex = 1;
            // 
            // labelLine1
            // 
            this.labelLine1.AutoSize = true;
            this.flowLayoutPanel2.SetFlowBreak(this.labelLine1, true);
            this.labelLine1.Location = new System.Drawing.Point(20, 20);
            this.labelLine1.Margin = new System.Windows.Forms.Padding(20, 20, 3, 0);
            this.labelLine1.Name = "labelLine1";
            this.labelLine1.Size = new System.Drawing.Size(32, 13);
            this.labelLine1.TabIndex = 0;
            this.labelLine1.Text = "line 1";
            // 
            // labelLine2
            // 
            this.labelLine2.AutoSize = true;
            this.flowLayoutPanel2.SetFlowBreak(this.labelLine2, true);
            this.labelLine2.Location = new System.Drawing.Point(20, 45);
            this.labelLine2.Margin = new System.Windows.Forms.Padding(20, 12, 3, 0);
            this.labelLine2.Name = "labelLine2";
            this.labelLine2.Size = new System.Drawing.Size(32, 13);
            this.labelLine2.TabIndex = 0;
            this.labelLine2.Text = "line 2";
            // 
            // labelLine3
            // 
            this.labelLine3.AutoSize = true;
            this.flowLayoutPanel2.SetFlowBreak(this.labelLine3, true);
            this.labelLine3.Location = new System.Drawing.Point(20, 70);
            this.labelLine3.Margin = new System.Windows.Forms.Padding(20, 12, 3, 0);
            this.labelLine3.Name = "labelLine3";
            this.labelLine3.Size = new System.Drawing.Size(32, 13);
            this.labelLine3.TabIndex = 0;
            this.labelLine3.Text = "line 3";
            // 
            // labelLine4
            // 
            this.labelLine4.AutoSize = true;
            this.flowLayoutPanel2.SetFlowBreak(this.labelLine4, true);
            this.labelLine4.Location = new System.Drawing.Point(20, 171);
            this.labelLine4.Margin = new System.Windows.Forms.Padding(20, 50, 3, 0);
            this.labelLine4.Name = "labelLine4";
            this.labelLine4.Size = new System.Drawing.Size(32, 13);
            this.labelLine4.TabIndex = 0;
            this.labelLine4.Text = "line 4";
            // 
            // flowLayoutPanel3
            // 
            this.flowLayoutPanel3.AutoSize = true;
            this.flowLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.flowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flowLayoutPanel3.Controls.Add(this.textActivationCode);
            this.flowLayoutPanel3.Controls.Add(this.buttonBrowseActFile);
            this.flowLayoutPanel3.Location = new System.Drawing.Point(24, 190);
            this.flowLayoutPanel3.Margin = new System.Windows.Forms.Padding(24, 6, 3, 3);
            this.flowLayoutPanel3.Name = "flowLayoutPanel3";
            this.flowLayoutPanel3.Size = new System.Drawing.Size(512, 23);
            this.flowLayoutPanel3.TabIndex = 1;
            // 
            // textActivationCode
            // 
            this.textActivationCode.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.textActivationCode.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.textActivationCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textActivationCode.Location = new System.Drawing.Point(1, 2);
            this.textActivationCode.Margin = new System.Windows.Forms.Padding(1, 0, 1, 0);
            this.textActivationCode.MinimumSize = new System.Drawing.Size(488, 17);
            this.textActivationCode.Name = "textActivationCode";
            this.textActivationCode.Size = new System.Drawing.Size(488, 15);
            this.textActivationCode.TabIndex = 0;
            this.textActivationCode.TextChanged += new System.EventHandler(this.textActivationCode_TextChanged);
            // 
            // buttonBrowseActFile
            // 
            this.buttonBrowseActFile.AutoSizeEnabled = false;
            this.buttonBrowseActFile.BackColor = System.Drawing.Color.Transparent;
            this.buttonBrowseActFile.BaseColor = System.Drawing.SystemColors.ButtonFace;
            this.buttonBrowseActFile.BaseDownColor = System.Drawing.SystemColors.ControlDark;
            this.buttonBrowseActFile.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
            this.buttonBrowseActFile.CornerRadius = 3;
            this.buttonBrowseActFile.Location = new System.Drawing.Point(490, 1);
            this.buttonBrowseActFile.Margin = new System.Windows.Forms.Padding(0, 1, 1, 1);
            this.buttonBrowseActFile.Name = "buttonBrowseActFile";
            this.buttonBrowseActFile.RoundButton = false;
            this.buttonBrowseActFile.Size = new System.Drawing.Size(19, 19);
            this.buttonBrowseActFile.TabIndex = 3;
            this.buttonBrowseActFile.Text = "...";
            this.buttonBrowseActFile.UseVisualStyleBackColor = false;
            this.buttonBrowseActFile.Click += new System.EventHandler(this.buttonBrowseActFile_Click);
            // 
            // PageManualActivation
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.flowLayoutPanel2);
            this.Heading = "Heading";
            this.Name = "PageManualActivation";
            this.Size = new System.Drawing.Size(671, 520);
            this.SubHeading = "SubHeading";
            this.Resize += new System.EventHandler(this.PageManualActivation_Resize);
            this.Controls.SetChildIndex(this.flowLayoutPanel2, 0);
            this.flowLayoutPanel2.ResumeLayout(false);
            this.flowLayoutPanel2.PerformLayout();
            this.flowLayoutPanel3.ResumeLayout(false);
            this.flowLayoutPanel3.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel2;
        private System.Windows.Forms.Label labelLine1;
        private System.Windows.Forms.Label labelLine2;
        private System.Windows.Forms.Label labelLine3;
        private System.Windows.Forms.Label labelLine4;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel3;
        private System.Windows.Forms.TextBox textActivationCode;
        private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonBrowseActFile;
    }
}
