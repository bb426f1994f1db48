/*
 * Hosts keyboard design pages as documents in a docking panel, under a sub-header strip of eight
 * command buttons. AddPage stores each page in the shared pages collection, docks it and hooks its
 * close button and its pane's tab strip. RemovePage removes that hook, disposes the page and makes
 * a neighbouring page current. When the panel's active document changes, painting is suspended,
 * PageChanged is raised and the sub-header panel is handed to the new page. Sub-header clicks are
 * passed on as SubHeaderButtonClicked, and focus then goes back to the current page.
 */
using NativeMethods = DormeTo.Utilities.NativeMethods;
using System;
using System.Windows.Forms;
using System.Drawing;
using KeyboardDesigner.BL.KDUtilities;
using WeifenLuo.WinFormsUI.Docking;
using System.Collections.Generic;
using System.Linq;
using System.Drawing.Design;
using System.ComponentModel;
using System.ComponentModel.Design;

namespace KeyboardDesigner.UI.KeyboardUI
{
    [Designer(typeof(MyTabcontrolUIDesigner))]
    internal class KeyboardTabControl : UserControl
    {
        private const int maxTabWidth = 250;
        private const int minTabWidth = 100;

        /// <summary>
        /// One value per sub-header button, so callers can pick a button in SubHeaderButtonEnabled
        /// without touching the button fields.
        /// </summary>
        public enum ButtonType
        {
            AddKey,
            RemoveKey,
            NextPage,
            PreviousPage,
            AddRow,
            AddColumn,
            RemoveRow,
            RemoveColumn
        }

        /// <summary>
        /// Raised from subHeaderButton_Click with the clicked button's own ButtonType value.
        /// </summary>
        public event EventHandler<SubHeaderButonClickEventArgs> SubHeaderButtonClicked;
        public event EventHandler<KeyboardTabPageEventArgs> PageChanged;
        /// <summary>
        /// Only passes on a page's close click with that page as the argument; this control does
        /// not remove the page, so a listener has to call RemovePage.
        /// </summary>
        public event EventHandler<KeyboardTabPageEventArgs> CloseButtonClick;



        #region Properties
        /// <summary>
        /// Get the DockPanel
        /// </summary>
        public DockPanel DockPanel
        {
            get
            {
                return this.dockPanelMain;
            }
        }

        /// <summary>
        /// Internally shared pages collection
        /// </summary>
        readonly private KeyboardtabPageCollection _pages = new KeyboardtabPageCollection();

        /// <summary>
        /// Gets the _pages collection that stores KeyboardTabPage
        /// </summary>
        public KeyboardtabPageCollection Pages
        {
            get
            {
                return this._pages;
            }
        }

       /// <summary>
        /// Gets the number of pages on KeyboardTabControl.
        /// </summary>
        public int PageCount
        {
            get
            {
                return this._pages.Count;
            }
        }

        /// <summary>
        /// Gets or sets the current KeyboardTabPage
        /// </summary>
        /// <returns></returns>
        public KeyboardTabPage CurrentPage
        {
            get
            {
                // With no stored pages this returns null even if the panel still has an active
                // document; otherwise a non-KeyboardTabPage document also gives null through the
                // cast.
                if (_pages.Count < 1) return null;
                return dockPanelMain.ActiveDocument as KeyboardTabPage;
            }
            set
            {
                // Null is ignored and setting the page that is already current does nothing, so
                // only a real change calls Show to activate the page.
                if (value == null) return;
                if (this.CurrentPage != null && this.CurrentPage.Equals(value)) return;
                value.Show();
                
            }
        }
        #endregion

        #region Constructors
        public KeyboardTabControl()
            : base()
        {
            this.InitializeComponent();
        }
        #endregion

        
        #region KeyboardPage Management (Add, Remove)

