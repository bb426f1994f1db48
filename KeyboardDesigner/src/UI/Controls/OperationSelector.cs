/*
 * Shows the operations a keyboard's capability allows in a CustomTreeView and reports the chosen
 * entry through OperationChanged. Operations are grouped under translated category headers, plus a
 * scale-functions group holding one Functions entry. LoadOperations clears the tree and rebuilds
 * it. UpdateOperations merges into the existing tree: it removes operations whose data table is
 * empty and adds missing ones. The static LastOperation, shared by every instance, picks the node
 * that is preselected after each population and is rewritten whenever a selection is made. Each
 * report also closes the drop-down host handed over through GetUIControl.
 */
using NativeMethods = DormeTo.Utilities.NativeMethods;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Ribbon;
using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.BL.KB;

namespace KeyboardDesigner.UI.Controls
{
    [Designer(typeof(ComponentTrayNotifierDesigner))]
    class OperationSelector : UserControl, IControlDropDownButton
    {
		public event EventHandler<DropDownEventArgs> OperationChanged;
        /// <summary>
        /// Records the last chosen entry as a type plus an operation id.
        /// </summary>
        public class LastOperationClass
        {
			private LastOperationType m_OperationType;
			private int m_oprationId = 300;
			private long m_Reference1;
			private long m_Reference2;

			public LastOperationType OperationType
			{
				get { return m_OperationType; }
				set { m_OperationType = value; }
			}
			public int OperationId
			{
				get { return m_oprationId; }
				set { m_oprationId = value; }
			}
			public long Reference1
			{
				get { return m_Reference1; }
				set { m_Reference1 = value; }
			}
			public long Reference2
			{
				get { return m_Reference2; }
				set { m_Reference2 = value; }
			}

            public LastOperationClass(LastOperationType type, int operationId)
            {
				m_OperationType = type;
				m_oprationId = operationId;
            }

			public static readonly LastOperationClass NoOperation = new LastOperationClass(LastOperationType.Operation, 0);

			/// <summary>
			/// A positive int becomes an Operation with that id; zero or a negative number becomes
			/// Functions with id 0. For example, LastOperation = 300 gives Operation(300), and
			/// assigning a Functions item's OperationID (0) records a Functions choice.
			/// </summary>
			public static implicit operator LastOperationClass(int value)
			{
				if (value > 0)
				{
					return new LastOperationClass(LastOperationType.Operation, value);
				}
				return new LastOperationClass(LastOperationType.Functions, 0);
            }

			public override string ToString()
			{
				// Gives, for example, "Operation (300)" for an operation, or "Functions " with a
				// trailing space for the functions choice.
				return m_OperationType.ToString() + " " + ((m_OperationType == LastOperationType.Functions) ? string.Empty : "(" + m_oprationId.ToString() + ")");
            }
		}

        /// <summary>
        /// Static, so all selectors share it; it starts as Operation 300 through the implicit
        /// conversion.
        /// </summary>
        private static LastOperationClass m_lastOperation = 300;
        public static LastOperationClass LastOperation
        {
            get { return OperationSelector.m_lastOperation; }
            set { OperationSelector.m_lastOperation = value; }
        }
        public enum LastOperationType
        {
            Operation,
            Functions
        }

        private IControlDropDownHost _host;
        /// <summary>
        /// Tracks whether WM_SETREDRAW has turned redraw off, so suspend and resume are each sent
        /// only once.
        /// </summary>
        private bool isPaintSuspanded;
        private IContainer components;
        private TableLayoutPanel tableLayoutPanel1;
        private PropertyGrid propGrid;
        private CustomTreeView tvOperations;
        private RibbonButton buttonClear;

        public OperationSelector()
        {
            InitializeComponent();
            LanguageManager.TranslateUserControl(this);
            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
        }

