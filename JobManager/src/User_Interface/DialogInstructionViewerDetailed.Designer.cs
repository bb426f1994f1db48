namespace JobManager.User_Interface
{
    partial class DialogInstructionViewerDetailed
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

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DialogInstructionViewerDetailed));
            this.TreeList_ResponseStatus = new DevExpress.XtraTreeList.TreeList();
            this.TreeListColumn_Name = new DevExpress.XtraTreeList.Columns.TreeListColumn();
            this.RepositoryItemMemoEdit_Value = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
            this.TreeListColumn_Value = new DevExpress.XtraTreeList.Columns.TreeListColumn();
            this.MemoEdit_Log = new DevExpress.XtraEditors.MemoEdit();
            this.layoutControl1 = new DevExpress.XtraLayout.LayoutControl();
            this.layoutControlGroup1 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem_TreeList = new DevExpress.XtraLayout.LayoutControlItem();
            this.splitterItem_Status = new DevExpress.XtraLayout.SplitterItem();
            this.layoutControlGroup_DriverLog = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem_Log = new DevExpress.XtraLayout.LayoutControlItem();
            this.simpleButton_OK = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.TreeList_ResponseStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemMemoEdit_Value)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.MemoEdit_Log.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl1)).BeginInit();
            this.layoutControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_TreeList)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitterItem_Status)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup_DriverLog)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_Log)).BeginInit();
            this.SuspendLayout();
            // 
            // TreeList_ResponseStatus
            // 
            this.TreeList_ResponseStatus.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.TreeList_ResponseStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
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
            this.TreeList_ResponseStatus.Size = new System.Drawing.Size(979, 430);
            this.TreeList_ResponseStatus.TabIndex = 5;
            this.TreeList_ResponseStatus.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.None;
            this.TreeList_ResponseStatus.NodeCellStyle += new DevExpress.XtraTreeList.GetCustomNodeCellStyleEventHandler(this.TreeList_ResponseStatus_NodeCellStyle);
            this.TreeList_ResponseStatus.CompareNodeValues += new DevExpress.XtraTreeList.CompareNodeValuesEventHandler(this.TreeList_ResponseStatus_CompareNodeValues);
            this.TreeList_ResponseStatus.DoubleClick += new System.EventHandler(this.TreeList_ResponseStatus_DoubleClick);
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
            // MemoEdit_Log
            // 
            this.MemoEdit_Log.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.MemoEdit_Log.Location = new System.Drawing.Point(15, 472);
            this.MemoEdit_Log.Name = "MemoEdit_Log";
            this.MemoEdit_Log.Properties.Appearance.Font = new System.Drawing.Font("Courier New", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.MemoEdit_Log.Properties.Appearance.Options.UseFont = true;
            this.MemoEdit_Log.Properties.ReadOnly = true;
            this.MemoEdit_Log.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.MemoEdit_Log.Properties.WordWrap = false;
            this.MemoEdit_Log.Size = new System.Drawing.Size(973, 168);
            this.MemoEdit_Log.StyleController = this.layoutControl1;
            this.MemoEdit_Log.TabIndex = 7;
            // 
            // layoutControl1
            // 
            this.layoutControl1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.layoutControl1.Controls.Add(this.TreeList_ResponseStatus);
            this.layoutControl1.Controls.Add(this.MemoEdit_Log);
            this.layoutControl1.Location = new System.Drawing.Point(0, 0);
            this.layoutControl1.Name = "layoutControl1";
            this.layoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = new System.Drawing.Rectangle(803, 453, 250, 350);
            this.layoutControl1.Root = this.layoutControlGroup1;
            this.layoutControl1.Size = new System.Drawing.Size(1003, 655);
            this.layoutControl1.TabIndex = 9;
            this.layoutControl1.Text = "layoutControl1";
            // 
            // layoutControlGroup1
            // 
            this.layoutControlGroup1.CustomizationFormText = "Root";
            this.layoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True;
            this.layoutControlGroup1.GroupBordersVisible = false;
            this.layoutControlGroup1.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem_TreeList,
            this.splitterItem_Status,
            this.layoutControlGroup_DriverLog});
            this.layoutControlGroup1.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup1.Name = "Root";
            this.layoutControlGroup1.Size = new System.Drawing.Size(1003, 655);
            this.layoutControlGroup1.TextVisible = false;
            // 
            // layoutControlItem_TreeList
            // 
            this.layoutControlItem_TreeList.Control = this.TreeList_ResponseStatus;
            this.layoutControlItem_TreeList.CustomizationFormText = "Detailed Instruction Status";
            this.layoutControlItem_TreeList.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem_TreeList.Name = "layoutControlItem_TreeList";
            this.layoutControlItem_TreeList.Size = new System.Drawing.Size(983, 434);
            this.layoutControlItem_TreeList.Text = "Detailed Instruction Status";
            this.layoutControlItem_TreeList.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem_TreeList.TextVisible = false;
            // 
            // splitterItem_Status
            // 
            this.splitterItem_Status.AllowHotTrack = true;
            this.splitterItem_Status.CustomizationFormText = "splitterItem_Status";
            this.splitterItem_Status.Location = new System.Drawing.Point(0, 434);
            this.splitterItem_Status.Name = "splitterItem_Status";
            this.splitterItem_Status.Size = new System.Drawing.Size(983, 5);
            // 
            // layoutControlGroup_DriverLog
            // 
            this.layoutControlGroup_DriverLog.CustomizationFormText = "Driver Log";
            this.layoutControlGroup_DriverLog.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem_Log});
            this.layoutControlGroup_DriverLog.Location = new System.Drawing.Point(0, 439);
            this.layoutControlGroup_DriverLog.Name = "layoutControlGroup_DriverLog";
            this.layoutControlGroup_DriverLog.Padding = new DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0);
            this.layoutControlGroup_DriverLog.Size = new System.Drawing.Size(983, 196);
            this.layoutControlGroup_DriverLog.Text = "Driver Log";
            // 
            // layoutControlItem_Log
            // 
            this.layoutControlItem_Log.Control = this.MemoEdit_Log;
            this.layoutControlItem_Log.CustomizationFormText = "Log";
            this.layoutControlItem_Log.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem_Log.Name = "layoutControlItem_Log";
            this.layoutControlItem_Log.Size = new System.Drawing.Size(977, 172);
            this.layoutControlItem_Log.Text = "Log";
            this.layoutControlItem_Log.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem_Log.TextVisible = false;
            // 
            // simpleButton_OK
            // 
            this.simpleButton_OK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.simpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.simpleButton_OK.Location = new System.Drawing.Point(915, 658);
            this.simpleButton_OK.Name = "simpleButton_OK";
            this.simpleButton_OK.Size = new System.Drawing.Size(75, 24);
            this.simpleButton_OK.TabIndex = 8;
            this.simpleButton_OK.Text = "OK";
            // 
            // DialogInstructionViewerDetailed
            // 
            this.AcceptButton = this.simpleButton_OK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.simpleButton_OK;
            this.ClientSize = new System.Drawing.Size(1002, 694);
            this.Controls.Add(this.layoutControl1);
            this.Controls.Add(this.simpleButton_OK);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MinimizeBox = false;
            this.Name = "DialogInstructionViewerDetailed";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Detailed Instruction Status";
            ((System.ComponentModel.ISupportInitialize)(this.TreeList_ResponseStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemMemoEdit_Value)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.MemoEdit_Log.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl1)).EndInit();
            this.layoutControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_TreeList)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitterItem_Status)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup_DriverLog)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_Log)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        internal DevExpress.XtraTreeList.TreeList TreeList_ResponseStatus;
        internal DevExpress.XtraTreeList.Columns.TreeListColumn TreeListColumn_Name;
        internal DevExpress.XtraTreeList.Columns.TreeListColumn TreeListColumn_Value;
        internal DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit RepositoryItemMemoEdit_Value;
        internal DevExpress.XtraEditors.MemoEdit MemoEdit_Log;
        private DevExpress.XtraEditors.SimpleButton simpleButton_OK;
        private DevExpress.XtraLayout.LayoutControl layoutControl1;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroup1;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem_TreeList;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem_Log;
        private DevExpress.XtraLayout.SplitterItem splitterItem_Status;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroup_DriverLog;
    }
}
