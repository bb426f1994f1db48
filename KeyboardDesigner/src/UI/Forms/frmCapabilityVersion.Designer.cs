using DormeTo.Utilities.Controls.Ribbon;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

using KeyboardDesigner.UI.Ribbon;

namespace KeyboardDesigner.UI.Forms
{
	internal partial class frmCapabilityVersion
	{
		#region [ Variables ]
		private IContainer components;
       
        #region - Custom Controls Variables -
		private TableLayoutPanel tableLayoutPanel1;
        private RibbonGrid dgscalecapability;
        private RibbonButton btnclose;
        private DataGridViewTextBoxColumn scale;
        private DataGridViewTextBoxColumn version;
        private DataGridViewTextBoxColumn fversion;
        private DataGridViewTextBoxColumn filename;
        #endregion - Custom Controls Variables -
		#endregion [ Variables ]
       
        #region [ Methods ]

        #region -- Private --

		#region - Winform designer generated code -
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
		protected override void Dispose( bool disposing )
		{
			if( disposing && (components != null) )
			{
				components.Dispose();
			}
			base.Dispose( disposing );
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.btnclose = new KeyboardDesigner.UI.Ribbon.RibbonButton();
            this.dgscalecapability = new DormeTo.Utilities.Controls.Ribbon.RibbonGrid();
            this.scale = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.version = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.fversion = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.filename = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.tableLayoutPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dgscalecapability)).BeginInit();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.btnclose, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.dgscalecapability, 0, 0);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(439, 257);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // btnclose
            // 
            this.btnclose.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.btnclose.BackColor = System.Drawing.Color.Transparent;
            this.btnclose.BaseColor = System.Drawing.SystemColors.Control;
            this.btnclose.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.btnclose.BaseHighlightColor = System.Drawing.Color.White;
            this.btnclose.CornerRadius = 3;
            this.btnclose.DialogResult = System.Windows.Forms.DialogResult.None;
            this.btnclose.Image = null;
            this.btnclose.Location = new System.Drawing.Point(360, 229);
            this.btnclose.Margin = new System.Windows.Forms.Padding(3, 5, 6, 5);
            this.btnclose.MaximumSize = new System.Drawing.Size(73, 24);
            this.btnclose.Name = "btnclose";
            this.btnclose.RoundButton = false;
            this.btnclose.Size = new System.Drawing.Size(73, 23);
            this.btnclose.TabIndex = 2;
            this.btnclose.Text = "CLOSE";
            this.btnclose.Click += new System.EventHandler(this.btnclose_Click);
            // 
            // dgscalecapability
            // 
            this.dgscalecapability.AllowUserToAddRows = false;
            this.dgscalecapability.AllowUserToDeleteRows = false;
            this.dgscalecapability.AllowUserToResizeRows = false;
            this.dgscalecapability.BackgroundColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(212)))), ((int)(((byte)(221)))));
            this.dgscalecapability.ColumnHeadersHeight = 20;
            this.dgscalecapability.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            this.dgscalecapability.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.scale,
            this.version,
            this.fversion,
            this.filename});
            this.dgscalecapability.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dgscalecapability.Location = new System.Drawing.Point(3, 3);
            this.dgscalecapability.MultiSelect = false;
            this.dgscalecapability.Name = "dgscalecapability";
            this.dgscalecapability.ReadOnly = true;
            this.dgscalecapability.RowHeadersWidth = 20;
            this.dgscalecapability.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.dgscalecapability.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dgscalecapability.Size = new System.Drawing.Size(433, 218);
            this.dgscalecapability.TabIndex = 0;
            // 
            // scale
            // 
            this.scale.HeaderText = "Scale Name";
            this.scale.Name = "scale";
            this.scale.ReadOnly = true;
            // 
            // version
            // 
            this.version.HeaderText = "Version";
            this.version.Name = "version";
            this.version.ReadOnly = true;
            this.version.Width = 80;
            // 
            // fversion
            // 
            this.fversion.HeaderText = "File Version";
            this.fversion.Name = "fversion";
            this.fversion.ReadOnly = true;
            // 
            // filename
            // 
            this.filename.HeaderText = "File Name";
            this.filename.Name = "filename";
            this.filename.ReadOnly = true;
            this.filename.Width = 130;
            // 
            // frmCapabilityVersion
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(439, 257);
            this.Controls.Add(this.tableLayoutPanel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCapabilityVersion";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "CAPABILITY FILES";
            this.tableLayoutPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dgscalecapability)).EndInit();
            this.ResumeLayout(false);

		}
		#endregion
		#endregion -- Private --

		#endregion [ Methods ]
	}
}