        public void LoadOperations(IKeyboard keyboard)
        {
            // Clearing inside BeginUpdate/EndUpdate avoids a repaint per removed node before the
            // full rebuild.
            this.tvOperations.BeginUpdate();
            this.tvOperations.Nodes.Clear();
            this.tvOperations.EndUpdate();
            PupulateOperations(keyboard, false);
        }
        public void UpdateOperations(IKeyboard keyboard)
        {
            // Merge mode: existing nodes are kept, and only changes are applied.
            PupulateOperations(keyboard, true);
        }
        private void PupulateOperations(IKeyboard keyboard, bool update)
        {
            // With no keyboard, listeners are told nothing is selected; the tree itself is left as
            // it is.
            if (keyboard == null)
            {
                RaiseOperationChanged(null);
                return;
            }
            Capability capability = keyboard.Capability;
            // The tree's Tag keeps the keyboard being shown.
            tvOperations.Tag = keyboard;
            // No capability means nothing is rebuilt and no event is raised.
            if (capability == null)
            {
                return;
            }

            // Previous selection, used at the end so an update raises the event only when the
            // selection actually changed.
            TreeNode oldFirstNode = this.tvOperations.SelectedNode;
            // Category screen name maps to translated operation name, which maps to operations.
            // SortedDictionary keeps both levels in key order.
            SortedDictionary<string, SortedDictionary<string, List<OperationDetails>>> screenList = new SortedDictionary<string, SortedDictionary<string, List<OperationDetails>>>();
            List<OperationDetails> functionsList = new List<OperationDetails>();
            TreeNode newFirstNode = default(TreeNode);
            // Category ID 0 marks operations that belong in the functions group rather than under
            // a category header.
            CategoryType emptyCategory = new CategoryType { CategoryID = 0 };
            List<string> removableList = new List<string>();

            foreach (OperationDetails op in capability.OperationsAllowed)
            {
                OperationDetails bop = op.BaseOperation;
                if (bop == null)
                {
                    continue;
                }

				// Only operations that require Reference1 keep their category; all others go to
				// the functions group.
				CategoryType category = (bop.IsReferenceRequired(ReferenceType.Reference1)) ? bop.Category : emptyCategory;
                if (bop.OperationID == OperationFormat.SwitchMenu)
                {
                    continue;
                }
				// ReturnMain always goes to the functions group, whatever its references.
				if (bop.OperationID == OperationFormat.ReturnMain)
                {
					category = emptyCategory;
                }
                // These two ids take their table name from the keyboard's DynamicKeyboardType, so
                // the keyboard must be a KeyboardMenu or the cast throws. The change is written
                // onto the base operation itself.
                if (bop.ID == 308)
                {
					bop.Table = ((KeyboardMenu)keyboard).DynamicKeyboardType;
                }
                else if (bop.ID == 305)
                {
                    bop.Table = "bestseller-" + ((KeyboardMenu)keyboard).DynamicKeyboardType;
                }
                Table dataTable = Tables.GetTable(bop.Table);

                // A categorized operation is listed only if its data table exists and has rows.
                // Otherwise, during an update, its id is queued so its node is removed.
                if (category.CategoryID != 0)
                {
                    if (dataTable != null && dataTable.Count > 0)
                    {
                        if (!screenList.ContainsKey(category.ScreenName))
                        {
                            screenList.Add(category.ScreenName,new SortedDictionary<string, List<OperationDetails>>());
                        }

                        string bopName = LanguageManager.GetOperationText(bop.OperationName);
                        if (!screenList[category.ScreenName].ContainsKey(bopName))
                        {
                            screenList[category.ScreenName].Add(bopName, new List<OperationDetails>());
                        }
                        screenList[category.ScreenName][bopName].Add(bop);
                    }
                    else
                    {
                        if (update)
                        {
                            removableList.Add(bop.OperationID.ToString());
                        }
                    }
                }
                else
                {
                    // The functions list is gathered only on a full load, because an update never
                    // rebuilds the functions node.
                    if (!update)
                    {
                        functionsList.Add(bop);
                    }
                }
            }

            TreeNode selectedNode = null;
            TreeNode firstNode = null;
            // Suppresses redraw for all the node changes below, up to EndUpdate after sorting.
            this.tvOperations.BeginUpdate();

            if (update)
            {
                foreach (string removableKey in removableList)
                {
                    TreeNode oldNode = FindItem(removableKey);
                    if (oldNode != null)
                    {
                        oldNode.Remove();
                    }
                }
            }

            if (functionsList.Count > 0 && ! update)
            {
                // The untagged header is drawn and treated as a header. Its single child carries
                // the whole functions list as one Functions item.
                TreeNode scaleFunctionsNode = this.tvOperations.Nodes.Add(LanguageManager.GetScreenText("SCALE FUNCTIONS"));
                TreeNode functionsNode = scaleFunctionsNode.Nodes.Add(LanguageManager.GetScreenText("FUNCTIONS"));
                functionsNode.Tag = new DropDownItem(functionsList, DropDownItemType.Functions);
                // Preselects the functions node when the remembered choice is Functions.
                if (OperationSelector.LastOperation.OperationType == LastOperationType.Functions)
                {
                    selectedNode = functionsNode;
                }
            }

            foreach (var screenKeyValue in screenList)
            {
                if (screenKeyValue.Value.Count >= 1)
                {
                    TreeNode screenNode = null;
                    if (update)
                    {
                        // During an update, an existing top-level header with the same translated
                        // text (case-insensitive) is reused instead of adding a duplicate.
                        screenNode = SearchCategory(LanguageManager.GetCategoryText(screenKeyValue.Key));
                    }
                    if (screenNode == null)
                    {
                        screenNode = this.tvOperations.Nodes.Add(LanguageManager.GetCategoryText(screenKeyValue.Key));
                    }

                    foreach (var itemKeyValue in screenKeyValue.Value)
                    {
                        foreach (OperationDetails operation in itemKeyValue.Value)
                        {
                            string opeID = operation.OperationID.ToString(KDGlobal.FormatProvider);
                            // During an update, ids already present anywhere in the tree are
                            // skipped so no operation appears twice.
                            if (!update || ! OperationExists(opeID))
                            {
                                // The node key is the id string that FindItem later searches for.
                                // For example, an operation named Clear with id 42 gets key "42"
                                // and text "Clear (42)".
                                TreeNode childNode = screenNode.Nodes.Add(opeID, itemKeyValue.Key + " (" + opeID + ")");
                                childNode.Tag = new DropDownItem(operation, DropDownItemType.Operation);
                            }
                        }
                    }
					screenNode.Expand();
                }
            }
            // Sort orders nodes by text, so the top-level order used in the fallback below follows
            // the header names.
            this.tvOperations.Sort();
            this.tvOperations.EndUpdate();

            // Expands every top-level group again, including reused headers, after the bulk
            // update.
            foreach (TreeNode groupNode in tvOperations.Nodes)
            {
                groupNode.Expand();
            }

            if (tvOperations.Nodes.Count > 0)
			{
				// Baseline selection is the first top-level node, a header with no Tag, and it is
				// replaced below when a better match exists.
				tvOperations.SelectedNode = tvOperations.Nodes[0];
			}

            //If lastselected item then select else select 1 item
            newFirstNode = selectedNode ?? FindItem(OperationSelector.LastOperation.OperationId.ToString());
            // A Functions choice selects the functions node when a full load created it;
            // otherwise the fallbacks below apply.
            if (newFirstNode != null)
            {
                // Re-syncs LastOperation from the chosen node; the node's Tag becomes the new
                // remembered choice.
                tvOperations.SelectedNode = newFirstNode;
                DropDownItem item = newFirstNode.Tag as DropDownItem;
                if (item != null)
                {
                    OperationSelector.LastOperation = item.OperationID;
                }
            }
            else
            {
                // Fallback order: the node keyed "300", then the first child of the second
                // top-level group, then the first child of the first group.
                TreeNode move = FindItem("300");
                if (move != null)
                {
                    tvOperations.SelectedNode = move;
                    OperationSelector.LastOperation = 300;
                }
                else
                {
                    // With only one top-level node none of this applies, and the header selected
                    // above stays selected.
                    if (tvOperations.Nodes.Count > 1)
                    {
                        if (tvOperations.Nodes[1].Nodes.Count > 0)
                        {
                            firstNode = tvOperations.Nodes[1].Nodes[0];
                        }
                        else if (tvOperations.Nodes[0].Nodes.Count > 0)
                        {
                            firstNode = tvOperations.Nodes[0].Nodes[0];
                        }
                    }
                    if (firstNode != null)
                    {
                        tvOperations.SelectedNode = firstNode;
                        DropDownItem item = firstNode.Tag as DropDownItem;
                        if (item != null)
                        {
                            OperationSelector.LastOperation = item.OperationID;
                        }
                    }
                }
            }

			// A full load always reports the current selection, which is null when a header is
			// selected because its Tag is not a DropDownItem.
			if (!update)
			{
				if (tvOperations.SelectedNode != null)
				{
					RaiseOperationChanged(tvOperations.SelectedNode.Tag as DropDownItem);
				}
				else
				{
					RaiseOperationChanged(null);
				}
				return;
			}

            // An update reports only when nothing is selected or the selection differs from
            // before, so an unchanged selection neither notifies nor closes the host.
            if (tvOperations.SelectedNode == null)
            {
                RaiseOperationChanged(null);
            }
            else
            {
                if (! tvOperations.SelectedNode.Equals(oldFirstNode))
                {
                    RaiseOperationChanged(tvOperations.SelectedNode.Tag as DropDownItem);
                }
            }
        }

