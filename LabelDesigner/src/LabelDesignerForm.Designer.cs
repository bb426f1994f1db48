using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Drawing.Printing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Collections.Generic;

using Database;
using LabelDesigner.Controls;
using LabelDesigner.Data;
using LabelDesigner.Fields;
using DevExpress.Utils.Drawing;

namespace LabelDesigner
{
    public partial class LabelDesignerForm : WeifenLuo.WinFormsUI.Docking.DockContent
    {
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager componentResourceManager = new System.ComponentModel.ComponentResourceManager(typeof(LabelDesignerForm));
            this.firstToolBarButton = new System.Windows.Forms.ToolBarButton();
            this.printPreviewTBButton = new System.Windows.Forms.ToolBarButton();
            this.tracingImageToolBarButton = new System.Windows.Forms.ToolBarButton();
            this.removeTracingImageToolBarButton = new System.Windows.Forms.ToolBarButton();
            this.rulerTBButton = new System.Windows.Forms.ToolBarButton();
            this.lastToolBarButton = new System.Windows.Forms.ToolBarButton();
            this.statusBar1 = new System.Windows.Forms.StatusBar();
            this.LabelSizeStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.CursorPositionStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.ZoomLevelStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.LabelStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.FieldNameStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.ScaleStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.PrinterStatusBarPanel = new System.Windows.Forms.StatusBarPanel();
            this.mainDockPanel = new WeifenLuo.WinFormsUI.Docking.DockPanel();
            this.mainMenuStrip = new System.Windows.Forms.MenuStrip();
            this.fileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.newLabelToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.newStationeryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.editStationeryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.openToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.closeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.closeToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.saveExitToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.saveToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.saveAsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.saveToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.printToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.printToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.exitToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.convertDesignToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.editToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.undoToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.undoToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.cutToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.copyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.pasteToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.deleteToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.deleteToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.selectAllToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.selectAllToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.sendToBackToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.bringToFrontToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.brintToFrontToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.resizeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.widthToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.heightToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.bothToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.alignmentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.alignLeftToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.alignRightToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.alignTopToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.alignBottomToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.moveToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.leftToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.rightToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.upToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.downToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.moveToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.horizontalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.equalHorizontalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.increaseHorizontalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.decreaseHorizontalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.removeHorizontalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.verticalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.equalVerticalSpacingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.increaseVerticalSpacingToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.decreaseVerticalSpacingToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.removeVerticalSpacingToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.viewToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.zoomActualToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.zoomInToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.zoomOutToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.fitPageToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.fitWidthToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.fitHeightToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.zoomToToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._10PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._25PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._50PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._75PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._100PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._150PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._200PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this._500PercentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.zoomToToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.touchModeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.snapToGridToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.gridSetupToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.aboutToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.mainToolStripContainer = new System.Windows.Forms.ToolStripContainer();
            this.fileToolStrip = new System.Windows.Forms.ToolStrip();
            this.newLabelToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.saveToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.openToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.newStationeryToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.editStationeryToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.closeToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.saveExitToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.saveAsToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.exitToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.printToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.editToolStrip = new System.Windows.Forms.ToolStrip();
            this.undoToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.cutToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.copyToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.pasteToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.selectAllToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.resizeToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.sameWidthToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.sameHeightToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.nudgeLeftToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.nudgeRightToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.nudgeUpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.nudgeDownToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.viewToolStrip = new System.Windows.Forms.ToolStrip();
            this.zoomOutToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.zoomInToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.zoomActualToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.zoomToToolStripButton = new System.Windows.Forms.ToolStripDropDownButton();
            this._10PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._25PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._50PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._75PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._100PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._150PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._200PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this._500PercentToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this.fitPageToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this.fitWidthToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this.fitHeightToolStripButton = new System.Windows.Forms.ToolStripMenuItem();
            this.touchModeToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.snapToGridToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.gridSetupToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.formatToolStrip = new System.Windows.Forms.ToolStrip();
            this.alignLeftToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.alignRightToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.alignTopToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.alignBottomToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.horizontalMiddleToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.verticalMiddleToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.equalHorizontalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.increaseHorizontalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.decreaseHorizontalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.removeHorizontalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.equalVerticalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.increaseVerticalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.decreaseVerticalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.removeVerticalSpacingToolStripButton = new System.Windows.Forms.ToolStripButton();
            ((System.ComponentModel.ISupportInitialize)(this.LabelSizeStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CursorPositionStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ZoomLevelStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.LabelStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.FieldNameStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ScaleStatusBarPanel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PrinterStatusBarPanel)).BeginInit();
            this.mainMenuStrip.SuspendLayout();
            this.mainToolStripContainer.ContentPanel.SuspendLayout();
            this.mainToolStripContainer.TopToolStripPanel.SuspendLayout();
            this.mainToolStripContainer.SuspendLayout();
            this.fileToolStrip.SuspendLayout();
            this.editToolStrip.SuspendLayout();
            this.viewToolStrip.SuspendLayout();
            this.formatToolStrip.SuspendLayout();
            this.SuspendLayout();
            // 
            // firstToolBarButton
            // 
            this.firstToolBarButton.ImageIndex = 0;
            this.firstToolBarButton.Name = "firstToolBarButton";
            this.firstToolBarButton.Tag = "Previous";
            this.firstToolBarButton.Visible = false;
            // 
            // printPreviewTBButton
            // 
            this.printPreviewTBButton.Enabled = false;
            this.printPreviewTBButton.ImageIndex = WM_SETREDRAW;
            this.printPreviewTBButton.Name = "printPreviewTBButton";
            this.printPreviewTBButton.Tag = "Print Preview";
            // 
            // tracingImageToolBarButton
            // 
            this.tracingImageToolBarButton.Enabled = false;
            this.tracingImageToolBarButton.ImageIndex = 18;
            this.tracingImageToolBarButton.Name = "tracingImageToolBarButton";
            this.tracingImageToolBarButton.Tag = "Tracing Image";
            // 
            // removeTracingImageToolBarButton
            // 
            this.removeTracingImageToolBarButton.Enabled = false;
            this.removeTracingImageToolBarButton.ImageIndex = 19;
            this.removeTracingImageToolBarButton.Name = "removeTracingImageToolBarButton";
            this.removeTracingImageToolBarButton.Tag = "Remove Tracing Image";
            // 
            // rulerTBButton
            // 
            this.rulerTBButton.ImageIndex = 22;
            this.rulerTBButton.Name = "rulerTBButton";
            this.rulerTBButton.Pushed = true;
            this.rulerTBButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton;
            this.rulerTBButton.Tag = "Ruler";
            // 
            // lastToolBarButton
            // 
            this.lastToolBarButton.ImageIndex = 49;
            this.lastToolBarButton.Name = "lastToolBarButton";
            this.lastToolBarButton.Tag = "";
            this.lastToolBarButton.Visible = false;
            // 
            // statusBar1
            // 
            this.statusBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.statusBar1.Location = new System.Drawing.Point(0, 449);
            this.statusBar1.Name = "statusBar1";
            this.statusBar1.Panels.AddRange(new System.Windows.Forms.StatusBarPanel[] {
            this.LabelSizeStatusBarPanel,
            this.CursorPositionStatusBarPanel,
            this.ZoomLevelStatusBarPanel,
            this.LabelStatusBarPanel,
            this.FieldNameStatusBarPanel,
            this.ScaleStatusBarPanel,
            this.PrinterStatusBarPanel});
            this.statusBar1.ShowPanels = true;
            this.statusBar1.Size = new System.Drawing.Size(892, 22);
            this.statusBar1.SizingGrip = false;
            this.statusBar1.TabIndex = WM_SETREDRAW;
            this.statusBar1.MouseLeave += new System.EventHandler(this.statusBar1_Leave);
            // 
            // LabelSizeStatusBarPanel
            // 
            this.LabelSizeStatusBarPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents;
            this.LabelSizeStatusBarPanel.Name = "LabelSizeStatusBarPanel";
            this.LabelSizeStatusBarPanel.Text = "Label Size :";
            this.LabelSizeStatusBarPanel.ToolTipText = "Label Size";
            this.LabelSizeStatusBarPanel.Width = 73;
            // 
            // CursorPositionStatusBarPanel
            // 
            this.CursorPositionStatusBarPanel.MinWidth = 120;
            this.CursorPositionStatusBarPanel.Name = "CursorPositionStatusBarPanel";
            this.CursorPositionStatusBarPanel.Text = "Position : 100.0, 100.0";
            this.CursorPositionStatusBarPanel.ToolTipText = "Cursor Position";
            this.CursorPositionStatusBarPanel.Width = 120;
            // 
            // ZoomLevelStatusBarPanel
            // 
            this.ZoomLevelStatusBarPanel.Name = "ZoomLevelStatusBarPanel";
            this.ZoomLevelStatusBarPanel.Text = "Zoom : 100%";
            this.ZoomLevelStatusBarPanel.ToolTipText = "Zoom level";
            this.ZoomLevelStatusBarPanel.Width = 81;
            // 
            // LabelStatusBarPanel
            // 
            this.LabelStatusBarPanel.Name = "LabelStatusBarPanel";
            this.LabelStatusBarPanel.Width = 80;
            // 
            // FieldNameStatusBarPanel
            // 
            this.FieldNameStatusBarPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents;
            this.FieldNameStatusBarPanel.MinWidth = 1;
            this.FieldNameStatusBarPanel.Name = "FieldNameStatusBarPanel";
            this.FieldNameStatusBarPanel.ToolTipText = "Field Name";
            this.FieldNameStatusBarPanel.Width = 10;
            // 
            // ScaleStatusBarPanel
            // 
            this.ScaleStatusBarPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring;
            this.ScaleStatusBarPanel.Name = "ScaleStatusBarPanel";
            this.ScaleStatusBarPanel.Width = 264;
            // 
            // PrinterStatusBarPanel
            // 
            this.PrinterStatusBarPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring;
            this.PrinterStatusBarPanel.Name = "PrinterStatusBarPanel";
            this.PrinterStatusBarPanel.Width = 264;
            // 
            // mainDockPanel
            // 
            this.mainDockPanel.ActiveAutoHideContent = null;
            this.mainDockPanel.Theme = new DockPanelTheme.MinimalTheme();
            this.mainDockPanel.AllowEndUserDocking = false;
            this.mainDockPanel.AllowEndUserNestedDocking = false;
            this.mainDockPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.mainDockPanel.DocumentStyle = WeifenLuo.WinFormsUI.Docking.DocumentStyle.DockingWindow;
            this.mainDockPanel.Location = new System.Drawing.Point(0, 0);
            this.mainDockPanel.Name = "mainDockPanel";
            this.mainDockPanel.Size = new System.Drawing.Size(892, 449);
            this.mainDockPanel.TabIndex = 27;
            // 
            // mainMenuStrip
            // 
            this.mainMenuStrip.BackColor = System.Drawing.Color.Transparent;
            this.mainMenuStrip.Dock = System.Windows.Forms.DockStyle.None;
            this.mainMenuStrip.GripMargin = new System.Windows.Forms.Padding(0);
            this.mainMenuStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.fileToolStripMenuItem,
            this.editToolStripMenuItem,
            this.viewToolStripMenuItem,
            this.helpToolStripMenuItem});
            this.mainMenuStrip.Location = new System.Drawing.Point(0, 0);
            this.mainMenuStrip.Name = "mainMenuStrip";
            this.mainMenuStrip.Padding = new System.Windows.Forms.Padding(0);
            this.mainMenuStrip.Size = new System.Drawing.Size(892, 24);
            this.mainMenuStrip.TabIndex = 30;
            // 
            // fileToolStripMenuItem
            // 
            this.fileToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.newLabelToolStripMenuItem,
            this.newStationeryToolStripMenuItem,
            this.editStationeryToolStripMenuItem,
            this.openToolStripMenuItem,
            this.closeToolStripMenuItem,
            this.closeToolStripSeparator,
            this.saveExitToolStripMenuItem,
            this.saveToolStripMenuItem,
            this.saveAsToolStripMenuItem,
            this.saveToolStripSeparator,
            this.printToolStripMenuItem,
            this.printToolStripSeparator,
            this.exitToolStripMenuItem,
            this.convertDesignToolStripMenuItem});
            this.fileToolStripMenuItem.Name = "fileToolStripMenuItem";
            this.fileToolStripMenuItem.Size = new System.Drawing.Size(35, 24);
            this.fileToolStripMenuItem.Text = "&File";
            // 
            // newLabelToolStripMenuItem
            // 
            this.newLabelToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.NewLabel16x16;
            this.newLabelToolStripMenuItem.Name = "newLabelToolStripMenuItem";
            this.newLabelToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.N | System.Windows.Forms.Keys.Control;
            this.newLabelToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.newLabelToolStripMenuItem.Text = "&New Label";
            this.newLabelToolStripMenuItem.Click += new System.EventHandler(this.newLabelForm_Click);
            // 
            // newStationeryToolStripMenuItem
            // 
            this.newStationeryToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.NewStationery16x16;
            this.newStationeryToolStripMenuItem.Name = "newStationeryToolStripMenuItem";
            this.newStationeryToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.newStationeryToolStripMenuItem.Text = "Ne&w Stationery";
            this.newStationeryToolStripMenuItem.Click += new System.EventHandler(this.newStationeryMenuItem_Click);
            // 
            // editStationeryToolStripMenuItem
            // 
            this.editStationeryToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.EditStationery16x16;
            this.editStationeryToolStripMenuItem.Name = "editStationeryToolStripMenuItem";
            this.editStationeryToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.editStationeryToolStripMenuItem.Text = "&Edit Stationery";
            this.editStationeryToolStripMenuItem.Click += new System.EventHandler(this.editStationeryMenuItem_Click);
            // 
            // openToolStripMenuItem
            // 
            this.openToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Open16x16;
            this.openToolStripMenuItem.Name = "openToolStripMenuItem";
            this.openToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.O | System.Windows.Forms.Keys.Control;
            this.openToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.openToolStripMenuItem.Text = "&Open";
            this.openToolStripMenuItem.Click += new System.EventHandler(this.openMenuItem_Click);
            // 
            // closeToolStripMenuItem
            // 
            this.closeToolStripMenuItem.Enabled = false;
            this.closeToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Close16x16;
            this.closeToolStripMenuItem.Name = "closeToolStripMenuItem";
            this.closeToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.closeToolStripMenuItem.Text = "&Close";
            this.closeToolStripMenuItem.Click += new System.EventHandler(this.closeMenuItem_Click);
            // 
            // closeToolStripSeparator
            // 
            this.closeToolStripSeparator.Name = "closeToolStripSeparator";
            this.closeToolStripSeparator.Size = new System.Drawing.Size(170, 6);
            // 
            // saveExitToolStripMenuItem
            // 
            this.saveExitToolStripMenuItem.Enabled = false;
            this.saveExitToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SaveExitApplication16x16;
            this.saveExitToolStripMenuItem.Name = "saveExitToolStripMenuItem";
            this.saveExitToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.saveExitToolStripMenuItem.Text = "Save && &Exit";
            this.saveExitToolStripMenuItem.Click += new System.EventHandler(this.saveExitMenuItem_Click);
            // 
            // saveToolStripMenuItem
            // 
            this.saveToolStripMenuItem.Enabled = false;
            this.saveToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Save16x16;
            this.saveToolStripMenuItem.Name = "saveToolStripMenuItem";
            this.saveToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.S | System.Windows.Forms.Keys.Control;
            this.saveToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.saveToolStripMenuItem.Text = "&Save";
            this.saveToolStripMenuItem.Click += new System.EventHandler(this.saveMenuItem_Click);
            // 
            // saveAsToolStripMenuItem
            // 
            this.saveAsToolStripMenuItem.Enabled = false;
            this.saveAsToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SaveAs16x16;
            this.saveAsToolStripMenuItem.Name = "saveAsToolStripMenuItem";
            this.saveAsToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.saveAsToolStripMenuItem.Text = "S&ave As";
            this.saveAsToolStripMenuItem.Click += new System.EventHandler(this.saveAsMenuItem_Click);
            // 
            // saveToolStripSeparator
            // 
            this.saveToolStripSeparator.Name = "saveToolStripSeparator";
            this.saveToolStripSeparator.Size = new System.Drawing.Size(170, 6);
            // 
            // printToolStripMenuItem
            // 
            this.printToolStripMenuItem.Enabled = false;
            this.printToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Print16x16;
            this.printToolStripMenuItem.Name = "printToolStripMenuItem";
            this.printToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.printToolStripMenuItem.Text = "&Print";
            this.printToolStripMenuItem.Visible = false;
            this.printToolStripMenuItem.Click += new System.EventHandler(this.printMenuItem_Click);
            // 
            // printToolStripSeparator
            // 
            this.printToolStripSeparator.Name = "printToolStripSeparator";
            this.printToolStripSeparator.Size = new System.Drawing.Size(170, 6);
            this.printToolStripSeparator.Visible = false;
            // 
            // exitToolStripMenuItem
            // 
            this.exitToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.ExitApplication16x16;
            this.exitToolStripMenuItem.Name = "exitToolStripMenuItem";
            this.exitToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.exitToolStripMenuItem.Text = "E&xit";
            this.exitToolStripMenuItem.Click += new System.EventHandler(this.exitMenuItem_Click);
            // 
            // convertDesignToolStripMenuItem
            // 
            this.convertDesignToolStripMenuItem.Name = "convertDesignToolStripMenuItem";
            this.convertDesignToolStripMenuItem.Size = new System.Drawing.Size(173, 22);
            this.convertDesignToolStripMenuItem.Text = "&Convert Design";
            this.convertDesignToolStripMenuItem.Visible = false;
            this.convertDesignToolStripMenuItem.Click += new System.EventHandler(this.convertDesignToolStripMenuItem_Click);
            // 
            // editToolStripMenuItem
            // 
            this.editToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.undoToolStripMenuItem,
            this.undoToolStripSeparator,
            this.cutToolStripMenuItem,
            this.copyToolStripMenuItem,
            this.pasteToolStripMenuItem,
            this.deleteToolStripMenuItem,
            this.deleteToolStripSeparator,
            this.selectAllToolStripMenuItem,
            this.selectAllToolStripSeparator,
            this.sendToBackToolStripMenuItem,
            this.bringToFrontToolStripMenuItem,
            this.brintToFrontToolStripSeparator,
            this.resizeToolStripMenuItem,
            this.alignmentToolStripMenuItem,
            this.moveToolStripMenuItem,
            this.moveToolStripSeparator,
            this.horizontalSpacingToolStripMenuItem,
            this.verticalSpacingToolStripMenuItem});
            this.editToolStripMenuItem.Name = "editToolStripMenuItem";
            this.editToolStripMenuItem.Size = new System.Drawing.Size(37, 24);
            this.editToolStripMenuItem.Text = "&Edit";
            // 
            // undoToolStripMenuItem
            // 
            this.undoToolStripMenuItem.Enabled = false;
            this.undoToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Undo16x16;
            this.undoToolStripMenuItem.Name = "undoToolStripMenuItem";
            this.undoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Z | System.Windows.Forms.Keys.Control;
            this.undoToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.undoToolStripMenuItem.Text = "&Undo";
            this.undoToolStripMenuItem.Click += new System.EventHandler(this.undoMenuItem_Click);
            // 
            // undoToolStripSeparator
            // 
            this.undoToolStripSeparator.Name = "undoToolStripSeparator";
            this.undoToolStripSeparator.Size = new System.Drawing.Size(189, 6);
            // 
            // cutToolStripMenuItem
            // 
            this.cutToolStripMenuItem.Enabled = false;
            this.cutToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Cut16x16;
            this.cutToolStripMenuItem.Name = "cutToolStripMenuItem";
            this.cutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.X | System.Windows.Forms.Keys.Control;
            this.cutToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.cutToolStripMenuItem.Text = "Cu&t";
            this.cutToolStripMenuItem.Click += new System.EventHandler(this.cutMenuItem_Click);
            // 
            // copyToolStripMenuItem
            // 
            this.copyToolStripMenuItem.Enabled = false;
            this.copyToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Copy16x16;
            this.copyToolStripMenuItem.Name = "copyToolStripMenuItem";
            this.copyToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.C | System.Windows.Forms.Keys.Control;
            this.copyToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.copyToolStripMenuItem.Text = "&Copy";
            this.copyToolStripMenuItem.Click += new System.EventHandler(this.copyMenuItem_Click);
            // 
            // pasteToolStripMenuItem
            // 
            this.pasteToolStripMenuItem.Enabled = false;
            this.pasteToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Paste16x16;
            this.pasteToolStripMenuItem.Name = "pasteToolStripMenuItem";
            this.pasteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.V | System.Windows.Forms.Keys.Control;
            this.pasteToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.pasteToolStripMenuItem.Text = "&Paste";
            this.pasteToolStripMenuItem.Click += new System.EventHandler(this.pasteMenuItem_Click);
            // 
            // deleteToolStripMenuItem
            // 
            this.deleteToolStripMenuItem.Enabled = false;
            this.deleteToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Delete16x16;
            this.deleteToolStripMenuItem.Name = "deleteToolStripMenuItem";
            this.deleteToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.deleteToolStripMenuItem.Text = "&Delete";
            this.deleteToolStripMenuItem.Visible = false;
            this.deleteToolStripMenuItem.Click += new System.EventHandler(this.deleteMenuItem_Click);
            // 
            // deleteToolStripSeparator
            // 
            this.deleteToolStripSeparator.Name = "deleteToolStripSeparator";
            this.deleteToolStripSeparator.Size = new System.Drawing.Size(189, 6);
            // 
            // selectAllToolStripMenuItem
            // 
            this.selectAllToolStripMenuItem.Enabled = false;
            this.selectAllToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SelectAll16x16;
            this.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem";
            this.selectAllToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.A | System.Windows.Forms.Keys.Control;
            this.selectAllToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.selectAllToolStripMenuItem.Text = "Select &All";
            this.selectAllToolStripMenuItem.Click += new System.EventHandler(this.selectAllMenuItem_Click);
            // 
            // selectAllToolStripSeparator
            // 
            this.selectAllToolStripSeparator.Name = "selectAllToolStripSeparator";
            this.selectAllToolStripSeparator.Size = new System.Drawing.Size(189, 6);
            // 
            // sendToBackToolStripMenuItem
            // 
            this.sendToBackToolStripMenuItem.Enabled = false;
            this.sendToBackToolStripMenuItem.Name = "sendToBackToolStripMenuItem";
            this.sendToBackToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.D | System.Windows.Forms.Keys.Control;
            this.sendToBackToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.sendToBackToolStripMenuItem.Text = "Send To &Back";
            this.sendToBackToolStripMenuItem.Click += new System.EventHandler(this.sendToBackMenuItem_Click);
            // 
            // bringToFrontToolStripMenuItem
            // 
            this.bringToFrontToolStripMenuItem.Enabled = false;
            this.bringToFrontToolStripMenuItem.Name = "bringToFrontToolStripMenuItem";
            this.bringToFrontToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.U | System.Windows.Forms.Keys.Control;
            this.bringToFrontToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.bringToFrontToolStripMenuItem.Text = "Bring To &Front";
            this.bringToFrontToolStripMenuItem.Click += new System.EventHandler(this.bringToFrontMenuItem_Click);
            // 
            // brintToFrontToolStripSeparator
            // 
            this.brintToFrontToolStripSeparator.Name = "brintToFrontToolStripSeparator";
            this.brintToFrontToolStripSeparator.Size = new System.Drawing.Size(189, 6);
            // 
            // resizeToolStripMenuItem
            // 
            this.resizeToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.widthToolStripMenuItem,
            this.heightToolStripMenuItem,
            this.bothToolStripMenuItem});
            this.resizeToolStripMenuItem.Enabled = false;
            this.resizeToolStripMenuItem.Name = "resizeToolStripMenuItem";
            this.resizeToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.resizeToolStripMenuItem.Text = "&Resize";
            // 
            // widthToolStripMenuItem
            // 
            this.widthToolStripMenuItem.Enabled = false;
            this.widthToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SameWidth16x16;
            this.widthToolStripMenuItem.Name = "widthToolStripMenuItem";
            this.widthToolStripMenuItem.Size = new System.Drawing.Size(116, 22);
            this.widthToolStripMenuItem.Text = "&Width";
            this.widthToolStripMenuItem.Click += new System.EventHandler(this.resizeWidthMenuItem_Click);
            // 
            // heightToolStripMenuItem
            // 
            this.heightToolStripMenuItem.Enabled = false;
            this.heightToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SameHeight16x16;
            this.heightToolStripMenuItem.Name = "heightToolStripMenuItem";
            this.heightToolStripMenuItem.Size = new System.Drawing.Size(116, 22);
            this.heightToolStripMenuItem.Text = "&Height";
            this.heightToolStripMenuItem.Click += new System.EventHandler(this.resizeHeightMenuItem_Click);
            // 
            // bothToolStripMenuItem
            // 
            this.bothToolStripMenuItem.Enabled = false;
            this.bothToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.Resize16x16;
            this.bothToolStripMenuItem.Name = "bothToolStripMenuItem";
            this.bothToolStripMenuItem.Size = new System.Drawing.Size(116, 22);
            this.bothToolStripMenuItem.Text = "&Both";
            this.bothToolStripMenuItem.Click += new System.EventHandler(this.resizeBothMenuItem_Click);
            // 
            // alignmentToolStripMenuItem
            // 
            this.alignmentToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.alignLeftToolStripMenuItem,
            this.alignRightToolStripMenuItem,
            this.alignTopToolStripMenuItem,
            this.alignBottomToolStripMenuItem});
            this.alignmentToolStripMenuItem.Enabled = false;
            this.alignmentToolStripMenuItem.Name = "alignmentToolStripMenuItem";
            this.alignmentToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.alignmentToolStripMenuItem.Text = "Alig&nment";
            // 
            // alignLeftToolStripMenuItem
            // 
            this.alignLeftToolStripMenuItem.Enabled = false;
            this.alignLeftToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.AlignLefts16x16;
            this.alignLeftToolStripMenuItem.Name = "alignLeftToolStripMenuItem";
            this.alignLeftToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
            this.alignLeftToolStripMenuItem.Text = "&Left";
            this.alignLeftToolStripMenuItem.Click += new System.EventHandler(this.alignMenuItem_Click);
            // 
            // alignRightToolStripMenuItem
            // 
            this.alignRightToolStripMenuItem.Enabled = false;
            this.alignRightToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.AlignRights16x16;
            this.alignRightToolStripMenuItem.Name = "alignRightToolStripMenuItem";
            this.alignRightToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
            this.alignRightToolStripMenuItem.Text = "&Right";
            this.alignRightToolStripMenuItem.Click += new System.EventHandler(this.alignMenuItem_Click);
            // 
            // alignTopToolStripMenuItem
            // 
            this.alignTopToolStripMenuItem.Enabled = false;
            this.alignTopToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.AlignTops16x16;
            this.alignTopToolStripMenuItem.Name = "alignTopToolStripMenuItem";
            this.alignTopToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
            this.alignTopToolStripMenuItem.Text = "&Top";
            this.alignTopToolStripMenuItem.Click += new System.EventHandler(this.alignMenuItem_Click);
            // 
            // alignBottomToolStripMenuItem
            // 
            this.alignBottomToolStripMenuItem.Enabled = false;
            this.alignBottomToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.AlignBottoms16x16;
            this.alignBottomToolStripMenuItem.Name = "alignBottomToolStripMenuItem";
            this.alignBottomToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
            this.alignBottomToolStripMenuItem.Text = "&Bottom";
            this.alignBottomToolStripMenuItem.Click += new System.EventHandler(this.alignMenuItem_Click);
            // 
            // moveToolStripMenuItem
            // 
            this.moveToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.leftToolStripMenuItem1,
            this.rightToolStripMenuItem1,
            this.upToolStripMenuItem,
            this.downToolStripMenuItem});
            this.moveToolStripMenuItem.Enabled = false;
            this.moveToolStripMenuItem.Name = "moveToolStripMenuItem";
            this.moveToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.moveToolStripMenuItem.Text = "&Move";
            // 
            // leftToolStripMenuItem1
            // 
            this.leftToolStripMenuItem1.Enabled = false;
            this.leftToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.NudgeLeft16x16;
            this.leftToolStripMenuItem1.Name = "leftToolStripMenuItem1";
            this.leftToolStripMenuItem1.Size = new System.Drawing.Size(112, 22);
            this.leftToolStripMenuItem1.Text = "&Left";
            this.leftToolStripMenuItem1.Click += new System.EventHandler(this.leftMenuItem_Click);
            // 
            // rightToolStripMenuItem1
            // 
            this.rightToolStripMenuItem1.Enabled = false;
            this.rightToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.NudgeRight16x16;
            this.rightToolStripMenuItem1.Name = "rightToolStripMenuItem1";
            this.rightToolStripMenuItem1.Size = new System.Drawing.Size(112, 22);
            this.rightToolStripMenuItem1.Text = "&Right";
            this.rightToolStripMenuItem1.Click += new System.EventHandler(this.rightMenuItem_Click);
            // 
            // upToolStripMenuItem
            // 
            this.upToolStripMenuItem.Enabled = false;
            this.upToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.NudgeUp16x16;
            this.upToolStripMenuItem.Name = "upToolStripMenuItem";
            this.upToolStripMenuItem.Size = new System.Drawing.Size(112, 22);
            this.upToolStripMenuItem.Text = "&Up";
            this.upToolStripMenuItem.Click += new System.EventHandler(this.upMenuItem_Click);
            // 
            // downToolStripMenuItem
            // 
            this.downToolStripMenuItem.Enabled = false;
            this.downToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.NudgeDown16x16;
            this.downToolStripMenuItem.Name = "downToolStripMenuItem";
            this.downToolStripMenuItem.Size = new System.Drawing.Size(112, 22);
            this.downToolStripMenuItem.Text = "&Down";
            this.downToolStripMenuItem.Click += new System.EventHandler(this.downMenuItem_Click);
            // 
            // moveToolStripSeparator
            // 
            this.moveToolStripSeparator.Name = "moveToolStripSeparator";
            this.moveToolStripSeparator.Size = new System.Drawing.Size(189, 6);
            // 
            // horizontalSpacingToolStripMenuItem
            // 
            this.horizontalSpacingToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.equalHorizontalSpacingToolStripMenuItem,
            this.increaseHorizontalSpacingToolStripMenuItem,
            this.decreaseHorizontalSpacingToolStripMenuItem,
            this.removeHorizontalSpacingToolStripMenuItem});
            this.horizontalSpacingToolStripMenuItem.Enabled = false;
            this.horizontalSpacingToolStripMenuItem.Name = "horizontalSpacingToolStripMenuItem";
            this.horizontalSpacingToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.horizontalSpacingToolStripMenuItem.Text = "&Horizontal Spacing";
            // 
            // equalHorizontalSpacingToolStripMenuItem
            // 
            this.equalHorizontalSpacingToolStripMenuItem.Enabled = false;
            this.equalHorizontalSpacingToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.EqualHorizontalSpacing16x16;
            this.equalHorizontalSpacingToolStripMenuItem.Name = "equalHorizontalSpacingToolStripMenuItem";
            this.equalHorizontalSpacingToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.equalHorizontalSpacingToolStripMenuItem.Text = "Make &Equal";
            this.equalHorizontalSpacingToolStripMenuItem.Click += new System.EventHandler(this.equalHorizontalSpacingMenuItem_Click);
            // 
            // increaseHorizontalSpacingToolStripMenuItem
            // 
            this.increaseHorizontalSpacingToolStripMenuItem.Enabled = false;
            this.increaseHorizontalSpacingToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.IncreaseHorizontalSpacing16x16;
            this.increaseHorizontalSpacingToolStripMenuItem.Name = "increaseHorizontalSpacingToolStripMenuItem";
            this.increaseHorizontalSpacingToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.increaseHorizontalSpacingToolStripMenuItem.Text = "&Increase";
            this.increaseHorizontalSpacingToolStripMenuItem.Click += new System.EventHandler(this.increaseHorizontalSpacingMenuItem_Click);
            // 
            // decreaseHorizontalSpacingToolStripMenuItem
            // 
            this.decreaseHorizontalSpacingToolStripMenuItem.Enabled = false;
            this.decreaseHorizontalSpacingToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.DecreaseHorizontalSpacing16x16;
            this.decreaseHorizontalSpacingToolStripMenuItem.Name = "decreaseHorizontalSpacingToolStripMenuItem";
            this.decreaseHorizontalSpacingToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.decreaseHorizontalSpacingToolStripMenuItem.Text = "&Decrease";
            this.decreaseHorizontalSpacingToolStripMenuItem.Click += new System.EventHandler(this.decreaseHorizontalSpacingMenuItem_Click);
            // 
            // removeHorizontalSpacingToolStripMenuItem
            // 
            this.removeHorizontalSpacingToolStripMenuItem.Enabled = false;
            this.removeHorizontalSpacingToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.RemoveHorizontalSpacing16x16;
            this.removeHorizontalSpacingToolStripMenuItem.Name = "removeHorizontalSpacingToolStripMenuItem";
            this.removeHorizontalSpacingToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.removeHorizontalSpacingToolStripMenuItem.Text = "&Remove";
            this.removeHorizontalSpacingToolStripMenuItem.Click += new System.EventHandler(this.removeHorizontalSpacingMenuItem_Click);
            // 
            // verticalSpacingToolStripMenuItem
            // 
            this.verticalSpacingToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.equalVerticalSpacingToolStripMenuItem,
            this.increaseVerticalSpacingToolStripMenuItem1,
            this.decreaseVerticalSpacingToolStripMenuItem1,
            this.removeVerticalSpacingToolStripMenuItem1});
            this.verticalSpacingToolStripMenuItem.Enabled = false;
            this.verticalSpacingToolStripMenuItem.Name = "verticalSpacingToolStripMenuItem";
            this.verticalSpacingToolStripMenuItem.Size = new System.Drawing.Size(192, 22);
            this.verticalSpacingToolStripMenuItem.Text = "&Vertical Spacing";
            // 
            // equalVerticalSpacingToolStripMenuItem
            // 
            this.equalVerticalSpacingToolStripMenuItem.Enabled = false;
            this.equalVerticalSpacingToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.EqualVerticalSpacing16x16;
            this.equalVerticalSpacingToolStripMenuItem.Name = "equalVerticalSpacingToolStripMenuItem";
            this.equalVerticalSpacingToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.equalVerticalSpacingToolStripMenuItem.Text = "Make &Equal";
            this.equalVerticalSpacingToolStripMenuItem.Click += new System.EventHandler(this.equalVerticalSpacingMenuItem_Click);
            // 
            // increaseVerticalSpacingToolStripMenuItem1
            // 
            this.increaseVerticalSpacingToolStripMenuItem1.Enabled = false;
            this.increaseVerticalSpacingToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.IncreaseVerticalSpacing16x16;
            this.increaseVerticalSpacingToolStripMenuItem1.Name = "increaseVerticalSpacingToolStripMenuItem1";
            this.increaseVerticalSpacingToolStripMenuItem1.Size = new System.Drawing.Size(139, 22);
            this.increaseVerticalSpacingToolStripMenuItem1.Text = "&Increase";
            this.increaseVerticalSpacingToolStripMenuItem1.Click += new System.EventHandler(this.increaseVerticalSpacingMenuItem_Click);
            // 
            // decreaseVerticalSpacingToolStripMenuItem1
            // 
            this.decreaseVerticalSpacingToolStripMenuItem1.Enabled = false;
            this.decreaseVerticalSpacingToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.DecreaseVerticalSpacing16x16;
            this.decreaseVerticalSpacingToolStripMenuItem1.Name = "decreaseVerticalSpacingToolStripMenuItem1";
            this.decreaseVerticalSpacingToolStripMenuItem1.Size = new System.Drawing.Size(139, 22);
            this.decreaseVerticalSpacingToolStripMenuItem1.Text = "&Decrease";
            this.decreaseVerticalSpacingToolStripMenuItem1.Click += new System.EventHandler(this.decreaseVerticalSpacingMenuItem_Click);
            // 
            // removeVerticalSpacingToolStripMenuItem1
            // 
            this.removeVerticalSpacingToolStripMenuItem1.Enabled = false;
            this.removeVerticalSpacingToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.RemoveVerticalSpacing16x16;
            this.removeVerticalSpacingToolStripMenuItem1.Name = "removeVerticalSpacingToolStripMenuItem1";
            this.removeVerticalSpacingToolStripMenuItem1.Size = new System.Drawing.Size(139, 22);
            this.removeVerticalSpacingToolStripMenuItem1.Text = "&Remove";
            this.removeVerticalSpacingToolStripMenuItem1.Click += new System.EventHandler(this.removeVerticalSpacingMenuItem_Click);
            // 
            // viewToolStripMenuItem
            // 
            this.viewToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.zoomActualToolStripMenuItem,
            this.zoomInToolStripMenuItem,
            this.zoomOutToolStripMenuItem,
            this.fitPageToolStripMenuItem,
            this.fitWidthToolStripMenuItem,
            this.fitHeightToolStripMenuItem,
            this.zoomToToolStripMenuItem,
            this.zoomToToolStripSeparator,
            this.touchModeToolStripMenuItem,
            this.snapToGridToolStripMenuItem,
            this.gridSetupToolStripMenuItem});
            this.viewToolStripMenuItem.Name = "viewToolStripMenuItem";
            this.viewToolStripMenuItem.Size = new System.Drawing.Size(41, 24);
            this.viewToolStripMenuItem.Text = "&View";
            // 
            // zoomActualToolStripMenuItem
            // 
            this.zoomActualToolStripMenuItem.Enabled = false;
            this.zoomActualToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.ZoomActual16x16;
            this.zoomActualToolStripMenuItem.Name = "zoomActualToolStripMenuItem";
            this.zoomActualToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.zoomActualToolStripMenuItem.Text = "Zoom &Actual size";
            this.zoomActualToolStripMenuItem.Click += new System.EventHandler(this.zoomActualMenuItem_Click);
            // 
            // zoomInToolStripMenuItem
            // 
            this.zoomInToolStripMenuItem.Enabled = false;
            this.zoomInToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.ZoomIn16x16;
            this.zoomInToolStripMenuItem.Name = "zoomInToolStripMenuItem";
            this.zoomInToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.zoomInToolStripMenuItem.Text = "Zoom &In";
            this.zoomInToolStripMenuItem.Click += new System.EventHandler(this.zoomInMenuItem_Click);
            // 
            // zoomOutToolStripMenuItem
            // 
            this.zoomOutToolStripMenuItem.Enabled = false;
            this.zoomOutToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.ZoomOut16x16;
            this.zoomOutToolStripMenuItem.Name = "zoomOutToolStripMenuItem";
            this.zoomOutToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.zoomOutToolStripMenuItem.Text = "Zoom &Out";
            this.zoomOutToolStripMenuItem.Click += new System.EventHandler(this.zoomOutMenuItem_Click);
            // 
            // fitPageToolStripMenuItem
            // 
            this.fitPageToolStripMenuItem.Enabled = false;
            this.fitPageToolStripMenuItem.Name = "fitPageToolStripMenuItem";
            this.fitPageToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.fitPageToolStripMenuItem.Text = "Fit &Page";
            this.fitPageToolStripMenuItem.Click += new System.EventHandler(this.fitPageMenuItem_Click);
            // 
            // fitWidthToolStripMenuItem
            // 
            this.fitWidthToolStripMenuItem.Enabled = false;
            this.fitWidthToolStripMenuItem.Name = "fitWidthToolStripMenuItem";
            this.fitWidthToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.fitWidthToolStripMenuItem.Text = "Fit &Width";
            this.fitWidthToolStripMenuItem.Click += new System.EventHandler(this.fitWidthMenuItem_Click);
            // 
            // fitHeightToolStripMenuItem
            // 
            this.fitHeightToolStripMenuItem.Enabled = false;
            this.fitHeightToolStripMenuItem.Name = "fitHeightToolStripMenuItem";
            this.fitHeightToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.fitHeightToolStripMenuItem.Text = "Fit &Height";
            this.fitHeightToolStripMenuItem.Click += new System.EventHandler(this.fitHeightMenuItem_Click);
            // 
            // zoomToToolStripMenuItem
            // 
            this.zoomToToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this._10PercentToolStripMenuItem,
            this._25PercentToolStripMenuItem,
            this._50PercentToolStripMenuItem,
            this._75PercentToolStripMenuItem,
            this._100PercentToolStripMenuItem,
            this._150PercentToolStripMenuItem,
            this._200PercentToolStripMenuItem,
            this._500PercentToolStripMenuItem});
            this.zoomToToolStripMenuItem.Enabled = false;
            this.zoomToToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.ZoomTo16x16;
            this.zoomToToolStripMenuItem.Name = "zoomToToolStripMenuItem";
            this.zoomToToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.zoomToToolStripMenuItem.Text = "Zoom &To";
            // 
            // _10PercentToolStripMenuItem
            // 
            this._10PercentToolStripMenuItem.Name = "_10PercentToolStripMenuItem";
            this._10PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._10PercentToolStripMenuItem.Text = "10%";
            this._10PercentToolStripMenuItem.Click += new System.EventHandler(this._10PercentMenuItem_Click);
            // 
            // _25PercentToolStripMenuItem
            // 
            this._25PercentToolStripMenuItem.Name = "_25PercentToolStripMenuItem";
            this._25PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._25PercentToolStripMenuItem.Text = "25%";
            this._25PercentToolStripMenuItem.Click += new System.EventHandler(this._25PercentMenuItem_Click);
            // 
            // _50PercentToolStripMenuItem
            // 
            this._50PercentToolStripMenuItem.Name = "_50PercentToolStripMenuItem";
            this._50PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._50PercentToolStripMenuItem.Text = "50%";
            this._50PercentToolStripMenuItem.Click += new System.EventHandler(this._50PercentMenuItem_Click);
            // 
            // _75PercentToolStripMenuItem
            // 
            this._75PercentToolStripMenuItem.Name = "_75PercentToolStripMenuItem";
            this._75PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._75PercentToolStripMenuItem.Text = "75%";
            this._75PercentToolStripMenuItem.Click += new System.EventHandler(this._75PercentMenuItem_Click);
            // 
            // _100PercentToolStripMenuItem
            // 
            this._100PercentToolStripMenuItem.Name = "_100PercentToolStripMenuItem";
            this._100PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._100PercentToolStripMenuItem.Text = "100%";
            this._100PercentToolStripMenuItem.Click += new System.EventHandler(this._100PercentMenuItem_Click);
            // 
            // _150PercentToolStripMenuItem
            // 
            this._150PercentToolStripMenuItem.Name = "_150PercentToolStripMenuItem";
            this._150PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._150PercentToolStripMenuItem.Text = "150%";
            this._150PercentToolStripMenuItem.Click += new System.EventHandler(this._150PercentMenuItem_Click);
            // 
            // _200PercentToolStripMenuItem
            // 
            this._200PercentToolStripMenuItem.Name = "_200PercentToolStripMenuItem";
            this._200PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._200PercentToolStripMenuItem.Text = "200%";
            this._200PercentToolStripMenuItem.Click += new System.EventHandler(this._200PercentMenuItem_Click);
            // 
            // _500PercentToolStripMenuItem
            // 
            this._500PercentToolStripMenuItem.Name = "_500PercentToolStripMenuItem";
            this._500PercentToolStripMenuItem.Size = new System.Drawing.Size(114, 22);
            this._500PercentToolStripMenuItem.Text = "500%";
            this._500PercentToolStripMenuItem.Click += new System.EventHandler(this._500PercentMenuItem_Click);
            // 
            // zoomToToolStripSeparator
            // 
            this.zoomToToolStripSeparator.Name = "zoomToToolStripSeparator";
            this.zoomToToolStripSeparator.Size = new System.Drawing.Size(162, 6);
            // 
            // touchModeToolStripMenuItem
            // 
            this.touchModeToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.TouchMode16x16;
            this.touchModeToolStripMenuItem.Name = "touchModeToolStripMenuItem";
            this.touchModeToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.touchModeToolStripMenuItem.Text = "&Touch Mode";
            this.touchModeToolStripMenuItem.Visible = false;
            this.touchModeToolStripMenuItem.Click += new System.EventHandler(this.touchModeMenuItem_Click);
            // 
            // snapToGridToolStripMenuItem
            // 
            this.snapToGridToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.SnapToGrid16x16;
            this.snapToGridToolStripMenuItem.Name = "snapToGridToolStripMenuItem";
            this.snapToGridToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.snapToGridToolStripMenuItem.Text = "&Snap To Grid";
            this.snapToGridToolStripMenuItem.Click += new System.EventHandler(this.snapToMenuItem_Click);
            // 
            // gridSetupToolStripMenuItem
            // 
            this.gridSetupToolStripMenuItem.Image = global::LabelDesigner.Properties.Resources.GridSetup16x16;
            this.gridSetupToolStripMenuItem.Name = "gridSetupToolStripMenuItem";
            this.gridSetupToolStripMenuItem.Size = new System.Drawing.Size(165, 22);
            this.gridSetupToolStripMenuItem.Text = "&Grid Setup";
            this.gridSetupToolStripMenuItem.Click += new System.EventHandler(this.gridsetupMenuItem_Click);
            // 
            // helpToolStripMenuItem
            // 
            this.helpToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.helpToolStripMenuItem1,
            this.helpToolStripSeparator,
            this.aboutToolStripMenuItem});
            this.helpToolStripMenuItem.Name = "helpToolStripMenuItem";
            this.helpToolStripMenuItem.Size = new System.Drawing.Size(40, 24);
            this.helpToolStripMenuItem.Text = "&Help";
            // 
            // helpToolStripMenuItem1
            // 
            this.helpToolStripMenuItem1.Image = global::LabelDesigner.Properties.Resources.Help16x16;
            this.helpToolStripMenuItem1.Name = "helpToolStripMenuItem1";
            this.helpToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1;
            this.helpToolStripMenuItem1.Size = new System.Drawing.Size(125, 22);
            this.helpToolStripMenuItem1.Text = "&Help";
            this.helpToolStripMenuItem1.Click += new System.EventHandler(this.help_Click);
            // 
            // helpToolStripSeparator
            // 
            this.helpToolStripSeparator.Name = "helpToolStripSeparator";
            this.helpToolStripSeparator.Size = new System.Drawing.Size(122, 6);
            // 
            // aboutToolStripMenuItem
            // 
            this.aboutToolStripMenuItem.Name = "aboutToolStripMenuItem";
            this.aboutToolStripMenuItem.Size = new System.Drawing.Size(125, 22);
            this.aboutToolStripMenuItem.Text = "&About";
            this.aboutToolStripMenuItem.Click += new System.EventHandler(this.aboutMenuItem_Click);
            // 
            // mainToolStripContainer
            // 
            this.mainToolStripContainer.BottomToolStripPanelVisible = false;
            // 
            // mainToolStripContainer.ContentPanel
            // 
            this.mainToolStripContainer.ContentPanel.AutoScroll = true;
            this.mainToolStripContainer.ContentPanel.Controls.Add(this.mainDockPanel);
            this.mainToolStripContainer.ContentPanel.Controls.Add(this.statusBar1);
            this.mainToolStripContainer.ContentPanel.Size = new System.Drawing.Size(892, 471);
            this.mainToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.mainToolStripContainer.LeftToolStripPanelVisible = false;
            this.mainToolStripContainer.Location = new System.Drawing.Point(0, 0);
            this.mainToolStripContainer.Name = "mainToolStripContainer";
            this.mainToolStripContainer.RightToolStripPanelVisible = false;
            this.mainToolStripContainer.Size = new System.Drawing.Size(892, 520);
            this.mainToolStripContainer.TabIndex = 31;
            this.mainToolStripContainer.Text = "toolStripContainer1";
            // 
            // mainToolStripContainer.TopToolStripPanel
            // 
            this.mainToolStripContainer.TopToolStripPanel.Controls.Add(this.mainMenuStrip);
            this.mainToolStripContainer.TopToolStripPanel.Controls.Add(this.fileToolStrip);
            this.mainToolStripContainer.TopToolStripPanel.Controls.Add(this.editToolStrip);
            this.mainToolStripContainer.TopToolStripPanel.Controls.Add(this.viewToolStrip);
            this.mainToolStripContainer.TopToolStripPanel.Controls.Add(this.formatToolStrip);
            // 
            // fileToolStrip
            // 
            this.fileToolStrip.Dock = System.Windows.Forms.DockStyle.None;
            this.fileToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.fileToolStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.newLabelToolStripButton,
            this.saveToolStripButton,
            this.openToolStripButton,
            this.newStationeryToolStripButton,
            this.editStationeryToolStripButton,
            this.closeToolStripButton,
            this.saveExitToolStripButton,
            this.saveAsToolStripButton,
            this.exitToolStripButton,
            this.printToolStripButton});
            this.fileToolStrip.Location = new System.Drawing.Point(3, 24);
            this.fileToolStrip.Name = "fileToolStrip";
            this.fileToolStrip.Size = new System.Drawing.Size(164, 25);
            this.fileToolStrip.TabIndex = 0;
            this.fileToolStrip.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.ToolStrip_ItemClicked);
            this.fileToolStrip.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            // 
            // newLabelToolStripButton
            // 
            this.newLabelToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.newLabelToolStripButton.Image = global::LabelDesigner.Properties.Resources.NewLabel24x24;
            this.newLabelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.newLabelToolStripButton.Name = "newLabelToolStripButton";
            this.newLabelToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.newLabelToolStripButton.ToolTipText = "New Label";
            this.newLabelToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.newLabelToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.newLabelToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // saveToolStripButton
            // 
            this.saveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.saveToolStripButton.Enabled = false;
            this.saveToolStripButton.Image = global::LabelDesigner.Properties.Resources.Save24x24;
            this.saveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.saveToolStripButton.Name = "saveToolStripButton";
            this.saveToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.saveToolStripButton.ToolTipText = "Save";
            this.saveToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.saveToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.saveToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // openToolStripButton
            // 
            this.openToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.openToolStripButton.Image = global::LabelDesigner.Properties.Resources.Open24x24;
            this.openToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.openToolStripButton.Name = "openToolStripButton";
            this.openToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.openToolStripButton.ToolTipText = "Open";
            this.openToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.openToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.openToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // newStationeryToolStripButton
            // 
            this.newStationeryToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.newStationeryToolStripButton.Image = global::LabelDesigner.Properties.Resources.NewStationery24x24;
            this.newStationeryToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.newStationeryToolStripButton.Name = "newStationeryToolStripButton";
            this.newStationeryToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.newStationeryToolStripButton.ToolTipText = "New Stationery";
            this.newStationeryToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.newStationeryToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.newStationeryToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // editStationeryToolStripButton
            // 
            this.editStationeryToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.editStationeryToolStripButton.Image = global::LabelDesigner.Properties.Resources.EditStationery24x24;
            this.editStationeryToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.editStationeryToolStripButton.Name = "editStationeryToolStripButton";
            this.editStationeryToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.editStationeryToolStripButton.ToolTipText = "Edit Stationery";
            this.editStationeryToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.editStationeryToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.editStationeryToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // closeToolStripButton
            // 
            this.closeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.closeToolStripButton.Enabled = false;
            this.closeToolStripButton.Image = global::LabelDesigner.Properties.Resources.Close24x24;
            this.closeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.closeToolStripButton.Name = "closeToolStripButton";
            this.closeToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.closeToolStripButton.ToolTipText = "Close";
            this.closeToolStripButton.Visible = false;
            this.closeToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.closeToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.closeToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // saveExitToolStripButton
            // 
            this.saveExitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.saveExitToolStripButton.Enabled = false;
            this.saveExitToolStripButton.Image = global::LabelDesigner.Properties.Resources.SaveExitApplication24x24;
            this.saveExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.saveExitToolStripButton.Name = "saveExitToolStripButton";
            this.saveExitToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.saveExitToolStripButton.ToolTipText = "Save & Exit Application";
            this.saveExitToolStripButton.Visible = false;
            this.saveExitToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.saveExitToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.saveExitToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // saveAsToolStripButton
            // 
            this.saveAsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.saveAsToolStripButton.Enabled = false;
            this.saveAsToolStripButton.Image = global::LabelDesigner.Properties.Resources.SaveAs24x24;
            this.saveAsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.saveAsToolStripButton.Name = "saveAsToolStripButton";
            this.saveAsToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.saveAsToolStripButton.ToolTipText = "Save As";
            this.saveAsToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.saveAsToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.saveAsToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // exitToolStripButton
            // 
            this.exitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.exitToolStripButton.Image = global::LabelDesigner.Properties.Resources.ExitApplication24x24;
            this.exitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.exitToolStripButton.Name = "exitToolStripButton";
            this.exitToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.exitToolStripButton.ToolTipText = "Exit Application";
            this.exitToolStripButton.Visible = false;
            this.exitToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.exitToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.exitToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // printToolStripButton
            // 
            this.printToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.printToolStripButton.Enabled = false;
            this.printToolStripButton.Image = global::LabelDesigner.Properties.Resources.Print24x24;
            this.printToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.printToolStripButton.Name = "printToolStripButton";
            this.printToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.printToolStripButton.ToolTipText = "Print Label";
            this.printToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.printToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.printToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // editToolStrip
            // 
            this.editToolStrip.Dock = System.Windows.Forms.DockStyle.None;
            this.editToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.editToolStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.undoToolStripButton,
            this.cutToolStripButton,
            this.copyToolStripButton,
            this.pasteToolStripButton,
            this.selectAllToolStripButton,
            this.resizeToolStripButton,
            this.sameWidthToolStripButton,
            this.sameHeightToolStripButton,
            this.nudgeLeftToolStripButton,
            this.nudgeRightToolStripButton,
            this.nudgeUpToolStripButton,
            this.nudgeDownToolStripButton});
            this.editToolStrip.Location = new System.Drawing.Point(167, 24);
            this.editToolStrip.Name = "editToolStrip";
            this.editToolStrip.Size = new System.Drawing.Size(279, 25);
            this.editToolStrip.TabIndex = 1;
            this.editToolStrip.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.ToolStrip_ItemClicked);
            // 
            // undoToolStripButton
            // 
            this.undoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.undoToolStripButton.Enabled = false;
            this.undoToolStripButton.Image = global::LabelDesigner.Properties.Resources.Undo24x24;
            this.undoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.undoToolStripButton.Name = "undoToolStripButton";
            this.undoToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.undoToolStripButton.ToolTipText = "Undo";
            this.undoToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.undoToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.undoToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // cutToolStripButton
            // 
            this.cutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.cutToolStripButton.Enabled = false;
            this.cutToolStripButton.Image = global::LabelDesigner.Properties.Resources.Cut24x24;
            this.cutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.cutToolStripButton.Name = "cutToolStripButton";
            this.cutToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.cutToolStripButton.ToolTipText = "Cut";
            this.cutToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.cutToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.cutToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // copyToolStripButton
            // 
            this.copyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.copyToolStripButton.Enabled = false;
            this.copyToolStripButton.Image = global::LabelDesigner.Properties.Resources.Copy24x24;
            this.copyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.copyToolStripButton.Name = "copyToolStripButton";
            this.copyToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.copyToolStripButton.ToolTipText = "Copy";
            this.copyToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.copyToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.copyToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // pasteToolStripButton
            // 
            this.pasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.pasteToolStripButton.Enabled = false;
            this.pasteToolStripButton.Image = global::LabelDesigner.Properties.Resources.Paste24x24;
            this.pasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.pasteToolStripButton.Name = "pasteToolStripButton";
            this.pasteToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.pasteToolStripButton.ToolTipText = "Paste";
            this.pasteToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.pasteToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.pasteToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // selectAllToolStripButton
            // 
            this.selectAllToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.selectAllToolStripButton.Enabled = false;
            this.selectAllToolStripButton.Image = global::LabelDesigner.Properties.Resources.SelectAll24x24;
            this.selectAllToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.selectAllToolStripButton.Name = "selectAllToolStripButton";
            this.selectAllToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.selectAllToolStripButton.ToolTipText = "Select All";
            this.selectAllToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.selectAllToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.selectAllToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // resizeToolStripButton
            // 
            this.resizeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.resizeToolStripButton.Enabled = false;
            this.resizeToolStripButton.Image = global::LabelDesigner.Properties.Resources.Resize24x24;
            this.resizeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.resizeToolStripButton.Name = "resizeToolStripButton";
            this.resizeToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.resizeToolStripButton.ToolTipText = "Resize Field";
            this.resizeToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.resizeToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.resizeToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // sameWidthToolStripButton
            // 
            this.sameWidthToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.sameWidthToolStripButton.Enabled = false;
            this.sameWidthToolStripButton.Image = global::LabelDesigner.Properties.Resources.SameWidth24x24;
            this.sameWidthToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.sameWidthToolStripButton.Name = "sameWidthToolStripButton";
            this.sameWidthToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.sameWidthToolStripButton.ToolTipText = "Same Width";
            this.sameWidthToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.sameWidthToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.sameWidthToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // sameHeightToolStripButton
            // 
            this.sameHeightToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.sameHeightToolStripButton.Enabled = false;
            this.sameHeightToolStripButton.Image = global::LabelDesigner.Properties.Resources.SameHeight24x24;
            this.sameHeightToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.sameHeightToolStripButton.Name = "sameHeightToolStripButton";
            this.sameHeightToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.sameHeightToolStripButton.ToolTipText = "Same Height";
            this.sameHeightToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.sameHeightToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.sameHeightToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // nudgeLeftToolStripButton
            // 
            this.nudgeLeftToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.nudgeLeftToolStripButton.Enabled = false;
            this.nudgeLeftToolStripButton.Image = global::LabelDesigner.Properties.Resources.NudgeLeft24x24;
            this.nudgeLeftToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.nudgeLeftToolStripButton.Name = "nudgeLeftToolStripButton";
            this.nudgeLeftToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.nudgeLeftToolStripButton.ToolTipText = "Nudge Left";
            this.nudgeLeftToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.nudgeLeftToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.nudgeLeftToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // nudgeRightToolStripButton
            // 
            this.nudgeRightToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.nudgeRightToolStripButton.Enabled = false;
            this.nudgeRightToolStripButton.Image = global::LabelDesigner.Properties.Resources.NudgeRight24x24;
            this.nudgeRightToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.nudgeRightToolStripButton.Name = "nudgeRightToolStripButton";
            this.nudgeRightToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.nudgeRightToolStripButton.ToolTipText = "Nudge Right";
            this.nudgeRightToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.nudgeRightToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.nudgeRightToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // nudgeUpToolStripButton
            // 
            this.nudgeUpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.nudgeUpToolStripButton.Enabled = false;
            this.nudgeUpToolStripButton.Image = global::LabelDesigner.Properties.Resources.NudgeUp24x24;
            this.nudgeUpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.nudgeUpToolStripButton.Name = "nudgeUpToolStripButton";
            this.nudgeUpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.nudgeUpToolStripButton.ToolTipText = "Nudge Up";
            this.nudgeUpToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.nudgeUpToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.nudgeUpToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // nudgeDownToolStripButton
            // 
            this.nudgeDownToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.nudgeDownToolStripButton.Enabled = false;
            this.nudgeDownToolStripButton.Image = global::LabelDesigner.Properties.Resources.NudgeDown24x24;
            this.nudgeDownToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.nudgeDownToolStripButton.Name = "nudgeDownToolStripButton";
            this.nudgeDownToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.nudgeDownToolStripButton.ToolTipText = "Nudge Down";
            this.nudgeDownToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.nudgeDownToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.nudgeDownToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // viewToolStrip
            // 
            this.viewToolStrip.Dock = System.Windows.Forms.DockStyle.None;
            this.viewToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.viewToolStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.zoomOutToolStripButton,
            this.zoomInToolStripButton,
            this.zoomActualToolStripButton,
            this.zoomToToolStripButton,
            this.touchModeToolStripButton,
            this.snapToGridToolStripButton,
            this.gridSetupToolStripButton});
            this.viewToolStrip.Location = new System.Drawing.Point(447, 24);
            this.viewToolStrip.Name = "viewToolStrip";
            this.viewToolStrip.Size = new System.Drawing.Size(147, 25);
            this.viewToolStrip.TabIndex = 2;
            this.viewToolStrip.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.ToolStrip_ItemClicked);
            // 
            // zoomOutToolStripButton
            // 
            this.zoomOutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.zoomOutToolStripButton.Enabled = false;
            this.zoomOutToolStripButton.Image = global::LabelDesigner.Properties.Resources.ZoomOut24x24;
            this.zoomOutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.zoomOutToolStripButton.Name = "zoomOutToolStripButton";
            this.zoomOutToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.zoomOutToolStripButton.ToolTipText = "Zoom Out";
            this.zoomOutToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.zoomOutToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.zoomOutToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // zoomInToolStripButton
            // 
            this.zoomInToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.zoomInToolStripButton.Enabled = false;
            this.zoomInToolStripButton.Image = global::LabelDesigner.Properties.Resources.ZoomIn24x24;
            this.zoomInToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.zoomInToolStripButton.Name = "zoomInToolStripButton";
            this.zoomInToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.zoomInToolStripButton.ToolTipText = "Zoom In";
            this.zoomInToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.zoomInToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.zoomInToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // zoomActualToolStripButton
            // 
            this.zoomActualToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.zoomActualToolStripButton.Enabled = false;
            this.zoomActualToolStripButton.Image = global::LabelDesigner.Properties.Resources.ZoomActual24x24;
            this.zoomActualToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.zoomActualToolStripButton.Name = "zoomActualToolStripButton";
            this.zoomActualToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.zoomActualToolStripButton.ToolTipText = "Zoom Actual Size";
            this.zoomActualToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.zoomActualToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.zoomActualToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // zoomToToolStripButton
            // 
            this.zoomToToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.zoomToToolStripButton.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this._10PercentToolStripButton,
            this._25PercentToolStripButton,
            this._50PercentToolStripButton,
            this._75PercentToolStripButton,
            this._100PercentToolStripButton,
            this._150PercentToolStripButton,
            this._200PercentToolStripButton,
            this._500PercentToolStripButton,
            this.fitPageToolStripButton,
            this.fitWidthToolStripButton,
            this.fitHeightToolStripButton});
            this.zoomToToolStripButton.Enabled = false;
            this.zoomToToolStripButton.Image = global::LabelDesigner.Properties.Resources.ZoomTo24x24;
            this.zoomToToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.zoomToToolStripButton.Name = "zoomToToolStripButton";
            this.zoomToToolStripButton.Size = new System.Drawing.Size(29, 22);
            this.zoomToToolStripButton.ToolTipText = "Zoom";
            this.zoomToToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.zoomToToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            this.zoomToToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            // 
            // _10PercentToolStripButton
            // 
            this._10PercentToolStripButton.Name = "_10PercentToolStripButton";
            this._10PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._10PercentToolStripButton.Text = "10%";
            this._10PercentToolStripButton.Click += new System.EventHandler(this._10PercentMenuItem_Click);
            // 
            // _25PercentToolStripButton
            // 
            this._25PercentToolStripButton.Name = "_25PercentToolStripButton";
            this._25PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._25PercentToolStripButton.Text = "25%";
            this._25PercentToolStripButton.Click += new System.EventHandler(this._25PercentMenuItem_Click);
            // 
            // _50PercentToolStripButton
            // 
            this._50PercentToolStripButton.Name = "_50PercentToolStripButton";
            this._50PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._50PercentToolStripButton.Text = "50%";
            this._50PercentToolStripButton.Click += new System.EventHandler(this._50PercentMenuItem_Click);
            // 
            // _75PercentToolStripButton
            // 
            this._75PercentToolStripButton.Name = "_75PercentToolStripButton";
            this._75PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._75PercentToolStripButton.Text = "75%";
            this._75PercentToolStripButton.Click += new System.EventHandler(this._75PercentMenuItem_Click);
            // 
            // _100PercentToolStripButton
            // 
            this._100PercentToolStripButton.Name = "_100PercentToolStripButton";
            this._100PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._100PercentToolStripButton.Text = "100%";
            this._100PercentToolStripButton.Click += new System.EventHandler(this._100PercentMenuItem_Click);
            // 
            // _150PercentToolStripButton
            // 
            this._150PercentToolStripButton.Name = "_150PercentToolStripButton";
            this._150PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._150PercentToolStripButton.Text = "150%";
            this._150PercentToolStripButton.Click += new System.EventHandler(this._150PercentMenuItem_Click);
            // 
            // _200PercentToolStripButton
            // 
            this._200PercentToolStripButton.Name = "_200PercentToolStripButton";
            this._200PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._200PercentToolStripButton.Text = "200%";
            this._200PercentToolStripButton.Click += new System.EventHandler(this._200PercentMenuItem_Click);
            // 
            // _500PercentToolStripButton
            // 
            this._500PercentToolStripButton.Name = "_500PercentToolStripButton";
            this._500PercentToolStripButton.Size = new System.Drawing.Size(131, 22);
            this._500PercentToolStripButton.Text = "500%";
            this._500PercentToolStripButton.Click += new System.EventHandler(this._500PercentMenuItem_Click);
            // 
            // fitPageToolStripButton
            // 
            this.fitPageToolStripButton.Name = "fitPageToolStripButton";
            this.fitPageToolStripButton.Size = new System.Drawing.Size(131, 22);
            this.fitPageToolStripButton.Text = "Fit Page";
            this.fitPageToolStripButton.Click += new System.EventHandler(this.fitPageMenuItem_Click);
            // 
            // fitWidthToolStripButton
            // 
            this.fitWidthToolStripButton.Name = "fitWidthToolStripButton";
            this.fitWidthToolStripButton.Size = new System.Drawing.Size(131, 22);
            this.fitWidthToolStripButton.Text = "Fit Width";
            this.fitWidthToolStripButton.Click += new System.EventHandler(this.fitWidthMenuItem_Click);
            // 
            // fitHeightToolStripButton
            // 
            this.fitHeightToolStripButton.Name = "fitHeightToolStripButton";
            this.fitHeightToolStripButton.Size = new System.Drawing.Size(131, 22);
            this.fitHeightToolStripButton.Text = "Fit Height";
            this.fitHeightToolStripButton.Click += new System.EventHandler(this.fitHeightMenuItem_Click);
            // 
            // touchModeToolStripButton
            // 
            this.touchModeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.touchModeToolStripButton.Image = global::LabelDesigner.Properties.Resources.TouchMode24x24;
            this.touchModeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.touchModeToolStripButton.Name = "touchModeToolStripButton";
            this.touchModeToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.touchModeToolStripButton.ToolTipText = "Touch Mode";
            this.touchModeToolStripButton.Visible = false;
            this.touchModeToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.touchModeToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.touchModeToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // snapToGridToolStripButton
            // 
            this.snapToGridToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.snapToGridToolStripButton.Image = global::LabelDesigner.Properties.Resources.SnapToGrid24x24;
            this.snapToGridToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.snapToGridToolStripButton.Name = "snapToGridToolStripButton";
            this.snapToGridToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.snapToGridToolStripButton.ToolTipText = "Snap To Grid";
            this.snapToGridToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.snapToGridToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.snapToGridToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // gridSetupToolStripButton
            // 
            this.gridSetupToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.gridSetupToolStripButton.Image = global::LabelDesigner.Properties.Resources.GridSetup24x24;
            this.gridSetupToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.gridSetupToolStripButton.Name = "gridSetupToolStripButton";
            this.gridSetupToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.gridSetupToolStripButton.ToolTipText = "Grid Setup";
            this.gridSetupToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.gridSetupToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.gridSetupToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // formatToolStrip
            // 
            this.formatToolStrip.Dock = System.Windows.Forms.DockStyle.None;
            this.formatToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.formatToolStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.alignLeftToolStripButton,
            this.alignRightToolStripButton,
            this.alignTopToolStripButton,
            this.alignBottomToolStripButton,
            this.horizontalMiddleToolStripButton,
            this.verticalMiddleToolStripButton,
            this.equalHorizontalSpacingToolStripButton,
            this.increaseHorizontalSpacingToolStripButton,
            this.decreaseHorizontalSpacingToolStripButton,
            this.removeHorizontalSpacingToolStripButton,
            this.equalVerticalSpacingToolStripButton,
            this.increaseVerticalSpacingToolStripButton,
            this.decreaseVerticalSpacingToolStripButton,
            this.removeVerticalSpacingToolStripButton});
            this.formatToolStrip.Location = new System.Drawing.Point(595, 24);
            this.formatToolStrip.Name = "formatToolStrip";
            this.formatToolStrip.Size = new System.Drawing.Size(299, 25);
            this.formatToolStrip.TabIndex = 3;
            this.formatToolStrip.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.ToolStrip_ItemClicked);
            // 
            // alignLeftToolStripButton
            // 
            this.alignLeftToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.alignLeftToolStripButton.Enabled = false;
            this.alignLeftToolStripButton.Image = global::LabelDesigner.Properties.Resources.AlignLefts24x24;
            this.alignLeftToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.alignLeftToolStripButton.Name = "alignLeftToolStripButton";
            this.alignLeftToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.alignLeftToolStripButton.ToolTipText = "Align Lefts";
            this.alignLeftToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.alignLeftToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.alignLeftToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // alignRightToolStripButton
            // 
            this.alignRightToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.alignRightToolStripButton.Enabled = false;
            this.alignRightToolStripButton.Image = global::LabelDesigner.Properties.Resources.AlignRights24x24;
            this.alignRightToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.alignRightToolStripButton.Name = "alignRightToolStripButton";
            this.alignRightToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.alignRightToolStripButton.ToolTipText = "Align Rights";
            this.alignRightToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.alignRightToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.alignRightToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // alignTopToolStripButton
            // 
            this.alignTopToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.alignTopToolStripButton.Enabled = false;
            this.alignTopToolStripButton.Image = global::LabelDesigner.Properties.Resources.AlignTops24x24;
            this.alignTopToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.alignTopToolStripButton.Name = "alignTopToolStripButton";
            this.alignTopToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.alignTopToolStripButton.ToolTipText = "Align Tops";
            this.alignTopToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.alignTopToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.alignTopToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // alignBottomToolStripButton
            // 
            this.alignBottomToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.alignBottomToolStripButton.Enabled = false;
            this.alignBottomToolStripButton.Image = global::LabelDesigner.Properties.Resources.AlignBottoms24x24;
            this.alignBottomToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.alignBottomToolStripButton.Name = "alignBottomToolStripButton";
            this.alignBottomToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.alignBottomToolStripButton.ToolTipText = "Align Bottoms";
            this.alignBottomToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.alignBottomToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.alignBottomToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // horizontalMiddleToolStripButton
            // 
            this.horizontalMiddleToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.horizontalMiddleToolStripButton.Enabled = false;
            this.horizontalMiddleToolStripButton.Image = global::LabelDesigner.Properties.Resources.HorizontalMiddle24x24;
            this.horizontalMiddleToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.horizontalMiddleToolStripButton.Name = "horizontalMiddleToolStripButton";
            this.horizontalMiddleToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.horizontalMiddleToolStripButton.ToolTipText = "Align Horizontal Middle";
            this.horizontalMiddleToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.horizontalMiddleToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.horizontalMiddleToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // verticalMiddleToolStripButton
            // 
            this.verticalMiddleToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.verticalMiddleToolStripButton.Enabled = false;
            this.verticalMiddleToolStripButton.Image = global::LabelDesigner.Properties.Resources.VerticalMiddle24x24;
            this.verticalMiddleToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.verticalMiddleToolStripButton.Name = "verticalMiddleToolStripButton";
            this.verticalMiddleToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.verticalMiddleToolStripButton.ToolTipText = "Align Vertical Middle";
            this.verticalMiddleToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.verticalMiddleToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.verticalMiddleToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // equalHorizontalSpacingToolStripButton
            // 
            this.equalHorizontalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.equalHorizontalSpacingToolStripButton.Enabled = false;
            this.equalHorizontalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.EqualHorizontalSpacing24x24;
            this.equalHorizontalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.equalHorizontalSpacingToolStripButton.Name = "equalHorizontalSpacingToolStripButton";
            this.equalHorizontalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.equalHorizontalSpacingToolStripButton.ToolTipText = "Equal Horizontal Spacing";
            this.equalHorizontalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.equalHorizontalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.equalHorizontalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // increaseHorizontalSpacingToolStripButton
            // 
            this.increaseHorizontalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.increaseHorizontalSpacingToolStripButton.Enabled = false;
            this.increaseHorizontalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.IncreaseHorizontalSpacing24x24;
            this.increaseHorizontalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.increaseHorizontalSpacingToolStripButton.Name = "increaseHorizontalSpacingToolStripButton";
            this.increaseHorizontalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.increaseHorizontalSpacingToolStripButton.ToolTipText = "Increase Horizontal Spacing";
            this.increaseHorizontalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.increaseHorizontalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.increaseHorizontalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // decreaseHorizontalSpacingToolStripButton
            // 
            this.decreaseHorizontalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.decreaseHorizontalSpacingToolStripButton.Enabled = false;
            this.decreaseHorizontalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.DecreaseHorizontalSpacing24x24;
            this.decreaseHorizontalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.decreaseHorizontalSpacingToolStripButton.Name = "decreaseHorizontalSpacingToolStripButton";
            this.decreaseHorizontalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.decreaseHorizontalSpacingToolStripButton.ToolTipText = "Decrease Horizontal Spacing";
            this.decreaseHorizontalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.decreaseHorizontalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.decreaseHorizontalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // removeHorizontalSpacingToolStripButton
            // 
            this.removeHorizontalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.removeHorizontalSpacingToolStripButton.Enabled = false;
            this.removeHorizontalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.RemoveHorizontalSpacing24x24;
            this.removeHorizontalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.removeHorizontalSpacingToolStripButton.Name = "removeHorizontalSpacingToolStripButton";
            this.removeHorizontalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.removeHorizontalSpacingToolStripButton.ToolTipText = "Remove Horizontal Spacing";
            this.removeHorizontalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.removeHorizontalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.removeHorizontalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // equalVerticalSpacingToolStripButton
            // 
            this.equalVerticalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.equalVerticalSpacingToolStripButton.Enabled = false;
            this.equalVerticalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.EqualVerticalSpacing24x24;
            this.equalVerticalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.equalVerticalSpacingToolStripButton.Name = "equalVerticalSpacingToolStripButton";
            this.equalVerticalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.equalVerticalSpacingToolStripButton.ToolTipText = "Equal Vertical Spacing";
            this.equalVerticalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.equalVerticalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.equalVerticalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // increaseVerticalSpacingToolStripButton
            // 
            this.increaseVerticalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.increaseVerticalSpacingToolStripButton.Enabled = false;
            this.increaseVerticalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.IncreaseVerticalSpacing24x24;
            this.increaseVerticalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.increaseVerticalSpacingToolStripButton.Name = "increaseVerticalSpacingToolStripButton";
            this.increaseVerticalSpacingToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.increaseVerticalSpacingToolStripButton.ToolTipText = "Increase Vertical Spacing";
            this.increaseVerticalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.increaseVerticalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.increaseVerticalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // decreaseVerticalSpacingToolStripButton
            // 
            this.decreaseVerticalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.decreaseVerticalSpacingToolStripButton.Enabled = false;
            this.decreaseVerticalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.DecreaseVerticalSpacing24x24;
            this.decreaseVerticalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.decreaseVerticalSpacingToolStripButton.Name = "decreaseVerticalSpacingToolStripButton";
            this.decreaseVerticalSpacingToolStripButton.Size = new System.Drawing.Size(23, 20);
            this.decreaseVerticalSpacingToolStripButton.ToolTipText = "Decrease Vertical Spacing";
            this.decreaseVerticalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.decreaseVerticalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.decreaseVerticalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // removeVerticalSpacingToolStripButton
            // 
            this.removeVerticalSpacingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.removeVerticalSpacingToolStripButton.Enabled = false;
            this.removeVerticalSpacingToolStripButton.Image = global::LabelDesigner.Properties.Resources.RemoveVerticalSpacing24x24;
            this.removeVerticalSpacingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.removeVerticalSpacingToolStripButton.Name = "removeVerticalSpacingToolStripButton";
            this.removeVerticalSpacingToolStripButton.Size = new System.Drawing.Size(23, 20);
            this.removeVerticalSpacingToolStripButton.ToolTipText = "Remove Vertical Spacing";
            this.removeVerticalSpacingToolStripButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseUp);
            this.removeVerticalSpacingToolStripButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ToolStripButton_MouseDown);
            this.removeVerticalSpacingToolStripButton.MouseLeave += new System.EventHandler(this.ToolStripButton_MouseLeave);
            // 
            // LabelDesignerForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(892, 520);
            this.Controls.Add(this.mainToolStripContainer);
            this.DockAreas = WeifenLuo.WinFormsUI.Docking.DockAreas.Float | WeifenLuo.WinFormsUI.Docking.DockAreas.Document;
            this.DoubleBuffered = true;
            this.Icon = ((System.Drawing.Icon)(componentResourceManager.GetObject("$this.Icon")));
            this.KeyPreview = true;
            this.MainMenuStrip = this.mainMenuStrip;
            this.Name = "LabelDesignerForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.TabText = "MX Label Designer";
            this.Text = "MX Label Designer";
            this.Deactivate += new System.EventHandler(this.LabelDesignerForm_Deactivate);
            this.Load += new System.EventHandler(this.LabelDesignerForm_Load);
            this.Paint += new System.Windows.Forms.PaintEventHandler(this.LabelDesignerForm_Paint);
            this.Shown += new System.EventHandler(this.LabelDesignerForm_Shown);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.LabelDesignerForm_FormClosed);
            this.Closing += new System.ComponentModel.CancelEventHandler(this.LabelDesignerForm_Closing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.LabelDesignerForm_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.LabelSizeStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CursorPositionStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ZoomLevelStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.LabelStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.FieldNameStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ScaleStatusBarPanel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PrinterStatusBarPanel)).EndInit();
            this.mainMenuStrip.ResumeLayout(false);
            this.mainMenuStrip.PerformLayout();
            this.mainToolStripContainer.ContentPanel.ResumeLayout(false);
            this.mainToolStripContainer.TopToolStripPanel.ResumeLayout(false);
            this.mainToolStripContainer.TopToolStripPanel.PerformLayout();
            this.mainToolStripContainer.ResumeLayout(false);
            this.mainToolStripContainer.PerformLayout();
            this.fileToolStrip.ResumeLayout(false);
            this.fileToolStrip.PerformLayout();
            this.editToolStrip.ResumeLayout(false);
            this.editToolStrip.PerformLayout();
            this.viewToolStrip.ResumeLayout(false);
            this.viewToolStrip.PerformLayout();
            this.formatToolStrip.ResumeLayout(false);
            this.formatToolStrip.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
