using NativeMethods = DormeTo.Utilities.NativeMethods;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.KeyboardUI;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner.UI.DockWindows
{
    /// <summary>
    /// Available sorting Types
    /// </summary>
    enum SortType
    {
        /// <summary>
        /// Sort items By ID
        /// </summary>
        ByID, 
        /// <summary>
        /// Sort items by their descriptions
        /// </summary>
        ByName,
        /// <summary>
        /// Sort items by their operation id
        /// </summary>
        ByOperationID,
    }

    /// <summary>
    /// Dock containing the Tree for PLU, FUNCTIONS and the Operations
    /// </summary>
    internal class DockAssignmentPane : DockContent
    {
        /// <summary>
        /// Occurs when The operations button has been pressed and they are to be load. Prepaires the button for loading by calling LoadOperations
        /// </summary>
        public event EventHandler SelectorOpening;
        /// <summary>
        /// Occurs when the Operations window was down awway
        /// </summary>
        public event EventHandler OperationCleared;

        /// <summary>
        /// Occurs when Key List is dropped onto the Design Pane
        /// </summary>
        public event EventHandler<KeyDragEventArgs> KeysDropped;

        #region Consts
        /// <summary>
        /// The expand button's caption also stores the filter panel's state. DOWN_ARROW means
        /// expanded (IsFilterPanelExpanded tests for it) and UP_ARROW means collapsed, which is the
        /// designer's starting caption.
        /// </summary>
        private const string UP_ARROW = "▲";
        private const string DOWN_ARROW = "▼";

        /// <summary>
        /// Table names passed to Tables.GetTable in InitializeFilterPanel to fill the department
        /// and group combo boxes of the advanced filter.
        /// </summary>
        private const string DEPT_TABLE_NAME = "dept";
        private const string GROUP_TABLE_NAME = "plugrp";
        #endregion Consts
        /// <summary>
        /// Maps a department's Name text to its TableItemName. The advanced filter looks up
        /// item.Department.ToString() here to match on department name. Dictionary.Add throws if
        /// the table holds two rows with the same Name.
        /// </summary>
        private Dictionary <string, string> deptIdToName = new Dictionary<string, string>();
        private Dictionary<string, string> groupIdToName = new Dictionary<string, string>();
        /// <summary>
        /// Set by the Apply button and cleared by ClearFilters. The department branch of
        /// PopulateTreebyOperation tests filter fields only while this is true.
        /// </summary>
        private bool filtered;

        #region MembartVaribles
        /// <summary>
        /// Acts as the tree's TreeViewNodeSorter. Its SortingType is also passed to every
        /// UpdateDisplayText call, so one setting drives both the node order and the label format.
        /// </summary>
        private ItemSorter sorter = new ItemSorter();
        /// <summary>
        /// For each keyboard, the tree items held back because they are consumed singletons. All
        /// three ItemExists overloads search the list for lastKeyboard, so an entry here keeps a
        /// matching row out of the tree. Exposed live as UsedReferences.
        /// </summary>
        private Dictionary<IKeyboard, List<TreeItem>> m_removedItems = new Dictionary<IKeyboard, List<TreeItem>>();
        /// <summary>
        /// For each keyboard, helpers marked consumed through RemoveOtherReference.
        /// AddOtherReference unmarks them and drops a keyboard's key once its list is empty.
        /// </summary>
        private Dictionary<IKeyboard, List<TreeItemHelper>> m_otherReferences = new Dictionary<IKeyboard, List<TreeItemHelper>>();
        /// <summary>
        /// Records whether redraw is currently switched off, so SuspandPaint and ResumePaint never
        /// send the same WM_SETREDRAW state twice in a row.
        /// </summary>
        private bool isPaintSuspanded  ;

        /// <summary>
        /// Keyboard last passed to LoadOperations, and may be null. It is the key into
        /// m_removedItems and the source of the Capability ranges applied while filling the tree.
        /// </summary>
        private IKeyboard lastKeyboard;
        #endregion MemberVariables

        /// <summary>
        /// Constructor for this screen
        /// </summary>
        public DockAssignmentPane()
        {
            InitializeComponent();
            // The sorter is attached to the tree before any node exists, so every later Sort call
            // uses it.
            treeReferences.TreeViewNodeSorter = sorter;
            sorter.SortingType = SortType.ByID;
            sorter.SortChanged += new EventHandler(sorter_SortChanged);

            LanguageManager.LanguageChanged += new EventHandler<LanguageChangedEventArgs>(LanguageManager_LanguageChanged);
            // Calls the handler once directly so the form text and the sort menu captions are
            // translated at construction. The null event args are never read by the handler.
            LanguageManager_LanguageChanged(this, null);

            // Starts with the filter panel hidden and its combo boxes filled from the department
            // and group tables.
            InitializeFilterPanel();
        }
        #region InitComponents
        /// <summary>
        /// Reads Departments and Groups and populates the combobox's for
        /// the Advanced filter.
        /// </summary>
        private void InitializeFilterPanel()
        {
            // The filter panel stays hidden until a plu-style operation reaches EnableFilterPanel
            // in PopulateTreebyOperation.
            DisableFilterPanel();
            Table departmentTable = Tables.GetTable(DEPT_TABLE_NAME);
            if (departmentTable != null)
            {
                // A blank first entry lets the user choose no value, and the filter skips any
                // field whose text is "". If a table is missing, its combo boxes stay empty.
                advancedFilterDepartmentIdComboBox.Items.Add("");
                advancedFilterDepartmentNameComboBox.Items.Add("");
                foreach (TableItem tableItem in departmentTable)
                {
                    // Name is used as the id text and TableItemName as the display name. The same
                    // pair fills the lookup dictionary and both combo boxes, so their entries
                    // appear in table order.
                    deptIdToName.Add(tableItem.Name.ToString(), tableItem.TableItemName.ToString());
                    advancedFilterDepartmentIdComboBox.Items.Add(tableItem.Name.ToString());
                    advancedFilterDepartmentNameComboBox.Items.Add(tableItem.TableItemName.ToString());
                }
            }

            // Same scheme for product groups, using groupIdToName, which the group-name filter
            // searches.
            Table groupTable = Tables.GetTable(GROUP_TABLE_NAME);
            if (groupTable != null)
            {
                advancedFilterGroupIdComboBox.Items.Add("");
                advancedFilterGroupNameComboBox.Items.Add("");
                foreach (TableItem tableItem in groupTable)
                {
                    groupIdToName.Add(tableItem.Name.ToString(), tableItem.TableItemName.ToString());
                    advancedFilterGroupIdComboBox.Items.Add(tableItem.Name.ToString());
                    advancedFilterGroupNameComboBox.Items.Add(tableItem.TableItemName.ToString());
                }
            }
        }
        #endregion InitComponents
        #region PublicInterface
        /// <summary>
        /// Handels user Clicking the X button on the Operation Selecter
        /// </summary>
        private void toolBehavoiurOperationSelector_OperationCleared(object sender, EventArgs e)
        {
            // The drop-down is closed and OperationCleared raised only when something is
            // subscribed. With no subscribers the click has no effect.
            if (OperationCleared != null)
            {
                buttonSelector.CloseDropDown();
                OperationCleared(this, EventArgs.Empty);
            }
        }
        /// <summary>
        /// Logic to handle a change in the language
        /// </summary>
        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            // Redraw is suspended for the whole refresh. The selected node is saved before the
            // labels are rewritten and the tree re-sorted, because re-sorting reorders nodes. It
            // is then selected again and scrolled into view.
            SuspandPaint();
            LanguageManager.TranslateForm(this);
            TreeNode selected = treeReferences.SelectedNode;
            UpdateLabels();
            treeReferences.Sort();
            treeReferences.SelectedNode = selected;
            // The sort menu captions are set from LanguageManager.GetScreenText after
            // TranslateForm, so they always show the screen text for the current language.
            byIDToolStripMenuItem.Text = LanguageManager.GetScreenText("BY ID");
            byNameToolStripMenuItem.Text = LanguageManager.GetScreenText("BY NAME"); ;
            
            if (selected != null)
            {
                selected.EnsureVisible();
            }
            ResumePaint();
        }
        /// <summary>
        /// Read / Writes the Text property and the Tap texct to allow Save of screen text
        /// </summary>
        public override string Text
        {
            // Setting Text also sets TabText, so the dock tab caption follows the translated
            // window title.
            get
            {
                return base.Text;
            }
            set
            {
                base.Text = value;
                TabText = value;
            }
        }
        /// <summary>
        /// Supsands Screen update in efect Freezes the tree down - Ensures that update is faster 
        /// </summary>
        public void SuspandPaint()
        {
            // Returns early while the pane is hidden or has no window handle yet, because
            // SendMessage needs Handle. In that case isPaintSuspanded is left unchanged.
            if (!Visible || !IsHandleCreated) return;
            if (!isPaintSuspanded)
            {
                // WM_SETREDRAW with wParam 0 turns off redrawing for the pane and its children.
                // The flag is set only when the message returns 0, the value a window returns
                // after handling WM_SETREDRAW.
                int result = (int)NativeMethods.SendMessage(Handle, (int)NativeMethods.Msg.WM_SETREDRAW, new IntPtr(0), IntPtr.Zero);
                if (result == 0)
                {
                    isPaintSuspanded = true;
                }
            }
        }
        /// <summary>
        /// Resumes Screen update
        /// </summary>
        public void ResumePaint()
        {
            if (!Visible || !IsHandleCreated) return;
            if (isPaintSuspanded)
            {
                // wParam 1 turns redrawing back on. Invalidate(true) then repaints the pane and
                // all child controls, because anything changed while redraw was off was never
                // drawn.
                int result = (int)NativeMethods.SendMessage(Handle, (int)NativeMethods.Msg.WM_SETREDRAW, new IntPtr(1), IntPtr.Zero);
                if (result == 0)
                {
                    isPaintSuspanded = false;
                }
                Invalidate(true);
            }
        }
        /// <summary>
        /// Handles the change in sorting
        /// </summary>
        void sorter_SortChanged(object sender, EventArgs e)
        {
            // Sets the wait cursor and suspends redraw, re-sorts with the new SortingType, then
            // rewrites every label because UpdateDisplayText formats text by sort type. Finally it
            // restores the selection and scrolls it into view.
            Cursor.Current = Cursors.WaitCursor;
            SuspandPaint();
            TreeNode selected = treeReferences.SelectedNode;
            treeReferences.Sort();
            UpdateLabels();
            treeReferences.SelectedNode = selected;

            if (selected != null)
            {
                selected.EnsureVisible();
            }
            ResumePaint();
            Cursor.Current = Cursors.Default;
        }
        /// <summary>
        /// Updates the list of opertations used to calculate the opperations allowed
        /// </summary>
        /// <param name="keyboard">the keyboard to gets the list from (If null uses the local List)</param>
        public void LoadOperations(IKeyboard keyboard)
        {
            // Skips the reload when the same non-null keyboard is passed again. A null keyboard
            // always goes through, clears lastKeyboard, and disables both the operation and sort
            // buttons. For example, LoadOperations(kb) twice reloads once, and
            // LoadOperations(null) leaves buttonSelector.Enabled false.
            if (keyboard != null && keyboard.Equals(lastKeyboard)) return;

            lastKeyboard = keyboard;

            buttonSelector.Enabled = buttonSort.Enabled = (keyboard != null);
            // The selector control suspends its own painting while it rebuilds its operation list
            // for the keyboard.
            toolBehavoiurOperationSelector.SuspandPaint();
            toolBehavoiurOperationSelector.LoadOperations(keyboard);
            toolBehavoiurOperationSelector.ResumePaint();
        }
        /// <summary>
        /// Handles the Opperations button click event
        /// </summary>
        void ribbonSplitButton2_Opening(object sender, EventArgs e)
        {
            // Raises SelectorOpening with the button as sender and its event args, so subscribers
            // can call LoadOperations before the drop-down shows.
            if (SelectorOpening != null)
            {
                SelectorOpening(sender, e);
            }
        }
        #endregion PublicInterface

        #region Protected_Methods
        /// <summary>
        /// Clears the tree and Populates based on the selcted item
        /// </summary>
        /// <param name="item">The selcted item (Can be null)</param>
        void PrepareTree(DropDownItem item)
        {
            // The tree is emptied first, even for a null item, so clearing the selection leaves an
            // empty tree. The null check comes only after that.
            treeReferences.BeginUpdate();
            treeReferences.Nodes.Clear();
            treeReferences.EndUpdate();
            if (item == null) return;
           
            Cursor = Cursors.WaitCursor;
            SuspandPaint();

            // Only Operation and Functions items fill the tree. Any other DropDownItemType leaves
            // it empty. The payload type read from the item depends on the case: one
            // OperationDetails or a list of them.
            switch (item.ItemType)
            {
                case DropDownItemType.Operation:
                  PopulateTreebyOperation(item.GetObject<OperationDetails>());
                    break;
                case DropDownItemType.Functions:
                  PopulateTreebyFunction(item.GetObject<List<OperationDetails>>());
                    break;
            }
            ResumePaint();
            Cursor = Cursors.Default;
        }
        /// <summary>
        /// PopulateTree by specified Function type
        /// </summary>
        private void PopulateTreebyFunction(List<OperationDetails> operations)
        {
            // Function view never shows the filter panel. On a null list the method returns after
            // hiding it and leaves curOperation unchanged. Otherwise curOperation is set to 0,
            // which switches ItemExists and AddToTree to their category-view rules.
            DisableFilterPanel();
            if (operations == null) return;
            curOperation = 0;

            // True when PrepareTree has just cleared the tree. Only then is the first new node
            // scrolled into view.
            bool selectEmpty = (treeReferences.Nodes.Count == 0);
            // Groups operations by CategoryID, keeping the first CategoryType seen for each id.
            // For example, operations A (category 1), B (2) and C (1) give {1: [A, C], 2: [B]}.
            Dictionary<int, KeyValuePair<CategoryType, List<TreeItem>>> categorys = new Dictionary<int, KeyValuePair<CategoryType, List<TreeItem>>>();

            foreach (OperationDetails item in operations)
            {
                CategoryType category = item.Category;
                if (!categorys.ContainsKey(category.CategoryID))
                {
                    categorys.Add(category.CategoryID, new KeyValuePair<CategoryType, List<TreeItem>>(category, new List<TreeItem>()));
                }

                // Each operation becomes a TreeItem tagged with its own OperationID, which
                // ItemExists(TreeItem) and AddToTree compare later.
                TreeItem bn = new TreeItem(item, item.OperationID);
                KeyValuePair<CategoryType, List<TreeItem>> kvp = categorys[category.CategoryID];
                kvp.Value.Add(bn);
            }

            // treeReferences is the lock object, shared with UpdateLabels, UpdateItems and
            // AddToTree.
            lock (treeReferences)
            {
                treeReferences.BeginUpdate();
                foreach (KeyValuePair<int, KeyValuePair<CategoryType, List<TreeItem>>> cat in categorys)
                {
                    KeyValuePair<CategoryType, List<TreeItem>> value = cat.Value;
                    TreeItem parent = new TreeItem(value.Key);
                    foreach (TreeItem child in cat.Value.Value)
                    {
                        // A singleton already consumed on lastKeyboard keeps its category node in
                        // ParentItem, so AddToTree can rebuild that category later, and is listed
                        // in m_removedItems. Because curOperation is 0, ItemExists then finds it
                        // there by name and it is not added.
                        if (child.ReferenceItem.IsSingleton && child.ReferenceItem.GetIsConsumed(lastKeyboard))
                        {
                            child.ParentItem = parent;
                            if (!m_removedItems.ContainsKey(lastKeyboard))
                            {
                                m_removedItems.Add(lastKeyboard, new List<TreeItem>());
                            }
                            m_removedItems[lastKeyboard].Add(child);
                        }
                        // ItemExists(OperationDetails) compares by Name against category children
                        // already in the tree and against the removed list, so each operation name
                        // appears at most once.
                        if (!ItemExists(child.ReferenceItem as OperationDetails))
                        {
                            parent.Nodes.Add(child);
                        }
                    }
                    // A category whose children were all consumed or duplicates is never added, so
                    // no empty category nodes appear.
                    if (parent.Nodes.Count > 0)
                    {
                        treeReferences.Nodes.Add(parent);
                        parent.Expand();
                    }
                }
                treeReferences.EndUpdate();
            }
            if (selectEmpty && treeReferences.Nodes.Count > 0)
            {
                treeReferences.Nodes[0].EnsureVisible();
            }
            UpdateLabels();
        }
        /// <summary>
        /// Calls populate tree by operation after getting the operations details from the opserlist
        /// </summary>
        private void PopulateTreebyOperation(int operation)
        {
            // Reloads the scale operation list on each call and resolves the id through
            // FindOperation. A failed load or null result returns quietly, leaving the tree as the
            // caller left it. ApplyFilter and UpdateItems use this path to rebuild the current
            // view from curOperation alone.
            LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();
            if (!result.Success)
            {
                return;
            }
            ScaleOperation operations = result.ReturnObject;
            if (operations != null)
            {
                OperationDetails opertaion = operations.OperationsSupported.FindOperation(operation);
                PopulateTreebyOperation(opertaion);
            }
        }

        /// <summary>
        /// Id of the operation whose rows are shown, or 0 for function view or when no operation
        /// has been shown. ItemExists and AddToTree both branch on it, and 300 selects the
        /// department-grouped path.
        /// </summary>
        private int curOperation = 0;
        /// <summary>
        /// Populates the tree to use the selected opperation rather than a funciotn
        /// </summary>
        private void PopulateTreebyOperation(OperationDetails operd)
        {
            // A null operation or an id below 1 returns before curOperation changes. The tree
            // keeps whatever the caller left, which after ApplyFilter is an empty tree.
            if (operd == null) return;
            if (operd.OperationID < 1)  return;
            curOperation = operd.OperationID;

            // With no table name, or no table of that name, nothing is added and only the final
            // Invalidate runs.
            string tableName = operd.Table;
            if (operd != null && !string.IsNullOrEmpty(tableName))
            {
                Table addedItems = Tables.GetTable(tableName);
                if (addedItems != null)
                {
                    // Any table other than plu (compared case-insensitively), unless the operation
                    // is 300, gives a flat list of rows. The plu table or operation 300 takes the
                    // else branch, which groups rows by department and applies the filter.
                    if  ((!tableName.Equals("plu", StringComparison.CurrentCultureIgnoreCase)) && (curOperation != 300))
                    {
                        DisableFilterPanel();
                        // The keyboard's Capability can narrow the id range for this operation. It
                        // falls back to the operation's own ranges when there is no keyboard, no
                        // capability, or FindOperation returns null.
                        OperationDetails allowed = operd;
                        if (lastKeyboard != null)
                        {
                            Capability capability = lastKeyboard.Capability;
                            if (capability != null)
                            {
                                allowed = capability.OperationsAllowed.FindOperation(operd.OperationID);
                            }
                        }
                        if (allowed == null)
                        {
                            allowed = operd;
                        }
                        treeReferences.BeginUpdate();
                        foreach (TableItem item in addedItems)
                        {
                            // Each row is stamped with the current operation id and singleton flag
                            // before it is wrapped. UpdateDisplayText and the removed-list checks
                            // later match on that OperationID.
                            item.OperationID = operd.OperationID;
                            item.IsSingleton = operd.IsSingleton;
                            // Inclusive range on the row id. With Min_range_1 = 1 and Max_range_1
                            // = 10, ids 1 to 10 are listed and id 11 is skipped without being
                            // counted anywhere.
                            if (allowed.Min_range_1 <= item.ID && allowed.Max_range_1 >= item.ID)
                            {
                                TreeItem bn = new TreeItem(item, curOperation, addedItems.Name);
                                // A consumed singleton is recorded for lastKeyboard only once per
                                // operation and row Name, so rebuilding the view (Apply, Clear,
                                // UpdateItems) adds no duplicate entries. ItemExists then finds
                                // the entry and the row stays out of the tree.
                                if (item.IsSingleton && item.GetIsConsumed(lastKeyboard))
                                {
                                    if (!m_removedItems.ContainsKey(lastKeyboard))
                                    {
                                        m_removedItems.Add(lastKeyboard, new List<TreeItem>());
                                    }
                                    if (!m_removedItems[lastKeyboard].Any(r => r.OperationID == operd.OperationID && r.ReferenceItem is TableItem && item.Name.Equals(((TableItem)r.ReferenceItem).Name)))
                                    {
                                        m_removedItems[lastKeyboard].Add(bn);
                                    }
                                }
                                if (!ItemExists(item, operd.OperationID))
                                {
                                    // The label is written before the node is added, because this
                                    // branch ends without a full UpdateLabels pass.
                                    UpdateLabels(bn);
                                    treeReferences.Nodes.Add(bn);
                                }
                            }
                        }
                        treeReferences.EndUpdate();
                        // Full PLU Case
                    }
                    else
                    {
                        EnableFilterPanel();

                        // Counts rows that pass the capability ranges but fail the filter. Rows
                        // outside the ranges are dropped without being counted.
                        int hiddenFilterItems = 0;
                        Dictionary<int, KeyValuePair<TreeItem, List<TreeItem>>> departments = new Dictionary<int, KeyValuePair<TreeItem, List<TreeItem>>>();
                        // Seeds the department map from the top-level nodes already present, keyed
                        // by their ReferenceItem.ID, so new rows join existing department nodes.
                        // After PrepareTree or ApplyFilter the tree is empty and so is this map.
                        foreach (TreeItem ti in treeReferences.Nodes)
                        {
                            departments.Add(ti.ReferenceItem.ID, new KeyValuePair<TreeItem, List<TreeItem>>(ti, new List<TreeItem>()));
                        }
                        OperationDetails allowed = operd;
                        if (lastKeyboard != null)
                        {
                            Capability capability = lastKeyboard.Capability;
                            if (capability != null)
                            {
                                allowed = capability.OperationsAllowed.FindOperation(operd.OperationID);
                            }
                        }
                        if (allowed == null)
                        {
                            allowed = operd;
                        }

                        foreach (TableItem item in addedItems)
                        // going through all plu items
                        {
                            item.OperationID = operd.OperationID;
                            // Two inclusive ranges: range 1 limits the Department and range 2 the
                            // ScalePluNumber. For example, with departments 1 to 5 and PLUs 1 to
                            // 999, department 3 PLU 1200 is dropped.
                            if (allowed.Min_range_1 <= item.Department && allowed.Max_range_1 >= item.Department && allowed.Min_range_2 <= item.ScalePluNumber && allowed.Max_range_2 >= item.ScalePluNumber)
                            {
                                // Each failed test adds one to hiddenFilterItems and moves to the
                                // next row, so a row is counted at most once however many fields
                                // it fails.
                                if (filtered)
                                {
                                    if (IsSimpleFilterCurrent())
                                    {
                                        // The simple filter matches the typed digits as a
                                        // substring of the number's decimal text. "2" keeps
                                        // departments 2, 12 and 20, and an empty box matches every
                                        // row because Contains("") is true.
                                        if (!item.Department.ToString().ToUpper().Contains(simpleFilterDepartmentTextBox.Text.ToUpper()))
                                        {
                                            hiddenFilterItems++;
                                            continue;
                                        }
                                        if (!item.ScalePluNumber.ToString().ToUpper().Contains(simpleFilterPluTextBox.Text.ToUpper()))
                                        {
                                            hiddenFilterItems++;
                                            continue;
                                        }
                                    }
                                    else
                                    {
                                        // Advanced filter: each non-empty field must match, and
                                        // the fields combine as AND. The id fields are substring
                                        // tests on the number's text, as in the simple filter.
                                        if (advancedFilterDepartmentIdComboBox.Text != "")
                                        {
                                            if (!item.Department.ToString().ToUpper().Contains(advancedFilterDepartmentIdComboBox.Text.ToUpper()))
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                        }
                                        if (advancedFilterDepartmentNameComboBox.Text != "")
                                        {
                                            // Department name is checked through deptIdToName. A
                                            // department missing from the dept table is hidden,
                                            // and a department whose stored name is null passes
                                            // the test.
                                            if(deptIdToName.ContainsKey(item.Department.ToString()))
                                            {
                                                string deptName = deptIdToName[item.Department.ToString()];
                                                if (!(deptName == null) && !deptName.ToUpper().Contains(advancedFilterDepartmentNameComboBox.Text.ToUpper()))
                                                {
                                                    hiddenFilterItems++;
                                                    continue;
                                                }
                                            }
                                            else
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }

                                        }
                                        // Group id matches as a case-insensitive substring of the
                                        // row's Group number text.
                                        if (advancedFilterGroupIdComboBox.Text != "")
                                        {
                                            if (!item.Group.ToString().ToUpper().Contains(advancedFilterGroupIdComboBox.Text.ToUpper()))
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                        }
                                        // Group name uses the same lookup-then-substring rule as
                                        // department name. A KeyNotFoundException is also counted
                                        // as hidden.
                                        if (advancedFilterGroupNameComboBox.Text != "")
                                        {
                                            try
                                            {
                                            if (groupIdToName.ContainsKey(item.Group.ToString()))
                                            {
                                                string groupName = groupIdToName[item.Group.ToString()];
                                                if (!(groupName == null) && !groupName.ToUpper().Contains(advancedFilterGroupNameComboBox.Text.ToUpper()))
                                                {
                                                    hiddenFilterItems++;
                                                    continue;
                                                }
                                            }
                                            else
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                            }
                                            catch (KeyNotFoundException)
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                        }
                                        // PLU id is a substring match on ScalePluNumber. PLU name
                                        // is a case-insensitive substring match on the row's
                                        // Description field.
                                        if (advancedFilterPluIdTextBox.Text != "")
                                        {
                                            if (!item.ScalePluNumber.ToString().ToUpper().Contains(advancedFilterPluIdTextBox.Text.ToUpper()))
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                        }
                                        if (advancedFilterPluNameTextBox.Text != "")
                                        {
                                            if (!item.GetField("Description").ToUpper().Contains(advancedFilterPluNameTextBox.Text.ToUpper()))
                                            {
                                                hiddenFilterItems++;
                                                continue;
                                            }
                                        }
                                    }
                                }
                                
                                // A department node is created only when its first passing row
                                // appears. It wraps a DepartmentTreeItem with operation id 0, so
                                // departments whose rows are all filtered out or outside range get
                                // no node.
                                if (!departments.ContainsKey(item.Department))
                                {
                                    TreeItem parent = new TreeItem(new DepartmentTreeItem(item.Department, addedItems.Name), 0, addedItems.Name);
                                    departments.Add(item.Department, new KeyValuePair<TreeItem, List<TreeItem>>(parent, new List<TreeItem>()));
                                }
                                // Rows already in the tree or held in the removed list for
                                // lastKeyboard are not collected.
                                if (!ItemExists(item, operd.OperationID))
                                {
                                    TreeItem bn = new TreeItem(item, curOperation, addedItems.Name);
                                    departments[item.Department].Value.Add(bn);
                                }
                            }
                        }
                        // Builds the title text directly. For example, 3 hidden rows give "Filter
                        // (3 hidden)", and 0 gives "Filter".
                        if (hiddenFilterItems>0)
                        {
                            filterTitleLabel.Text = "Filter (" + hiddenFilterItems + " hidden)";
                        }
                        else
                        {
                            filterTitleLabel.Text = "Filter";
                        }

                        // Records whether the tree was empty before departments are attached, so
                        // the first node is scrolled into view only on a fresh fill.
                        bool selectEmpty = (treeReferences.Nodes.Count == 0);
                        foreach (KeyValuePair<TreeItem, List<TreeItem>> dep in departments.Values)
                        {
                            foreach (TreeItem bn in dep.Value)
                            {
                                // Each collected row is checked again before it is attached under
                                // its department node.
                                if (!ItemExists(bn.ReferenceItem as TableItem, operd.OperationID))
                                {
                                    dep.Key.Nodes.Add(bn);
                                }
                            }

                            // Department nodes are added to the tree only when new and holding at
                            // least one child. Seeded departments already in the tree get their
                            // new children in place.
                            if (!treeReferences.Nodes.Contains(dep.Key) && dep.Key.Nodes.Count > 0)
                            {
                                treeReferences.Nodes.Add(dep.Key);
                                dep.Key.Expand();
                            }
                        }
                        if (selectEmpty && treeReferences.Nodes.Count > 0)
                        {
                            treeReferences.Nodes[0].EnsureVisible();
                        }
                        // A final pass writes every label in the format of the current sort type.
                        UpdateLabels();
                    }
                }
            }
            //needed to repaint scroll bar correctly when
            //tree changes from having default items to no items
            treeReferences.Invalidate();
        }
        #endregion PrataceMethods
        /// <summary>
        /// Updates the display name of all the referneces
        /// </summary>
        /// <param name="operationId">the operationId</param>
        /// <param name="reference1Id">the Id of the first operation</param>
        /// <param name="reference2Id">the Id of the second operation</param>
        /// <param name="text">the new text</param>
        public void UpdateDisplayText(int operationId, long reference1Id, long reference2Id, string text)
        {
            // Changes the Description of every plu row whose stamped OperationID, Department and
            // ScalePluNumber all match; more than one row can match. It then rewrites every label
            // in the tree. A missing plu table still leads to the label refresh.
            Table items = Tables.GetTable("plu");
            if (items != null)
            {
                foreach (TableItem tableItem in items)
                {
                    if (tableItem.OperationID == operationId && tableItem.Department == reference1Id && tableItem.ScalePluNumber == reference2Id)
                    {
                        tableItem.SetField("Description", text);
                    }
                }
            }
            UpdateLabels();
        }
        /// <summary>
        /// Updates the Tree Item Lables
        /// </summary>
        private void UpdateLabels()
        {
            // Walks the top-level nodes under the shared lock and recurses into each. The whole
            // pass sits inside BeginUpdate and EndUpdate so the tree repaints once.
            lock (treeReferences)
            {
                treeReferences.BeginUpdate();
                foreach (TreeItem item in treeReferences.Nodes)
                {
                    UpdateLabels(item);
                }
                treeReferences.EndUpdate();
            }
        }
        /// <summary>
        /// Updates the Tree Item Label 
        /// </summary>
        /// <param name="node">the Tree item to update</param>
        private void UpdateLabels(TreeItem node)
        {
            // Depth-first: the children are relabelled first, then the node itself, so parent and
            // leaf nodes alike get text for sorter.SortingType.
            if (node == null) return;

            if (node.Nodes.Count > 0)
            {
                foreach (TreeItem item in node.Nodes)
                {
                    UpdateLabels(item);
                }
            }
            else
            {
                SortType type = sorter.SortingType;
            }
            node.UpdateDisplayText(sorter.SortingType);
        }
        /// <summary>
        /// Checks all items currently in the tree for for correctness and updates them as necessary
        /// </summary>
        private void UpdateItems()
        {
            // Items held in the removed lists are not in the tree, but those that UpdateItem keeps
            // still get fresh display text for when AddToTree returns them.
            lock (treeReferences)
            {
                foreach (IKeyboard keyboard in m_removedItems.Keys)
                {
                    foreach (TreeItem item in m_removedItems[keyboard])
                    {
                        if (item.UpdateItem())
                        {
                            item.UpdateDisplayText(sorter.SortingType);
                        }
                    }
                }
                treeReferences.BeginUpdate();
                // Walks backwards because UpdateItems(TreeItem) may remove the node at index i,
                // which would shift later nodes past a forward loop.
                for (int i = treeReferences.Nodes.Count - 1; i >= 0; i--)
                {
                    UpdateItems((TreeItem)treeReferences.Nodes[i]);
                }
                treeReferences.EndUpdate();
                //Added due to a bug where operation was no being updated
                
                if (curOperation != 0)
                {
                    // When an operation is shown, the view is filled again from its id. ItemExists
                    // skips rows still present, so only rows missing from the tree are added.
                    PopulateTreebyOperation(curOperation);
                }
            }
        }
        /// <summary>
        /// Checks a Tree item and its children, updates the valid ones and removes the rest from the tree
        /// </summary>
        /// <param name="node">the Tree item to check</param>
        private void UpdateItems(TreeItem node)
        {
            // Children are checked first, backwards so removals do not skip any. The node itself
            // is then revalidated: if UpdateItem returns true its text is refreshed, otherwise it
            // is removed along with any children left under it.
            if (node == null) return;

            if (node.Nodes.Count > 0)
            {
                for (int i = node.Nodes.Count - 1; i >= 0; i--)
                {
                    UpdateItems((TreeItem)node.Nodes[i]);
                }
            }
            if (node.UpdateItem())
            {
                node.UpdateDisplayText(sorter.SortingType);
            }
            else
            {
                node.Remove();
            }
        }
        /// <summary>
        /// Restores the removed items
        /// </summary>
        /// <param name="keyboard"></param>
        public void DesignUnloaded(IKeyboard keyboard)
        {
            // Clears and drops the keyboard's consumed-item list, so its singletons can be shown
            // again the next time the tree is filled.
            if (m_removedItems.ContainsKey(keyboard))
            {
                m_removedItems[keyboard].Clear();
                m_removedItems.Remove(keyboard);
            }
        }
        /// <summary>
        /// Checks if an item already exists in the tree to prevent duplicate additions
        /// </summary>
        /// <param name="item">the item to check</param>
        /// <returns>True if in Tree</returns>
        private bool ItemExists(TreeItem item)
        {
            // An item with operation id 0 is checked as a table row. Otherwise the method looks
            // only at children of top-level nodes for an OperationDetails with the same
            // OperationID, not at the removed list.
            if (item.OperationID == 0)
            {
                return ItemExists(item.ReferenceItem as TableItem, item.OperationID);
            }
            foreach (TreeItem category in treeReferences.Nodes)
            {
                foreach (TreeItem child in category.Nodes)
                {
                    OperationDetails details = child.ReferenceItem as OperationDetails;
                    if (details != null)
                    {
                        if (item.OperationID == details.OperationID)
                        {
                            return true;
                        }
                    }
                }
            }
            return false;
        }
        /// <summary>
        /// Checks if an item already exists in the tree to prevent duplicate additions
        /// </summary>
        /// <param name="item">the item to check</param>
        /// <returns>True if in Tree</returns>
        private bool ItemExists(TableItem item, int operation)
        {
            // Returns false whenever curOperation is 0. Under operation 300 a row exists if its
            // department node holds a child with the same ScalePluNumber, or if the removed list
            // has that department and PLU pair. For example, department 4 PLU 17 already listed
            // gives true.
            if (curOperation != 0)
            {
                if(curOperation == 300)
                {
                    foreach (TreeItem departmen in treeReferences.Nodes)
                    {
                        if(departmen.ReferenceItem.ID == item.Department)
                        {
                            foreach (TreeItem pluNode in departmen.Nodes)
                            {
                                TableItem tableItem = pluNode.ReferenceItem as TableItem;
                                if (tableItem != null)
                                {
                                    if (item.ScalePluNumber == tableItem.ScalePluNumber)
                                    {
                                        return true;
                                    }
                                }
                            }
                        }
                    }
                    if (m_removedItems.ContainsKey(lastKeyboard))
                    {
                        foreach (TreeItem removedItem in m_removedItems[lastKeyboard])
                        {
                            TableItem tableItem = removedItem.ReferenceItem as TableItem;
                            if (tableItem != null)
                            {
                                if (tableItem.Department == item.Department && item.ScalePluNumber == tableItem.ScalePluNumber)
                                {
                                    return true;
                                }
                            }
                        }
                    }
                }
                else
                {
                    // For other operations a row exists when a top-level node with the given
                    // operation id, or an entry in the removed list with that id, wraps a
                    // TableItem of the same Name.
                    foreach (TreeItem child in treeReferences.Nodes)
                    {
                        if (child.OperationID == operation)
                        {
                            TableItem tableItem = child.ReferenceItem as TableItem;
                            if (tableItem != null)
                            {
                                if (item.Name.Equals(tableItem.Name))
                                {
                                    return true;
                                }
                            }
                        }
                    }
                    if (m_removedItems.ContainsKey(lastKeyboard))
                    {
                        foreach (TreeItem removedItem in m_removedItems[lastKeyboard])
                        {
                            if (removedItem.OperationID == operation)
                            {
                                TableItem tableItem = removedItem.ReferenceItem as TableItem;
                                if (tableItem != null)
                                {
                                    if (item.Name.Equals(tableItem.Name))
                                    {
                                        return true;
                                    }
                                }
                            }
                        }
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Checks if there is an existing Best seller link. 
        /// If there is then returns the display text for it, else it returns the name of reference1
        /// </summary>
        /// <param name="reference1">the item we want to link with </param>
        public string GetBestSellerText(TableItem reference1, int operationId)
        {
            // Starts from reference1's own name and looks at top-level nodes only. The first node
            // with operation 305 or 308 and the same ReferenceItem.ID decides the result: its
            // TableItemName when that is a TableItem with a different name, otherwise the default.
            string text = reference1.TableItemName.ToString();
            foreach (TreeItem child in treeReferences.Nodes)
            {
                if ((child.OperationID == 305 && child.ReferenceItem.ID == reference1.ID) ||
                    (child.OperationID == 308 && child.ReferenceItem.ID == reference1.ID))
                {
                    TableItem tableItem = child.ReferenceItem as TableItem;
                    if (tableItem == null || reference1.TableItemName.Equals(tableItem.TableItemName))
                    {
                        break;
                    }
                    text = tableItem.TableItemName;
                    break;
                }
            }

            return text;
        }
        /// <summary>
        /// Checks for operations
        /// </summary>
        /// <param name="item">the item to check</param>
        /// <returns>True if already exists</returns>
        private bool ItemExists(OperationDetails item)
        {
            // Only applies in function view (curOperation 0). There it matches by Name against
            // category children and the removed list for lastKeyboard, and in any other view it
            // returns false.
            if (curOperation == 0)
            {
                foreach (TreeItem category in treeReferences.Nodes)
                {
                    foreach (TreeItem child in category.Nodes)
                    {
                        OperationDetails details = child.ReferenceItem as OperationDetails;
                        if (details != null)
                        {
                            if (item.Name.Equals(details.Name))
                            {
                                return true;
                            }
                        }
                    }
                }
                if (m_removedItems.ContainsKey(lastKeyboard))
                {
                    foreach (TreeItem removedItem in m_removedItems[lastKeyboard])
                    {
                        OperationDetails details = removedItem.ReferenceItem as OperationDetails;
                        if (details != null)
                        {
                            if (item.Name.Equals(details.Name))
                            {
                                return true;
                            }
                        }
                    }
                }
            }
            return false;
        }

        #region Context_Menu
        /// <summary>
        /// Changing SortingType is what sorter_SortChanged reacts to, since it is subscribed to the
        /// sorter's SortChanged event in the constructor.
        /// </summary>
        void byNameToolStripMenuItem_Click(object sender, EventArgs e)
        {
            sorter.SortingType = SortType.ByName;
        }

        void byIDToolStripMenuItem_Click(object sender, EventArgs e)
        {
            sorter.SortingType = SortType.ByID;
        }
        #endregion Context_Menu

        #region Public Properties
        /// <summary>
        /// Gets the Used References - Used to determin the existing references and for searchs
        /// </summary>
        internal Dictionary<IKeyboard, List<TreeItem>> UsedReferences { get { return m_removedItems; } }

        /// <summary>
        /// Trigers item drag on the tree - Starts drag and drop operation on PLU assignment
        /// </summary>
        void treeReferences_ItemDrag(object sender, ItemDragEventArgs e)
        {
            // Only leaf nodes can be dragged, never category or department nodes with children.
            // DoDragDrop runs the whole drag before the next line runs.
            TreeItem draggedItem = e.Item as TreeItem;
            if (draggedItem != null)
            {
                if (draggedItem.Nodes.Count == 0)
                {
                    base.DoDragDrop(draggedItem, DragDropEffects.Move);
                    RemoveFromTree(draggedItem);
                }
            }
        }
        #endregion Public Properties

        private void RemoveFromTree(TreeItem item)
        {

        }
        /// <summary>
        /// Handles the Opening of teh sorting menu to recheck relevent items
        /// </summary>
        void contextSort_Opening(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // The check marks follow the current SortingType. ByOperationID leaves both unchecked.
            byIDToolStripMenuItem.Checked = (sorter.SortingType == SortType.ByID);
            byNameToolStripMenuItem.Checked = (sorter.SortingType == SortType.ByName);
        }

        /// <summary>
        /// Gets the text displayed on the Operations Button 
        /// </summary>
        public string OperationText
        {
            get
            {
                // Reads and writes the caption of the operation drop-down button directly.
                // toolBehavoiurOperationSelector_OperationChanged also overwrites it whenever the
                // selection changes.
                return buttonSelector.Text;
            }
            set
            {
                buttonSelector.Text = value;
            }
        }

        /// <summary>
        /// Handles changes in the selected operation
        /// </summary>
        void toolBehavoiurOperationSelector_OperationChanged(object sender, DropDownEventArgs e)
        {
            // A null selection resets the caption to the translated "OPERATION" text, and
            // PrepareTree(null) then empties the tree.
            if (e.Item != null)
            {
                buttonSelector.Text = e.Item.ToString();
            }
            else
            {
                buttonSelector.Text = LanguageManager.GetScreenText("OPERATION");
            }
            
            PrepareTree(e.Item);
        }
        /// <summary>
        /// Returns all references not used in keyboards
        /// </summary>
        internal Dictionary<IKeyboard, List<TreeItemHelper>> OtherReferences { get { return m_otherReferences; } }
        /// <summary>
        /// Ensures withdrawn items are not reenterd to thr tree if there are other references
        /// </summary>
        /// <param name="keyboard">The keyboard</param>
        /// <param name="item">The item</param>
        /// <param name="operationdID">The operationID</param>
        private void RemoveOtherReference(IKeyboard keyboard, TreeItemHelper item, int operationdID)
        {
            // A null keyboard or item is ignored. An item is added only once per keyboard,
            // compared with Contains. On first add it is stamped with the operation id and marked
            // consumed for that keyboard, and a repeat call with another id changes nothing.
            if ((keyboard != null) && (item != null))
            {
                if (!m_otherReferences.ContainsKey(keyboard))
                {
                    m_otherReferences.Add(keyboard, new List<TreeItemHelper>());
                }
                if (!m_otherReferences[keyboard].Contains(item))
                {
                    item.OperationID = operationdID;
                    item.SetIsConsumed(keyboard, true);
                    m_otherReferences[keyboard].Add(item);
                }
            }
        }
        internal void RemoveFromTree(IKeyboard keyboard, OperationData operation)
        {
        }
        /// <summary>
        /// Ensures referneces are added back ti tree
        /// </summary>
        /// <param name="keyboard">the keyboard</param>
        /// <param name="item">the item</param>
        internal void AddOtherReference(IKeyboard keyboard, TreeItemHelper item)
        {
            // Unmarks the item only if it was in the keyboard's list. A keyboard key stays in the
            // dictionary only while its list is non-empty.
            if (item != null && keyboard != null)
            {
                if (m_otherReferences.ContainsKey(keyboard))
                {
                    if (m_otherReferences[keyboard].Contains(item))
                    {
                        m_otherReferences[keyboard].Remove(item);
                        item.SetIsConsumed(keyboard, false);
                    }
                    if (m_otherReferences[keyboard].Count < 1)
                    {
                        m_otherReferences.Remove(keyboard);
                    }

                }
            }
        }
        /// <summary>
        /// Adds the Item back into the tree
        /// </summary>
        /// <param name="item">the Item to add</param>
        internal void AddToTree(TreeItem item)
        {
            // A null item is ignored. The item is marked not consumed and taken out of the removed
            // list before the ItemExists checks below, which also search that list and would
            // otherwise find the item itself.
            if (item == null) return;
            item.SetIsConsumed(lastKeyboard, false);
            //For singleton items
            if (m_removedItems.ContainsKey(lastKeyboard))
            {
                m_removedItems[lastKeyboard].Remove(item);
                if (m_removedItems[lastKeyboard].Count < 1)
                {
                    m_removedItems.Remove(lastKeyboard);
                }
            }
            // if item item different operation to one which is displayed
            if (curOperation != 0 && curOperation != item.OperationID)
            {
                return;
            }
            // All items with operation id == 0 are in the form of categories with children - they can never be added back
            if (curOperation == 0 && item.ReferenceItem is TableItem)
            {
               return;
            }
            lock (treeReferences)
            {
                treeReferences.BeginUpdate();
                // Without a ParentItem the item goes back as a top-level node. With one,
                // FindParent reuses a matching top-level node, or else adds the stored parent node
                // itself to the tree.
                if (item.ParentItem == null)
                {
                    if (!ItemExists(item.ReferenceItem as TableItem, item.OperationID))
                    {
                        treeReferences.Nodes.Add(item);
                    }
                }
                else
                {
                    TreeItem parent = FindParent((TreeItem)item.ParentItem);
                    if (parent == null)
                    {
                        treeReferences.Nodes.Add((TreeItem)item.ParentItem);
                        ((TreeItem)item.ParentItem).UpdateDisplayText(sorter.SortingType);
                    }
                    else
                    {
                        item.ParentItem = parent;
                    }
                    if (!ItemExists(item))
                    {
                        item.ParentItem.Nodes.Add(item);
                        item.ParentItem.Expand();
                    }
                    // ParentItem only holds the category between removal and return. It is cleared
                    // whether or not the item was added back.
                    item.ParentItem = null;
                }
                item.UpdateDisplayText(sorter.SortingType);
                treeReferences.EndUpdate();
            }
        }
        /// <summary>
        /// Gets teh Parent if it already exists in the tree
        /// </summary>
        /// <param name="parent">The current parent info</param>
        /// <returns>The Parent in the tree or null if it doesn't exist</returns>
        private TreeItem FindParent(TreeItem parent)
        {
            // Matches on ReferenceItem.Equals among top-level nodes only. A null parent gives
            // null.
            if (parent != null)
            {
                foreach (TreeItem item in treeReferences.Nodes)
                {
                    if (item.ReferenceItem.Equals(parent.ReferenceItem))
                    {
                        return item;
                    }
                }
            }
            return null;
        }
        /// <summary>
        /// Updates the items if the drop down button is enabled
        /// </summary>
        internal void UpdateReferences()
        {
            // Runs only while the operation button is enabled, which LoadOperations allows only
            // after a non-null keyboard. It revalidates the tree first, then the selector's
            // operation list for lastKeyboard.
            if (buttonSelector.Enabled)
            {
                UpdateItems();
                toolBehavoiurOperationSelector.UpdateOperations(lastKeyboard);
            }
        }
        /// <summary>
        /// Part of the work around for the data changing in a spreadsheet
        /// </summary>
        /// <param name="item">the item to be removed</param>
        internal void RemoveObsolate(TreeItem item)
        {
            // Removes the first entry equal to the item from any keyboard's list and stops. Unlike
            // AddToTree, it leaves an empty list and its key in place.
            if (item == null) return;
            foreach (List<TreeItem> list in m_removedItems.Values)
            {
                for (int i = 0; i < list.Count; i++)
                {
                     if(item.Equals(list[i]))
                    {
                        list.RemoveAt(i);
                        return;
                    }
                }
            }
        }

        #region FilterLogic
        void treeReferences_DragEnter(object sender, DragEventArgs drgevent)
        {
            // Accepts a drag only when Move is allowed and the data is a Dictionary<int,
            // KeyboardKey> or a KeyboardDocument. DragOver repeats the test so the cursor effect
            // stays right while the pointer moves.
            if ((drgevent.AllowedEffect & DragDropEffects.Move) != DragDropEffects.Move)
            {
                drgevent.Effect = DragDropEffects.None;
            }
            else 
            {
                if (drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>)) || drgevent.Data.GetDataPresent(typeof(KeyboardDocument)))
                {
                    drgevent.Effect = DragDropEffects.Move;
                }
                else
                {
                    drgevent.Effect = DragDropEffects.None;
                } 
            }
        }
        void treeReferences_DragDrop(object sender, DragEventArgs drgevent)
        {
            // Reads the dragged key dictionary and raises KeysDropped with a MOVE action and empty
            // points. With no subscriber the drop has no effect.
            if (drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>)))
            {
                Dictionary<int, KeyboardKey> list = (Dictionary<int, KeyboardKey>)drgevent.Data.GetData(typeof(Dictionary<int, KeyboardKey>));
                if (KeysDropped != null)
                {
                    KeysDropped(this, new KeyDragEventArgs(list, KDDragAction.MOVE, Point.Empty, Point.Empty));
                }
            }
        }
        void treeReferences_DragOver(object sender, DragEventArgs drgevent)
        {
            if ((drgevent.AllowedEffect & DragDropEffects.Move) != DragDropEffects.Move)
            {
                drgevent.Effect = DragDropEffects.None;
            }
            else
            {
                if (drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>)) || drgevent.Data.GetDataPresent(typeof(KeyboardDocument)))
                {
                    drgevent.Effect = DragDropEffects.Move;
                }
                else
                {
                    drgevent.Effect = DragDropEffects.None;
                }
            }
        }

        void treeReferences_DragLeave(object sender, EventArgs e)
        {

        }
        void treeReferences_QueryContinueDrag(object sender, QueryContinueDragEventArgs qcdevent)
        {
            // Escape cancels a drag started from the tree. Otherwise the action the framework set
            // is left unchanged.
            if (qcdevent.EscapePressed)
            {
                qcdevent.Action = DragAction.Cancel;
            }
        }

        /// <summary>
        /// The designer sets AutoCheck to false on this RadioButton, so Checked is flipped here by
        /// hand and it toggles like a check box. Switching modes clears every filter (which
        /// rebuilds the tree unfiltered) and expands the panel to show the chosen field set.
        /// </summary>
        void advancedFilterCheckBox_Click(object sender, EventArgs e)
        {
            if (advancedFilterCheckBox.Checked)
            {
                advancedFilterCheckBox.Checked = false;
            }
            else
            {
                advancedFilterCheckBox.Checked = true;
            }
            ClearFilters();
            ExpandFilterPanel(true);
        }

        void expandFilterButton_Click(object sender, EventArgs e)
        {
            // The button's arrow caption is the expanded state, so each click flips between the
            // two panel layouts.
            if (IsFilterPanelExpanded())
            {
                ExpandFilterPanel(false);
            }
            else
            {
                ExpandFilterPanel(true);
            }
        }

        /// <summary>
        /// Disabled as well as hidden, so none of the filter inputs can take focus while another
        /// view is shown.
        /// </summary>
        private void DisableFilterPanel()
        {
            filterPanel.Enabled = false;
            filterPanel.Visible = false;
        }

        private void EnableFilterPanel()
        {
            filterPanel.Enabled = true;
            filterPanel.Visible = true;
            // Docking is laid out from the highest child index down. functionsPanel (2) takes the
            // top edge first, filterPanel (1) docks below it, and the Fill-docked tree (0) takes
            // the remaining space.
            Controls.SetChildIndex(treeReferences, 0);
            Controls.SetChildIndex(filterPanel, 1);
            Controls.SetChildIndex(functionsPanel, 2);
        }
        private void MakeRelevantFiltersVisible()
        {
            SuspandPaint();
            // Collapsed (UP_ARROW) hides the buttons and both field sets, leaving only the header.
            // Expanded shows the buttons plus either the advanced or the simple set, depending on
            // the toggle.
            if (expandFilterButton.Text == UP_ARROW)
            {
                filterButtonPanel.Enabled = false;
                filterButtonPanel.Visible = false;
                simpleFilterPanel.Enabled = false;
                simpleFilterPanel.Visible = false;
                advancedFilterPanel.Enabled = false;
                advancedFilterPanel.Visible = false;
            }
            else
            {
                filterButtonPanel.Enabled = true;
                filterButtonPanel.Visible = true;
                if (advancedFilterCheckBox.Checked)
                {
                    simpleFilterPanel.Enabled = false;
                    simpleFilterPanel.Visible = false;
                    advancedFilterPanel.Enabled = true;
                    advancedFilterPanel.Visible = true;
                }
                else
                {
                    simpleFilterPanel.Enabled = true;
                    simpleFilterPanel.Visible = true;
                    advancedFilterPanel.Enabled = false;
                    advancedFilterPanel.Visible = false;
                }
            }
            ResumePaint();
        }
        private bool IsFilterPanelExpanded()
        {
            if (expandFilterButton.Text == DOWN_ARROW)
            {
                return true;
            }
            return false;
        }
        private bool IsSimpleFilterCurrent()
        {
            return !advancedFilterCheckBox.Checked;
        }

        private void ExpandFilterPanel(bool expand)
        {
            if (expand)
            {
                expandFilterButton.Text = DOWN_ARROW;
            }
            else
            {
                expandFilterButton.Text = UP_ARROW; ;
            }
            MakeRelevantFiltersVisible();
        }

        void applyFilterButton_Click(object sender, EventArgs e)
        {
            // Sets the flag before rebuilding, so the department branch tests the current field
            // values.
            filtered = true;
            ApplyFilter();
        }

        void clearFilterButton_Click(object sender, EventArgs e)
        {
            ClearFilters();
        }

        /// <summary>
        /// Empties every simple and advanced field and resets the flag, then rebuilds the tree
        /// unfiltered.
        /// </summary>
        private void ClearFilters()
        {
            filtered = false;
            simpleFilterDepartmentTextBox.Text = "";
            simpleFilterPluTextBox.Text = "";
            advancedFilterDepartmentNameComboBox.Text = "";
            advancedFilterDepartmentIdComboBox.Text = "";
            advancedFilterPluIdTextBox.Text = "";
            advancedFilterPluNameTextBox.Text = "";
            advancedFilterGroupNameComboBox.Text = "";
            advancedFilterGroupIdComboBox.Text = "";
            ApplyFilter();
        }

        private void ApplyFilter()
        {
            // Clears the tree and fills it again from curOperation alone, so the department map
            // starts empty and every row is tested again against the ranges and filter.
            treeReferences.BeginUpdate();
                treeReferences.Nodes.Clear();
                PopulateTreebyOperation(curOperation);
            treeReferences.EndUpdate();
        }

        private void simpleFilterTextBox_KeyPress(object sender, KeyPressEventArgs e)
        {
                // Accepts only digits and backspace (char 8) typed into the simple filter boxes.
                // Setting Handled to true drops any other key.
                e.Handled = !(Char.IsDigit(e.KeyChar) || (e.KeyChar==(char)8));
        }
        #endregion FilterLogic

        #region Windows Form Designer generated code
        /// <summary>
        /// Owns contextSort and is disposed in Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TreeView treeReferences;
        private Microsoft.Samples.RibbonSplitButton buttonSort;
        private Microsoft.Samples.RibbonDropDownButton buttonSelector;
        private System.Windows.Forms.ContextMenuStrip contextSort;
        private System.Windows.Forms.ToolStripMenuItem byNameToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem byIDToolStripMenuItem;
        /// <summary>
        /// The operation list shown inside buttonSelector's drop-down. Its OperationChanged event
        /// drives PrepareTree.
        /// </summary>
        private KeyboardDesigner.UI.Controls.OperationSelector toolBehavoiurOperationSelector;
        private System.Windows.Forms.Panel functionsPanel;
        private System.Windows.Forms.Panel simpleFilterPanel;
        private System.Windows.Forms.TableLayoutPanel simpleFilterTableLayoutPanel;
        private System.Windows.Forms.Label simpleFilterDepartmentLabel;
        private System.Windows.Forms.Label simpleFilterPlulabel;
        private System.Windows.Forms.TextBox simpleFilterDepartmentTextBox;
        private System.Windows.Forms.TextBox simpleFilterPluTextBox;
        private System.Windows.Forms.Panel filterHeaderPanel;
        /// <summary>
        /// A RadioButton that acts as the simple/advanced toggle. IsSimpleFilterCurrent reads its
        /// Checked state.
        /// </summary>
        private System.Windows.Forms.RadioButton advancedFilterCheckBox;
        private System.Windows.Forms.Label filterTitleLabel;
        private System.Windows.Forms.Panel advancedFilterPanel;
        private System.Windows.Forms.TableLayoutPanel advancedFilterTableLayoutPanel;
        private System.Windows.Forms.Label advancedFilterDepartmentNameLabel;
        private System.Windows.Forms.Label advancedFilterDepartmentIdLabel;
        private System.Windows.Forms.Label advancedFilterPluNameLabel;
        private System.Windows.Forms.Label advancedFilterPluIdLabel;
        private System.Windows.Forms.Label advancedFilterGroupNameLabel;
        private System.Windows.Forms.Label advancedFilterGroupIdLabel;
        private System.Windows.Forms.TextBox advancedFilterPluNameTextBox;
        private System.Windows.Forms.ComboBox advancedFilterDepartmentIdComboBox;
        /// <summary>
        /// Its caption, UP_ARROW or DOWN_ARROW, is the only record of whether the filter panel is
        /// expanded.
        /// </summary>
        private System.Windows.Forms.Button expandFilterButton;
        private System.Windows.Forms.Panel filterButtonPanel;
        private System.Windows.Forms.Button clearFilterButton;
        private System.Windows.Forms.Button applyFilterButton;
        private System.Windows.Forms.Panel filterPanel;
        private System.Windows.Forms.ComboBox advancedFilterGroupNameComboBox;
        private System.Windows.Forms.ComboBox advancedFilterGroupIdComboBox;
        private System.Windows.Forms.ComboBox advancedFilterDepartmentNameComboBox;
        private System.Windows.Forms.TextBox advancedFilterPluIdTextBox;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // Disposes the component container only when called through Dispose(true), and always
            // passes on to the base class.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the layout. Both ribbon buttons start disabled until LoadOperations gets a
        /// keyboard. The filter sub-panels start hidden with the expand button showing the
        /// collapsed arrow. Both simple filter boxes send KeyPress to the digit-only handler, and
        /// the tree, pane controls and drag events are wired here.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DockAssignmentPane));
            this.treeReferences = new System.Windows.Forms.TreeView();
            this.contextSort = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.byIDToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.byNameToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.functionsPanel = new System.Windows.Forms.Panel();
            this.buttonSelector = new Microsoft.Samples.RibbonDropDownButton();
            this.toolBehavoiurOperationSelector = new KeyboardDesigner.UI.Controls.OperationSelector();
            this.buttonSort = new Microsoft.Samples.RibbonSplitButton();
            this.simpleFilterPanel = new System.Windows.Forms.Panel();
            this.simpleFilterTableLayoutPanel = new System.Windows.Forms.TableLayoutPanel();
            this.simpleFilterDepartmentLabel = new System.Windows.Forms.Label();
            this.simpleFilterDepartmentTextBox = new System.Windows.Forms.TextBox();
            this.simpleFilterPlulabel = new System.Windows.Forms.Label();
            this.simpleFilterPluTextBox = new System.Windows.Forms.TextBox();
            this.filterHeaderPanel = new System.Windows.Forms.Panel();
            this.filterTitleLabel = new System.Windows.Forms.Label();
            this.expandFilterButton = new System.Windows.Forms.Button();
            this.advancedFilterCheckBox = new System.Windows.Forms.RadioButton();
            this.advancedFilterPanel = new System.Windows.Forms.Panel();
            this.advancedFilterTableLayoutPanel = new System.Windows.Forms.TableLayoutPanel();
            this.advancedFilterGroupNameLabel = new System.Windows.Forms.Label();
            this.advancedFilterGroupNameComboBox = new System.Windows.Forms.ComboBox();
            this.advancedFilterGroupIdLabel = new System.Windows.Forms.Label();
            this.advancedFilterGroupIdComboBox = new System.Windows.Forms.ComboBox();
            this.advancedFilterDepartmentNameLabel = new System.Windows.Forms.Label();
            this.advancedFilterDepartmentNameComboBox = new System.Windows.Forms.ComboBox();
            this.advancedFilterDepartmentIdLabel = new System.Windows.Forms.Label();
            this.advancedFilterDepartmentIdComboBox = new System.Windows.Forms.ComboBox();
            this.advancedFilterPluNameLabel = new System.Windows.Forms.Label();
            this.advancedFilterPluNameTextBox = new System.Windows.Forms.TextBox();
            this.advancedFilterPluIdLabel = new System.Windows.Forms.Label();
            this.advancedFilterPluIdTextBox = new System.Windows.Forms.TextBox();
            this.filterButtonPanel = new System.Windows.Forms.Panel();
            this.clearFilterButton = new System.Windows.Forms.Button();
            this.applyFilterButton = new System.Windows.Forms.Button();
            this.filterPanel = new System.Windows.Forms.Panel();
            this.contextSort.SuspendLayout();
            this.functionsPanel.SuspendLayout();
            this.simpleFilterPanel.SuspendLayout();
            this.simpleFilterTableLayoutPanel.SuspendLayout();
            this.filterHeaderPanel.SuspendLayout();
            this.advancedFilterPanel.SuspendLayout();
            this.advancedFilterTableLayoutPanel.SuspendLayout();
            this.filterButtonPanel.SuspendLayout();
            this.filterPanel.SuspendLayout();
            this.SuspendLayout();
            // 
            // treeReferences
            // 
            this.treeReferences.AllowDrop = true;
            this.treeReferences.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.treeReferences.Dock = System.Windows.Forms.DockStyle.Fill;
            this.treeReferences.HideSelection = false;
            this.treeReferences.Location = new System.Drawing.Point(0, 286);
            this.treeReferences.Margin = new System.Windows.Forms.Padding(0);
            this.treeReferences.Name = "treeReferences";
            this.treeReferences.Size = new System.Drawing.Size(380, 179);
            this.treeReferences.TabIndex = 2;
            this.treeReferences.ItemDrag += new System.Windows.Forms.ItemDragEventHandler(this.treeReferences_ItemDrag);
            this.treeReferences.DragDrop += new System.Windows.Forms.DragEventHandler(this.treeReferences_DragDrop);
            this.treeReferences.DragEnter += new System.Windows.Forms.DragEventHandler(this.treeReferences_DragEnter);
            this.treeReferences.DragOver += new System.Windows.Forms.DragEventHandler(this.treeReferences_DragOver);
            this.treeReferences.DragLeave += new System.EventHandler(this.treeReferences_DragLeave);
            this.treeReferences.QueryContinueDrag += new System.Windows.Forms.QueryContinueDragEventHandler(this.treeReferences_QueryContinueDrag);
            // 
            // contextSort
            // 
            this.contextSort.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.byIDToolStripMenuItem,
            this.byNameToolStripMenuItem});
            this.contextSort.Name = "contextMenuStrip1";
            this.contextSort.Size = new System.Drawing.Size(126, 48);
            this.contextSort.Opening += new System.ComponentModel.CancelEventHandler(this.contextSort_Opening);
            // 
            // byIDToolStripMenuItem
            // 
            this.byIDToolStripMenuItem.Name = "byIDToolStripMenuItem";
            this.byIDToolStripMenuItem.Size = new System.Drawing.Size(125, 22);
            this.byIDToolStripMenuItem.Text = "BY ID";
            this.byIDToolStripMenuItem.Click += new System.EventHandler(this.byIDToolStripMenuItem_Click);
            // 
            // byNameToolStripMenuItem
            // 
            this.byNameToolStripMenuItem.Name = "byNameToolStripMenuItem";
            this.byNameToolStripMenuItem.Size = new System.Drawing.Size(125, 22);
            this.byNameToolStripMenuItem.Text = "BY NAME";
            this.byNameToolStripMenuItem.Click += new System.EventHandler(this.byNameToolStripMenuItem_Click);
            // 
            // functionsPanel
            // 
            this.functionsPanel.Controls.Add(this.buttonSelector);
            this.functionsPanel.Controls.Add(this.buttonSort);
            this.functionsPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.functionsPanel.Location = new System.Drawing.Point(0, 0);
            this.functionsPanel.Name = "functionsPanel";
            this.functionsPanel.Size = new System.Drawing.Size(380, 25);
            this.functionsPanel.TabIndex = 3;
            // 
            // buttonSelector
            // 
            this.buttonSelector.BackColor = System.Drawing.Color.Transparent;
            this.buttonSelector.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonSelector.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonSelector.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonSelector.CornerRadius = 1;
            this.buttonSelector.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.buttonSelector.Enabled = false;
            this.buttonSelector.Image = null;
            this.buttonSelector.Location = new System.Drawing.Point(0, 0);
            this.buttonSelector.Name = "buttonSelector";
            this.buttonSelector.RoundButton = false;
            this.buttonSelector.Size = new System.Drawing.Size(355, 25);
            this.buttonSelector.TabIndex = 1;
            this.buttonSelector.Text = "Operation";
            this.buttonSelector.UIControl = this.toolBehavoiurOperationSelector;
            this.buttonSelector.Opening += new System.EventHandler(this.ribbonSplitButton2_Opening);
            // 
            // toolBehavoiurOperationSelector
            // 
            this.toolBehavoiurOperationSelector.AutoSize = true;
            this.toolBehavoiurOperationSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.toolBehavoiurOperationSelector.BackColor = System.Drawing.Color.Transparent;
            this.toolBehavoiurOperationSelector.Dock = System.Windows.Forms.DockStyle.Fill;
            this.toolBehavoiurOperationSelector.Location = new System.Drawing.Point(1, 1);
            this.toolBehavoiurOperationSelector.MinimumSize = new System.Drawing.Size(150, 245);
            this.toolBehavoiurOperationSelector.Name = "toolBehavoiurOperationSelector";
            this.toolBehavoiurOperationSelector.Size = new System.Drawing.Size(194, 245);
            this.toolBehavoiurOperationSelector.TabIndex = 4;
            this.toolBehavoiurOperationSelector.OperationChanged += new System.EventHandler<KeyboardDesigner.UI.Controls.DropDownEventArgs>(this.toolBehavoiurOperationSelector_OperationChanged);
            // 
            // buttonSort
            // 
            this.buttonSort.BackColor = System.Drawing.Color.Transparent;
            this.buttonSort.BaseColor = System.Drawing.SystemColors.Control;
            this.buttonSort.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
            this.buttonSort.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
            this.buttonSort.ContextMenuStrip = this.contextSort;
            this.buttonSort.CornerRadius = 3;
            this.buttonSort.DialogResult = System.Windows.Forms.DialogResult.None;
            this.buttonSort.Dock = System.Windows.Forms.DockStyle.Right;
            this.buttonSort.Enabled = false;
            this.buttonSort.Font = new System.Drawing.Font("Symbol", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(2)));
            this.buttonSort.Image = null;
            this.buttonSort.Location = new System.Drawing.Point(355, 0);
            this.buttonSort.Name = "buttonSort";
            this.buttonSort.RoundButton = false;
            this.buttonSort.Size = new System.Drawing.Size(25, 25);
            this.buttonSort.TabIndex = 0;
            // 
            // simpleFilterPanel
            // 
            this.simpleFilterPanel.AutoSize = true;
            this.simpleFilterPanel.Controls.Add(this.simpleFilterTableLayoutPanel);
            this.simpleFilterPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.simpleFilterPanel.Location = new System.Drawing.Point(0, 199);
            this.simpleFilterPanel.Name = "simpleFilterPanel";
            this.simpleFilterPanel.Size = new System.Drawing.Size(380, 30);
            this.simpleFilterPanel.TabIndex = 5;
            this.simpleFilterPanel.Visible = false;
            // 
            // simpleFilterTableLayoutPanel
            // 
            this.simpleFilterTableLayoutPanel.AutoSize = true;
            this.simpleFilterTableLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset;
            this.simpleFilterTableLayoutPanel.ColumnCount = 4;
            this.simpleFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70F));
            this.simpleFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.simpleFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40F));
            this.simpleFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50F));
            this.simpleFilterTableLayoutPanel.Controls.Add(this.simpleFilterDepartmentLabel, 0, 0);
            this.simpleFilterTableLayoutPanel.Controls.Add(this.simpleFilterDepartmentTextBox, 1, 0);
            this.simpleFilterTableLayoutPanel.Controls.Add(this.simpleFilterPlulabel, 2, 0);
            this.simpleFilterTableLayoutPanel.Controls.Add(this.simpleFilterPluTextBox, 3, 0);
            this.simpleFilterTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.simpleFilterTableLayoutPanel.Location = new System.Drawing.Point(0, 0);
            this.simpleFilterTableLayoutPanel.Name = "simpleFilterTableLayoutPanel";
            this.simpleFilterTableLayoutPanel.Padding = new System.Windows.Forms.Padding(25, 0, 0, 0);
            this.simpleFilterTableLayoutPanel.RowCount = 1;
            this.simpleFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.simpleFilterTableLayoutPanel.Size = new System.Drawing.Size(380, 30);
            this.simpleFilterTableLayoutPanel.TabIndex = 0;
            // 
            // simpleFilterDepartmentLabel
            // 
            this.simpleFilterDepartmentLabel.AutoSize = true;
            this.simpleFilterDepartmentLabel.Location = new System.Drawing.Point(30, 2);
            this.simpleFilterDepartmentLabel.Name = "simpleFilterDepartmentLabel";
            this.simpleFilterDepartmentLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.simpleFilterDepartmentLabel.Size = new System.Drawing.Size(62, 19);
            this.simpleFilterDepartmentLabel.TabIndex = 0;
            this.simpleFilterDepartmentLabel.Text = "Department";
            // 
            // simpleFilterDepartmentTextBox
            // 
            this.simpleFilterDepartmentTextBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.simpleFilterDepartmentTextBox.Location = new System.Drawing.Point(102, 5);
            this.simpleFilterDepartmentTextBox.Name = "simpleFilterDepartmentTextBox";
            this.simpleFilterDepartmentTextBox.Size = new System.Drawing.Size(111, 20);
            this.simpleFilterDepartmentTextBox.TabIndex = 2;
            this.simpleFilterDepartmentTextBox.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.simpleFilterTextBox_KeyPress);
            // 
            // simpleFilterPlulabel
            // 
            this.simpleFilterPlulabel.AutoSize = true;
            this.simpleFilterPlulabel.Location = new System.Drawing.Point(221, 2);
            this.simpleFilterPlulabel.Name = "simpleFilterPlulabel";
            this.simpleFilterPlulabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.simpleFilterPlulabel.Size = new System.Drawing.Size(28, 19);
            this.simpleFilterPlulabel.TabIndex = 1;
            this.simpleFilterPlulabel.Text = "PLU";
            // 
            // simpleFilterPluTextBox
            // 
            this.simpleFilterPluTextBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.simpleFilterPluTextBox.Location = new System.Drawing.Point(263, 5);
            this.simpleFilterPluTextBox.Name = "simpleFilterPluTextBox";
            this.simpleFilterPluTextBox.Size = new System.Drawing.Size(112, 20);
            this.simpleFilterPluTextBox.TabIndex = 3;
            this.simpleFilterPluTextBox.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.simpleFilterTextBox_KeyPress);
            // 
            // filterHeaderPanel
            // 
            this.filterHeaderPanel.Controls.Add(this.filterTitleLabel);
            this.filterHeaderPanel.Controls.Add(this.expandFilterButton);
            this.filterHeaderPanel.Controls.Add(this.advancedFilterCheckBox);
            this.filterHeaderPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.filterHeaderPanel.Location = new System.Drawing.Point(0, 0);
            this.filterHeaderPanel.Name = "filterHeaderPanel";
            this.filterHeaderPanel.Size = new System.Drawing.Size(380, 25);
            this.filterHeaderPanel.TabIndex = 6;
            // 
            // filterTitleLabel
            // 
            this.filterTitleLabel.AutoSize = true;
            this.filterTitleLabel.Dock = System.Windows.Forms.DockStyle.Left;
            this.filterTitleLabel.Location = new System.Drawing.Point(25, 0);
            this.filterTitleLabel.Name = "filterTitleLabel";
            this.filterTitleLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.filterTitleLabel.Size = new System.Drawing.Size(29, 19);
            this.filterTitleLabel.TabIndex = 1;
            this.filterTitleLabel.Text = "Filter";
            // 
            // expandFilterButton
            // 
            this.expandFilterButton.Dock = System.Windows.Forms.DockStyle.Left;
            this.expandFilterButton.Location = new System.Drawing.Point(0, 0);
            this.expandFilterButton.Name = "expandFilterButton";
            this.expandFilterButton.Size = new System.Drawing.Size(25, 25);
            this.expandFilterButton.TabIndex = 3;
            this.expandFilterButton.Text = "▲";
            this.expandFilterButton.UseVisualStyleBackColor = true;
            this.expandFilterButton.Click += new System.EventHandler(this.expandFilterButton_Click);
            // 
            // advancedFilterCheckBox
            // 
            this.advancedFilterCheckBox.AutoCheck = false;
            this.advancedFilterCheckBox.AutoSize = true;
            this.advancedFilterCheckBox.Dock = System.Windows.Forms.DockStyle.Right;
            this.advancedFilterCheckBox.Location = new System.Drawing.Point(306, 0);
            this.advancedFilterCheckBox.Name = "advancedFilterCheckBox";
            this.advancedFilterCheckBox.Size = new System.Drawing.Size(74, 25);
            this.advancedFilterCheckBox.TabIndex = 2;
            this.advancedFilterCheckBox.TabStop = true;
            this.advancedFilterCheckBox.Text = "Advanced";
            this.advancedFilterCheckBox.UseVisualStyleBackColor = true;
            this.advancedFilterCheckBox.Click += new System.EventHandler(this.advancedFilterCheckBox_Click);
            // 
            // advancedFilterPanel
            // 
            this.advancedFilterPanel.AutoSize = true;
            this.advancedFilterPanel.Controls.Add(this.advancedFilterTableLayoutPanel);
            this.advancedFilterPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.advancedFilterPanel.Location = new System.Drawing.Point(0, 25);
            this.advancedFilterPanel.Name = "advancedFilterPanel";
            this.advancedFilterPanel.Size = new System.Drawing.Size(380, 174);
            this.advancedFilterPanel.TabIndex = 7;
            this.advancedFilterPanel.Visible = false;
            // 
            // advancedFilterTableLayoutPanel
            // 
            this.advancedFilterTableLayoutPanel.AutoSize = true;
            this.advancedFilterTableLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset;
            this.advancedFilterTableLayoutPanel.ColumnCount = 2;
            this.advancedFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100F));
            this.advancedFilterTableLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterGroupNameLabel, 0, 4);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterGroupNameComboBox, 1, 4);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterGroupIdLabel, 0, 5);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterGroupIdComboBox, 0, 5);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterDepartmentNameLabel, 0, 0);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterDepartmentNameComboBox, 1, 0);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterDepartmentIdLabel, 0, 1);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterDepartmentIdComboBox, 1, 1);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterPluNameLabel, 0, 2);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterPluNameTextBox, 1, 2);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterPluIdLabel, 0, 3);
            this.advancedFilterTableLayoutPanel.Controls.Add(this.advancedFilterPluIdTextBox, 1, 3);
            this.advancedFilterTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterTableLayoutPanel.Location = new System.Drawing.Point(0, 0);
            this.advancedFilterTableLayoutPanel.Name = "advancedFilterTableLayoutPanel";
            this.advancedFilterTableLayoutPanel.Padding = new System.Windows.Forms.Padding(25, 0, 0, 0);
            this.advancedFilterTableLayoutPanel.RowCount = 6;
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.advancedFilterTableLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.advancedFilterTableLayoutPanel.Size = new System.Drawing.Size(380, 174);
            this.advancedFilterTableLayoutPanel.TabIndex = 0;
            // 
            // advancedFilterGroupNameLabel
            // 
            this.advancedFilterGroupNameLabel.AutoSize = true;
            this.advancedFilterGroupNameLabel.Location = new System.Drawing.Point(30, 116);
            this.advancedFilterGroupNameLabel.Name = "advancedFilterGroupNameLabel";
            this.advancedFilterGroupNameLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterGroupNameLabel.Size = new System.Drawing.Size(67, 19);
            this.advancedFilterGroupNameLabel.TabIndex = 4;
            this.advancedFilterGroupNameLabel.Text = "Group Name";
            // 
            // advancedFilterGroupNameComboBox
            // 
            this.advancedFilterGroupNameComboBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterGroupNameComboBox.FormattingEnabled = true;
            this.advancedFilterGroupNameComboBox.Location = new System.Drawing.Point(132, 119);
            this.advancedFilterGroupNameComboBox.Name = "advancedFilterGroupNameComboBox";
            this.advancedFilterGroupNameComboBox.Size = new System.Drawing.Size(243, 21);
            this.advancedFilterGroupNameComboBox.TabIndex = 14;
            // 
            // advancedFilterGroupIdLabel
            // 
            this.advancedFilterGroupIdLabel.AutoSize = true;
            this.advancedFilterGroupIdLabel.Location = new System.Drawing.Point(30, 145);
            this.advancedFilterGroupIdLabel.Name = "advancedFilterGroupIdLabel";
            this.advancedFilterGroupIdLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterGroupIdLabel.Size = new System.Drawing.Size(50, 19);
            this.advancedFilterGroupIdLabel.TabIndex = 5;
            this.advancedFilterGroupIdLabel.Text = "Group ID";
            // 
            // advancedFilterGroupIdComboBox
            // 
            this.advancedFilterGroupIdComboBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterGroupIdComboBox.FormattingEnabled = true;
            this.advancedFilterGroupIdComboBox.Location = new System.Drawing.Point(132, 148);
            this.advancedFilterGroupIdComboBox.Name = "advancedFilterGroupIdComboBox";
            this.advancedFilterGroupIdComboBox.Size = new System.Drawing.Size(243, 21);
            this.advancedFilterGroupIdComboBox.TabIndex = 12;
            // 
            // advancedFilterDepartmentNameLabel
            // 
            this.advancedFilterDepartmentNameLabel.AutoSize = true;
            this.advancedFilterDepartmentNameLabel.Location = new System.Drawing.Point(30, 2);
            this.advancedFilterDepartmentNameLabel.Name = "advancedFilterDepartmentNameLabel";
            this.advancedFilterDepartmentNameLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterDepartmentNameLabel.Size = new System.Drawing.Size(93, 19);
            this.advancedFilterDepartmentNameLabel.TabIndex = 0;
            this.advancedFilterDepartmentNameLabel.Text = "Department Name";
            // 
            // advancedFilterDepartmentNameComboBox
            // 
            this.advancedFilterDepartmentNameComboBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterDepartmentNameComboBox.FormattingEnabled = true;
            this.advancedFilterDepartmentNameComboBox.Location = new System.Drawing.Point(132, 5);
            this.advancedFilterDepartmentNameComboBox.Name = "advancedFilterDepartmentNameComboBox";
            this.advancedFilterDepartmentNameComboBox.Size = new System.Drawing.Size(243, 21);
            this.advancedFilterDepartmentNameComboBox.TabIndex = 13;
            // 
            // advancedFilterDepartmentIdLabel
            // 
            this.advancedFilterDepartmentIdLabel.AutoSize = true;
            this.advancedFilterDepartmentIdLabel.Location = new System.Drawing.Point(30, 31);
            this.advancedFilterDepartmentIdLabel.Name = "advancedFilterDepartmentIdLabel";
            this.advancedFilterDepartmentIdLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterDepartmentIdLabel.Size = new System.Drawing.Size(76, 19);
            this.advancedFilterDepartmentIdLabel.TabIndex = 1;
            this.advancedFilterDepartmentIdLabel.Text = "Department ID";
            // 
            // advancedFilterDepartmentIdComboBox
            // 
            this.advancedFilterDepartmentIdComboBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterDepartmentIdComboBox.FormattingEnabled = true;
            this.advancedFilterDepartmentIdComboBox.Location = new System.Drawing.Point(132, 34);
            this.advancedFilterDepartmentIdComboBox.Name = "advancedFilterDepartmentIdComboBox";
            this.advancedFilterDepartmentIdComboBox.Size = new System.Drawing.Size(243, 21);
            this.advancedFilterDepartmentIdComboBox.TabIndex = 9;
            // 
            // advancedFilterPluNameLabel
            // 
            this.advancedFilterPluNameLabel.AutoSize = true;
            this.advancedFilterPluNameLabel.Location = new System.Drawing.Point(30, 60);
            this.advancedFilterPluNameLabel.Name = "advancedFilterPluNameLabel";
            this.advancedFilterPluNameLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterPluNameLabel.Size = new System.Drawing.Size(59, 19);
            this.advancedFilterPluNameLabel.TabIndex = 2;
            this.advancedFilterPluNameLabel.Text = "PLU Name";
            // 
            // advancedFilterPluNameTextBox
            // 
            this.advancedFilterPluNameTextBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterPluNameTextBox.Location = new System.Drawing.Point(132, 63);
            this.advancedFilterPluNameTextBox.Name = "advancedFilterPluNameTextBox";
            this.advancedFilterPluNameTextBox.Size = new System.Drawing.Size(243, 20);
            this.advancedFilterPluNameTextBox.TabIndex = 7;
            // 
            // advancedFilterPluIdLabel
            // 
            this.advancedFilterPluIdLabel.AutoSize = true;
            this.advancedFilterPluIdLabel.Location = new System.Drawing.Point(30, 88);
            this.advancedFilterPluIdLabel.Name = "advancedFilterPluIdLabel";
            this.advancedFilterPluIdLabel.Padding = new System.Windows.Forms.Padding(0, 6, 0, 0);
            this.advancedFilterPluIdLabel.Size = new System.Drawing.Size(42, 19);
            this.advancedFilterPluIdLabel.TabIndex = 3;
            this.advancedFilterPluIdLabel.Text = "PLU ID";
            // 
            // advancedFilterPluIdTextBox
            // 
            this.advancedFilterPluIdTextBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.advancedFilterPluIdTextBox.Location = new System.Drawing.Point(132, 91);
            this.advancedFilterPluIdTextBox.Name = "advancedFilterPluIdTextBox";
            this.advancedFilterPluIdTextBox.Size = new System.Drawing.Size(243, 20);
            this.advancedFilterPluIdTextBox.TabIndex = 15;
            // 
            // filterButtonPanel
            // 
            this.filterButtonPanel.AutoSize = true;
            this.filterButtonPanel.Controls.Add(this.clearFilterButton);
            this.filterButtonPanel.Controls.Add(this.applyFilterButton);
            this.filterButtonPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.filterButtonPanel.Location = new System.Drawing.Point(0, 229);
            this.filterButtonPanel.Name = "filterButtonPanel";
            this.filterButtonPanel.Size = new System.Drawing.Size(380, 32);
            this.filterButtonPanel.TabIndex = 8;
            this.filterButtonPanel.Visible = false;
            // 
            // clearFilterButton
            // 
            this.clearFilterButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.clearFilterButton.Location = new System.Drawing.Point(302, 6);
            this.clearFilterButton.Name = "clearFilterButton";
            this.clearFilterButton.Size = new System.Drawing.Size(75, 23);
            this.clearFilterButton.TabIndex = 1;
            this.clearFilterButton.Text = "Clear";
            this.clearFilterButton.UseVisualStyleBackColor = true;
            this.clearFilterButton.Click += new System.EventHandler(this.clearFilterButton_Click);
            // 
            // applyFilterButton
            // 
            this.applyFilterButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.applyFilterButton.Location = new System.Drawing.Point(221, 6);
            this.applyFilterButton.Name = "applyFilterButton";
            this.applyFilterButton.Size = new System.Drawing.Size(75, 23);
            this.applyFilterButton.TabIndex = 0;
            this.applyFilterButton.Text = "Apply";
            this.applyFilterButton.UseVisualStyleBackColor = true;
            this.applyFilterButton.Click += new System.EventHandler(this.applyFilterButton_Click);
            // 
            // filterPanel
            // 
            this.filterPanel.AutoSize = true;
            this.filterPanel.Controls.Add(this.filterButtonPanel);
            this.filterPanel.Controls.Add(this.simpleFilterPanel);
            this.filterPanel.Controls.Add(this.advancedFilterPanel);
            this.filterPanel.Controls.Add(this.filterHeaderPanel);
            this.filterPanel.Dock = System.Windows.Forms.DockStyle.Top;
            this.filterPanel.Location = new System.Drawing.Point(0, 25);
            this.filterPanel.Name = "filterPanel";
            this.filterPanel.Size = new System.Drawing.Size(380, 261);
            this.filterPanel.TabIndex = 9;
            // 
            // DockAssignmentPane
            // 
            this.AllowEndUserDocking = false;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(380, 465);
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add(this.treeReferences);
            this.Controls.Add(this.filterPanel);
            this.Controls.Add(this.functionsPanel);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.HideOnClose = true;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DockAssignmentPane";
            this.ShowInTaskbar = false;
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
            this.TabText = "ASSIGNMENT DOCK";
            this.Text = "ASSIGNMENT DOCK";
            this.contextSort.ResumeLayout(false);
            this.functionsPanel.ResumeLayout(false);
            this.functionsPanel.PerformLayout();
            this.simpleFilterPanel.ResumeLayout(false);
            this.simpleFilterPanel.PerformLayout();
            this.simpleFilterTableLayoutPanel.ResumeLayout(false);
            this.simpleFilterTableLayoutPanel.PerformLayout();
            this.filterHeaderPanel.ResumeLayout(false);
            this.filterHeaderPanel.PerformLayout();
            this.advancedFilterPanel.ResumeLayout(false);
            this.advancedFilterPanel.PerformLayout();
            this.advancedFilterTableLayoutPanel.ResumeLayout(false);
            this.advancedFilterTableLayoutPanel.PerformLayout();
            this.filterButtonPanel.ResumeLayout(false);
            this.filterPanel.ResumeLayout(false);
            this.filterPanel.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