        private TreeNode SearchCategory(string category)
        {
            if (string.IsNullOrEmpty(category))
            {
                return null;
            }
            
            // Only top-level nodes are checked, because category headers live there.
            foreach (TreeNode node in this.tvOperations.Nodes)
            {
                if(node.Text.Equals(category,StringComparison.OrdinalIgnoreCase))
                {
                    return node;
                }
            }

            return null;
        }
        private TreeNode FindItem(string key)
        {
            if (string.IsNullOrEmpty(key))
            {
                return null;
            }
            // Searches node keys (Name) at every depth and returns the first match; an empty key
            // returns null.
            TreeNode[] nodes = tvOperations.Nodes.Find(key, true);
            if (nodes.Length > 0)
            {
                return nodes[0];
            }
            return null;
        }

        private bool OperationExists(string operKey)
        {
            return FindItem(operKey) != null;
        }
        private void RaiseOperationChanged(DropDownItem operation)
        {
            // The host drop-down closes before listeners are notified, so every report also
            // dismisses the popup.
            if (_host != null)
            {
                _host.CloseDropDown();
            }
            if (OperationChanged != null)
            {
                OperationChanged(this, new DropDownEventArgs(operation));
            }
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            // Retranslates only when a language is supplied.
            if (e.Language != null)
            {
                LanguageManager.TranslateUserControl(this);
            }
        }
        private void tvOperations_ItemSelected(object sender, TreeViewEventArgs e)
        {
            // Path taken when the user clicks a node: report it, then remember it. A Functions
            // item's OperationID of 0 converts to a Functions choice.
            DropDownItem operation = e.Node.Tag as DropDownItem;
            RaiseOperationChanged(operation);
            if (operation != null)
            {
                OperationSelector.LastOperation = operation.OperationID;
            }
        }
        // IControlDropDownButton
        public Control GetUIControl(IControlDropDownHost host)
        {
            // Keeps the host so RaiseOperationChanged can close it later.
            this._host = host;
            return this;
        }

