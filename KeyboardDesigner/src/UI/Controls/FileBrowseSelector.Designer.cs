namespace KeyboardDesigner.UI.Controls
{
    partial class FileBrowseSelector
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
            this.buttonBrowse = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonClear = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.tableLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 2;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.tableLayoutPanel1.Controls.Add(this.buttonClear, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.buttonBrowse, 0, 0);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 1;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(188, 30);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // buttonBrowse
            // 
            this.buttonBrowse.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.buttonBrowse.BackColor = System.Drawing.Color.Transparent;
            this.buttonBrowse.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonBrowse.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonBrowse.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonBrowse.CornerRadius = 3;
            this.buttonBrowse.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonBrowse.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonBrowse.Image = null;
            this.buttonBrowse.Location = new System.Drawing.Point(3, 3);
            this.buttonBrowse.MinimumSize = new System.Drawing.Size(73, 23);
            this.buttonBrowse.Name = "buttonBrowse";
            this.buttonBrowse.RoundButton = false;
            this.buttonBrowse.Size = new System.Drawing.Size(88, 24);
            this.buttonBrowse.TabIndex = 9;
            this.buttonBrowse.Text = "BROWSE...";
            this.buttonBrowse.Click += new System.EventHandler(this.buttonBrowse_Click);
            // 
            // buttonClear
            // 
            this.buttonClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.buttonClear.BackColor = System.Drawing.Color.Transparent;
            this.buttonClear.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonClear.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonClear.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonClear.CornerRadius = 3;
            this.buttonClear.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonClear.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonClear.Image = null;
            this.buttonClear.Location = new System.Drawing.Point(97, 3);
            this.buttonClear.MinimumSize = new System.Drawing.Size(73, 23);
            this.buttonClear.Name = "buttonClear";
            this.buttonClear.RoundButton = false;
            this.buttonClear.Size = new System.Drawing.Size(88, 24);
            this.buttonClear.TabIndex = 10;
            this.buttonClear.Text = "CLEAR";
            this.buttonClear.Click += new System.EventHandler(this.buttonClear_Click);
            // 
            // FileBrowseSelector
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.tableLayoutPanel1);
            this.Name = "FileBrowseSelector";
            this.Size = new System.Drawing.Size(188, 30);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private KeyboardDesigner.UI.Ribbon.RibbonButton buttonBrowse;
        private KeyboardDesigner.UI.Ribbon.RibbonButton buttonClear;
    }
}
