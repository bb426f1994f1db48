namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : WeifenLuo.WinFormsUI.Docking.DockContent
    {
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormKeyboardDesigner));
            this.toolViewZoomTo = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom10 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom25 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom50 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom75 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom100 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom150 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewZoom200 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem500 = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuTree = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuTreeUnAssign = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuTreeDelete = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuTreeRename = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuTreeEdit = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEdit = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuEditAssignOperation = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditUnAssign = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditUnAssignOperation = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditMenuOperationSeperator = new System.Windows.Forms.ToolStripSeparator();
            this.contextMenuEditMenuOperation = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditDelete = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.contextMenuEditCut = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditCopy = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditPaste = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditPasteSpecial = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditClearStyle = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator11 = new System.Windows.Forms.ToolStripSeparator();
            this.contextMenuEditGroupKeys = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuEditUnGroupKey = new System.Windows.Forms.ToolStripMenuItem();
            this.toolTip = new System.Windows.Forms.ToolTip(this.components);
            this.contextToolbars = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.menuMain = new System.Windows.Forms.MenuStrip();
            this.toolFile = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileNew = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileOpen = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileSave = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileSaveAll = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileSaveAs = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem1 = new System.Windows.Forms.ToolStripSeparator();
            this.toolFileClose = new System.Windows.Forms.ToolStripMenuItem();
            this.toolFileCloaseAll = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem2 = new System.Windows.Forms.ToolStripSeparator();
            this.toolFilePrint = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem4 = new System.Windows.Forms.ToolStripSeparator();
            this.toolEdit = new System.Windows.Forms.ToolStripMenuItem();
            this.toolEditCut = new System.Windows.Forms.ToolStripMenuItem();
            this.toolEditCopy = new System.Windows.Forms.ToolStripMenuItem();
            this.toolEditPaste = new System.Windows.Forms.ToolStripMenuItem();
            this.toolEditPasteSpecial = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem5 = new System.Windows.Forms.ToolStripSeparator();
            this.toolEditUndo = new System.Windows.Forms.ToolStripMenuItem();
            this.toolEditRedo = new System.Windows.Forms.ToolStripMenuItem();
            this.toolView = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem3 = new System.Windows.Forms.ToolStripSeparator();
            this.toolStripSeparator8 = new System.Windows.Forms.ToolStripSeparator();
            this.toolViewToolbars = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewShowKeyDecoration = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewDimension = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewDimensionInches = new System.Windows.Forms.ToolStripMenuItem();
            this.toolViewDimensionMillimeter = new System.Windows.Forms.ToolStripMenuItem();
            this.toolTools = new System.Windows.Forms.ToolStripMenuItem();
            this.toolToolsLanguages = new System.Windows.Forms.ToolStripMenuItem();
            this.toolHelp = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStatus = new System.Windows.Forms.StatusStrip();
            this.toolStatusVersion = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStatusInfoMessage = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStatusProgress = new System.Windows.Forms.ToolStripProgressBar();
            this.noneToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.centerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.noneToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.leftToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuKeyboard = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.contextMenuKeyboardAddKey = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuKeyboardRemoveKey = new System.Windows.Forms.ToolStripMenuItem();
            this.layoutPanelMain = new System.Windows.Forms.TableLayoutPanel();
            this.panelStrips = new KeyboardDesigner.UI.Controls.CustomizabelToolStripPanel();
            this.toolMain = new KeyboardDesigner.UI.Controls.CustomizableToolStrip();
            this.toolMainNew = new System.Windows.Forms.ToolStripButton();
            this.toolMainOpen = new System.Windows.Forms.ToolStripButton();
            this.toolMainSave = new System.Windows.Forms.ToolStripButton();
            this.toolMainPrint = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.toolMainCut = new System.Windows.Forms.ToolStripButton();
            this.toolMainCopy = new System.Windows.Forms.ToolStripButton();
            this.toolMainPaste = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator10 = new System.Windows.Forms.ToolStripSeparator();
            this.toolMainUndo = new System.Windows.Forms.ToolStripButton();
            this.toolMainRedo = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator3 = new System.Windows.Forms.ToolStripSeparator();
            this.toolZoomCombo = new KeyboardDesigner.UI.Controls.ToolStripZoomSelector();
            this.toolMainZoomFit = new System.Windows.Forms.ToolStripButton();
            this.toolMainZoomIn = new System.Windows.Forms.ToolStripButton();
            this.toolMainZoomOut = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator5 = new System.Windows.Forms.ToolStripSeparator();
            this.toolMainAutoSizeText = new System.Windows.Forms.ToolStripButton();
            this.toolShowKeyDecoration = new System.Windows.Forms.ToolStripButton();
            this.toolFormatting = new KeyboardDesigner.UI.Controls.CustomizableToolStrip();
            this.toolFormatTextFontFace = new KeyboardDesigner.UI.Controls.ToolStripFontSelector();
            this.toolFormatTextFontSizePlus = new System.Windows.Forms.ToolStripButton();
            this.toolFormatTextFontSizeMinus = new System.Windows.Forms.ToolStripButton();
            this.toolFormatTextFontSize = new KeyboardDesigner.UI.Controls.ToolStripNumericCombo();
            this.toolStripSeparator4 = new System.Windows.Forms.ToolStripSeparator();
            this.toolFormatTextBold = new System.Windows.Forms.ToolStripButton();
            this.toolFormatTextItalic = new System.Windows.Forms.ToolStripButton();
            this.toolFormatTextUnderline = new System.Windows.Forms.ToolStripButton();
            this.toolFormatTextStrikeOut = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator9 = new System.Windows.Forms.ToolStripSeparator();
            this.toolFormatTextAlign = new KeyboardDesigner.UI.Controls.ToolStripControlDropDownButton();
            this.toolFormatTextAlignSelector = new KeyboardDesigner.UI.Controls.AlignmentSelector();
            this.toolStripSeparator12 = new System.Windows.Forms.ToolStripSeparator();
            this.toolFormatTextColor = new KeyboardDesigner.UI.Controls.ToolStripControlDropDownButton();
            this.textColorSelector = new KeyboardDesigner.UI.Controls.ColorSelector(this.components);
            this.toolBorder = new KeyboardDesigner.UI.Controls.CustomizableToolStrip();
            this.toolBorderStyle = new KeyboardDesigner.UI.Controls.ToolStripEnumDropDownButton();
            this.toolBorderPadding = new KeyboardDesigner.UI.Controls.ToolStripNumericCombo();
            this.toolBorderCornerRadius = new KeyboardDesigner.UI.Controls.ToolStripNumericCombo();
            this.toolBorderWidth = new KeyboardDesigner.UI.Controls.ToolStripNumericCombo();
            this.toolBorderColor = new KeyboardDesigner.UI.Controls.ToolStripControlDropDownButton();
            this.borderColorSelector = new KeyboardDesigner.UI.Controls.ColorSelector(this.components);
            this.toolAppearance = new KeyboardDesigner.UI.Controls.CustomizableToolStrip();
            this.toolAppearanceFillColor = new KeyboardDesigner.UI.Controls.ToolStripControlDropDownButton();
            this.fillColorSelector = new KeyboardDesigner.UI.Controls.ColorSelector(this.components);
            this.toolAppearanceFillGradientColor = new KeyboardDesigner.UI.Controls.ToolStripControlDropDownButton();
            this.gradientColorSelector = new KeyboardDesigner.UI.Controls.ColorSelector(this.components);
            this.toolAppearanceFillGradientStyle = new KeyboardDesigner.UI.Controls.ToolStripEnumDropDownButton();
            this.toolAppearanceBackImageLayout = new KeyboardDesigner.UI.Controls.ToolStripEnumDropDownButton();
            this.toolAppearanceBackgroundImage = new System.Windows.Forms.ToolStripButton();
            this.tabKeyboard = new KeyboardDesigner.UI.KeyboardUI.KeyboardTabControl();
            System.Windows.Forms.ToolStripMenuItem testToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem exitToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem toolViewZoomToActual = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.Timer timerCleanUp = new System.Windows.Forms.Timer(this.components);
            System.Windows.Forms.ToolStripMenuItem toolViewZoomIn = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem toolViewZoomOut = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem toolViewZoomFit = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem toolViewZoomFitWidth = new System.Windows.Forms.ToolStripMenuItem();
            System.Windows.Forms.ToolStripMenuItem toolViewZoomFitHeight = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuTree.SuspendLayout();
            this.contextMenuEdit.SuspendLayout();
            this.contextToolbars.SuspendLayout();
            this.menuMain.SuspendLayout();
            this.toolStatus.SuspendLayout();
            this.contextMenuKeyboard.SuspendLayout();
            this.layoutPanelMain.SuspendLayout();
            this.panelStrips.SuspendLayout();
            this.toolMain.SuspendLayout();
            this.toolFormatting.SuspendLayout();
            this.toolBorder.SuspendLayout();
            this.toolAppearance.SuspendLayout();
            this.SuspendLayout();
            // 
            // toolViewZoomTo
            // 
            this.toolViewZoomTo.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolViewZoom10,
            this.toolViewZoom25,
            this.toolViewZoom50,
            this.toolViewZoom75,
            this.toolViewZoom100,
            this.toolViewZoom150,
            this.toolViewZoom200,
            this.toolStripMenuItem500});
            this.toolViewZoomTo.Name = "toolViewZoomTo";
            this.toolViewZoomTo.Size = new System.Drawing.Size(242, 26);
            this.toolViewZoomTo.Text = "ZOOM TO";
            // 
            // toolViewZoom10
            // 
            this.toolViewZoom10.Name = "toolViewZoom10";
            this.toolViewZoom10.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom10.Text = "10%";
            this.toolViewZoom10.Click += new System.EventHandler(this.toolViewZoom10_Click);
            // 
            // toolViewZoom25
            // 
            this.toolViewZoom25.Name = "toolViewZoom25";
            this.toolViewZoom25.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom25.Text = "25%";
            this.toolViewZoom25.Click += new System.EventHandler(this.toolViewZoom25_Click);
            // 
            // toolViewZoom50
            // 
            this.toolViewZoom50.Name = "toolViewZoom50";
            this.toolViewZoom50.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom50.Text = "50%";
            this.toolViewZoom50.Click += new System.EventHandler(this.toolViewZoom50_Click);
            // 
            // toolViewZoom75
            // 
            this.toolViewZoom75.Name = "toolViewZoom75";
            this.toolViewZoom75.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom75.Text = "75%";
            this.toolViewZoom75.Click += new System.EventHandler(this.toolViewZoom75_Click);
            // 
            // toolViewZoom100
            // 
            this.toolViewZoom100.Name = "toolViewZoom100";
            this.toolViewZoom100.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom100.Text = "100%";
            this.toolViewZoom100.Click += new System.EventHandler(this.toolViewZoom100_Click);
            // 
            // toolViewZoom150
            // 
            this.toolViewZoom150.Name = "toolViewZoom150";
            this.toolViewZoom150.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom150.Text = "150%";
            this.toolViewZoom150.Click += new System.EventHandler(this.toolViewZoom150_Click);
            // 
            // toolViewZoom200
            // 
            this.toolViewZoom200.Name = "toolViewZoom200";
            this.toolViewZoom200.Size = new System.Drawing.Size(120, 26);
            this.toolViewZoom200.Text = "200%";
            this.toolViewZoom200.Click += new System.EventHandler(this.toolViewZoom200_Click);
            // 
            // toolStripMenuItem500
            // 
            this.toolStripMenuItem500.Name = "toolStripMenuItem500";
            this.toolStripMenuItem500.Size = new System.Drawing.Size(120, 26);
            this.toolStripMenuItem500.Text = "500%";
            this.toolStripMenuItem500.Click += new System.EventHandler(this.toolStripMenuItem500_Click);
            // 
            // contextMenuTree
            // 
            this.contextMenuTree.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.contextMenuTree.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.contextMenuTreeUnAssign,
            this.contextMenuTreeDelete,
            this.contextMenuTreeRename,
            this.contextMenuTreeEdit});
            this.contextMenuTree.Name = "contextMenuTree";
            this.contextMenuTree.Size = new System.Drawing.Size(203, 100);
            this.contextMenuTree.Opening += new System.ComponentModel.CancelEventHandler(this.contextMenuTree_Opening);
            // 
            // contextMenuTreeUnAssign
            // 
            this.contextMenuTreeUnAssign.Name = "contextMenuTreeUnAssign";
            this.contextMenuTreeUnAssign.Size = new System.Drawing.Size(202, 24);
            this.contextMenuTreeUnAssign.Text = "UN-ASSIGN MENU";
            this.contextMenuTreeUnAssign.Click += new System.EventHandler(this.contextMenuTreeUnAssign_Click);
            // 
            // contextMenuTreeDelete
            // 
            this.contextMenuTreeDelete.Name = "contextMenuTreeDelete";
            this.contextMenuTreeDelete.Size = new System.Drawing.Size(202, 24);
            this.contextMenuTreeDelete.Text = "DELETE MENU";
            this.contextMenuTreeDelete.Click += new System.EventHandler(this.contextMenuTreeDelete_Click);
            // 
            // contextMenuTreeRename
            // 
            this.contextMenuTreeRename.Name = "contextMenuTreeRename";
            this.contextMenuTreeRename.Size = new System.Drawing.Size(202, 24);
            this.contextMenuTreeRename.Text = "RENAME";
            this.contextMenuTreeRename.Click += new System.EventHandler(this.contextMenuTreeRename_Click);
            // 
            // contextMenuTreeEdit
            // 
            this.contextMenuTreeEdit.Name = "contextMenuTreeEdit";
            this.contextMenuTreeEdit.Size = new System.Drawing.Size(202, 24);
            this.contextMenuTreeEdit.Text = "EDIT";
            this.contextMenuTreeEdit.Click += new System.EventHandler(this.contextMenuTreeEdit_Click);
            // 
            // contextMenuEdit
            // 
            this.contextMenuEdit.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.contextMenuEdit.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.contextMenuEditAssignOperation,
            this.contextMenuEditUnAssign,
            this.contextMenuEditUnAssignOperation,
            this.contextMenuEditMenuOperationSeperator,
            this.contextMenuEditMenuOperation,
            this.contextMenuEditDelete,
            this.toolStripSeparator2,
            this.contextMenuEditCut,
            this.contextMenuEditCopy,
            this.contextMenuEditPaste,
            this.contextMenuEditPasteSpecial,
            this.contextMenuEditClearStyle,
            this.toolStripSeparator11,
            this.contextMenuEditGroupKeys,
            this.contextMenuEditUnGroupKey});
            this.contextMenuEdit.Name = "contextMenuEdit";
            this.contextMenuEdit.Size = new System.Drawing.Size(279, 334);
            this.contextMenuEdit.Closed += new System.Windows.Forms.ToolStripDropDownClosedEventHandler(this.contextMenuEdit_Closed);
            this.contextMenuEdit.Opening += new System.ComponentModel.CancelEventHandler(this.contextMenuEdit_Opening);
            // 
            // contextMenuEditAssignOperation
            // 
            this.contextMenuEditAssignOperation.Name = "contextMenuEditAssignOperation";
            this.contextMenuEditAssignOperation.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditAssignOperation.Text = "ASSIGN CUSTOM OPERATION";
            this.contextMenuEditAssignOperation.Click += new System.EventHandler(this.contextMenuEditAssignOperation_Click);
            // 
            // contextMenuEditUnAssign
            // 
            this.contextMenuEditUnAssign.Name = "contextMenuEditUnAssign";
            this.contextMenuEditUnAssign.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditUnAssign.Text = "UN-ASSIGN SUB MENU";
            this.contextMenuEditUnAssign.Click += new System.EventHandler(this.contextMenuEditUnAssign_Click);
            // 
            // contextMenuEditUnAssignOperation
            // 
            this.contextMenuEditUnAssignOperation.Name = "contextMenuEditUnAssignOperation";
            this.contextMenuEditUnAssignOperation.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditUnAssignOperation.Text = "UN-ASSIGN";
            this.contextMenuEditUnAssignOperation.Click += new System.EventHandler(this.contextMenuEditUnAssignOperation_Click);
            // 
            // contextMenuEditMenuOperationSeperator
            // 
            this.contextMenuEditMenuOperationSeperator.Name = "contextMenuEditMenuOperationSeperator";
            this.contextMenuEditMenuOperationSeperator.Size = new System.Drawing.Size(275, 6);
            // 
            // contextMenuEditMenuOperation
            // 
            this.contextMenuEditMenuOperation.Name = "contextMenuEditMenuOperation";
            this.contextMenuEditMenuOperation.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditMenuOperation.Text = "MENU (304)";
            this.contextMenuEditMenuOperation.Click += new System.EventHandler(this.contextMenuEditMenuOperation_Click);
            // 
            // contextMenuEditDelete
            // 
            this.contextMenuEditDelete.Name = "contextMenuEditDelete";
            this.contextMenuEditDelete.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditDelete.Text = "DELETE SUB MENU";
            this.contextMenuEditDelete.Click += new System.EventHandler(this.contextMenuEditDelete_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(275, 6);
            // 
            // contextMenuEditCut
            // 
            this.contextMenuEditCut.Image = ((System.Drawing.Image)(resources.GetObject("contextMenuEditCut.Image")));
            this.contextMenuEditCut.Name = "contextMenuEditCut";
            this.contextMenuEditCut.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditCut.Text = "&CUT";
            this.contextMenuEditCut.Click += new System.EventHandler(this.contextMenuEditCut_Click);
            // 
            // contextMenuEditCopy
            // 
            this.contextMenuEditCopy.Image = ((System.Drawing.Image)(resources.GetObject("contextMenuEditCopy.Image")));
            this.contextMenuEditCopy.Name = "contextMenuEditCopy";
            this.contextMenuEditCopy.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditCopy.Text = "C&OPY";
            this.contextMenuEditCopy.Click += new System.EventHandler(this.contextMenuEditCopy_Click);
            // 
            // contextMenuEditPaste
            // 
            this.contextMenuEditPaste.Enabled = false;
            this.contextMenuEditPaste.Image = ((System.Drawing.Image)(resources.GetObject("contextMenuEditPaste.Image")));
            this.contextMenuEditPaste.Name = "contextMenuEditPaste";
            this.contextMenuEditPaste.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditPaste.Text = "&PASTE";
            this.contextMenuEditPaste.Click += new System.EventHandler(this.contextMenuEditPaste_Click);
            // 
            // contextMenuEditPasteSpecial
            // 
            this.contextMenuEditPasteSpecial.Enabled = false;
            this.contextMenuEditPasteSpecial.Name = "contextMenuEditPasteSpecial";
            this.contextMenuEditPasteSpecial.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditPasteSpecial.Text = "PASTE SPECIAL";
            this.contextMenuEditPasteSpecial.Click += new System.EventHandler(this.contextMenuEditPasteSpecial_Click);
            // 
            // contextMenuEditClearStyle
            // 
            this.contextMenuEditClearStyle.Name = "contextMenuEditClearStyle";
            this.contextMenuEditClearStyle.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditClearStyle.Text = "CLEAR &STYLE";
            this.contextMenuEditClearStyle.Click += new System.EventHandler(this.contextMenuEditClearStyle_Click);
            // 
            // toolStripSeparator11
            // 
            this.toolStripSeparator11.Name = "toolStripSeparator11";
            this.toolStripSeparator11.Size = new System.Drawing.Size(275, 6);
            // 
            // contextMenuEditGroupKeys
            // 
            this.contextMenuEditGroupKeys.Name = "contextMenuEditGroupKeys";
            this.contextMenuEditGroupKeys.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditGroupKeys.Text = "&GROUP KEYS";
            this.contextMenuEditGroupKeys.Click += new System.EventHandler(this.contextMenuEditGroupKeys_Click);
            // 
            // contextMenuEditUnGroupKey
            // 
            this.contextMenuEditUnGroupKey.Name = "contextMenuEditUnGroupKey";
            this.contextMenuEditUnGroupKey.Size = new System.Drawing.Size(278, 26);
            this.contextMenuEditUnGroupKey.Text = "&UNGROUP KEYS";
            this.contextMenuEditUnGroupKey.Click += new System.EventHandler(this.contextMenuEditUnGroupKey_Click);
            // 
            // toolTip
            // 
            this.toolTip.IsBalloon = true;
            this.toolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info;
            this.toolTip.ToolTipTitle = "PROPERTY GRID";
            // 
            // contextToolbars
            // 
            this.contextToolbars.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.contextToolbars.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            testToolStripMenuItem});
            this.contextToolbars.Name = "contextToolbars";
            this.contextToolbars.Size = new System.Drawing.Size(111, 28);
            this.contextToolbars.Text = "Toolbars";
            this.contextToolbars.Opening += new System.ComponentModel.CancelEventHandler(this.contextToolbars_Opening);
            // 
            // menuMain
            // 
            this.menuMain.ContextMenuStrip = this.contextToolbars;
            this.menuMain.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.menuMain.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolFile,
            this.toolEdit,
            this.toolView,
            this.toolTools,
            this.toolHelp});
            this.menuMain.Location = new System.Drawing.Point(0, 0);
            this.menuMain.Name = "menuMain";
            this.menuMain.Padding = new System.Windows.Forms.Padding(8, 2, 0, 2);
            this.menuMain.Size = new System.Drawing.Size(1151, 30);
            this.menuMain.TabIndex = 0;
            this.menuMain.Visible = false;
            this.menuMain.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.menuMain_ItemClicked);
            // 
            // toolFile
            // 
            this.toolFile.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolFileNew,
            this.toolFileOpen,
            this.toolFileSave,
            this.toolFileSaveAll,
            this.toolFileSaveAs,
            this.toolStripMenuItem1,
            this.toolFileClose,
            this.toolFileCloaseAll,
            this.toolStripMenuItem2,
            this.toolFilePrint,
            this.toolStripMenuItem4,
            exitToolStripMenuItem});
            this.toolFile.Name = "toolFile";
            this.toolFile.Size = new System.Drawing.Size(47, 26);
            this.toolFile.Text = "&FILE";
            // 
            // toolFileNew
            // 
            this.toolFileNew.Image = ((System.Drawing.Image)(resources.GetObject("toolFileNew.Image")));
            this.toolFileNew.Name = "toolFileNew";
            this.toolFileNew.Size = new System.Drawing.Size(154, 26);
            this.toolFileNew.Text = "&NEW ...";
            this.toolFileNew.Click += new System.EventHandler(this.button_New_Click);
            // 
            // toolFileOpen
            // 
            this.toolFileOpen.Image = ((System.Drawing.Image)(resources.GetObject("toolFileOpen.Image")));
            this.toolFileOpen.Name = "toolFileOpen";
            this.toolFileOpen.Size = new System.Drawing.Size(154, 26);
            this.toolFileOpen.Text = "&OPEN ...";
            this.toolFileOpen.Click += new System.EventHandler(this.button_Open_Click);
            // 
            // toolFileSave
            // 
            this.toolFileSave.Image = ((System.Drawing.Image)(resources.GetObject("toolFileSave.Image")));
            this.toolFileSave.Name = "toolFileSave";
            this.toolFileSave.Size = new System.Drawing.Size(154, 26);
            this.toolFileSave.Text = "&SAVE";
            this.toolFileSave.Click += new System.EventHandler(this.button_Save_Click);
            // 
            // toolFileSaveAll
            // 
            this.toolFileSaveAll.Image = ((System.Drawing.Image)(resources.GetObject("toolFileSaveAll.Image")));
            this.toolFileSaveAll.Name = "toolFileSaveAll";
            this.toolFileSaveAll.Size = new System.Drawing.Size(154, 26);
            this.toolFileSaveAll.Text = "SAVE ALL";
            this.toolFileSaveAll.Click += new System.EventHandler(this.toolMainSaveAll_Click);
            // 
            // toolFileSaveAs
            // 
            this.toolFileSaveAs.Name = "toolFileSaveAs";
            this.toolFileSaveAs.Size = new System.Drawing.Size(154, 26);
            this.toolFileSaveAs.Text = "SAVE AS ...";
            this.toolFileSaveAs.Click += new System.EventHandler(this.toolFileSaveAs_Click);
            // 
            // toolStripMenuItem1
            // 
            this.toolStripMenuItem1.Name = "toolStripMenuItem1";
            this.toolStripMenuItem1.Size = new System.Drawing.Size(151, 6);
            // 
            // toolFileClose
            // 
            this.toolFileClose.Name = "toolFileClose";
            this.toolFileClose.Size = new System.Drawing.Size(154, 26);
            this.toolFileClose.Text = "CLOSE";
            this.toolFileClose.Click += new System.EventHandler(this.toolFileClose_Click);
            // 
            // toolFileCloaseAll
            // 
            this.toolFileCloaseAll.Name = "toolFileCloaseAll";
            this.toolFileCloaseAll.Size = new System.Drawing.Size(154, 26);
            this.toolFileCloaseAll.Text = "CLOSE ALL";
            this.toolFileCloaseAll.Click += new System.EventHandler(this.toolFileCloaseAll_Click);
            // 
            // toolStripMenuItem2
            // 
            this.toolStripMenuItem2.Name = "toolStripMenuItem2";
            this.toolStripMenuItem2.Size = new System.Drawing.Size(151, 6);
            // 
            // toolFilePrint
            // 
            this.toolFilePrint.Image = ((System.Drawing.Image)(resources.GetObject("toolFilePrint.Image")));
            this.toolFilePrint.Name = "toolFilePrint";
            this.toolFilePrint.Size = new System.Drawing.Size(154, 26);
            this.toolFilePrint.Text = "PRINT";
            this.toolFilePrint.Click += new System.EventHandler(this.button_Print_Click);
            // 
            // toolStripMenuItem4
            // 
            this.toolStripMenuItem4.Name = "toolStripMenuItem4";
            this.toolStripMenuItem4.Size = new System.Drawing.Size(151, 6);
            // 
            // toolEdit
            // 
            this.toolEdit.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolEditCut,
            this.toolEditCopy,
            this.toolEditPaste,
            this.toolEditPasteSpecial,
            this.toolStripMenuItem5,
            this.toolEditUndo,
            this.toolEditRedo});
            this.toolEdit.Name = "toolEdit";
            this.toolEdit.Size = new System.Drawing.Size(52, 26);
            this.toolEdit.Text = "&EDIT";
            this.toolEdit.DropDownOpening += new System.EventHandler(this.toolEdit_DropDownOpening);
            // 
            // toolEditCut
            // 
            this.toolEditCut.Image = ((System.Drawing.Image)(resources.GetObject("toolEditCut.Image")));
            this.toolEditCut.Name = "toolEditCut";
            this.toolEditCut.Size = new System.Drawing.Size(183, 26);
            this.toolEditCut.Text = "&CUT";
            this.toolEditCut.Click += new System.EventHandler(this.toolEditCut_Click);
            // 
            // toolEditCopy
            // 
            this.toolEditCopy.Image = ((System.Drawing.Image)(resources.GetObject("toolEditCopy.Image")));
            this.toolEditCopy.Name = "toolEditCopy";
            this.toolEditCopy.Size = new System.Drawing.Size(183, 26);
            this.toolEditCopy.Text = "C&OPY";
            this.toolEditCopy.Click += new System.EventHandler(this.toolEditCopy_Click);
            // 
            // toolEditPaste
            // 
            this.toolEditPaste.Image = ((System.Drawing.Image)(resources.GetObject("toolEditPaste.Image")));
            this.toolEditPaste.Name = "toolEditPaste";
            this.toolEditPaste.Size = new System.Drawing.Size(183, 26);
            this.toolEditPaste.Text = "&PASTE";
            this.toolEditPaste.Click += new System.EventHandler(this.toolEditPaste_Click);
            // 
            // toolEditPasteSpecial
            // 
            this.toolEditPasteSpecial.Name = "toolEditPasteSpecial";
            this.toolEditPasteSpecial.Size = new System.Drawing.Size(183, 26);
            this.toolEditPasteSpecial.Text = "PASTE SPECIAL";
            this.toolEditPasteSpecial.ToolTipText = "PASTE SPECIAL";
            this.toolEditPasteSpecial.Click += new System.EventHandler(this.toolEditPasteSpecial_Click);
            // 
            // toolStripMenuItem5
            // 
            this.toolStripMenuItem5.Name = "toolStripMenuItem5";
            this.toolStripMenuItem5.Size = new System.Drawing.Size(180, 6);
            // 
            // toolEditUndo
            // 
            this.toolEditUndo.Image = ((System.Drawing.Image)(resources.GetObject("toolEditUndo.Image")));
            this.toolEditUndo.Name = "toolEditUndo";
            this.toolEditUndo.Size = new System.Drawing.Size(183, 26);
            this.toolEditUndo.Text = "UNDO";
            this.toolEditUndo.Click += new System.EventHandler(this.buttonUndo_Click);
            // 
            // toolEditRedo
            // 
            this.toolEditRedo.Image = ((System.Drawing.Image)(resources.GetObject("toolEditRedo.Image")));
            this.toolEditRedo.Name = "toolEditRedo";
            this.toolEditRedo.Size = new System.Drawing.Size(183, 26);
            this.toolEditRedo.Text = "REDO";
            this.toolEditRedo.Click += new System.EventHandler(this.buttonRedo_Click);
            // 
            // toolView
            // 
            this.toolView.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            toolViewZoomIn,
            toolViewZoomOut,
            this.toolViewZoomTo,
            this.toolStripMenuItem3,
            toolViewZoomFit,
            toolViewZoomToActual,
            toolViewZoomFitWidth,
            toolViewZoomFitHeight,
            this.toolStripSeparator8,
            this.toolViewToolbars,
            this.toolViewShowKeyDecoration,
            this.toolViewDimension});
            this.toolView.Name = "toolView";
            this.toolView.Size = new System.Drawing.Size(56, 26);
            this.toolView.Text = "&VIEW";
            this.toolView.DropDownOpening += new System.EventHandler(this.toolViewToolbars_DropDownOpening);
            // 
            // toolStripMenuItem3
            // 
            this.toolStripMenuItem3.Name = "toolStripMenuItem3";
            this.toolStripMenuItem3.Size = new System.Drawing.Size(239, 6);
            // 
            // toolStripSeparator8
            // 
            this.toolStripSeparator8.Name = "toolStripSeparator8";
            this.toolStripSeparator8.Size = new System.Drawing.Size(239, 6);
            // 
            // toolViewToolbars
            // 
            this.toolViewToolbars.Name = "toolViewToolbars";
            this.toolViewToolbars.Size = new System.Drawing.Size(242, 26);
            this.toolViewToolbars.Text = "TOOLBARS";
            // 
            // toolViewShowKeyDecoration
            // 
            this.toolViewShowKeyDecoration.Name = "toolViewShowKeyDecoration";
            this.toolViewShowKeyDecoration.Size = new System.Drawing.Size(242, 26);
            this.toolViewShowKeyDecoration.Text = "HIDE KEY DECORATION";
            this.toolViewShowKeyDecoration.Click += new System.EventHandler(this.toolViewShowKeyDecoration_Click);
            // 
            // toolViewDimension
            // 
            this.toolViewDimension.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolViewDimensionInches,
            this.toolViewDimensionMillimeter});
            this.toolViewDimension.Name = "toolViewDimension";
            this.toolViewDimension.Size = new System.Drawing.Size(242, 26);
            this.toolViewDimension.Text = "DIMENSIONS";
            this.toolViewDimension.DropDownOpening += new System.EventHandler(this.toolViewDimension_DropDownOpening);
            // 
            // toolViewDimensionInches
            // 
            this.toolViewDimensionInches.Name = "toolViewDimensionInches";
            this.toolViewDimensionInches.Size = new System.Drawing.Size(173, 26);
            this.toolViewDimensionInches.Text = "INCHES";
            this.toolViewDimensionInches.Click += new System.EventHandler(this.toolViewDimensionInches_Click);
            // 
            // toolViewDimensionMillimeter
            // 
            this.toolViewDimensionMillimeter.Name = "toolViewDimensionMillimeter";
            this.toolViewDimensionMillimeter.Size = new System.Drawing.Size(173, 26);
            this.toolViewDimensionMillimeter.Text = "MILLIMETERS";
            this.toolViewDimensionMillimeter.Click += new System.EventHandler(this.toolViewDimensionMillimeter_Click);
            // 
            // toolTools
            // 
            this.toolTools.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolToolsLanguages});
            this.toolTools.Name = "toolTools";
            this.toolTools.Size = new System.Drawing.Size(65, 26);
            this.toolTools.Text = "&TOOLS";
            this.toolTools.DropDownOpening += new System.EventHandler(this.toolTools_DropDownOpening);
            // 
            // toolToolsLanguages
            // 
            this.toolToolsLanguages.Name = "toolToolsLanguages";
            this.toolToolsLanguages.Size = new System.Drawing.Size(168, 26);
            this.toolToolsLanguages.Text = "LANGUAGES";
            // 
            // toolHelp
            // 
            this.toolHelp.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.helpToolStripMenuItem});
            this.toolHelp.Name = "toolHelp";
            this.toolHelp.Size = new System.Drawing.Size(55, 26);
            this.toolHelp.Text = "&HELP";
            // 
            // helpToolStripMenuItem
            // 
            this.helpToolStripMenuItem.Name = "helpToolStripMenuItem";
            this.helpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1;
            this.helpToolStripMenuItem.Size = new System.Drawing.Size(140, 26);
            this.helpToolStripMenuItem.Text = "Help";
            this.helpToolStripMenuItem.Click += new System.EventHandler(this.helpToolStripMenuItem_Click);
            // 
            // toolStatus
            // 
            this.toolStatus.Dock = System.Windows.Forms.DockStyle.Fill;
            this.toolStatus.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.toolStatus.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStatusVersion,
            this.toolStatusInfoMessage,
            this.toolStatusProgress});
            this.toolStatus.Location = new System.Drawing.Point(0, 522);
            this.toolStatus.Name = "toolStatus";
            this.toolStatus.Padding = new System.Windows.Forms.Padding(1, 0, 19, 0);
            this.toolStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode;
            this.toolStatus.Size = new System.Drawing.Size(984, 27);
            this.toolStatus.SizingGrip = false;
            this.toolStatus.TabIndex = 1;
            this.toolStatus.Visible = false;
            // 
            // toolStatusVersion
            // 
            this.toolStatusVersion.Name = "toolStatusVersion";
            this.toolStatusVersion.Size = new System.Drawing.Size(0, 22);
            // 
            // toolStatusInfoMessage
            // 
            this.toolStatusInfoMessage.Name = "toolStatusInfoMessage";
            this.toolStatusInfoMessage.Size = new System.Drawing.Size(964, 22);
            this.toolStatusInfoMessage.Spring = true;
            // 
            // toolStatusProgress
            // 
            this.toolStatusProgress.Name = "toolStatusProgress";
            this.toolStatusProgress.Size = new System.Drawing.Size(133, 21);
            this.toolStatusProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            this.toolStatusProgress.Visible = false;
            // 
            // noneToolStripMenuItem
            // 
            this.noneToolStripMenuItem.Name = "noneToolStripMenuItem";
            this.noneToolStripMenuItem.Size = new System.Drawing.Size(110, 22);
            this.noneToolStripMenuItem.Text = "None";
            // 
            // centerToolStripMenuItem
            // 
            this.centerToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.centerToolStripMenuItem.CheckOnClick = true;
            this.centerToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.centerToolStripMenuItem.Name = "centerToolStripMenuItem";
            this.centerToolStripMenuItem.Size = new System.Drawing.Size(118, 22);
            this.centerToolStripMenuItem.Text = "Center";
            this.centerToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.centerToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage;
            // 
            // noneToolStripMenuItem1
            // 
            this.noneToolStripMenuItem1.Name = "noneToolStripMenuItem1";
            this.noneToolStripMenuItem1.Size = new System.Drawing.Size(118, 22);
            this.noneToolStripMenuItem1.Text = "None";
            // 
            // leftToolStripMenuItem
            // 
            this.leftToolStripMenuItem.Name = "leftToolStripMenuItem";
            this.leftToolStripMenuItem.Size = new System.Drawing.Size(118, 22);
            this.leftToolStripMenuItem.Text = "Left";
            // 
            // contextMenuKeyboard
            // 
            this.contextMenuKeyboard.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.contextMenuKeyboard.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.contextMenuKeyboardAddKey,
            this.contextMenuKeyboardRemoveKey});
            this.contextMenuKeyboard.Name = "contextKeyboard";
            this.contextMenuKeyboard.Size = new System.Drawing.Size(166, 52);
            // 
            // contextMenuKeyboardAddKey
            // 
            this.contextMenuKeyboardAddKey.Name = "contextMenuKeyboardAddKey";
            this.contextMenuKeyboardAddKey.Size = new System.Drawing.Size(165, 24);
            this.contextMenuKeyboardAddKey.Text = "&ADD KEY";
            this.contextMenuKeyboardAddKey.Click += new System.EventHandler(this.addKeyToolStripMenuItem_Click);
            // 
            // contextMenuKeyboardRemoveKey
            // 
            this.contextMenuKeyboardRemoveKey.Name = "contextMenuKeyboardRemoveKey";
            this.contextMenuKeyboardRemoveKey.Size = new System.Drawing.Size(165, 24);
            this.contextMenuKeyboardRemoveKey.Text = "&REMOVE KEY";
            this.contextMenuKeyboardRemoveKey.Click += new System.EventHandler(this.removeKeyToolStripMenuItem_Click);
            // 
            // layoutPanelMain
            // 
            this.layoutPanelMain.ColumnCount = 1;
            this.layoutPanelMain.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.layoutPanelMain.Controls.Add(this.toolStatus, 0, 3);
            this.layoutPanelMain.Controls.Add(this.panelStrips, 0, 1);
            this.layoutPanelMain.Controls.Add(this.menuMain, 0, 0);
            this.layoutPanelMain.Controls.Add(this.tabKeyboard, 0, 2);
            this.layoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.layoutPanelMain.Location = new System.Drawing.Point(0, 0);
            this.layoutPanelMain.Margin = new System.Windows.Forms.Padding(4);
            this.layoutPanelMain.Name = "layoutPanelMain";
            this.layoutPanelMain.RowCount = 4;
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25F));
            this.layoutPanelMain.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25F));
            this.layoutPanelMain.Size = new System.Drawing.Size(1151, 549);
            this.layoutPanelMain.TabIndex = 0;
            // 
            // panelStrips
            // 
            this.panelStrips.AutoSize = true;
            this.panelStrips.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelStrips.Controls.Add(this.toolMain);
            this.panelStrips.Controls.Add(this.toolFormatting);
            this.panelStrips.Controls.Add(this.toolBorder);
            this.panelStrips.Controls.Add(this.toolAppearance);
            this.panelStrips.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelStrips.Location = new System.Drawing.Point(0, 0);
            this.panelStrips.Margin = new System.Windows.Forms.Padding(0);
            this.panelStrips.Name = "panelStrips";
            this.panelStrips.Size = new System.Drawing.Size(1151, 86);
            this.panelStrips.TabIndex = 2;
            // 
            // toolMain
            // 
            this.toolMain.AllowDrop = true;
            this.toolMain.Dock = System.Windows.Forms.DockStyle.None;
            this.toolMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.toolMain.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.toolMain.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolMainNew,
            this.toolMainOpen,
            this.toolMainSave,
            this.toolMainPrint,
            this.toolStripSeparator1,
            this.toolMainCut,
            this.toolMainCopy,
            this.toolMainPaste,
            this.toolStripSeparator10,
            this.toolMainUndo,
            this.toolMainRedo,
            this.toolStripSeparator3,
            this.toolZoomCombo,
            this.toolMainZoomFit,
            this.toolMainZoomIn,
            this.toolMainZoomOut,
            this.toolStripSeparator5,
            this.toolMainAutoSizeText,
            this.toolShowKeyDecoration});
            this.toolMain.Location = new System.Drawing.Point(0, 0);
            this.toolMain.Name = "toolMain";
            this.toolMain.Size = new System.Drawing.Size(455, 31);
            this.toolMain.TabIndex = 0;
            this.toolMain.BeforeItemClick += new System.EventHandler(this.toolMain_BeforeItemClick);
            // 
            // toolMainNew
            // 
            this.toolMainNew.AllowDrop = true;
            this.toolMainNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainNew.Image = ((System.Drawing.Image)(resources.GetObject("toolMainNew.Image")));
            this.toolMainNew.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainNew.Name = "toolMainNew";
            this.toolMainNew.Size = new System.Drawing.Size(24, 28);
            this.toolMainNew.ToolTipText = "NEW DESIGN";
            this.toolMainNew.Click += new System.EventHandler(this.button_New_Click);
            // 
            // toolMainOpen
            // 
            this.toolMainOpen.AllowDrop = true;
            this.toolMainOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainOpen.Image = ((System.Drawing.Image)(resources.GetObject("toolMainOpen.Image")));
            this.toolMainOpen.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainOpen.Name = "toolMainOpen";
            this.toolMainOpen.Size = new System.Drawing.Size(24, 28);
            this.toolMainOpen.ToolTipText = "OPEN DESIGN";
            this.toolMainOpen.Click += new System.EventHandler(this.button_Open_Click);
            // 
            // toolMainSave
            // 
            this.toolMainSave.AllowDrop = true;
            this.toolMainSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainSave.Image = ((System.Drawing.Image)(resources.GetObject("toolMainSave.Image")));
            this.toolMainSave.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainSave.Name = "toolMainSave";
            this.toolMainSave.Size = new System.Drawing.Size(24, 28);
            this.toolMainSave.ToolTipText = "SAVE DESIGN";
            this.toolMainSave.Click += new System.EventHandler(this.button_Save_Click);
            // 
            // toolMainPrint
            // 
            this.toolMainPrint.AllowDrop = true;
            this.toolMainPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainPrint.Image = ((System.Drawing.Image)(resources.GetObject("toolMainPrint.Image")));
            this.toolMainPrint.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainPrint.Name = "toolMainPrint";
            this.toolMainPrint.Size = new System.Drawing.Size(24, 28);
            this.toolMainPrint.ToolTipText = "PRINT";
            this.toolMainPrint.Click += new System.EventHandler(this.button_Print_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.AllowDrop = true;
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 31);
            // 
            // toolMainCut
            // 
            this.toolMainCut.AllowDrop = true;
            this.toolMainCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainCut.Image = ((System.Drawing.Image)(resources.GetObject("toolMainCut.Image")));
            this.toolMainCut.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainCut.Name = "toolMainCut";
            this.toolMainCut.Size = new System.Drawing.Size(24, 28);
            this.toolMainCut.ToolTipText = "CUT";
            this.toolMainCut.Click += new System.EventHandler(this.toolEditCut_Click);
            // 
            // toolMainCopy
            // 
            this.toolMainCopy.AllowDrop = true;
            this.toolMainCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainCopy.Image = ((System.Drawing.Image)(resources.GetObject("toolMainCopy.Image")));
            this.toolMainCopy.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainCopy.Name = "toolMainCopy";
            this.toolMainCopy.Size = new System.Drawing.Size(24, 28);
            this.toolMainCopy.ToolTipText = "COPY";
            this.toolMainCopy.Click += new System.EventHandler(this.toolEditCopy_Click);
            // 
            // toolMainPaste
            // 
            this.toolMainPaste.AllowDrop = true;
            this.toolMainPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainPaste.Image = ((System.Drawing.Image)(resources.GetObject("toolMainPaste.Image")));
            this.toolMainPaste.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainPaste.Name = "toolMainPaste";
            this.toolMainPaste.Size = new System.Drawing.Size(24, 28);
            this.toolMainPaste.ToolTipText = "PASTE";
            this.toolMainPaste.Click += new System.EventHandler(this.toolEditPaste_Click);
            // 
            // toolStripSeparator10
            // 
            this.toolStripSeparator10.AllowDrop = true;
            this.toolStripSeparator10.Name = "toolStripSeparator10";
            this.toolStripSeparator10.Size = new System.Drawing.Size(6, 31);
            // 
            // toolMainUndo
            // 
            this.toolMainUndo.AllowDrop = true;
            this.toolMainUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainUndo.Image = ((System.Drawing.Image)(resources.GetObject("toolMainUndo.Image")));
            this.toolMainUndo.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainUndo.Name = "toolMainUndo";
            this.toolMainUndo.Size = new System.Drawing.Size(24, 28);
            this.toolMainUndo.ToolTipText = "UNDO";
            this.toolMainUndo.Click += new System.EventHandler(this.buttonUndo_Click);
            // 
            // toolMainRedo
            // 
            this.toolMainRedo.AllowDrop = true;
            this.toolMainRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainRedo.Image = ((System.Drawing.Image)(resources.GetObject("toolMainRedo.Image")));
            this.toolMainRedo.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainRedo.Name = "toolMainRedo";
            this.toolMainRedo.Size = new System.Drawing.Size(24, 28);
            this.toolMainRedo.ToolTipText = "REDO";
            this.toolMainRedo.Click += new System.EventHandler(this.buttonRedo_Click);
            // 
            // toolStripSeparator3
            // 
            this.toolStripSeparator3.AllowDrop = true;
            this.toolStripSeparator3.Name = "toolStripSeparator3";
            this.toolStripSeparator3.Size = new System.Drawing.Size(6, 31);
            // 
            // toolZoomCombo
            // 
            this.toolZoomCombo.AllowDrop = true;
            this.toolZoomCombo.Name = "toolZoomCombo";
            this.toolZoomCombo.Size = new System.Drawing.Size(92, 28);
            this.toolZoomCombo.ToolTipText = "ZOOM";
            this.toolZoomCombo.ZoomChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ZoomChangedEventArgs>(this.toolZoomCombo_ZoomChanged);
            // 
            // toolMainZoomFit
            // 
            this.toolMainZoomFit.AllowDrop = true;
            this.toolMainZoomFit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainZoomFit.Image = ((System.Drawing.Image)(resources.GetObject("toolMainZoomFit.Image")));
            this.toolMainZoomFit.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainZoomFit.Name = "toolMainZoomFit";
            this.toolMainZoomFit.Size = new System.Drawing.Size(24, 28);
            this.toolMainZoomFit.ToolTipText = "ZOOM FIT SCREEN";
            this.toolMainZoomFit.Click += new System.EventHandler(this.button_ZoomFit_Click);
            // 
            // toolMainZoomIn
            // 
            this.toolMainZoomIn.AllowDrop = true;
            this.toolMainZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainZoomIn.Image = ((System.Drawing.Image)(resources.GetObject("toolMainZoomIn.Image")));
            this.toolMainZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainZoomIn.Name = "toolMainZoomIn";
            this.toolMainZoomIn.Size = new System.Drawing.Size(24, 28);
            this.toolMainZoomIn.ToolTipText = "ZOOM IN";
            this.toolMainZoomIn.Click += new System.EventHandler(this.button_ZoomIn_Click);
            // 
            // toolMainZoomOut
            // 
            this.toolMainZoomOut.AllowDrop = true;
            this.toolMainZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolMainZoomOut.Image = ((System.Drawing.Image)(resources.GetObject("toolMainZoomOut.Image")));
            this.toolMainZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainZoomOut.Name = "toolMainZoomOut";
            this.toolMainZoomOut.Size = new System.Drawing.Size(24, 28);
            this.toolMainZoomOut.ToolTipText = "ZOOM OUT";
            this.toolMainZoomOut.Click += new System.EventHandler(this.button_ZoomOut_Click);
            // 
            // toolStripSeparator5
            // 
            this.toolStripSeparator5.AllowDrop = true;
            this.toolStripSeparator5.Name = "toolStripSeparator5";
            this.toolStripSeparator5.Size = new System.Drawing.Size(6, 31);
            // 
            // toolMainAutoSizeText
            // 
            this.toolMainAutoSizeText.AllowDrop = true;
            this.toolMainAutoSizeText.CheckOnClick = true;
            this.toolMainAutoSizeText.Image = ((System.Drawing.Image)(resources.GetObject("toolMainAutoSizeText.Image")));
            this.toolMainAutoSizeText.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolMainAutoSizeText.Name = "toolMainAutoSizeText";
            this.toolMainAutoSizeText.Size = new System.Drawing.Size(24, 28);
            this.toolMainAutoSizeText.ToolTipText = "AUTO FIT TEXT";
            this.toolMainAutoSizeText.Click += new System.EventHandler(this.button_AutoSizeText_Click);
            // 
            // toolShowKeyDecoration
            // 
            this.toolShowKeyDecoration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolShowKeyDecoration.Image = ((System.Drawing.Image)(resources.GetObject("toolShowKeyDecoration.Image")));
            this.toolShowKeyDecoration.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolShowKeyDecoration.Name = "toolShowKeyDecoration";
            this.toolShowKeyDecoration.Size = new System.Drawing.Size(24, 28);
            this.toolShowKeyDecoration.Text = "SHOW/HIDE KEY DECORATIONS";
            this.toolShowKeyDecoration.ToolTipText = "SHOW/HIDE KEY DECORATIONS";
            this.toolShowKeyDecoration.Click += new System.EventHandler(this.toolShowKeyDecoration_Click);
            // 
            // toolFormatting
            // 
            this.toolFormatting.AllowDrop = true;
            this.toolFormatting.Dock = System.Windows.Forms.DockStyle.None;
            this.toolFormatting.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.toolFormatting.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.toolFormatting.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolFormatTextFontFace,
            this.toolFormatTextFontSizePlus,
            this.toolFormatTextFontSizeMinus,
            this.toolFormatTextFontSize,
            this.toolStripSeparator4,
            this.toolFormatTextBold,
            this.toolFormatTextItalic,
            this.toolFormatTextUnderline,
            this.toolFormatTextStrikeOut,
            this.toolStripSeparator9,
            this.toolFormatTextAlign,
            this.toolStripSeparator12,
            this.toolFormatTextColor});
            this.toolFormatting.Location = new System.Drawing.Point(455, 0);
            this.toolFormatting.Name = "toolFormatting";
            this.toolFormatting.Size = new System.Drawing.Size(684, 28);
            this.toolFormatting.TabIndex = 2;
            this.toolFormatting.BeforeItemClick += new System.EventHandler(this.toolMain_BeforeItemClick);
            // 
            // toolFormatTextFontFace
            // 
            this.toolFormatTextFontFace.AllowDrop = true;
            this.toolFormatTextFontFace.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolFormatTextFontFace.Name = "toolFormatTextFontFace";
            this.toolFormatTextFontFace.Size = new System.Drawing.Size(199, 25);
            this.toolFormatTextFontFace.ToolTipText = "FONT NAME";
            this.toolFormatTextFontFace.FontNameChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.FontChangedEventArgs>(this.toolFormatTextFontFace_FontNameChanged);
            // 
            // toolFormatTextFontSizePlus
            // 
            this.toolFormatTextFontSizePlus.AllowDrop = true;
            this.toolFormatTextFontSizePlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.toolFormatTextFontSizePlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextFontSizePlus.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.toolFormatTextFontSizePlus.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextFontSizePlus.Image")));
            this.toolFormatTextFontSizePlus.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextFontSizePlus.Name = "toolFormatTextFontSizePlus";
            this.toolFormatTextFontSizePlus.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextFontSizePlus.Text = "B";
            this.toolFormatTextFontSizePlus.ToolTipText = "INCREASE SIZE";
            this.toolFormatTextFontSizePlus.Click += new System.EventHandler(this.toolFormatTextFontSizePlus_Click);
            // 
            // toolFormatTextFontSizeMinus
            // 
            this.toolFormatTextFontSizeMinus.AllowDrop = true;
            this.toolFormatTextFontSizeMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.toolFormatTextFontSizeMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextFontSizeMinus.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.toolFormatTextFontSizeMinus.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextFontSizeMinus.Image")));
            this.toolFormatTextFontSizeMinus.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextFontSizeMinus.Name = "toolFormatTextFontSizeMinus";
            this.toolFormatTextFontSizeMinus.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextFontSizeMinus.Text = "B";
            this.toolFormatTextFontSizeMinus.ToolTipText = "DECREASE SIZE";
            this.toolFormatTextFontSizeMinus.Click += new System.EventHandler(this.toolFormatTextFontSizeMinus_Click);
            // 
            // toolFormatTextFontSize
            // 
            this.toolFormatTextFontSize.AllowDrop = true;
            this.toolFormatTextFontSize.BackColor = System.Drawing.Color.Transparent;
            this.toolFormatTextFontSize.ConvertUnit = false;
            this.toolFormatTextFontSize.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolFormatTextFontSize.MainForm = null;
            this.toolFormatTextFontSize.Name = "toolFormatTextFontSize";
            this.toolFormatTextFontSize.Size = new System.Drawing.Size(154, 25);
            this.toolFormatTextFontSize.Text = "FONT SIZE";
            this.toolFormatTextFontSize.ToolTipText = "";
            this.toolFormatTextFontSize.Value = ((int?)(0));
            this.toolFormatTextFontSize.ValueChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ValueChangedEventArgs>(this.toolFormatTextFontSize_ValueChanged);
            // 
            // toolStripSeparator4
            // 
            this.toolStripSeparator4.AllowDrop = true;
            this.toolStripSeparator4.Name = "toolStripSeparator4";
            this.toolStripSeparator4.Size = new System.Drawing.Size(6, 28);
            // 
            // toolFormatTextBold
            // 
            this.toolFormatTextBold.AllowDrop = true;
            this.toolFormatTextBold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.toolFormatTextBold.CheckOnClick = true;
            this.toolFormatTextBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextBold.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.toolFormatTextBold.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextBold.Image")));
            this.toolFormatTextBold.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextBold.Name = "toolFormatTextBold";
            this.toolFormatTextBold.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextBold.Text = "B";
            this.toolFormatTextBold.ToolTipText = "BOLD";
            this.toolFormatTextBold.Click += new System.EventHandler(this.toolFormatTextBold_Click);
            // 
            // toolFormatTextItalic
            // 
            this.toolFormatTextItalic.AllowDrop = true;
            this.toolFormatTextItalic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.toolFormatTextItalic.CheckOnClick = true;
            this.toolFormatTextItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextItalic.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.toolFormatTextItalic.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextItalic.Image")));
            this.toolFormatTextItalic.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextItalic.Name = "toolFormatTextItalic";
            this.toolFormatTextItalic.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextItalic.Tag = "I";
            this.toolFormatTextItalic.Text = "I";
            this.toolFormatTextItalic.ToolTipText = "ITALIC";
            this.toolFormatTextItalic.Click += new System.EventHandler(this.toolFormatTextBold_Click);
            // 
            // toolFormatTextUnderline
            // 
            this.toolFormatTextUnderline.AllowDrop = true;
            this.toolFormatTextUnderline.CheckOnClick = true;
            this.toolFormatTextUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextUnderline.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline);
            this.toolFormatTextUnderline.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextUnderline.Image")));
            this.toolFormatTextUnderline.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextUnderline.Name = "toolFormatTextUnderline";
            this.toolFormatTextUnderline.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextUnderline.Text = "U";
            this.toolFormatTextUnderline.ToolTipText = "UNDERLINE";
            this.toolFormatTextUnderline.Click += new System.EventHandler(this.toolFormatTextBold_Click);
            // 
            // toolFormatTextStrikeOut
            // 
            this.toolFormatTextStrikeOut.AllowDrop = true;
            this.toolFormatTextStrikeOut.CheckOnClick = true;
            this.toolFormatTextStrikeOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextStrikeOut.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Strikeout);
            this.toolFormatTextStrikeOut.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextStrikeOut.Image")));
            this.toolFormatTextStrikeOut.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextStrikeOut.Name = "toolFormatTextStrikeOut";
            this.toolFormatTextStrikeOut.Size = new System.Drawing.Size(24, 25);
            this.toolFormatTextStrikeOut.Text = "S";
            this.toolFormatTextStrikeOut.ToolTipText = "STRIKEOUT";
            this.toolFormatTextStrikeOut.Click += new System.EventHandler(this.toolFormatTextBold_Click);
            // 
            // toolStripSeparator9
            // 
            this.toolStripSeparator9.AllowDrop = true;
            this.toolStripSeparator9.Name = "toolStripSeparator9";
            this.toolStripSeparator9.Size = new System.Drawing.Size(6, 28);
            // 
            // toolFormatTextAlign
            // 
            this.toolFormatTextAlign.AllowDrop = true;
            this.toolFormatTextAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolFormatTextAlign.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextAlign.Image")));
            this.toolFormatTextAlign.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolFormatTextAlign.Name = "toolFormatTextAlign";
            this.toolFormatTextAlign.Size = new System.Drawing.Size(34, 25);
            this.toolFormatTextAlign.ToolTipText = "TEXT ALIGNMENT";
            this.toolFormatTextAlign.UIControl = this.toolFormatTextAlignSelector;
            // 
            // toolFormatTextAlignSelector
            // 
            this.toolFormatTextAlignSelector.AutoSize = true;
            this.toolFormatTextAlignSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.toolFormatTextAlignSelector.BackColor = System.Drawing.Color.Transparent;
            this.toolFormatTextAlignSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.toolFormatTextAlignSelector.Location = new System.Drawing.Point(1, 1);
            this.toolFormatTextAlignSelector.Margin = new System.Windows.Forms.Padding(4, 4, 4, 4);
            this.toolFormatTextAlignSelector.MinimumSize = new System.Drawing.Size(100, 100);
            this.toolFormatTextAlignSelector.Name = "toolFormatTextAlignSelector";
            this.toolFormatTextAlignSelector.Size = new System.Drawing.Size(204, 123);
            this.toolFormatTextAlignSelector.TabIndex = 1;
            this.toolFormatTextAlignSelector.AlignmentChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.AlignmentEventArgs>(this.toolFormatTextAlignSelector_AlignmentChanged);
            // 
            // toolStripSeparator12
            // 
            this.toolStripSeparator12.AllowDrop = true;
            this.toolStripSeparator12.Name = "toolStripSeparator12";
            this.toolStripSeparator12.Size = new System.Drawing.Size(6, 28);
            // 
            // toolFormatTextColor
            // 
            this.toolFormatTextColor.AllowDrop = true;
            this.toolFormatTextColor.AutoToolTip = false;
            this.toolFormatTextColor.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolFormatTextColor.Image = ((System.Drawing.Image)(resources.GetObject("toolFormatTextColor.Image")));
            this.toolFormatTextColor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.toolFormatTextColor.Name = "toolFormatTextColor";
            this.toolFormatTextColor.Size = new System.Drawing.Size(132, 25);
            this.toolFormatTextColor.Text = "TEXT COLOUR";
            this.toolFormatTextColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.toolFormatTextColor.UIControl = this.textColorSelector;
            // 
            // textColorSelector
            // 
            this.textColorSelector.AutoSize = true;
            this.textColorSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.textColorSelector.BackColor = System.Drawing.Color.Transparent;
            this.textColorSelector.Color = System.Drawing.Color.Transparent;
            this.textColorSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.textColorSelector.Location = new System.Drawing.Point(1, 1);
            this.textColorSelector.Margin = new System.Windows.Forms.Padding(4, 4, 4, 4);
            this.textColorSelector.MinimumSize = new System.Drawing.Size(150, 250);
            this.textColorSelector.Name = "textColorSelector";
            this.textColorSelector.Size = new System.Drawing.Size(273, 308);
            this.textColorSelector.TabIndex = 2;
            this.textColorSelector.ColorChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ColorEventArgs>(this.toolFormatTextColorSelector_ColorChanged);
            // 
            // toolBorder
            // 
            this.toolBorder.AllowDrop = true;
            this.toolBorder.Dock = System.Windows.Forms.DockStyle.None;
            this.toolBorder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.toolBorder.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.toolBorder.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolBorderStyle,
            this.toolBorderPadding,
            this.toolBorderCornerRadius,
            this.toolBorderWidth,
            this.toolBorderColor});
            this.toolBorder.Location = new System.Drawing.Point(0, 31);
            this.toolBorder.Name = "toolBorder";
            this.toolBorder.Size = new System.Drawing.Size(758, 28);
            this.toolBorder.TabIndex = 3;
            this.toolBorder.BeforeItemClick += new System.EventHandler(this.toolMain_BeforeItemClick);
            // 
            // toolBorderStyle
            // 
            this.toolBorderStyle.AllowDrop = true;
            this.toolBorderStyle.EnumType = typeof(KeyboardDesigner.BL.KB.KeyBorderStyle);
            this.toolBorderStyle.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolBorderStyle.Name = "toolBorderStyle";
            this.toolBorderStyle.Size = new System.Drawing.Size(64, 25);
            this.toolBorderStyle.Text = "SOLID";
            this.toolBorderStyle.ToolTipText = "BORDER STYLE";
            this.toolBorderStyle.ItemClicked += new System.EventHandler<KeyboardDesigner.UI.Controls.EnumDropDownClickEventArgs>(this.toolBorderStyle_ItemClicked);
            // 
            // toolBorderPadding
            // 
            this.toolBorderPadding.AllowDrop = true;
            this.toolBorderPadding.BackColor = System.Drawing.Color.Transparent;
            this.toolBorderPadding.ConvertUnit = true;
            this.toolBorderPadding.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolBorderPadding.MainForm = null;
            this.toolBorderPadding.Name = "toolBorderPadding";
            this.toolBorderPadding.Size = new System.Drawing.Size(146, 25);
            this.toolBorderPadding.Text = "PADDING";
            this.toolBorderPadding.ToolTipText = "";
            this.toolBorderPadding.Value = ((int?)(0));
            this.toolBorderPadding.ValueChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ValueChangedEventArgs>(this.toolBorderPadding_ValueChanged);
            // 
            // toolBorderCornerRadius
            // 
            this.toolBorderCornerRadius.AllowDrop = true;
            this.toolBorderCornerRadius.BackColor = System.Drawing.Color.Transparent;
            this.toolBorderCornerRadius.ConvertUnit = true;
            this.toolBorderCornerRadius.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolBorderCornerRadius.MainForm = null;
            this.toolBorderCornerRadius.Name = "toolBorderCornerRadius";
            this.toolBorderCornerRadius.Size = new System.Drawing.Size(194, 25);
            this.toolBorderCornerRadius.Text = "CORNER RADIUS";
            this.toolBorderCornerRadius.ToolTipText = "";
            this.toolBorderCornerRadius.Value = ((int?)(0));
            this.toolBorderCornerRadius.ValueChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ValueChangedEventArgs>(this.toolBorderCornerRadius_ValueChanged);
            // 
            // toolBorderWidth
            // 
            this.toolBorderWidth.AllowDrop = true;
            this.toolBorderWidth.BackColor = System.Drawing.Color.Transparent;
            this.toolBorderWidth.ConvertUnit = true;
            this.toolBorderWidth.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolBorderWidth.MainForm = null;
            this.toolBorderWidth.Name = "toolBorderWidth";
            this.toolBorderWidth.Size = new System.Drawing.Size(191, 25);
            this.toolBorderWidth.Text = "BORDER WIDTH";
            this.toolBorderWidth.ToolTipText = "";
            this.toolBorderWidth.Value = ((int?)(0));
            this.toolBorderWidth.ValueChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ValueChangedEventArgs>(this.toolBorderWidth_ValueChanged);
            // 
            // toolBorderColor
            // 
            this.toolBorderColor.AllowDrop = true;
            this.toolBorderColor.AutoToolTip = false;
            this.toolBorderColor.Image = ((System.Drawing.Image)(resources.GetObject("toolBorderColor.Image")));
            this.toolBorderColor.Name = "toolBorderColor";
            this.toolBorderColor.Size = new System.Drawing.Size(160, 25);
            this.toolBorderColor.Text = "BORDER COLOUR";
            this.toolBorderColor.UIControl = this.borderColorSelector;
            // 
            // borderColorSelector
            // 
            this.borderColorSelector.AutoSize = true;
            this.borderColorSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.borderColorSelector.BackColor = System.Drawing.Color.Transparent;
            this.borderColorSelector.Color = System.Drawing.Color.Transparent;
            this.borderColorSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.borderColorSelector.Location = new System.Drawing.Point(1, 1);
            this.borderColorSelector.Margin = new System.Windows.Forms.Padding(4, 4, 4, 4);
            this.borderColorSelector.MinimumSize = new System.Drawing.Size(150, 250);
            this.borderColorSelector.Name = "borderColorSelector";
            this.borderColorSelector.Size = new System.Drawing.Size(273, 308);
            this.borderColorSelector.TabIndex = 1;
            this.borderColorSelector.ColorChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ColorEventArgs>(this.toolBorderColorSelector_ColorChanged);
            // 
            // toolAppearance
            // 
            this.toolAppearance.AllowDrop = true;
            this.toolAppearance.Dock = System.Windows.Forms.DockStyle.None;
            this.toolAppearance.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.toolAppearance.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.toolAppearance.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolAppearanceFillColor,
            this.toolAppearanceFillGradientColor,
            this.toolAppearanceFillGradientStyle,
            this.toolAppearanceBackImageLayout,
            this.toolAppearanceBackgroundImage});
            this.toolAppearance.Location = new System.Drawing.Point(0, 59);
            this.toolAppearance.Name = "toolAppearance";
            this.toolAppearance.Size = new System.Drawing.Size(653, 27);
            this.toolAppearance.TabIndex = 4;
            this.toolAppearance.Text = "toolStrip2";
            this.toolAppearance.BeforeItemClick += new System.EventHandler(this.toolMain_BeforeItemClick);
            // 
            // toolAppearanceFillColor
            // 
            this.toolAppearanceFillColor.AllowDrop = true;
            this.toolAppearanceFillColor.AutoToolTip = false;
            this.toolAppearanceFillColor.Image = ((System.Drawing.Image)(resources.GetObject("toolAppearanceFillColor.Image")));
            this.toolAppearanceFillColor.Name = "toolAppearanceFillColor";
            this.toolAppearanceFillColor.Size = new System.Drawing.Size(174, 24);
            this.toolAppearanceFillColor.Text = "GRADIENT COLOUR";
            this.toolAppearanceFillColor.UIControl = this.fillColorSelector;
            // 
            // fillColorSelector
            // 
            this.fillColorSelector.AutoSize = true;
            this.fillColorSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.fillColorSelector.BackColor = System.Drawing.Color.Transparent;
            this.fillColorSelector.Color = System.Drawing.Color.Transparent;
            this.fillColorSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fillColorSelector.Location = new System.Drawing.Point(1, 1);
            this.fillColorSelector.Margin = new System.Windows.Forms.Padding(4, 4, 4, 4);
            this.fillColorSelector.MinimumSize = new System.Drawing.Size(150, 250);
            this.fillColorSelector.Name = "fillColorSelector";
            this.fillColorSelector.Size = new System.Drawing.Size(273, 308);
            this.fillColorSelector.TabIndex = 1;
            this.fillColorSelector.ColorChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ColorEventArgs>(this.toolAppearanceColorSelector_ColorChanged);
            // 
            // toolAppearanceFillGradientColor
            // 
            this.toolAppearanceFillGradientColor.AllowDrop = true;
            this.toolAppearanceFillGradientColor.AutoToolTip = false;
            this.toolAppearanceFillGradientColor.Image = ((System.Drawing.Image)(resources.GetObject("toolAppearanceFillGradientColor.Image")));
            this.toolAppearanceFillGradientColor.Name = "toolAppearanceFillGradientColor";
            this.toolAppearanceFillGradientColor.Size = new System.Drawing.Size(128, 24);
            this.toolAppearanceFillGradientColor.Text = "FILL COLOUR";
            this.toolAppearanceFillGradientColor.UIControl = this.gradientColorSelector;
            // 
            // gradientColorSelector
            // 
            this.gradientColorSelector.AutoSize = true;
            this.gradientColorSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.gradientColorSelector.BackColor = System.Drawing.Color.Transparent;
            this.gradientColorSelector.Color = System.Drawing.Color.Transparent;
            this.gradientColorSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gradientColorSelector.Location = new System.Drawing.Point(1, 1);
            this.gradientColorSelector.Margin = new System.Windows.Forms.Padding(4, 4, 4, 4);
            this.gradientColorSelector.MinimumSize = new System.Drawing.Size(150, 250);
            this.gradientColorSelector.Name = "gradientColorSelector";
            this.gradientColorSelector.Size = new System.Drawing.Size(273, 308);
            this.gradientColorSelector.TabIndex = 1;
            this.gradientColorSelector.ColorChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.ColorEventArgs>(this.toolAppearanceGradientColorSelector_ColorChanged);
            // 
            // toolAppearanceFillGradientStyle
            // 
            this.toolAppearanceFillGradientStyle.AllowDrop = true;
            this.toolAppearanceFillGradientStyle.EnumType = typeof(KeyboardDesigner.BL.KB.KeyGradientStyle);
            this.toolAppearanceFillGradientStyle.Image = ((System.Drawing.Image)(resources.GetObject("toolAppearanceFillGradientStyle.Image")));
            this.toolAppearanceFillGradientStyle.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolAppearanceFillGradientStyle.Name = "toolAppearanceFillGradientStyle";
            this.toolAppearanceFillGradientStyle.Size = new System.Drawing.Size(84, 24);
            this.toolAppearanceFillGradientStyle.Text = "NONE";
            this.toolAppearanceFillGradientStyle.ToolTipText = "GRADIENT STYLE";
            this.toolAppearanceFillGradientStyle.ItemClicked += new System.EventHandler<KeyboardDesigner.UI.Controls.EnumDropDownClickEventArgs>(this.toolAppearanceFillGradientStyle_ItemClicked);
            // 
            // toolAppearanceBackImageLayout
            // 
            this.toolAppearanceBackImageLayout.AllowDrop = true;
            this.toolAppearanceBackImageLayout.EnumType = typeof(KeyboardDesigner.BL.KB.KeyBackImageLayout);
            this.toolAppearanceBackImageLayout.Image = ((System.Drawing.Image)(resources.GetObject("toolAppearanceBackImageLayout.Image")));
            this.toolAppearanceBackImageLayout.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolAppearanceBackImageLayout.Name = "toolAppearanceBackImageLayout";
            this.toolAppearanceBackImageLayout.Size = new System.Drawing.Size(84, 24);
            this.toolAppearanceBackImageLayout.Text = "NONE";
            this.toolAppearanceBackImageLayout.ToolTipText = "BACK IMAGE LAYOUT";
            this.toolAppearanceBackImageLayout.ItemClicked += new System.EventHandler<KeyboardDesigner.UI.Controls.EnumDropDownClickEventArgs>(this.toolAppearanceBackImageLayout_ItemClicked);
            // 
            // toolAppearanceBackgroundImage
            // 
            this.toolAppearanceBackgroundImage.AllowDrop = true;
            this.toolAppearanceBackgroundImage.AutoToolTip = false;
            this.toolAppearanceBackgroundImage.Image = ((System.Drawing.Image)(resources.GetObject("toolAppearanceBackgroundImage.Image")));
            this.toolAppearanceBackgroundImage.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolAppearanceBackgroundImage.Name = "toolAppearanceBackgroundImage";
            this.toolAppearanceBackgroundImage.Size = new System.Drawing.Size(180, 24);
            this.toolAppearanceBackgroundImage.Text = "BACKGROUND IMAGE";
            this.toolAppearanceBackgroundImage.Click += new System.EventHandler(this.toolAppearanceBackgroundImage_Click);
            // 
            // tabKeyboard
            // 
            this.tabKeyboard.AddRemoveVisible = false;
            this.tabKeyboard.AllowDrop = true;
            this.tabKeyboard.BackColor = System.Drawing.SystemColors.Control;
            this.tabKeyboard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.tabKeyboard.CurrentPage = null;
            this.tabKeyboard.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabKeyboard.Location = new System.Drawing.Point(0, 86);
            this.tabKeyboard.Margin = new System.Windows.Forms.Padding(0);
            this.tabKeyboard.MinimumSize = new System.Drawing.Size(266, 123);
            this.tabKeyboard.Name = "tabKeyboard";
            this.tabKeyboard.NextPreviousVisible = false;
            this.tabKeyboard.RowColumnControlVisible = false;
            this.tabKeyboard.Size = new System.Drawing.Size(1151, 463);
            this.tabKeyboard.TabIndex = 0;
            this.tabKeyboard.TabStop = false;
            this.tabKeyboard.SubHeaderButtonClicked += new System.EventHandler<KeyboardDesigner.UI.KeyboardUI.SubHeaderButonClickEventArgs>(this.tabKeyboard_SubHeaderButtonClicked);
            this.tabKeyboard.PageChanged += new System.EventHandler<KeyboardDesigner.UI.KeyboardUI.KeyboardTabPageEventArgs>(this.tabKeyboard_PageChanged);
            this.tabKeyboard.CloseButtonClick += new System.EventHandler<KeyboardDesigner.UI.KeyboardUI.KeyboardTabPageEventArgs>(this.tabKeyboard_CloseButtonClick);
            // 
            // testToolStripMenuItem
            // 
            testToolStripMenuItem.Name = "testToolStripMenuItem";
            testToolStripMenuItem.Size = new System.Drawing.Size(110, 24);
            testToolStripMenuItem.Text = "TEST";
            // 
            // exitToolStripMenuItem
            // 
            exitToolStripMenuItem.Name = "exitToolStripMenuItem";
            exitToolStripMenuItem.Size = new System.Drawing.Size(154, 26);
            exitToolStripMenuItem.Text = "E&XIT";
            exitToolStripMenuItem.Click += new System.EventHandler(this.exitToolStripMenuItem_Click);
            // 
            // toolViewZoomToActual
            // 
            toolViewZoomToActual.Name = "toolViewZoomToActual";
            toolViewZoomToActual.Size = new System.Drawing.Size(242, 26);
            toolViewZoomToActual.Text = "ACTUAL SIZE";
            toolViewZoomToActual.Click += new System.EventHandler(this.toolViewZoom100_Click);
            // 
            // timerCleanUp
            // 
            timerCleanUp.Enabled = true;
            timerCleanUp.Interval = 13294;
            timerCleanUp.Tick += new System.EventHandler(this.timerCleanUp_Tick);
            // 
            // toolViewZoomIn
            // 
            toolViewZoomIn.Image = ((System.Drawing.Image)(resources.GetObject("toolViewZoomIn.Image")));
            toolViewZoomIn.Name = "toolViewZoomIn";
            toolViewZoomIn.Size = new System.Drawing.Size(242, 26);
            toolViewZoomIn.Text = "ZOOM IN";
            toolViewZoomIn.Click += new System.EventHandler(this.button_ZoomIn_Click);
            // 
            // toolViewZoomOut
            // 
            toolViewZoomOut.Image = ((System.Drawing.Image)(resources.GetObject("toolViewZoomOut.Image")));
            toolViewZoomOut.Name = "toolViewZoomOut";
            toolViewZoomOut.Size = new System.Drawing.Size(242, 26);
            toolViewZoomOut.Text = "ZOOM OUT";
            toolViewZoomOut.Click += new System.EventHandler(this.button_ZoomOut_Click);
            // 
            // toolViewZoomFit
            // 
            toolViewZoomFit.Image = ((System.Drawing.Image)(resources.GetObject("toolViewZoomFitScreen.Image")));
            toolViewZoomFit.Name = "toolViewZoomFitScreen";
            toolViewZoomFit.Size = new System.Drawing.Size(242, 26);
            toolViewZoomFit.Text = "FIT PAGE";
            toolViewZoomFit.Click += new System.EventHandler(this.button_ZoomFit_Click);
            // 
            // toolViewZoomFitWidth
            // 
            toolViewZoomFitWidth.Image = ((System.Drawing.Image)(resources.GetObject("toolViewZoomFitWidth.Image")));
            toolViewZoomFitWidth.Name = "toolViewZoomFitWidth";
            toolViewZoomFitWidth.Size = new System.Drawing.Size(242, 26);
            toolViewZoomFitWidth.Text = "FIT WIDTH";
            toolViewZoomFitWidth.Click += new System.EventHandler(this.toolViewZoomFitWidth_Click);
            // 
            // toolViewZoomFitHeight
            // 
            toolViewZoomFitHeight.Image = ((System.Drawing.Image)(resources.GetObject("toolViewZoomFitHeight.Image")));
            toolViewZoomFitHeight.Name = "toolViewZoomFitHeight";
            toolViewZoomFitHeight.Size = new System.Drawing.Size(242, 26);
            toolViewZoomFitHeight.Text = "FIT HEIGHT";
            toolViewZoomFitHeight.Click += new System.EventHandler(this.toolViewZoomFitHeight_Click);
            // 
            // FormKeyboardDesigner
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(8F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.ClientSize = new System.Drawing.Size(1151, 549);
            this.Controls.Add(this.layoutPanelMain);
            this.DoubleBuffered = true;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.KeyPreview = true;
            this.Margin = new System.Windows.Forms.Padding(4);
            this.Name = "FormKeyboardDesigner";
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.TabText = "KEYBOARD DESIGNER";
            this.Text = "KEYBOARD DESIGNER";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.formKeyboardDesigner_FormClosing);
            this.contextMenuTree.ResumeLayout(false);
            this.contextMenuEdit.ResumeLayout(false);
            this.contextToolbars.ResumeLayout(false);
            this.menuMain.ResumeLayout(false);
            this.menuMain.PerformLayout();
            this.toolStatus.ResumeLayout(false);
            this.toolStatus.PerformLayout();
            this.contextMenuKeyboard.ResumeLayout(false);
            this.layoutPanelMain.ResumeLayout(false);
            this.layoutPanelMain.PerformLayout();
            this.panelStrips.ResumeLayout(false);
            this.panelStrips.PerformLayout();
            this.toolMain.ResumeLayout(false);
            this.toolMain.PerformLayout();
            this.toolFormatting.ResumeLayout(false);
            this.toolFormatting.PerformLayout();
            this.toolBorder.ResumeLayout(false);
            this.toolBorder.PerformLayout();
            this.toolAppearance.ResumeLayout(false);
            this.toolAppearance.PerformLayout();
            this.ResumeLayout(false);

        }
    }
}