        /// <summary>
        /// Add new KeyboardTabPage based on KeyzboardID
        /// </summary>
        /// <param name="keyboard">Takes Keyboard object in which contains data for the DesignDocument control</param>
        public KeyboardTabPage AddPage(IKeyboard keyboard)
        {
            //存储此keyboard在KeyboardTabPageCollection中
            KeyboardTabPage page = this._pages.AddPage(keyboard);
            // The page is in the collection at this point, so the CurrentPage getter passes its
            // empty-collection check.
            this.CurrentPage = page;
            page.CloseButtonClick += new EventHandler(mypage_CloseButtonClick);
            page.ForeColor = this.ForeColor;
            page.Font = this.Font;
            // The tab caption is the keyboard name followed by its ID, so a keyboard named Main
            // with ID 3 shows as "Main (ID = 3)".
            page.Text = keyboard.KeyboardName + " (ID = " + keyboard.ID + ")";
            // Docking the page as a document is what gives it a Pane, so the tab strip hook on the
            // next line must come after this call.
            page.Show(dockPanelMain, DockState.Document);
            page.Pane.TabStripControl.MouseDown += new MouseEventHandler(Pane_BeforeMouseDown);
            return page;
        }


        /// <summary>
        /// Hooked to the tab strip's MouseDown, so pressing on the strip ends editing in the page
        /// that is current at that moment.
        /// </summary>
        private void Pane_BeforeMouseDown(object sender, EventArgs e)
        {
            if (this.CurrentPage != null && this.CurrentPage.KeyboardDesignDocument != null)
            {
                this.CurrentPage.KeyboardDesignDocument.ExitEdit();
            }
        }

        /// <summary>
        /// When the docpanel's activedupumentchanged event triggers,
        /// the new page will be activated.
        /// </summary>
        private void dockPanel1_ActiveDocumentChanged(object sender, EventArgs e)
        {
          
            // Only KeyboardTabPage documents are handled; any other active document, or none,
            // leaves PageChanged unraised and the sub-header panel where it is.
            KeyboardTabPage keyTabPage = dockPanelMain.ActiveDocument as KeyboardTabPage;
            if (keyTabPage != null)
            {
                // Painting stays off while listeners react to the page change and the sub-header
                // panel moves, and ResumePaint below redraws everything at once.
                SuspandPaint();
                if (this.PageChanged != null)
                { 
                    // Listeners that throw InvalidOperationException are ignored, so the
                    // sub-header handover and ResumePaint still run.
                    try
                    {
                        this.PageChanged(this, new KeyboardTabPageEventArgs(keyTabPage));
                    }
                    catch (System.InvalidOperationException)
                    {
                    }
                }
                keyTabPage.SubHeaderControl = this.panelSubHeader;
                this.ResumePaint();
            }
        }

        /// <summary>
        /// Remove page
        /// </summary>
        /// <param name="page"></param>
        public void RemovePage(KeyboardTabPage page)
        {
            if (page == null)
                return;
            // A new delegate with the same target and method matches the one added in AddPage, so
            // this removes that subscription before the page is disposed.
            page.Pane.TabStripControl.MouseDown -= new MouseEventHandler(Pane_BeforeMouseDown);
            //Remove the page first and get the current id
            int curId = this._pages.IndexOf(page);
            this._pages.Remove(page);
            // The index is taken before removal so the page that moves into the freed slot, or the
            // one before it, can become current.
            page.Dispose();

            //Adjust the current tab
            if (curId == this._pages.Count)
                curId = this._pages.Count - 1;
            // Example: with pages A, B and C, removing C gives index 2, which equals the new
            // count, so it drops to 1 and B becomes current. Removing the last page gives -1, and
            // no page is selected.
            if (curId > -1)
                this.CurrentPage = this._pages[curId];

            //Adjust the tab start index
            if (this._pages.Count <= this.curStartIndex + this.curVisibleCount)
            {
                // Keeps the visible window ending at the last page, e.g. 5 pages, start 3 and 3
                // visible gives 5 <= 6, so start becomes 2; the next check clamps negative results
                // to 0.
                curStartIndex = this._pages.Count - curVisibleCount;
            }
            if (curStartIndex < 0) curStartIndex = 0;
 
        }


