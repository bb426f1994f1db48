using System;
using System.Windows.Forms;

using KeyboardDesigner.UI.Ribbon;


namespace KeyboardDesigner.UI.Forms
{
    /// <summary>
    /// 
    /// </summary>
    internal partial class CustomDialog
    {
        #region [ Variables ]

        private ICustomDialog _dialog;
        private System.ComponentModel.IContainer components;
        private TableLayoutPanel tableLayoutPanel1;
        private FlowLayoutPanel panelOKCancel;
        private RibbonButton buttonCancel;
        private Panel panelContainer;
        private RibbonButton buttonOk;
        #endregion [ Variables ]

        #region [ Methods ]

        #region -- Private --

        #region - Winform designer generated code -

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.panelOKCancel = new System.Windows.Forms.FlowLayoutPanel();
            this.buttonCancel = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.buttonOk = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.panelContainer = new System.Windows.Forms.Panel();
            this.tableLayoutPanel1.SuspendLayout();
            this.panelOKCancel.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.AutoSize = true;
            this.tableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel1.Controls.Add(this.panelOKCancel, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.panelContainer, 0, 0);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Margin = new System.Windows.Forms.Padding(0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(294, 103);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // panelOKCancel
            // 
            this.panelOKCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            this.panelOKCancel.AutoSize = true;
            this.panelOKCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelOKCancel.Controls.Add(this.buttonCancel);
            this.panelOKCancel.Controls.Add(this.buttonOk);
            this.panelOKCancel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft;
            this.panelOKCancel.Location = new System.Drawing.Point(128, 69);
            this.panelOKCancel.Margin = new System.Windows.Forms.Padding(0);
            this.panelOKCancel.Name = "panelOKCancel";
            this.panelOKCancel.Padding = new System.Windows.Forms.Padding(2, 2, 6, 2);
            this.panelOKCancel.Size = new System.Drawing.Size(166, 34);
            this.panelOKCancel.TabIndex = 1;
            // 
            // buttonCancel
            // 
            this.buttonCancel.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.buttonCancel.BackColor = System.Drawing.Color.Transparent;
            this.buttonCancel.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonCancel.BaseDownColor = System.Drawing.SystemColors.ControlDark;
            this.buttonCancel.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonCancel.CornerRadius = 3;
            this.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.buttonCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonCancel.ForeColor = System.Drawing.SystemColors.ControlText;
            this.buttonCancel.Image = null;
            this.buttonCancel.Location = new System.Drawing.Point(82, 5);
            this.buttonCancel.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonCancel.Name = "buttonCancel";
            this.buttonCancel.RoundButton = false;
            this.buttonCancel.Size = new System.Drawing.Size(73, 24);
            this.buttonCancel.TabIndex = 1;
            this.buttonCancel.Text = "CANCEL";
            this.buttonCancel.Click += new System.EventHandler(this.buttonCancel_Click);
            // 
            // buttonOk
            // 
            this.buttonOk.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.buttonOk.BackColor = System.Drawing.Color.Transparent;
            this.buttonOk.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonOk.BaseDownColor = System.Drawing.SystemColors.ControlDark;
            this.buttonOk.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonOk.CornerRadius = 3;
            this.buttonOk.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonOk.ForeColor = System.Drawing.SystemColors.ControlText;
            this.buttonOk.Image = null;
            this.buttonOk.Location = new System.Drawing.Point(3, 5);
            this.buttonOk.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonOk.Name = "buttonOk";
            this.buttonOk.RoundButton = false;
            this.buttonOk.Size = new System.Drawing.Size(73, 24);
            this.buttonOk.TabIndex = 0;
            this.buttonOk.Text = "OK";
            this.buttonOk.Click += new System.EventHandler(this.buttonOk_Click);
            // 
            // panelContainer
            // 
            this.panelContainer.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.panelContainer.AutoSize = true;
            this.panelContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelContainer.Location = new System.Drawing.Point(97, 9);
            this.panelContainer.Margin = new System.Windows.Forms.Padding(9);
            this.panelContainer.MinimumSize = new System.Drawing.Size(100, 50);
            this.panelContainer.Name = "panelContainer";
            this.panelContainer.Padding = new System.Windows.Forms.Padding(1);
            this.panelContainer.Size = new System.Drawing.Size(100, 50);
            this.panelContainer.TabIndex = 0;
            // 
            // CustomDialog
            // 
            this.AcceptButton = this.buttonOk;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.CancelButton = this.buttonCancel;
            this.ClientSize = new System.Drawing.Size(294, 103);
            this.Controls.Add(this.tableLayoutPanel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(300, 125);
            this.Name = "CustomDialog";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "CustomDialog";
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.panelOKCancel.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion
        #endregion -- Private --

        #endregion [ Methods ]
    }
}
