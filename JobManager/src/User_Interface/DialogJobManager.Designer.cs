namespace JobManager.User_Interface
{
    partial class DialogJobManager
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
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DialogJobManager));
            this.gridControl_Main = new DevExpress.XtraGrid.GridControl();
            this.jOBBindingSource = new System.Windows.Forms.BindingSource(this.components);
            this.gridView_Main = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDESCRIPTION = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJOB_TYPE = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPOSTED_DATETIME = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEXECUTED_DATETIME = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJOB_STATE = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemImageComboBox_STATE = new DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox();
            this.imageCollection_Images = new DevExpress.Utils.ImageCollection(this.components);
            this.colTOTAL_INSTRUCTION_COUNT = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPOSTED_TIME = new DevExpress.XtraGrid.Columns.GridColumn();
            this.simpleButton_OK = new DevExpress.XtraEditors.SimpleButton();
            this.timerRefresh = new System.Windows.Forms.Timer(this.components);
            this.gridControl_Batches = new DevExpress.XtraGrid.GridControl();
            this.bATCHBindingSource = new System.Windows.Forms.BindingSource(this.components);
            this.gridView_Batches = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNETWORK_ID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEXECUTED_DATETIME1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRESULT = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemImageComboBox_RESULT = new DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox();
            this.colSTORE_ID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.layoutControl_Job = new DevExpress.XtraLayout.LayoutControl();
            this.gridControl_Instructions = new DevExpress.XtraGrid.GridControl();
            this.iNSTRUCTIONBindingSource = new System.Windows.Forms.BindingSource(this.components);
            this.gridView_Instructions = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTABLE_NAME = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRECORD_ID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colACTION_NAME = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEXECUTED_DATETIME2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRESULT1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemImageComboBox_STATE3 = new DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox();
            this.colERROR_CODE = new DevExpress.XtraGrid.Columns.GridColumn();
            this.layoutControlGroupJobView = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlGroupJobs = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem_Job = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroupBatch = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItemBatches = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroupInstructions = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItemInstructions = new DevExpress.XtraLayout.LayoutControlItem();
            this.barManagerJob = new DevExpress.XtraBars.BarManager(this.components);
            this.barTools = new DevExpress.XtraBars.Bar();
            this.barButtonItem_Refresh = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem_Import = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem_Export = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem_DeleteSelected = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem_DeleteAllJobs = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.SaveFileDialog_Export = new System.Windows.Forms.SaveFileDialog();
            this.OpenFileDialog_Export = new System.Windows.Forms.OpenFileDialog();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Main)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.jOBBindingSource)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Main)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_STATE)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imageCollection_Images)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Batches)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bATCHBindingSource)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Batches)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_RESULT)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl_Job)).BeginInit();
            this.layoutControl_Job.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Instructions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.iNSTRUCTIONBindingSource)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Instructions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_STATE3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupJobView)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_Job)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupBatch)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItemBatches)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupInstructions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItemInstructions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManagerJob)).BeginInit();
            this.SuspendLayout();
            // 
            // gridControl_Main
            // 
            this.gridControl_Main.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.gridControl_Main.DataSource = this.jOBBindingSource;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Append.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Edit.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.First.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Last.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Next.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.NextPage.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Prev.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.Buttons.Remove.Visible = false;
            this.gridControl_Main.EmbeddedNavigator.TextStringFormat = "Job {0} of {1}";
            this.gridControl_Main.Location = new System.Drawing.Point(24, 42);
            this.gridControl_Main.MainView = this.gridView_Main;
            this.gridControl_Main.Name = "gridControl_Main";
            this.gridControl_Main.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemImageComboBox_STATE});
            this.gridControl_Main.Size = new System.Drawing.Size(634, 305);
            this.gridControl_Main.TabIndex = 0;
            this.gridControl_Main.UseEmbeddedNavigator = true;
            this.gridControl_Main.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridView_Main});
            // 
            // jOBBindingSource
            // 
            this.jOBBindingSource.DataSource = typeof(JobManager.DB.JOB);
            // 
            // gridView_Main
            // 
            this.gridView_Main.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold);
            this.gridView_Main.Appearance.GroupRow.Options.UseFont = true;
            this.gridView_Main.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colDESCRIPTION,
            this.colJOB_TYPE,
            this.colPOSTED_DATETIME,
            this.colEXECUTED_DATETIME,
            this.colJOB_STATE,
            this.colTOTAL_INSTRUCTION_COUNT,
            this.colPOSTED_TIME});
            this.gridView_Main.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None;
            this.gridView_Main.GridControl = this.gridControl_Main;
            this.gridView_Main.GroupCount = 1;
            this.gridView_Main.Name = "gridView_Main";
            this.gridView_Main.OptionsBehavior.Editable = false;
            this.gridView_Main.OptionsCustomization.AllowColumnMoving = false;
            this.gridView_Main.OptionsCustomization.AllowGroup = false;
            this.gridView_Main.OptionsCustomization.AllowQuickHideColumns = false;
            this.gridView_Main.OptionsMenu.EnableColumnMenu = false;
            this.gridView_Main.OptionsMenu.EnableFooterMenu = false;
            this.gridView_Main.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView_Main.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent;
            this.gridView_Main.OptionsView.EnableAppearanceEvenRow = true;
            this.gridView_Main.OptionsView.EnableAppearanceOddRow = true;
            this.gridView_Main.OptionsView.ShowAutoFilterRow = true;
            this.gridView_Main.OptionsView.ShowGroupPanel = false;
            this.gridView_Main.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colPOSTED_DATETIME, DevExpress.Data.ColumnSortOrder.Descending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colPOSTED_TIME, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gridView_Main.FocusedRowChanged += new DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler(this.gridView_Main_FocusedRowChanged);
            this.gridView_Main.CustomColumnDisplayText += new DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventHandler(this.gridView_Main_CustomColumnDisplayText);
            this.gridView_Main.RowCountChanged += new System.EventHandler(this.gridView_Main_RowCountChanged);
            // 
            // colID
            // 
            this.colID.AppearanceCell.Options.UseTextOptions = true;
            this.colID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID.AppearanceHeader.Options.UseTextOptions = true;
            this.colID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID.Caption = "Job ID";
            this.colID.FieldName = "ID";
            this.colID.MinWidth = 75;
            this.colID.Name = "colID";
            this.colID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colID.Visible = true;
            this.colID.VisibleIndex = 1;
            // 
            // colDESCRIPTION
            // 
            this.colDESCRIPTION.Caption = "Description";
            this.colDESCRIPTION.FieldName = "DESCRIPTION";
            this.colDESCRIPTION.MinWidth = 170;
            this.colDESCRIPTION.Name = "colDESCRIPTION";
            this.colDESCRIPTION.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colDESCRIPTION.Visible = true;
            this.colDESCRIPTION.VisibleIndex = 2;
            this.colDESCRIPTION.Width = 170;
            // 
            // colJOB_TYPE
            // 
            this.colJOB_TYPE.Caption = "Type";
            this.colJOB_TYPE.FieldName = "JOB_TYPE";
            this.colJOB_TYPE.MinWidth = 75;
            this.colJOB_TYPE.Name = "colJOB_TYPE";
            // 
            // colPOSTED_DATETIME
            // 
            this.colPOSTED_DATETIME.Caption = "Posted Date & Time";
            this.colPOSTED_DATETIME.FieldName = "POSTED_DATETIME";
            this.colPOSTED_DATETIME.Name = "colPOSTED_DATETIME";
            this.colPOSTED_DATETIME.Visible = true;
            this.colPOSTED_DATETIME.VisibleIndex = 4;
            // 
            // colEXECUTED_DATETIME
            // 
            this.colEXECUTED_DATETIME.AppearanceCell.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME.AppearanceHeader.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME.Caption = "Executed Date & Time";
            this.colEXECUTED_DATETIME.DisplayFormat.FormatString = "R";
            this.colEXECUTED_DATETIME.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colEXECUTED_DATETIME.FieldName = "EXECUTED_DATETIME";
            this.colEXECUTED_DATETIME.MinWidth = 170;
            this.colEXECUTED_DATETIME.Name = "colEXECUTED_DATETIME";
            this.colEXECUTED_DATETIME.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colEXECUTED_DATETIME.Visible = true;
            this.colEXECUTED_DATETIME.VisibleIndex = 3;
            this.colEXECUTED_DATETIME.Width = 170;
            // 
            // colJOB_STATE
            // 
            this.colJOB_STATE.AppearanceCell.Options.UseTextOptions = true;
            this.colJOB_STATE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colJOB_STATE.AppearanceHeader.Options.UseTextOptions = true;
            this.colJOB_STATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colJOB_STATE.Caption = "State";
            this.colJOB_STATE.ColumnEdit = this.repositoryItemImageComboBox_STATE;
            this.colJOB_STATE.FieldName = "JOB_STATE";
            this.colJOB_STATE.Name = "colJOB_STATE";
            this.colJOB_STATE.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colJOB_STATE.Visible = true;
            this.colJOB_STATE.VisibleIndex = 4;
            this.colJOB_STATE.Width = 100;
            // 
            // repositoryItemImageComboBox_STATE
            // 
            this.repositoryItemImageComboBox_STATE.AutoHeight = false;
            this.repositoryItemImageComboBox_STATE.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemImageComboBox_STATE.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.repositoryItemImageComboBox_STATE.Items.AddRange(new DevExpress.XtraEditors.Controls.ImageComboBoxItem[] {
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Unprocessed", 0, 0),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", 1, 1),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("OK", 2, 2),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Errors", 3, 3),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cancelled", 4, 5)});
            this.repositoryItemImageComboBox_STATE.Name = "repositoryItemImageComboBox_STATE";
            this.repositoryItemImageComboBox_STATE.SmallImages = this.imageCollection_Images;
            // 
            // imageCollection_Images
            // 
            this.imageCollection_Images.ImageSize = new System.Drawing.Size(24, 24);
            this.imageCollection_Images.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("imageCollection_Images.ImageStream")));
            this.imageCollection_Images.Images.SetKeyName(0, "Tick_Yellow_24x24.png");
            this.imageCollection_Images.Images.SetKeyName(1, "Refresh_24x24.png");
            this.imageCollection_Images.Images.SetKeyName(2, "Tick_24x24.png");
            this.imageCollection_Images.Images.SetKeyName(3, "Cross_24x24.png");
            this.imageCollection_Images.Images.SetKeyName(4, "Warning_24x24.png");
            this.imageCollection_Images.Images.SetKeyName(5, "UserCancelled_24x24.png");
            // 
            // colTOTAL_INSTRUCTION_COUNT
            // 
            this.colTOTAL_INSTRUCTION_COUNT.AppearanceCell.Options.UseTextOptions = true;
            this.colTOTAL_INSTRUCTION_COUNT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colTOTAL_INSTRUCTION_COUNT.AppearanceHeader.Options.UseTextOptions = true;
            this.colTOTAL_INSTRUCTION_COUNT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colTOTAL_INSTRUCTION_COUNT.Caption = "Total Instructions";
            this.colTOTAL_INSTRUCTION_COUNT.FieldName = "TOTAL_INSTRUCTION_COUNT";
            this.colTOTAL_INSTRUCTION_COUNT.Name = "colTOTAL_INSTRUCTION_COUNT";
            this.colTOTAL_INSTRUCTION_COUNT.Width = 252;
            // 
            // colPOSTED_TIME
            // 
            this.colPOSTED_TIME.AppearanceCell.Options.UseTextOptions = true;
            this.colPOSTED_TIME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colPOSTED_TIME.AppearanceHeader.Options.UseTextOptions = true;
            this.colPOSTED_TIME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colPOSTED_TIME.Caption = "Time";
            this.colPOSTED_TIME.DisplayFormat.FormatString = "t";
            this.colPOSTED_TIME.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colPOSTED_TIME.FieldName = "POSTED_DATETIME";
            this.colPOSTED_TIME.MinWidth = 50;
            this.colPOSTED_TIME.Name = "colPOSTED_TIME";
            this.colPOSTED_TIME.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colPOSTED_TIME.Visible = true;
            this.colPOSTED_TIME.VisibleIndex = 0;
            this.colPOSTED_TIME.Width = 96;
            // 
            // simpleButton_OK
            // 
            this.simpleButton_OK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.simpleButton_OK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.simpleButton_OK.Location = new System.Drawing.Point(1047, 718);
            this.simpleButton_OK.Name = "simpleButton_OK";
            this.simpleButton_OK.Size = new System.Drawing.Size(75, 24);
            this.simpleButton_OK.TabIndex = 1;
            this.simpleButton_OK.Text = "OK";
            // 
            // timerRefresh
            // 
            this.timerRefresh.Enabled = true;
            this.timerRefresh.Interval = 60000;
            this.timerRefresh.Tick += new System.EventHandler(this.timerRefresh_Tick);
            // 
            // gridControl_Batches
            // 
            this.gridControl_Batches.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.gridControl_Batches.DataSource = this.bATCHBindingSource;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Append.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Edit.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.First.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Last.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Next.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.NextPage.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Prev.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.Buttons.Remove.Visible = false;
            this.gridControl_Batches.EmbeddedNavigator.TextStringFormat = "Batch {0} of {1}";
            this.gridControl_Batches.Location = new System.Drawing.Point(686, 42);
            this.gridControl_Batches.MainView = this.gridView_Batches;
            this.gridControl_Batches.Name = "gridControl_Batches";
            this.gridControl_Batches.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemImageComboBox_RESULT});
            this.gridControl_Batches.Size = new System.Drawing.Size(424, 305);
            this.gridControl_Batches.TabIndex = 2;
            this.gridControl_Batches.UseEmbeddedNavigator = true;
            this.gridControl_Batches.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridView_Batches});
            // 
            // bATCHBindingSource
            // 
            this.bATCHBindingSource.DataSource = typeof(JobManager.DB.BATCH);
            // 
            // gridView_Batches
            // 
            this.gridView_Batches.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold);
            this.gridView_Batches.Appearance.GroupRow.Options.UseFont = true;
            this.gridView_Batches.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colNETWORK_ID,
            this.colEXECUTED_DATETIME1,
            this.colRESULT,
            this.colSTORE_ID});
            this.gridView_Batches.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None;
            this.gridView_Batches.GridControl = this.gridControl_Batches;
            this.gridView_Batches.GroupCount = 1;
            this.gridView_Batches.Name = "gridView_Batches";
            this.gridView_Batches.OptionsBehavior.Editable = false;
            this.gridView_Batches.OptionsCustomization.AllowColumnMoving = false;
            this.gridView_Batches.OptionsCustomization.AllowGroup = false;
            this.gridView_Batches.OptionsCustomization.AllowQuickHideColumns = false;
            this.gridView_Batches.OptionsMenu.EnableColumnMenu = false;
            this.gridView_Batches.OptionsMenu.EnableFooterMenu = false;
            this.gridView_Batches.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView_Batches.OptionsView.EnableAppearanceEvenRow = true;
            this.gridView_Batches.OptionsView.EnableAppearanceOddRow = true;
            this.gridView_Batches.OptionsView.ShowAutoFilterRow = true;
            this.gridView_Batches.OptionsView.ShowGroupPanel = false;
            this.gridView_Batches.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colSTORE_ID, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gridView_Batches.FocusedRowChanged += new DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler(this.gridView_Batches_FocusedRowChanged);
            this.gridView_Batches.CustomColumnDisplayText += new DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventHandler(this.gridView_Batches_CustomColumnDisplayText);
            // 
            // colID1
            // 
            this.colID1.AppearanceCell.Options.UseTextOptions = true;
            this.colID1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID1.AppearanceHeader.Options.UseTextOptions = true;
            this.colID1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID1.Caption = "Batch ID";
            this.colID1.FieldName = "ID";
            this.colID1.MinWidth = 75;
            this.colID1.Name = "colID1";
            this.colID1.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colID1.Visible = true;
            this.colID1.VisibleIndex = 0;
            this.colID1.Width = 96;
            // 
            // colNETWORK_ID
            // 
            this.colNETWORK_ID.AppearanceCell.Options.UseTextOptions = true;
            this.colNETWORK_ID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.colNETWORK_ID.Caption = "Network";
            this.colNETWORK_ID.FieldName = "NETWORK_ID";
            this.colNETWORK_ID.MinWidth = 75;
            this.colNETWORK_ID.Name = "colNETWORK_ID";
            this.colNETWORK_ID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colNETWORK_ID.Visible = true;
            this.colNETWORK_ID.VisibleIndex = 1;
            this.colNETWORK_ID.Width = 113;
            // 
            // colEXECUTED_DATETIME1
            // 
            this.colEXECUTED_DATETIME1.AppearanceCell.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME1.AppearanceHeader.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME1.Caption = "Executed Date & Time";
            this.colEXECUTED_DATETIME1.DisplayFormat.FormatString = "R";
            this.colEXECUTED_DATETIME1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colEXECUTED_DATETIME1.FieldName = "EXECUTED_DATETIME";
            this.colEXECUTED_DATETIME1.MaxWidth = 170;
            this.colEXECUTED_DATETIME1.MinWidth = 110;
            this.colEXECUTED_DATETIME1.Name = "colEXECUTED_DATETIME1";
            this.colEXECUTED_DATETIME1.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colEXECUTED_DATETIME1.Visible = true;
            this.colEXECUTED_DATETIME1.VisibleIndex = 2;
            this.colEXECUTED_DATETIME1.Width = 110;
            // 
            // colRESULT
            // 
            this.colRESULT.AppearanceCell.Options.UseTextOptions = true;
            this.colRESULT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRESULT.AppearanceHeader.Options.UseTextOptions = true;
            this.colRESULT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRESULT.Caption = "State";
            this.colRESULT.ColumnEdit = this.repositoryItemImageComboBox_RESULT;
            this.colRESULT.FieldName = "RESULT";
            this.colRESULT.MaxWidth = 60;
            this.colRESULT.MinWidth = 60;
            this.colRESULT.Name = "colRESULT";
            this.colRESULT.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colRESULT.Visible = true;
            this.colRESULT.VisibleIndex = 3;
            this.colRESULT.Width = 60;
            // 
            // repositoryItemImageComboBox_RESULT
            // 
            this.repositoryItemImageComboBox_RESULT.AutoHeight = false;
            this.repositoryItemImageComboBox_RESULT.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemImageComboBox_RESULT.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.repositoryItemImageComboBox_RESULT.Items.AddRange(new DevExpress.XtraEditors.Controls.ImageComboBoxItem[] {
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Unprocessed", -1, 0),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Unprocessed", 0, 0),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Processing", 1, 1),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("OK", 2, 2),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Errors", 3, 3),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cancelled", 4, 5)});
            this.repositoryItemImageComboBox_RESULT.LargeImages = this.imageCollection_Images;
            this.repositoryItemImageComboBox_RESULT.Name = "repositoryItemImageComboBox_RESULT";
            // 
            // colSTORE_ID
            // 
            this.colSTORE_ID.Caption = "Store";
            this.colSTORE_ID.FieldName = "STORE_ID";
            this.colSTORE_ID.Name = "colSTORE_ID";
            this.colSTORE_ID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colSTORE_ID.SortMode = DevExpress.XtraGrid.ColumnSortMode.DisplayText;
            this.colSTORE_ID.Visible = true;
            this.colSTORE_ID.VisibleIndex = 4;
            // 
            // layoutControl_Job
            // 
            this.layoutControl_Job.AllowCustomization = false;
            this.layoutControl_Job.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.layoutControl_Job.Controls.Add(this.gridControl_Instructions);
            this.layoutControl_Job.Controls.Add(this.gridControl_Main);
            this.layoutControl_Job.Controls.Add(this.gridControl_Batches);
            this.layoutControl_Job.Location = new System.Drawing.Point(0, 31);
            this.layoutControl_Job.Margin = new System.Windows.Forms.Padding(0);
            this.layoutControl_Job.Name = "layoutControl_Job";
            this.layoutControl_Job.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = new System.Drawing.Rectangle(842, 496, 373, 350);
            this.layoutControl_Job.Root = this.layoutControlGroupJobView;
            this.layoutControl_Job.Size = new System.Drawing.Size(1134, 684);
            this.layoutControl_Job.TabIndex = 3;
            this.layoutControl_Job.Text = "layoutControl1";
            // 
            // gridControl_Instructions
            // 
            this.gridControl_Instructions.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.gridControl_Instructions.DataSource = this.iNSTRUCTIONBindingSource;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Append.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Edit.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.First.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Last.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Next.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.NextPage.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Prev.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.Buttons.Remove.Visible = false;
            this.gridControl_Instructions.EmbeddedNavigator.TextStringFormat = "Instruction {0} of {1}";
            this.gridControl_Instructions.Location = new System.Drawing.Point(24, 393);
            this.gridControl_Instructions.MainView = this.gridView_Instructions;
            this.gridControl_Instructions.Name = "gridControl_Instructions";
            this.gridControl_Instructions.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemImageComboBox_STATE3});
            this.gridControl_Instructions.Size = new System.Drawing.Size(1086, 267);
            this.gridControl_Instructions.TabIndex = 4;
            this.gridControl_Instructions.UseEmbeddedNavigator = true;
            this.gridControl_Instructions.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridView_Instructions});
            // 
            // iNSTRUCTIONBindingSource
            // 
            this.iNSTRUCTIONBindingSource.DataSource = typeof(JobManager.DB.INSTRUCTION);
            // 
            // gridView_Instructions
            // 
            this.gridView_Instructions.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold);
            this.gridView_Instructions.Appearance.GroupRow.Options.UseFont = true;
            this.gridView_Instructions.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID2,
            this.colTABLE_NAME,
            this.colRECORD_ID,
            this.colACTION_NAME,
            this.colEXECUTED_DATETIME2,
            this.colRESULT1,
            this.colERROR_CODE});
            this.gridView_Instructions.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None;
            this.gridView_Instructions.GridControl = this.gridControl_Instructions;
            this.gridView_Instructions.Name = "gridView_Instructions";
            this.gridView_Instructions.OptionsBehavior.Editable = false;
            this.gridView_Instructions.OptionsCustomization.AllowColumnMoving = false;
            this.gridView_Instructions.OptionsCustomization.AllowGroup = false;
            this.gridView_Instructions.OptionsCustomization.AllowQuickHideColumns = false;
            this.gridView_Instructions.OptionsMenu.EnableColumnMenu = false;
            this.gridView_Instructions.OptionsMenu.EnableFooterMenu = false;
            this.gridView_Instructions.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView_Instructions.OptionsView.EnableAppearanceEvenRow = true;
            this.gridView_Instructions.OptionsView.EnableAppearanceOddRow = true;
            this.gridView_Instructions.OptionsView.ShowAutoFilterRow = true;
            this.gridView_Instructions.OptionsView.ShowGroupedColumns = true;
            this.gridView_Instructions.OptionsView.ShowGroupPanel = false;
            this.gridView_Instructions.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colID2, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTABLE_NAME, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colRECORD_ID, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gridView_Instructions.CustomColumnDisplayText += new DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventHandler(this.gridView_Instructions_CustomColumnDisplayText);
            this.gridView_Instructions.DoubleClick += new System.EventHandler(this.gridView_Instructions_DoubleClick);
            // 
            // colID2
            // 
            this.colID2.AppearanceCell.Options.UseTextOptions = true;
            this.colID2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID2.AppearanceHeader.Options.UseTextOptions = true;
            this.colID2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colID2.Caption = "Instruction ID";
            this.colID2.FieldName = "ID";
            this.colID2.MinWidth = 75;
            this.colID2.Name = "colID2";
            this.colID2.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colID2.Visible = true;
            this.colID2.VisibleIndex = 0;
            this.colID2.Width = 104;
            // 
            // colTABLE_NAME
            // 
            this.colTABLE_NAME.Caption = "Table Name";
            this.colTABLE_NAME.FieldName = "TABLE_NAME";
            this.colTABLE_NAME.Name = "colTABLE_NAME";
            this.colTABLE_NAME.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colTABLE_NAME.Visible = true;
            this.colTABLE_NAME.VisibleIndex = 1;
            this.colTABLE_NAME.Width = 286;
            // 
            // colRECORD_ID
            // 
            this.colRECORD_ID.AppearanceCell.Options.UseTextOptions = true;
            this.colRECORD_ID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRECORD_ID.AppearanceHeader.Options.UseTextOptions = true;
            this.colRECORD_ID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRECORD_ID.Caption = "Record ID";
            this.colRECORD_ID.FieldName = "RECORD_ID";
            this.colRECORD_ID.MinWidth = 100;
            this.colRECORD_ID.Name = "colRECORD_ID";
            this.colRECORD_ID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colRECORD_ID.Visible = true;
            this.colRECORD_ID.VisibleIndex = 2;
            this.colRECORD_ID.Width = 100;
            // 
            // colACTION_NAME
            // 
            this.colACTION_NAME.AppearanceCell.Options.UseTextOptions = true;
            this.colACTION_NAME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colACTION_NAME.AppearanceHeader.Options.UseTextOptions = true;
            this.colACTION_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colACTION_NAME.Caption = "Action";
            this.colACTION_NAME.FieldName = "ACTION_NAME";
            this.colACTION_NAME.MaxWidth = 90;
            this.colACTION_NAME.MinWidth = 90;
            this.colACTION_NAME.Name = "colACTION_NAME";
            this.colACTION_NAME.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains;
            this.colACTION_NAME.Visible = true;
            this.colACTION_NAME.VisibleIndex = 3;
            this.colACTION_NAME.Width = 90;
            // 
            // colEXECUTED_DATETIME2
            // 
            this.colEXECUTED_DATETIME2.AppearanceCell.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME2.AppearanceHeader.Options.UseTextOptions = true;
            this.colEXECUTED_DATETIME2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colEXECUTED_DATETIME2.Caption = "Executed Date & Time";
            this.colEXECUTED_DATETIME2.DisplayFormat.FormatString = "R";
            this.colEXECUTED_DATETIME2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colEXECUTED_DATETIME2.FieldName = "EXECUTED_DATETIME";
            this.colEXECUTED_DATETIME2.MaxWidth = 200;
            this.colEXECUTED_DATETIME2.MinWidth = 190;
            this.colEXECUTED_DATETIME2.Name = "colEXECUTED_DATETIME2";
            this.colEXECUTED_DATETIME2.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colEXECUTED_DATETIME2.Visible = true;
            this.colEXECUTED_DATETIME2.VisibleIndex = 4;
            this.colEXECUTED_DATETIME2.Width = 190;
            // 
            // colRESULT1
            // 
            this.colRESULT1.AppearanceCell.Options.UseTextOptions = true;
            this.colRESULT1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRESULT1.AppearanceHeader.Options.UseTextOptions = true;
            this.colRESULT1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colRESULT1.Caption = "Result";
            this.colRESULT1.ColumnEdit = this.repositoryItemImageComboBox_STATE3;
            this.colRESULT1.FieldName = "RESULT";
            this.colRESULT1.MaxWidth = 75;
            this.colRESULT1.MinWidth = 75;
            this.colRESULT1.Name = "colRESULT1";
            this.colRESULT1.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Equals;
            this.colRESULT1.Visible = true;
            this.colRESULT1.VisibleIndex = 5;
            // 
            // repositoryItemImageComboBox_STATE3
            // 
            this.repositoryItemImageComboBox_STATE3.AutoHeight = false;
            this.repositoryItemImageComboBox_STATE3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemImageComboBox_STATE3.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.repositoryItemImageComboBox_STATE3.Items.AddRange(new DevExpress.XtraEditors.Controls.ImageComboBoxItem[] {
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Unprocessed", -1, 0),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("OK", 0, 2),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Errors", 1, 3),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Warnings", 2, 4),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Unprocessed", 3, 0),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cancelled", 4, 5),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Driver Crash", 5, 3),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Failed to Start", 6, 3),
            new DevExpress.XtraEditors.Controls.ImageComboBoxItem("Failed To Find", 7, 3)});
            this.repositoryItemImageComboBox_STATE3.LargeImages = this.imageCollection_Images;
            this.repositoryItemImageComboBox_STATE3.Name = "repositoryItemImageComboBox_STATE3";
            // 
            // colERROR_CODE
            // 
            this.colERROR_CODE.AppearanceCell.Options.UseTextOptions = true;
            this.colERROR_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colERROR_CODE.AppearanceHeader.Options.UseTextOptions = true;
            this.colERROR_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.colERROR_CODE.Caption = "Error Code";
            this.colERROR_CODE.FieldName = "ERROR_CODE";
            this.colERROR_CODE.MaxWidth = 100;
            this.colERROR_CODE.MinWidth = 100;
            this.colERROR_CODE.Name = "colERROR_CODE";
            this.colERROR_CODE.Visible = true;
            this.colERROR_CODE.VisibleIndex = 6;
            this.colERROR_CODE.Width = 100;
            // 
            // layoutControlGroupJobView
            // 
            this.layoutControlGroupJobView.CustomizationFormText = "layoutControlGroupJobView";
            this.layoutControlGroupJobView.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True;
            this.layoutControlGroupJobView.GroupBordersVisible = false;
            this.layoutControlGroupJobView.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlGroupJobs,
            this.layoutControlGroupBatch,
            this.layoutControlGroupInstructions});
            this.layoutControlGroupJobView.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroupJobView.Name = "layoutControlGroupJobView";
            this.layoutControlGroupJobView.Size = new System.Drawing.Size(1134, 684);
            this.layoutControlGroupJobView.TextVisible = false;
            // 
            // layoutControlGroupJobs
            // 
            this.layoutControlGroupJobs.CustomizationFormText = "Jobs";
            this.layoutControlGroupJobs.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem_Job});
            this.layoutControlGroupJobs.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroupJobs.Name = "layoutControlGroupJobs";
            this.layoutControlGroupJobs.Size = new System.Drawing.Size(662, 351);
            this.layoutControlGroupJobs.Text = "Jobs";
            // 
            // layoutControlItem_Job
            // 
            this.layoutControlItem_Job.Control = this.gridControl_Main;
            this.layoutControlItem_Job.CustomizationFormText = "layoutControlItem_Job";
            this.layoutControlItem_Job.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem_Job.Name = "layoutControlItem_Job";
            this.layoutControlItem_Job.Size = new System.Drawing.Size(638, 309);
            this.layoutControlItem_Job.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem_Job.TextVisible = false;
            // 
            // layoutControlGroupBatch
            // 
            this.layoutControlGroupBatch.CustomizationFormText = "Batches";
            this.layoutControlGroupBatch.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItemBatches});
            this.layoutControlGroupBatch.Location = new System.Drawing.Point(662, 0);
            this.layoutControlGroupBatch.Name = "layoutControlGroupBatch";
            this.layoutControlGroupBatch.Size = new System.Drawing.Size(452, 351);
            this.layoutControlGroupBatch.Text = "Batches";
            // 
            // layoutControlItemBatches
            // 
            this.layoutControlItemBatches.Control = this.gridControl_Batches;
            this.layoutControlItemBatches.CustomizationFormText = "layoutControlItemBatches";
            this.layoutControlItemBatches.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItemBatches.Name = "layoutControlItemBatches";
            this.layoutControlItemBatches.Size = new System.Drawing.Size(428, 309);
            this.layoutControlItemBatches.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItemBatches.TextVisible = false;
            // 
            // layoutControlGroupInstructions
            // 
            this.layoutControlGroupInstructions.CustomizationFormText = "Instructions";
            this.layoutControlGroupInstructions.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItemInstructions});
            this.layoutControlGroupInstructions.Location = new System.Drawing.Point(0, 351);
            this.layoutControlGroupInstructions.Name = "layoutControlGroupInstructions";
            this.layoutControlGroupInstructions.Size = new System.Drawing.Size(1114, 313);
            this.layoutControlGroupInstructions.Text = "Instructions";
            // 
            // layoutControlItemInstructions
            // 
            this.layoutControlItemInstructions.Control = this.gridControl_Instructions;
            this.layoutControlItemInstructions.CustomizationFormText = "layoutControlItemInstructions";
            this.layoutControlItemInstructions.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItemInstructions.Name = "layoutControlItemInstructions";
            this.layoutControlItemInstructions.Size = new System.Drawing.Size(1090, 271);
            this.layoutControlItemInstructions.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItemInstructions.TextVisible = false;
            // 
            // barManagerJob
            // 
            this.barManagerJob.AllowCustomization = false;
            this.barManagerJob.AllowMoveBarOnToolbar = false;
            this.barManagerJob.AllowQuickCustomization = false;
            this.barManagerJob.AllowShowToolbarsPopup = false;
            this.barManagerJob.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.barTools});
            this.barManagerJob.DockControls.Add(this.barDockControlTop);
            this.barManagerJob.DockControls.Add(this.barDockControlBottom);
            this.barManagerJob.DockControls.Add(this.barDockControlLeft);
            this.barManagerJob.DockControls.Add(this.barDockControlRight);
            this.barManagerJob.Form = this;
            this.barManagerJob.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.barButtonItem_Refresh,
            this.barButtonItem_DeleteSelected,
            this.barButtonItem_DeleteAllJobs,
            this.barButtonItem_Export,
            this.barButtonItem_Import});
            this.barManagerJob.MaxItemId = 6;
            // 
            // barTools
            // 
            this.barTools.BarName = "Tools";
            this.barTools.DockCol = 0;
            this.barTools.DockRow = 0;
            this.barTools.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.barTools.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem_Refresh),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem_Import, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem_Export),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem_DeleteSelected, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem_DeleteAllJobs)});
            this.barTools.OptionsBar.DrawDragBorder = false;
            this.barTools.OptionsBar.UseWholeRow = true;
            this.barTools.Text = "Tools";
            // 
            // barButtonItem_Refresh
            // 
            this.barButtonItem_Refresh.Caption = "Refresh Views";
            this.barButtonItem_Refresh.Glyph = global::JobManager.Properties.Resources.Recycle_16x16;
            this.barButtonItem_Refresh.Hint = "Refresh Views";
            this.barButtonItem_Refresh.Id = 0;
            this.barButtonItem_Refresh.Name = "barButtonItem_Refresh";
            this.barButtonItem_Refresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barButtonItem_Refresh_ItemClick);
            // 
            // barButtonItem_Import
            // 
            this.barButtonItem_Import.Caption = "Import";
            this.barButtonItem_Import.Glyph = global::JobManager.Properties.Resources.Import;
            this.barButtonItem_Import.Id = 5;
            this.barButtonItem_Import.Name = "barButtonItem_Import";
            this.barButtonItem_Import.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barButtonItem_Import_ItemClick);
            // 
            // barButtonItem_Export
            // 
            this.barButtonItem_Export.Caption = "Export";
            this.barButtonItem_Export.Glyph = global::JobManager.Properties.Resources.Export;
            this.barButtonItem_Export.Id = 4;
            this.barButtonItem_Export.Name = "barButtonItem_Export";
            this.barButtonItem_Export.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barButtonItem_Export_ItemClick);
            // 
            // barButtonItem_DeleteSelected
            // 
            this.barButtonItem_DeleteSelected.Caption = "Delete";
            this.barButtonItem_DeleteSelected.Glyph = global::JobManager.Properties.Resources.Delete;
            this.barButtonItem_DeleteSelected.Id = 2;
            this.barButtonItem_DeleteSelected.Name = "barButtonItem_DeleteSelected";
            this.barButtonItem_DeleteSelected.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barButtonItem_DeleteSelected_ItemClick);
            // 
            // barButtonItem_DeleteAllJobs
            // 
            this.barButtonItem_DeleteAllJobs.Caption = "Delete all processed jobs";
            this.barButtonItem_DeleteAllJobs.Id = 3;
            this.barButtonItem_DeleteAllJobs.Name = "barButtonItem_DeleteAllJobs";
            this.barButtonItem_DeleteAllJobs.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.barButtonItem_DeleteAllJobs_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1134, 31);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 754);
            this.barDockControlBottom.Size = new System.Drawing.Size(1134, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 31);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 723);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1134, 31);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 723);
            // 
            // SaveFileDialog_Export
            // 
            this.SaveFileDialog_Export.DefaultExt = "xml";
            this.SaveFileDialog_Export.Filter = "Comms Backup|*.comms";
            this.SaveFileDialog_Export.Title = "Communications Log";
            // 
            // OpenFileDialog_Export
            // 
            this.OpenFileDialog_Export.DefaultExt = "mta";
            this.OpenFileDialog_Export.Filter = "Comms Backup|*.comms";
            this.OpenFileDialog_Export.Title = "Communications Log";
            // 
            // DialogJobManager
            // 
            this.AcceptButton = this.simpleButton_OK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.simpleButton_OK;
            this.ClientSize = new System.Drawing.Size(1134, 754);
            this.Controls.Add(this.layoutControl_Job);
            this.Controls.Add(this.simpleButton_OK);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MinimizeBox = false;
            this.Name = "DialogJobManager";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Job Manager";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.DialogJobManager_FormClosing);
            this.Load += new System.EventHandler(this.DialogJobManager_Load);
            this.Shown += new System.EventHandler(this.DialogJobManager_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Main)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.jOBBindingSource)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Main)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_STATE)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imageCollection_Images)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Batches)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bATCHBindingSource)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Batches)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_RESULT)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl_Job)).EndInit();
            this.layoutControl_Job.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridControl_Instructions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.iNSTRUCTIONBindingSource)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView_Instructions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemImageComboBox_STATE3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupJobView)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem_Job)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupBatch)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItemBatches)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroupInstructions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItemInstructions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManagerJob)).EndInit();
            this.ResumeLayout(false);

        }

        private DevExpress.XtraGrid.GridControl gridControl_Main;
        private System.Windows.Forms.BindingSource jOBBindingSource;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView_Main;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDESCRIPTION;
        private DevExpress.XtraGrid.Columns.GridColumn colJOB_TYPE;
        private DevExpress.XtraGrid.Columns.GridColumn colPOSTED_DATETIME;
        private DevExpress.XtraGrid.Columns.GridColumn colEXECUTED_DATETIME;
        private DevExpress.XtraGrid.Columns.GridColumn colJOB_STATE;
        private DevExpress.XtraGrid.Columns.GridColumn colTOTAL_INSTRUCTION_COUNT;
        private DevExpress.XtraGrid.Columns.GridColumn colPOSTED_TIME;
        private DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox repositoryItemImageComboBox_STATE;
        private DevExpress.Utils.ImageCollection imageCollection_Images;
        private DevExpress.XtraEditors.SimpleButton simpleButton_OK;
        private System.Windows.Forms.Timer timerRefresh;
        private DevExpress.XtraGrid.GridControl gridControl_Batches;
        private System.Windows.Forms.BindingSource bATCHBindingSource;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView_Batches;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colNETWORK_ID;
        private DevExpress.XtraGrid.Columns.GridColumn colEXECUTED_DATETIME1;
        private DevExpress.XtraGrid.Columns.GridColumn colRESULT;
        private DevExpress.XtraLayout.LayoutControl layoutControl_Job;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroupJobView;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroupJobs;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroupBatch;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItemBatches;
        private DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox repositoryItemImageComboBox_RESULT;
        private DevExpress.XtraGrid.GridControl gridControl_Instructions;
        private System.Windows.Forms.BindingSource iNSTRUCTIONBindingSource;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView_Instructions;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colTABLE_NAME;
        private DevExpress.XtraGrid.Columns.GridColumn colRECORD_ID;
        private DevExpress.XtraGrid.Columns.GridColumn colACTION_NAME;
        private DevExpress.XtraGrid.Columns.GridColumn colEXECUTED_DATETIME2;
        private DevExpress.XtraGrid.Columns.GridColumn colRESULT1;
        private DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox repositoryItemImageComboBox_STATE3;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem_Job;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroupInstructions;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItemInstructions;
        private DevExpress.XtraBars.BarManager barManagerJob;
        private DevExpress.XtraBars.Bar barTools;
        private DevExpress.XtraBars.BarButtonItem barButtonItem_Refresh;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem barButtonItem_DeleteSelected;
        private DevExpress.XtraGrid.Columns.GridColumn colERROR_CODE;
        private DevExpress.XtraBars.BarButtonItem barButtonItem_DeleteAllJobs;
        private DevExpress.XtraBars.BarButtonItem barButtonItem_Export;
        internal System.Windows.Forms.SaveFileDialog SaveFileDialog_Export;
        private DevExpress.XtraBars.BarButtonItem barButtonItem_Import;
        internal System.Windows.Forms.OpenFileDialog OpenFileDialog_Export;
        private DevExpress.XtraGrid.Columns.GridColumn colSTORE_ID;
    }
}