        public void ResizeUIControl()
        {
            ResizeUIControl(0);
        }
        public void ResizeUIControl(int suggestedWidth)
        {
            // Width is the widest descendant text plus the scrollbar width plus 25. A larger
            // suggestedWidth wins. For example, widest 150 and scrollbar 17 give 192: a suggestion
            // of 250 sets 250, while a suggestion of 100 keeps 192.
            int screenWidth = 0;
            foreach (TreeNode node in this.tvOperations.Nodes)
            {
                int nodeWidth = GetMaxWidth(node);
                if (nodeWidth > screenWidth)
                {
                    screenWidth = nodeWidth;
                }
            }

            int actualWidth = screenWidth + SystemInformation.VerticalScrollBarWidth + 25;
            if (suggestedWidth > 0)
            {
                if (actualWidth < suggestedWidth)
                {
                    this.tvOperations.Width = suggestedWidth;
                    return;
                }
            }
            this.tvOperations.Width = actualWidth;
        }
        private int GetMaxWidth(TreeNode node)
        {
            // Measures only descendants, recursively; the text of the node passed in, such as a
            // header, is not measured.
            int maxWidth = 0;
            if (node != null)
            {
                foreach (TreeNode item in node.Nodes)
                {
                    int width = TextRenderer.MeasureText(item.Text, this.tvOperations.Font).Width;
                    if (width > maxWidth)
                    {
                        maxWidth = width;
                    }
                    if (item.Nodes.Count > 0)
                    {
                        int subWidth = GetMaxWidth(item);
                        if (subWidth > maxWidth)
                        {
                            maxWidth = subWidth;
                        }
                    }
                }
            }
            return maxWidth;
        }
        public void SuspandPaint()
        {
            // Does nothing while hidden or before the handle exists.
            if (! this.Visible || ! IsHandleCreated)
            {
                return;
            }
            if (! isPaintSuspanded)
            {
                // A wParam of 0 turns redraw off; the flag is set only when SendMessage returns 0.
                int result = (int)NativeMethods.SendMessage(this.Handle, NativeMethods.WM_SETREDRAW, (IntPtr)0, (IntPtr)0);
                if (result == 0)
                {
                    isPaintSuspanded = true;
                }
            }
        }
        public void ResumePaint()
        {
            if (!this.Visible || !this.IsHandleCreated)
            {
                return;
            }
            if (isPaintSuspanded)
            {
                // A wParam of 1 turns redraw back on, and Invalidate(true) repaints children that
                // changed while redraw was off.
                int result = (int)NativeMethods.SendMessage(this.Handle, NativeMethods.WM_SETREDRAW, (IntPtr)1, (IntPtr)0);
                if (result == 0)
                {
                    isPaintSuspanded = false;
                }
                this.Invalidate(true);
            }
        }

