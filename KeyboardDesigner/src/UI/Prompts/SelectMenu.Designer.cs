namespace KeyboardDesigner.UI.Prompts
{
    partial class SelectMenu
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
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.buttonNewMenu = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.tableLayoutPanel2 = new System.Windows.Forms.TableLayoutPanel();
            this.labelMenuSelect = new System.Windows.Forms.Label();
            this.panelMenuSelect = new System.Windows.Forms.FlowLayoutPanel();
            this.comboMenuSelection = new System.Windows.Forms.ComboBox();
            this.tableLayoutPanel2.SuspendLayout();
            this.panelMenuSelect.SuspendLayout();
            this.SuspendLayout();
            // 
            // buttonNewMenu
            // 
            this.buttonNewMenu.BackColor = System.Drawing.Color.Transparent;
            this.buttonNewMenu.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonNewMenu.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonNewMenu.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonNewMenu.CornerRadius = 3;
            this.buttonNewMenu.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonNewMenu.Image = null;
            this.buttonNewMenu.Location = new System.Drawing.Point(181, 3);
            this.buttonNewMenu.MinimumSize = new System.Drawing.Size(22, 22);
            this.buttonNewMenu.Name = "buttonNewMenu";
            this.buttonNewMenu.RoundButton = false;
            this.buttonNewMenu.Size = new System.Drawing.Size(52, 22);
            this.buttonNewMenu.TabIndex = 1;
            this.buttonNewMenu.Text = "NEW...";
            this.toolTip1.SetToolTip(this.buttonNewMenu, "CREATE NEW");
            this.buttonNewMenu.Click += new System.EventHandler(this.buttonNewMenu_Click);
            // 
            // tableLayoutPanel2
            // 
            this.tableLayoutPanel2.AutoSize = true;
            this.tableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel2.ColumnCount = 2;
            this.tableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel2.Controls.Add(this.labelMenuSelect, 0, 0);
            this.tableLayoutPanel2.Controls.Add(this.panelMenuSelect, 1, 0);
            this.tableLayoutPanel2.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel2.Margin = new System.Windows.Forms.Padding(0);
            this.tableLayoutPanel2.Name = "tableLayoutPanel2";
            this.tableLayoutPanel2.RowCount = 1;
            this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28F));
            this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28F));
            this.tableLayoutPanel2.Size = new System.Drawing.Size(325, 28);
            this.tableLayoutPanel2.TabIndex = 0;
            // 
            // labelMenuSelect
            // 
            this.labelMenuSelect.AutoSize = true;
            this.labelMenuSelect.Location = new System.Drawing.Point(3, 8);
            this.labelMenuSelect.Margin = new System.Windows.Forms.Padding(3, 8, 3, 3);
            this.labelMenuSelect.Name = "labelMenuSelect";
            this.labelMenuSelect.Size = new System.Drawing.Size(83, 13);
            this.labelMenuSelect.TabIndex = 0;
            this.labelMenuSelect.Text = "SELECT MENU";
            // 
            // panelMenuSelect
            // 
            this.panelMenuSelect.AutoSize = true;
            this.panelMenuSelect.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelMenuSelect.Controls.Add(this.comboMenuSelection);
            this.panelMenuSelect.Controls.Add(this.buttonNewMenu);
            this.panelMenuSelect.Location = new System.Drawing.Point(89, 0);
            this.panelMenuSelect.Margin = new System.Windows.Forms.Padding(0);
            this.panelMenuSelect.Name = "panelMenuSelect";
            this.panelMenuSelect.Size = new System.Drawing.Size(236, 28);
            this.panelMenuSelect.TabIndex = 1;
            // 
            // comboMenuSelection
            // 
            this.comboMenuSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboMenuSelection.FormattingEnabled = true;
            this.comboMenuSelection.Location = new System.Drawing.Point(3, 3);
            this.comboMenuSelection.Name = "comboMenuSelection";
            this.comboMenuSelection.Size = new System.Drawing.Size(172, 21);
            this.comboMenuSelection.TabIndex = 0;
            this.comboMenuSelection.SelectedIndexChanged += new System.EventHandler(this.comboMenuSelection_SelectedIndexChanged);
            this.comboMenuSelection.Format += new System.Windows.Forms.ListControlConvertEventHandler(this.comboMenuSelection_Format);
            // 
            // SelectMenu
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.Controls.Add(this.tableLayoutPanel2);
            this.Name = "SelectMenu";
            this.Size = new System.Drawing.Size(325, 28);
            this.tableLayoutPanel2.ResumeLayout(false);
            this.tableLayoutPanel2.PerformLayout();
            this.panelMenuSelect.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel2;
        private System.Windows.Forms.Label labelMenuSelect;
        private System.Windows.Forms.FlowLayoutPanel panelMenuSelect;
        private System.Windows.Forms.ComboBox comboMenuSelection;
        private KeyboardDesigner.UI.Ribbon.RibbonButton buttonNewMenu;
    }
}
