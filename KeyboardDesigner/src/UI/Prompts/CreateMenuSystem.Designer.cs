namespace KeyboardDesigner.UI.Prompts
{
    partial class CreateMenuSystem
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
            this.components = new System.ComponentModel.Container();
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.labelMenuImage = new System.Windows.Forms.Label();
            this.panelMenuImage = new System.Windows.Forms.FlowLayoutPanel();
            this.textImage = new System.Windows.Forms.TextBox();
            this.buttonBrowse = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonClear = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.textID = new System.Windows.Forms.TextBox();
            this.labelReference = new System.Windows.Forms.Label();
            this.textName = new System.Windows.Forms.TextBox();
            this.labelMenuName = new System.Windows.Forms.Label();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.tableLayoutPanel1.SuspendLayout();
            this.panelMenuImage.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.AutoSize = true;
            this.tableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel1.ColumnCount = 2;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel1.Controls.Add(this.labelMenuImage, 0, 2);
            this.tableLayoutPanel1.Controls.Add(this.panelMenuImage, 0, 2);
            this.tableLayoutPanel1.Controls.Add(this.textID, 1, 1);
            this.tableLayoutPanel1.Controls.Add(this.labelReference, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.textName, 1, 0);
            this.tableLayoutPanel1.Controls.Add(this.labelMenuName, 0, 0);
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Margin = new System.Windows.Forms.Padding(0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 3;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.Size = new System.Drawing.Size(318, 81);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // labelMenuImage
            // 
            this.labelMenuImage.AutoSize = true;
            this.labelMenuImage.Location = new System.Drawing.Point(3, 61);
            this.labelMenuImage.Margin = new System.Windows.Forms.Padding(3, 8, 3, 3);
            this.labelMenuImage.Name = "labelMenuImage";
            this.labelMenuImage.Size = new System.Drawing.Size(76, 13);
            this.labelMenuImage.TabIndex = 4;
            this.labelMenuImage.Text = "MENU IMAGE";
            // 
            // panelMenuImage
            // 
            this.panelMenuImage.AutoSize = true;
            this.panelMenuImage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelMenuImage.Controls.Add(this.textImage);
            this.panelMenuImage.Controls.Add(this.buttonBrowse);
            this.panelMenuImage.Controls.Add(this.buttonClear);
            this.panelMenuImage.Location = new System.Drawing.Point(82, 53);
            this.panelMenuImage.Margin = new System.Windows.Forms.Padding(0);
            this.panelMenuImage.Name = "panelMenuImage";
            this.panelMenuImage.Size = new System.Drawing.Size(234, 28);
            this.panelMenuImage.TabIndex = 5;
            // 
            // textImage
            // 
            this.textImage.Enabled = false;
            this.textImage.Location = new System.Drawing.Point(3, 4);
            this.textImage.Margin = new System.Windows.Forms.Padding(3, 4, 3, 3);
            this.textImage.Name = "textImage";
            this.textImage.Size = new System.Drawing.Size(172, 20);
            this.textImage.TabIndex = 0;
            // 
            // buttonBrowse
            // 
            this.buttonBrowse.BackColor = System.Drawing.Color.Transparent;
            this.buttonBrowse.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonBrowse.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonBrowse.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonBrowse.CornerRadius = 3;
            this.buttonBrowse.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonBrowse.Image = null;
            this.buttonBrowse.Location = new System.Drawing.Point(181, 3);
            this.buttonBrowse.MinimumSize = new System.Drawing.Size(22, 22);
            this.buttonBrowse.Name = "buttonBrowse";
            this.buttonBrowse.RoundButton = false;
            this.buttonBrowse.Size = new System.Drawing.Size(22, 22);
            this.buttonBrowse.TabIndex = 1;
            this.buttonBrowse.Text = "...";
            this.buttonBrowse.Click += new System.EventHandler(this.buttonBrowse_Click);
            // 
            // buttonClear
            // 
            this.buttonClear.BackColor = System.Drawing.Color.Transparent;
            this.buttonClear.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonClear.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonClear.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonClear.CornerRadius = 3;
            this.buttonClear.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonClear.Image = null;
            this.buttonClear.Location = new System.Drawing.Point(209, 3);
            this.buttonClear.MinimumSize = new System.Drawing.Size(22, 22);
            this.buttonClear.Name = "buttonClear";
            this.buttonClear.RoundButton = false;
            this.buttonClear.Size = new System.Drawing.Size(22, 22);
            this.buttonClear.TabIndex = 2;
            this.buttonClear.Text = "X";
            this.buttonClear.Click += new System.EventHandler(this.buttonClear_Click);
            // 
            // textID
            // 
            this.textID.Dock = System.Windows.Forms.DockStyle.Fill;
            this.textID.Location = new System.Drawing.Point(85, 30);
            this.textID.Margin = new System.Windows.Forms.Padding(3, 4, 3, 3);
            this.textID.Name = "textID";
            this.textID.Size = new System.Drawing.Size(230, 20);
            this.textID.TabIndex = 3;
            this.textID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textID_KeyPress);
            // 
            // labelReference
            // 
            this.labelReference.AutoSize = true;
            this.labelReference.Location = new System.Drawing.Point(3, 34);
            this.labelReference.Margin = new System.Windows.Forms.Padding(3, 8, 3, 3);
            this.labelReference.Name = "labelReference";
            this.labelReference.Size = new System.Drawing.Size(18, 13);
            this.labelReference.TabIndex = 2;
            this.labelReference.Text = "ID";
            // 
            // textName
            // 
            this.textName.Dock = System.Windows.Forms.DockStyle.Fill;
            this.textName.Location = new System.Drawing.Point(85, 3);
            this.textName.Name = "textName";
            this.textName.Size = new System.Drawing.Size(230, 20);
            this.textName.TabIndex = 1;
            // 
            // labelMenuName
            // 
            this.labelMenuName.AutoSize = true;
            this.labelMenuName.Location = new System.Drawing.Point(3, 8);
            this.labelMenuName.Margin = new System.Windows.Forms.Padding(3, 8, 3, 3);
            this.labelMenuName.Name = "labelMenuName";
            this.labelMenuName.Size = new System.Drawing.Size(38, 13);
            this.labelMenuName.TabIndex = 0;
            this.labelMenuName.Text = "NAME";
            // 
            // CreateMenuSystem
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.Controls.Add(this.tableLayoutPanel1);
            this.Name = "CreateMenuSystem";
            this.Size = new System.Drawing.Size(318, 81);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.panelMenuImage.ResumeLayout(false);
            this.panelMenuImage.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.TextBox textID;
        private System.Windows.Forms.Label labelReference;
        private System.Windows.Forms.TextBox textName;
        private System.Windows.Forms.Label labelMenuName;
        private System.Windows.Forms.Label labelMenuImage;
        private System.Windows.Forms.FlowLayoutPanel panelMenuImage;
        private System.Windows.Forms.TextBox textImage;
        private KeyboardDesigner.UI.Ribbon.RibbonButton buttonBrowse;
        private KeyboardDesigner.UI.Ribbon.RibbonButton buttonClear;
        private System.Windows.Forms.ToolTip toolTip1;
    }
}