        /// <summary>
        /// Builds a one-column layout with three rows: the tree fills the space, a 30-pixel row
        /// holds the hidden clear button, and an auto-sized row holds the hidden property grid. The
        /// tree's ItemSelected is wired to tvOperations_ItemSelected here. Indent 15 replaces the
        /// constructor's 0, but rows are still drawn from x = 0.
        /// </summary>
        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new TableLayoutPanel();
            this.propGrid = new PropertyGrid();
            this.tvOperations = new CustomTreeView();
            this.buttonClear = new RibbonButton();
            this.tableLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.AutoSize = true;
            this.tableLayoutPanel1.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.propGrid, 0, 2);
            this.tableLayoutPanel1.Controls.Add(this.tvOperations, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.buttonClear, 0, 1);
            this.tableLayoutPanel1.Dock = DockStyle.Fill;
            this.tableLayoutPanel1.Location = new Point(0, 0);
            this.tableLayoutPanel1.Margin = new Padding(0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 3;
            this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Absolute, 30F));
            this.tableLayoutPanel1.RowStyles.Add(new RowStyle());
            this.tableLayoutPanel1.Size = new Size(194, 250);
            this.tableLayoutPanel1.TabIndex = 2;
            // 
            // propGrid
            // 
            this.propGrid.BackColor = SystemColors.Control;
            this.propGrid.LineColor = SystemColors.Control;
            this.propGrid.Location = new Point(0, 130);
            this.propGrid.Margin = new Padding(0);
            this.propGrid.Name = "propGrid";
            this.propGrid.Size = new Size(194, 120);
            this.propGrid.TabIndex = 5;
            this.propGrid.ToolbarVisible = false;
            this.propGrid.Visible = false;
            // 
            // tvOperations
            // 
            this.tvOperations.BorderStyle = BorderStyle.None;
            this.tvOperations.Dock = DockStyle.Fill;
            this.tvOperations.DrawMode = TreeViewDrawMode.OwnerDrawAll;
            this.tvOperations.HideSelection = false;
            this.tvOperations.Indent = 15;
            this.tvOperations.Location = new Point(3, 3);
            this.tvOperations.Name = "tvOperations";
            this.tvOperations.ShowLines = false;
            this.tvOperations.ShowPlusMinus = false;
            this.tvOperations.ShowRootLines = false;
            this.tvOperations.Size = new Size(188, 94);
            this.tvOperations.TabIndex = 6;
            this.tvOperations.ItemSelected += new EventHandler<TreeViewEventArgs>(this.tvOperations_ItemSelected);
            // 
            // buttonClear
            // 
            this.buttonClear.BackColor = Color.Transparent;
            this.buttonClear.BaseColor = SystemColors.Control;
            this.buttonClear.BaseDownColor = SystemColors.ControlDarkDark;
            this.buttonClear.BaseHighlightColor = SystemColors.ControlLightLight;
            this.buttonClear.CornerRadius = 3;
            this.buttonClear.DialogResult = DialogResult.None;
            this.buttonClear.Dock = DockStyle.Fill;
            this.buttonClear.Image = null;
            this.buttonClear.Location = new Point(3, 103);
            this.buttonClear.MinimumSize = new Size(73, 23);
            this.buttonClear.Name = "buttonClear";
            this.buttonClear.RoundButton = false;
            this.buttonClear.Size = new Size(188, 24);
            this.buttonClear.TabIndex = 7;
            this.buttonClear.Text = "CLEAR OPERATION";
            this.buttonClear.Visible = false;
            // 
            // OperationSelector
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.BackColor = Color.Transparent;
            this.Controls.Add(this.tableLayoutPanel1);
            this.MinimumSize = new Size(150, 245);
            this.Name = "OperationSelector";
            this.Size = new Size(194, 250);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