        private void mypage_CloseButtonClick(object sender, EventArgs e)
        {
            if (this.CloseButtonClick != null)
            {
                this.CloseButtonClick(this, new KeyboardTabPageEventArgs((KeyboardTabPage)sender));
            }
        }
        #endregion

        #region Layout

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
        }

        /// <summary>
        /// Index of the first tab in the visible window; changed only in RemovePage here.
        /// </summary>
        private int curStartIndex;

        /// <summary>
        /// Number of tabs in the visible window, -1 until set.
        /// </summary>
        private int curVisibleCount = -1;

        /// <summary>
        /// gets or sets whether the AddKey and RemoveKey buttons
        /// visisble
        /// </summary>
        public bool AddRemoveVisible
        {
            get
            {
                // True when either of the two buttons is visible.
                return this.buttonAddKey.Visible || this.buttonRemoveKey.Visible;
            }
            set
            {
                if (this.AddRemoveVisible == value) return;

                // The sub-header panel stays shown while another button group is visible, so
                // hiding this group alone does not hide the other groups.
                this.panelSubHeader.Visible = this.NextPreviousVisible || this.RowColumnControlVisible ? true : value;
                this.buttonAddKey.Visible = value;
                this.buttonRemoveKey.Visible = value;
            }
        }

        /// <summary>
        /// gets or sets whether the NextPage and PreviousPage buttons
        /// visisble
        /// </summary>
        public bool NextPreviousVisible
        {
            get
            {
                return this.buttonNextPage.Visible || this.buttonPreviousPage.Visible;
            }
            set
            {
                if (this.NextPreviousVisible == value) return;

                // Same rule as AddRemoveVisible: the panel is hidden only if the other two groups
                // are hidden too.
                this.panelSubHeader.Visible = this.AddRemoveVisible || this.RowColumnControlVisible ? true : value;
                this.buttonNextPage.Visible = value;
                this.buttonPreviousPage.Visible = value;
            }
        }

        /// <summary>
        /// gets or sets whether the AddRow, AddColumn, RemoveRow, RemoveColumn buttons visisble
        /// </summary>
        public bool RowColumnControlVisible
        {
            get
            {
                return this.buttonAddRow.Visible || this.buttonAddColumn.Visible ||
                    this.buttonRemoveRow.Visible || this.buttonRemoveColumn.Visible;
            }
            set
            {
                if (this.RowColumnControlVisible == value) return;

                // The panel follows the value given only when the add/remove and next/previous
                // groups are both hidden.
                this.panelSubHeader.Visible = this.AddRemoveVisible || this.NextPreviousVisible ? true : value;
                this.buttonAddRow.Visible = value;
                this.buttonAddColumn.Visible = value;
                this.buttonRemoveRow.Visible = value;
                this.buttonRemoveColumn.Visible = value;
            }
        }

        /// <summary>
        /// Enabled is written only when it differs from the requested value; a value outside the
        /// enum matches no case and leaves every button unchanged.
        /// </summary>
        public void SubHeaderButtonEnabled(ButtonType button, bool enable)
        {
            switch (button)
            {
                case ButtonType.AddKey:
                    if (this.buttonAddKey.Enabled != enable)
                        this.buttonAddKey.Enabled = enable;
                    return;
                case ButtonType.RemoveKey:
                    if (this.buttonRemoveKey.Enabled != enable)
                        this.buttonRemoveKey.Enabled = enable;
                    return;
                case ButtonType.NextPage:
                    if (this.buttonNextPage.Enabled != enable)
                        this.buttonNextPage.Enabled = enable;
                    return;
                case ButtonType.PreviousPage:
                    if (this.buttonPreviousPage.Enabled != enable)
                        this.buttonPreviousPage.Enabled = enable;
                    return;
                case ButtonType.AddRow:
                    if (this.buttonAddRow.Enabled != enable)
                        this.buttonAddRow.Enabled = enable;
                    return;
                case ButtonType.AddColumn:
                    if (this.buttonAddColumn.Enabled != enable)
                        this.buttonAddColumn.Enabled = enable;
                    return;
                case ButtonType.RemoveRow:
                    if (this.buttonRemoveRow.Enabled != enable)
                        this.buttonRemoveRow.Enabled = enable;
                    return;
                case ButtonType.RemoveColumn:
                    if (this.buttonRemoveColumn.Enabled != enable)
                        this.buttonRemoveColumn.Enabled = enable;
                    return;
            }
        }

