namespace JobManager.User_Interface
{
    partial class DialogInstructionViewerBasic
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DialogInstructionViewerBasic));
            this.TreeList_ResponseStatus = new DevExpress.XtraTreeList.TreeList();
            this.TreeListColumn_Name = new DevExpress.XtraTreeList.Columns.TreeListColumn();
            this.RepositoryItemMemoEdit_Value = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
            this.TreeListColumn_Value = new DevExpress.XtraTreeList.Columns.TreeListColumn();
            this.simpleButton_OK = new DevExpress.XtraEditors.SimpleButton();
            this.simpleButton_Detail = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.TreeList_ResponseStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemMemoEdit_Value)).BeginInit();
            this.SuspendLayout();
            // 
            // TreeList_ResponseStatus
            // 
            this.TreeList_ResponseStatus.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.TreeList_ResponseStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple;
            this.TreeList_ResponseStatus.Columns.AddRange(new DevExpress.XtraTreeList.Columns.TreeListColumn[] {
            this.TreeListColumn_Name,
            this.TreeListColumn_Value});
            this.TreeList_ResponseStatus.Location = new System.Drawing.Point(12, 12);
            this.TreeList_ResponseStatus.Name = "TreeList_ResponseStatus";
            this.TreeList_ResponseStatus.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.True;
            this.TreeList_ResponseStatus.OptionsBehavior.Editable = false;
            this.TreeList_ResponseStatus.OptionsCustomization.AllowQuickHideColumns = false;
            this.TreeList_ResponseStatus.OptionsMenu.EnableColumnMenu = false;
            this.TreeList_ResponseStatus.OptionsMenu.EnableFooterMenu = false;
            this.TreeList_ResponseStatus.OptionsMenu.ShowAutoFilterRowItem = false;
            this.TreeList_ResponseStatus.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.TreeList_ResponseStatus.OptionsView.FocusRectStyle = DevExpress.XtraTreeList.DrawFocusRectStyle.None;
            this.TreeList_ResponseStatus.OptionsView.ShowIndentAsRowStyle = true;
            this.TreeList_ResponseStatus.OptionsView.ShowIndicator = false;
            this.TreeList_ResponseStatus.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.RepositoryItemMemoEdit_Value});
            this.TreeList_ResponseStatus.Size = new System.Drawing.Size(685, 154);
            this.TreeList_ResponseStatus.TabIndex = 6;
            this.TreeList_ResponseStatus.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Percent50;
            this.TreeList_ResponseStatus.NodeCellStyle += new DevExpress.XtraTreeList.GetCustomNodeCellStyleEventHandler(this.TreeList_ResponseStatus_NodeCellStyle);
            // 
            // TreeListColumn_Name
            // 
            this.TreeListColumn_Name.Caption = "Name";
            this.TreeListColumn_Name.ColumnEdit = this.RepositoryItemMemoEdit_Value;
            this.TreeListColumn_Name.FieldName = "Name";
            this.TreeListColumn_Name.MinWidth = 56;
            this.TreeListColumn_Name.Name = "TreeListColumn_Name";
            this.TreeListColumn_Name.OptionsColumn.AllowEdit = false;
            this.TreeListColumn_Name.OptionsColumn.AllowMove = false;
            this.TreeListColumn_Name.OptionsColumn.AllowMoveToCustomizationForm = false;
            this.TreeListColumn_Name.OptionsColumn.AllowSort = false;
            this.TreeListColumn_Name.OptionsColumn.ReadOnly = true;
            this.TreeListColumn_Name.OptionsColumn.ShowInCustomizationForm = false;
            this.TreeListColumn_Name.Visible = true;
            this.TreeListColumn_Name.VisibleIndex = 0;
            this.TreeListColumn_Name.Width = 289;
            // 
            // RepositoryItemMemoEdit_Value
            // 
            this.RepositoryItemMemoEdit_Value.Name = "RepositoryItemMemoEdit_Value";
            // 
            // TreeListColumn_Value
            // 
            this.TreeListColumn_Value.Caption = "Value";
            this.TreeListColumn_Value.ColumnEdit = this.RepositoryItemMemoEdit_Value;
            this.TreeListColumn_Value.FieldName = "Value";
            this.TreeListColumn_Value.Name = "TreeListColumn_Value";
            this.TreeListColumn_Value.OptionsColumn.AllowEdit = false;
            this.TreeListColumn_Value.OptionsColumn.AllowMove = false;
            this.TreeListColumn_Value.OptionsColumn.AllowMoveToCustomizationForm = false;
            this.TreeListColumn_Value.OptionsColumn.AllowSort = false;
            this.TreeListColumn_Value.OptionsColumn.ReadOnly = true;
            this.TreeListColumn_Value.OptionsColumn.ShowInCustomizationForm = false;
            this.TreeListColumn_Value.Visible = true;
            this.TreeListColumn_Value.VisibleIndex = 1;
            this.TreeListColumn_Value.Width = 586;
            // 
            // simpleButton_OK
            // 
            this.simpleButton_OK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.simpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.simpleButton_OK.Location = new System.Drawing.Point(622, 172);
            this.simpleButton_OK.Name = "simpleButton_OK";
            this.simpleButton_OK.Size = new System.Drawing.Size(75, 24);
            this.simpleButton_OK.TabIndex = 9;
            this.simpleButton_OK.Text = "OK";
            // 
            // simpleButton_Detail
            // 
            this.simpleButton_Detail.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.simpleButton_Detail.Location = new System.Drawing.Point(541, 172);
            this.simpleButton_Detail.Name = "simpleButton_Detail";
            this.simpleButton_Detail.Size = new System.Drawing.Size(75, 23);
            this.simpleButton_Detail.TabIndex = 10;
            this.simpleButton_Detail.Text = "Detail";
            this.simpleButton_Detail.Click += new System.EventHandler(this.simpleButton_Detail_Click);
            // 
            // DialogInstructionViewerBasic
            // 
            this.AcceptButton = this.simpleButton_OK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.simpleButton_OK;
            this.ClientSize = new System.Drawing.Size(709, 208);
            this.Controls.Add(this.simpleButton_Detail);
            this.Controls.Add(this.simpleButton_OK);
            this.Controls.Add(this.TreeList_ResponseStatus);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MinimizeBox = false;
            this.Name = "DialogInstructionViewerBasic";
            this.Opacity = 0D;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Status";
            this.Shown += new System.EventHandler(this.DialogInstructionViewerBasic_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.TreeList_ResponseStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemMemoEdit_Value)).EndInit();
            this.ResumeLayout(false);

        }

        internal DevExpress.XtraTreeList.TreeList TreeList_ResponseStatus;
        internal DevExpress.XtraTreeList.Columns.TreeListColumn TreeListColumn_Name;
        internal DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit RepositoryItemMemoEdit_Value;
        internal DevExpress.XtraTreeList.Columns.TreeListColumn TreeListColumn_Value;
        private DevExpress.XtraEditors.SimpleButton simpleButton_OK;
        private DevExpress.XtraEditors.SimpleButton simpleButton_Detail;
    }
}