        #endregion Layout

        #region PaintLock
        /// <summary>
        /// Stops a second WM_SETREDRAW off message and ties ResumePaint to a successful suspend.
        /// </summary>
        bool isPaintSuspanded = false;

        /// <summary>
        /// Suspands the painting of the form until ResumePaint is called
        /// </summary>
        public void SuspandPaint()
        {
            // Without a visible control that has a handle no message is sent, because reading
            // Handle would create the window.
            if (!this.Visible || !this.IsHandleCreated) return;

            if (!isPaintSuspanded)
            {
                // WM_SETREDRAW with wParam 0 turns off redrawing for this window until a call with
                // wParam 1.
                int locked = (int)NativeMethods.SendMessage(this.Handle, NativeMethods.WM_SETREDRAW, (IntPtr)0, (IntPtr)0);
                if (locked == 0)
                {
                    isPaintSuspanded = true;
                }
            }
        }

        /// <summary>
        /// Resumes the painting of the form after SuspanPaint had been called
        /// </summary>
        public void ResumePaint()
        {
            if (!this.Visible || !this.IsHandleCreated) return;

            if (this.isPaintSuspanded)
            {
                // WM_SETREDRAW with wParam 1 turns redrawing back on.
                int unlocked = (int)NativeMethods.SendMessage(this.Handle, NativeMethods.WM_SETREDRAW, (IntPtr)1, (IntPtr)0);
                if (unlocked == 0)
                {
                    isPaintSuspanded = false;
                }
                // Changes made while redrawing was off were not painted, so the control and all
                // its children are invalidated.
                this.Invalidate(true);
            }
        }

        #endregion

        /// <summary>
        /// Shared Click handler for all eight sub-header buttons; the button's ButtonType tells
        /// listeners which one was pressed.
        /// </summary>
        private void subHeaderButton_Click(object sender, EventArgs e)
        {
            TabControlSubHeaderButton button = sender as TabControlSubHeaderButton;
            // With no subscriber the click is dropped, and focus is not moved.
            if (button != null && this.SubHeaderButtonClicked != null)
            {
                this.SubHeaderButtonClicked(this, new SubHeaderButonClickEventArgs(button.ButtonType));
                if (this.CurrentPage != null)
                {
                    // Focus goes to the page and then to its design document, so keyboard input
                    // goes back to the document after the click.
                    this.CurrentPage.Focus();


                    if (this.CurrentPage.KeyboardDesignDocument != null)
                    {
                        this.CurrentPage.KeyboardDesignDocument.Focus();
                    }
                }
            }
        }


        #region Dispose & Component Designer generated code

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                // The pages collection is disposed together with the designer components when
                // managed disposal runs.
                this._pages.Dispose();
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.panelSubHeader = new System.Windows.Forms.FlowLayoutPanel();
            this.buttonAddKey = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonRemoveKey = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonPreviousPage = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonNextPage = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonAddRow = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonRemoveRow = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonAddColumn = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.buttonRemoveColumn = new KeyboardDesigner.UI.KeyboardUI.TabControlSubHeaderButton();
            this.dockPanelMain = new WeifenLuo.WinFormsUI.Docking.DockPanel();
            this.tableLayoutPanel1.SuspendLayout();
            this.panelSubHeader.SuspendLayout();
            this.SuspendLayout();
            
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.BackColor = System.Drawing.Color.White;
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.panelSubHeader, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.dockPanelMain, 0, 1);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(840, 211);
            this.tableLayoutPanel1.TabIndex = 0;
            // 
            // panelSubHeader
            // 
            this.panelSubHeader.AutoSize = true;
            this.panelSubHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.panelSubHeader.BackColor = System.Drawing.Color.White;
            this.panelSubHeader.Controls.Add(this.buttonAddKey);
            this.panelSubHeader.Controls.Add(this.buttonRemoveKey);
            this.panelSubHeader.Controls.Add(this.buttonPreviousPage);
            this.panelSubHeader.Controls.Add(this.buttonNextPage);
            this.panelSubHeader.Controls.Add(this.buttonAddRow);
            this.panelSubHeader.Controls.Add(this.buttonRemoveRow);
            this.panelSubHeader.Controls.Add(this.buttonAddColumn);
            this.panelSubHeader.Controls.Add(this.buttonRemoveColumn);
            this.panelSubHeader.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelSubHeader.Location = new System.Drawing.Point(0, 0);
            this.panelSubHeader.Margin = new System.Windows.Forms.Padding(0);
            this.panelSubHeader.MinimumSize = new System.Drawing.Size(372, 30);
            this.panelSubHeader.Name = "panelSubHeader";
            this.panelSubHeader.Padding = new System.Windows.Forms.Padding(2);
            this.panelSubHeader.Size = new System.Drawing.Size(840, 34);
            this.panelSubHeader.TabIndex = 1;
            this.panelSubHeader.Visible = false;
            // 
            // buttonAddKey
            // 
            this.buttonAddKey.BackColor = System.Drawing.SystemColors.Control;
            this.buttonAddKey.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAddKey.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAddKey.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAddKey.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.AddKey;
            this.buttonAddKey.CornerRadius = 3;
            this.buttonAddKey.DrawFocusRect = false;
            this.buttonAddKey.Enabled = false;
            this.buttonAddKey.Location = new System.Drawing.Point(5, 5);
            this.buttonAddKey.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonAddKey.Name = "buttonAddKey";
            this.buttonAddKey.RoundButton = false;
            this.buttonAddKey.Size = new System.Drawing.Size(73, 24);
            this.buttonAddKey.TabIndex = 0;
            this.buttonAddKey.TabStop = false;
            this.buttonAddKey.Text = "ADD KEY";
            this.buttonAddKey.UseVisualStyleBackColor = false;
            this.buttonAddKey.Visible = false;
            this.buttonAddKey.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonRemoveKey
            // 
            this.buttonRemoveKey.BackColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveKey.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveKey.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonRemoveKey.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonRemoveKey.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.RemoveKey;
            this.buttonRemoveKey.CornerRadius = 3;
            this.buttonRemoveKey.DrawFocusRect = false;
            this.buttonRemoveKey.Enabled = false;
            this.buttonRemoveKey.Location = new System.Drawing.Point(84, 5);
            this.buttonRemoveKey.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonRemoveKey.Name = "buttonRemoveKey";
            this.buttonRemoveKey.RoundButton = false;
            this.buttonRemoveKey.Size = new System.Drawing.Size(98, 24);
            this.buttonRemoveKey.TabIndex = 1;
            this.buttonRemoveKey.TabStop = false;
            this.buttonRemoveKey.Text = "REMOVE KEY";
            this.buttonRemoveKey.UseVisualStyleBackColor = false;
            this.buttonRemoveKey.Visible = false;
            this.buttonRemoveKey.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonPreviousPage
            // 
            this.buttonPreviousPage.BackColor = System.Drawing.SystemColors.Control;
            this.buttonPreviousPage.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonPreviousPage.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonPreviousPage.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonPreviousPage.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.PreviousPage;
            this.buttonPreviousPage.CornerRadius = 3;
            this.buttonPreviousPage.DrawFocusRect = false;
            this.buttonPreviousPage.Enabled = false;
            this.buttonPreviousPage.Location = new System.Drawing.Point(188, 5);
            this.buttonPreviousPage.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonPreviousPage.Name = "buttonPreviousPage";
            this.buttonPreviousPage.RoundButton = false;
            this.buttonPreviousPage.Size = new System.Drawing.Size(123, 24);
            this.buttonPreviousPage.TabIndex = 2;
            this.buttonPreviousPage.TabStop = false;
            this.buttonPreviousPage.Text = "PREVIOUS PAGE";
            this.buttonPreviousPage.UseVisualStyleBackColor = false;
            this.buttonPreviousPage.Visible = false;
            this.buttonPreviousPage.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonNextPage
            // 
            this.buttonNextPage.BackColor = System.Drawing.SystemColors.Control;
            this.buttonNextPage.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonNextPage.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonNextPage.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonNextPage.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.NextPage;
            this.buttonNextPage.CornerRadius = 3;
            this.buttonNextPage.DrawFocusRect = false;
            this.buttonNextPage.Enabled = false;
            this.buttonNextPage.Location = new System.Drawing.Point(317, 5);
            this.buttonNextPage.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonNextPage.Name = "buttonNextPage";
            this.buttonNextPage.RoundButton = false;
            this.buttonNextPage.Size = new System.Drawing.Size(86, 24);
            this.buttonNextPage.TabIndex = 3;
            this.buttonNextPage.TabStop = false;
            this.buttonNextPage.Text = "NEXT PAGE";
            this.buttonNextPage.UseVisualStyleBackColor = false;
            this.buttonNextPage.Visible = false;
            this.buttonNextPage.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonAddRow
            // 
            this.buttonAddRow.BackColor = System.Drawing.SystemColors.Control;
            this.buttonAddRow.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAddRow.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAddRow.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAddRow.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.AddRow;
            this.buttonAddRow.CornerRadius = 3;
            this.buttonAddRow.DrawFocusRect = false;
            this.buttonAddRow.Enabled = false;
            this.buttonAddRow.Location = new System.Drawing.Point(409, 5);
            this.buttonAddRow.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonAddRow.Name = "buttonAddRow";
            this.buttonAddRow.RoundButton = false;
            this.buttonAddRow.Size = new System.Drawing.Size(73, 24);
            this.buttonAddRow.TabIndex = 0;
            this.buttonAddRow.TabStop = false;
            this.buttonAddRow.Text = "ADD ROW";
            this.buttonAddRow.UseVisualStyleBackColor = false;
            this.buttonAddRow.Visible = false;
            this.buttonAddRow.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonRemoveRow
            // 
            this.buttonRemoveRow.BackColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveRow.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveRow.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonRemoveRow.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonRemoveRow.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.RemoveRow;
            this.buttonRemoveRow.CornerRadius = 3;
            this.buttonRemoveRow.DrawFocusRect = false;
            this.buttonRemoveRow.Enabled = false;
            this.buttonRemoveRow.Location = new System.Drawing.Point(488, 5);
            this.buttonRemoveRow.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonRemoveRow.Name = "buttonRemoveRow";
            this.buttonRemoveRow.RoundButton = false;
            this.buttonRemoveRow.Size = new System.Drawing.Size(103, 24);
            this.buttonRemoveRow.TabIndex = 0;
            this.buttonRemoveRow.TabStop = false;
            this.buttonRemoveRow.Text = "REMOVE ROW";
            this.buttonRemoveRow.UseVisualStyleBackColor = false;
            this.buttonRemoveRow.Visible = false;
            this.buttonRemoveRow.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonAddColumn
            // 
            this.buttonAddColumn.BackColor = System.Drawing.SystemColors.Control;
            this.buttonAddColumn.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonAddColumn.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonAddColumn.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonAddColumn.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.AddColumn;
            this.buttonAddColumn.CornerRadius = 3;
            this.buttonAddColumn.DrawFocusRect = false;
            this.buttonAddColumn.Enabled = false;
            this.buttonAddColumn.Location = new System.Drawing.Point(597, 5);
            this.buttonAddColumn.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonAddColumn.Name = "buttonAddColumn";
            this.buttonAddColumn.RoundButton = false;
            this.buttonAddColumn.Size = new System.Drawing.Size(100, 24);
            this.buttonAddColumn.TabIndex = 0;
            this.buttonAddColumn.TabStop = false;
            this.buttonAddColumn.Text = "ADD COLUMN";
            this.buttonAddColumn.UseVisualStyleBackColor = false;
            this.buttonAddColumn.Visible = false;
            this.buttonAddColumn.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // buttonRemoveColumn
            // 
            this.buttonRemoveColumn.BackColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveColumn.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonRemoveColumn.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonRemoveColumn.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonRemoveColumn.ButtonType = KeyboardDesigner.UI.KeyboardUI.SubHeaderButton.RemoveColumn;
            this.buttonRemoveColumn.CornerRadius = 3;
            this.buttonRemoveColumn.DrawFocusRect = false;
            this.buttonRemoveColumn.Enabled = false;
            this.buttonRemoveColumn.Location = new System.Drawing.Point(703, 5);
            this.buttonRemoveColumn.MinimumSize = new System.Drawing.Size(73, 24);
            this.buttonRemoveColumn.Name = "buttonRemoveColumn";
            this.buttonRemoveColumn.RoundButton = false;
            this.buttonRemoveColumn.Size = new System.Drawing.Size(131, 24);
            this.buttonRemoveColumn.TabIndex = 0;
            this.buttonRemoveColumn.TabStop = false;
            this.buttonRemoveColumn.Text = "REMOVE COLUMN";
            this.buttonRemoveColumn.UseVisualStyleBackColor = false;
            this.buttonRemoveColumn.Visible = false;
            this.buttonRemoveColumn.Click += new System.EventHandler(this.subHeaderButton_Click);
            // 
            // dockPanelMain
            // 
            this.dockPanelMain.ActiveAutoHideContent = null;
            this.dockPanelMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dockPanelMain.DocumentStyle = WeifenLuo.WinFormsUI.Docking.DocumentStyle.DockingWindow;
            this.dockPanelMain.Theme = new DockPanelTheme.MinimalTheme();
            this.dockPanelMain.Location = new System.Drawing.Point(0, 34);
            this.dockPanelMain.Margin = new System.Windows.Forms.Padding(0);
            this.dockPanelMain.Name = "dockPanelMain";
            this.dockPanelMain.Size = new System.Drawing.Size(840, 177);
            this.dockPanelMain.TabIndex = 2;
            this.dockPanelMain.ActiveDocumentChanged += new System.EventHandler(this.dockPanel1_ActiveDocumentChanged);
            // 
            // KeyboardTabControl
            // 
            this.BackColor = System.Drawing.Color.White;
            this.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.Controls.Add(this.tableLayoutPanel1);
            this.Margin = new System.Windows.Forms.Padding(0);
            this.MinimumSize = new System.Drawing.Size(200, 100);
            this.Name = "KeyboardTabControl";
            this.Size = new System.Drawing.Size(840, 211);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.panelSubHeader.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        /// <summary>
        /// Starts hidden; the three visibility properties show it, and each newly active page
        /// receives it through SubHeaderControl.
        /// </summary>
        private System.Windows.Forms.FlowLayoutPanel panelSubHeader;
        private TabControlSubHeaderButton buttonAddKey;
        private TabControlSubHeaderButton buttonRemoveKey;
        private TabControlSubHeaderButton buttonPreviousPage;
        private TabControlSubHeaderButton buttonNextPage;
        /// <summary>
        /// Holds every page as a document; its ActiveDocumentChanged event drives page switching
        /// through dockPanel1_ActiveDocumentChanged.
        /// </summary>
        private WeifenLuo.WinFormsUI.Docking.DockPanel dockPanelMain;
        private TabControlSubHeaderButton buttonAddRow;
        private TabControlSubHeaderButton buttonRemoveRow;
        private TabControlSubHeaderButton buttonAddColumn;
        private TabControlSubHeaderButton buttonRemoveColumn;
        #endregion
    }
}
