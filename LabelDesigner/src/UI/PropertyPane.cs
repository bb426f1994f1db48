/*
 * Shows the attributes of a label or of the selected label fields as a two-column property and
 * value grid and writes edited values back into them. UpdateAttributeTable walks the Attributes
 * collection and hands each attribute to FieldAttributesToDataTable. That method adds one grid row
 * per attribute and records it in attributeScreenNames. For attributes with choices, it goes down
 * two more levels of child attributes. A mouse click records selectedAttribute and selectedRow.
 * CellSelectionChanged then opens a touch pad, a parameter form or a color dialog, and Checkrow
 * validates the value, records undo history, stores it and raises AttributeChanged.
 * SetApplicationData has to run first, because SetupGrid creates tableStyle, dt and dp, and later
 * members use these without null checks.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Diagnostics;
using System.Reflection;
using System.Windows.Forms;
using System.Data;
using System.Globalization;

namespace LabelDesigner.UI
{
    public class PropertyPane : UserControl
    {
	    private const int SW_HIDE = 0;
        private const int SW_SHOW = 8;
	    
		private CustomDataGrid dataGrid1;
        private DataGridTableStyle propertyTableStyle;
        private DataGridTableStyle valueTableStyle;
        private ImageList imageList1;
        private IContainer components;
        private Label headelabel;
        private ToolTip toolTip1;
        private DataView dataView1;
        private DataGridTableStyle tableStyle;
        /// <summary>
        /// Height the pane had before ShowGrid collapsed it to the header strip; ShowGrid restores
        /// it when the grid is shown again.
        /// </summary>
        private int oldHeight;
        /// <summary>
        /// Result of the last hit test in dataGrid1_MouseDown; its Row indexes dataTable1.
        /// </summary>
        private DataGrid.HitTestInfo hti;
        /// <summary>
        /// Attribute behind the row that was last clicked. It is set in dataGrid1_MouseDown and
        /// cleared by Checkrow, by a cancelled input dialog, and whenever a new field or attribute
        /// set is assigned. Null means no edit is pending, and CellSelectionChanged and SaveChange
        /// then do nothing.
        /// </summary>
        private FieldAttributes selectedAttribute;
        /// <summary>
        /// Attribute set that is shown now. Checkrow and SaveChange write edits through it, and
        /// UpdateAttributeTable reads its Items keys in order.
        /// </summary>
        private Attributes objectAttributes;
        /// <summary>
        /// True only while UpdateAttributeTable rebuilds the rows; CellSelectionChanged does not
        /// write values into the table during that time.
        /// </summary>
        private bool externalUpdate;
        private LabelField selectedField;
        private bool touchMode;
        /// <summary>
        /// Number flag of the last ConditionEnumeration row built. Rows built after it, in the same
        /// pass or a later one, use it to decide whether Enumeration, Bool and other attributes
        /// marked Condition appear, so the key order of objectAttributes matters.
        /// </summary>
        private bool conditionNumber;
        /// <summary>
        /// Modal form opened for SelectType attributes; a new one is created on each use.
        /// </summary>
        private ParameterForm selectTypeInputForm;

        /// <summary>
        /// Backing delegate for AttributeChanged; it is read by OnAttributeChanged and swapped
        /// atomically by the event accessors.
        /// </summary>
        private EventHandler<AttributeChangedEventArgs> attributeChanged;
        /// <summary>
        /// Editing column for the Value column, created in SetupGrid. It shares
        /// attributeScreenNames with this pane, and its LooseFocus is called whenever editing
        /// should end.
        /// </summary>
        private DataGridEditColumn dp;
        /// <summary>
        /// Read-only text column for the Property column, created in SetupGrid; TouchMode resizes
        /// it.
        /// </summary>
        private DataGridColumnStyle dt;
        private Button showHidebutton;
        private ColorDialog colorPicker;
        /// <summary>
        /// Shared application state: language strings, selected fields, touch and MP modes, undo
        /// flags and the row to scroll back to.
        /// </summary>
        private ApplicationData m_ApplicationData;
        private TouchControls m_TouchControls;

        /// <summary>
        /// Subscriptions use a compare-and-swap loop. The current delegate is read, a combined or
        /// reduced delegate is built from it, and CompareExchange stores that only if the field
        /// still holds the delegate that was read. If another thread changed the field in between,
        /// the loop retries with the new value, so no concurrent subscription is lost.
        /// </summary>
        public event EventHandler<AttributeChangedEventArgs> AttributeChanged
		{
			add
			{
				// Beware: This block must be thread-safe as subscribe/unsubscribe can
				// occur on background threads....
				EventHandler<AttributeChangedEventArgs> orig, value2;
				do
				{
					orig = attributeChanged;
					// Delegate.Combine returns a new invocation list and leaves orig untouched, so
					// a failed swap can discard value2 and start over.
					value2 = (EventHandler<AttributeChangedEventArgs>) Delegate.Combine(orig, value);
				} while (orig != System.Threading.Interlocked.CompareExchange<EventHandler<AttributeChangedEventArgs>>(ref attributeChanged, value2, orig));
			}
			remove
			{
				// Beware: This block must be thread-safe as subscribe/unsubscribe can
				// occur on background threads....
				EventHandler<AttributeChangedEventArgs> orig, value2;
				do
				{
					orig = attributeChanged;
					// Delegate.Remove drops the last occurrence of value. If value is not
					// subscribed, it returns orig unchanged and the swap succeeds without any
					// effect.
					value2 = (EventHandler<AttributeChangedEventArgs>) Delegate.Remove(orig, value);
				} while (orig != System.Threading.Interlocked.CompareExchange<EventHandler<AttributeChangedEventArgs>>(ref attributeChanged, value2, orig));
			}
		}

        /// <summary>
        /// Order matters here. The grid gets the data first, then SetupGrid builds the columns and
        /// creates dp, and only then can dp receive the data. The "as" cast leaves m_TouchControls
        /// null if TouchControls holds some other type.
        /// </summary>
        public void SetApplicationData(ApplicationData data)
        {
            m_ApplicationData = data;
            dataGrid1.SetApplicationData(m_ApplicationData);
            m_TouchControls = m_ApplicationData.TouchControls as TouchControls;
            SetupGrid();
            dp.SetApplicationData(m_ApplicationData);
        }

        /// <summary>
        /// Backs the grid through dataView1. SetupGrid gives it two string columns named by the
        /// localized "Property" and "Value" texts, and UpdateAttributeTable refills its rows.
        /// </summary>
        private DataTable dataTable1 = new DataTable("Table1");
        /// <summary>
        /// True while the grid area is expanded; ShowGrid toggles it and the Minimized and
        /// MaximizedHeight setters set it up before calling ShowGrid.
        /// </summary>
        private bool gridShowing = true;
        /// <summary>
        /// Index in dataTable1 of the row being edited, with -1 for none. CellSelectionChanged and
        /// Checkrow write into and revert this row.
        /// </summary>
        private int selectedRow = -1;
        /// <summary>
        /// Maps each row's column-0 text, including its indent, to the FieldAttributes it shows. A
        /// child and a top-level attribute with the same screen name therefore get different keys,
        /// because they differ by the leading spaces.
        /// </summary>
        private OrderedKeyCollection attributeScreenNames = new OrderedKeyCollection();
        private string designIdScreenName = "";
        /// <summary>
        /// While this is non-empty, Checkrow rejects every Number and Color edit.
        /// </summary>
        private string designId = "";
        /// <summary>
        /// Gates dataGrid1_CurrentCellChanged. UpdateAttributeTable switches it off while it moves
        /// the current row, so those programmatic moves open no editor.
        /// </summary>
        private bool CallCellSelectionChange = true;
        /// <summary>
        /// Points per millimetre, 72 / 25.4. Font heights (FNH) are stored in millimetres and shown
        /// in points: 4 mm shows as 4 × 2.8346457 = 11.34, which rounds to 11 pt.
        /// </summary>
        private float POINTS_IN_ONE_MM = 2.8346457F;
        
        public PropertyPane()
		{
			this.InitializeComponent();

			// String comparison and sorting in the table use the invariant culture rather than the
			// user's culture. The columns are not built here, but later by SetupGrid.
			dataTable1.Locale = CultureInfo.InvariantCulture;
		}

        /// <summary>
        /// Looks up a non-public ColAutoResize method on the grid's runtime type and calls it for
        /// each visible column index to fit the widths. Any failure, including a missing method,
        /// only writes a trace line, so binding goes on unaffected.
        /// </summary>
        private void dataGrid1_DataSourceChanged(object sender, EventArgs e)
        {
            try
            {
                Type type = dataGrid1.GetType();
                MethodInfo mi = type.GetMethod("ColAutoResize", BindingFlags.NonPublic);
                for (int n = dataGrid1.FirstVisibleColumn; n < dataGrid1.VisibleColumnCount; n++)
                {
                    mi.Invoke(dataGrid1, new object[] { n });
                }
            }
            catch (Exception e1)
            {
                Trace.Write("Failed Resizing Columns: " + e1.ToString());
            }

        }
        
        /// <summary>
        /// Rebuilds the column set and the grid's table style from scratch, using localized column
        /// names. Because TableStyles was just cleared, the Contains test is false and a new style
        /// with dt and dp is always built here. This replaces the two styles that
        /// InitializeComponent added.
        /// </summary>
        private void SetupGrid()
        {
            dataTable1.Columns.Clear();
            dataGrid1.TableStyles.Clear();

            DataColumn dataColumn = new DataColumn(m_ApplicationData.LanguageResource.GetString("Property"));
            dataColumn.DataType = Type.GetType("System.String");
            dataColumn.DefaultValue = "";
            dataColumn.ColumnName = m_ApplicationData.LanguageResource.GetString("Property");
            dataTable1.Columns.Add(dataColumn);

            dataColumn = new DataColumn(m_ApplicationData.LanguageResource.GetString("Value"));
            dataColumn.DataType = Type.GetType("System.String");
            dataColumn.DefaultValue = "";
            dataColumn.ColumnName = m_ApplicationData.LanguageResource.GetString("Value");
            dataColumn.AutoIncrement = false;
            dataTable1.Columns.Add(dataColumn);

            if (!dataGrid1.TableStyles.Contains(m_ApplicationData.LanguageResource.GetString("Value")))
            {
                tableStyle = new DataGridTableStyle();
                // The style maps to the table's name, "Table1", so the grid applies it when it
                // shows dataView1 over dataTable1.
                tableStyle.MappingName = dataTable1.TableName;
                tableStyle.RowHeadersVisible = false;
                tableStyle.AllowSorting = false;

                tableStyle.HeaderBackColor = SystemColors.Control;
                tableStyle.HeaderForeColor = Color.Black;
                tableStyle.HeaderFont = Font;

                tableStyle.GridLineColor = Color.DarkGray;
                // Twelve-pixel rows are the non-touch height; the TouchMode setter switches
                // between 12 and 38.
                tableStyle.PreferredRowHeight = 12;
                tableStyle.BackColor = Color.Lavender;

                dataGrid1.BackgroundColor = Color.White;

                dt = new DataGridTextBoxColumn();
                dt.HeaderText = m_ApplicationData.LanguageResource.GetString("Property");
                dt.MappingName = m_ApplicationData.LanguageResource.GetString("Property");
                dt.ReadOnly = true;
                tableStyle.GridColumnStyles.Add(dt);
                // dp gets the same attributeScreenNames instance. UpdateAttributeTable clears and
                // refills that collection rather than replacing it, so dp stays in step with the
                // rows. objectAttributes may still be null at this point; the SelectedAttributes
                // and SelectedField setters pass the real set to dp later.
                dp = new DataGridEditColumn(this, attributeScreenNames, touchMode, objectAttributes, m_ApplicationData);
                dp.HeaderText = m_ApplicationData.LanguageResource.GetString("Value");
                dp.MappingName = m_ApplicationData.LanguageResource.GetString("Value");
                dp.Width = 100;
                tableStyle.GridColumnStyles.Add(dp);

                dataGrid1.TableStyles.Add(tableStyle);
            }
            // AllowNew is false so the grid shows no blank row for appending; rows come only from
            // UpdateAttributeTable.
            dataView1.Table = dataTable1;
            dataView1.AllowNew = false;
            dataGrid1.DataSource = dataView1;

            // The setter acts only when the value changes. On a first call, while touchMode is
            // still false, this does nothing. On a later call made while touch mode is on, it
            // restores the normal row height and rebuilds the table.
            this.TouchMode = false;
        }

	    /// <summary>
	    /// Returns the current scroll position so that focusing a child, such as the header label
	    /// in GetFocus, does not scroll the pane.
	    /// </summary>
	    protected override Point ScrollToControl(Control activeControl)
        {
            return this.AutoScrollPosition;
        }

        /// <summary>
        /// Disposes the designer container, which owns imageList1 and toolTip1, then lets the base
        /// class dispose the child controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

       #region Designs
        /// <summary>
        /// Builds the header label, the show/hide button, the grid and its designer styles, and
        /// wires the event handlers. The grid starts read-only; the Click and KeyDown handlers turn
        /// that off.
        /// </summary>
        private void InitializeComponent()
        {
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PropertyPane));
			this.imageList1 = new System.Windows.Forms.ImageList(this.components);
			this.headelabel = new System.Windows.Forms.Label();
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
			this.showHidebutton = new System.Windows.Forms.Button();
			this.dataView1 = new System.Data.DataView();
			this.colorPicker = new System.Windows.Forms.ColorDialog();
			this.dataGrid1 = new CustomDataGrid();
			this.propertyTableStyle = new System.Windows.Forms.DataGridTableStyle();
			this.valueTableStyle = new System.Windows.Forms.DataGridTableStyle();
			((System.ComponentModel.ISupportInitialize)(this.dataView1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).BeginInit();
			this.SuspendLayout();
			// 
			// imageList1
			// 
			this.imageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList1.ImageStream")));
			this.imageList1.TransparentColor = System.Drawing.Color.White;
			this.imageList1.Images.SetKeyName(0, "");
			this.imageList1.Images.SetKeyName(1, "");
			// 
			// headelabel
			// 
			this.headelabel.AutoSize = true;
			this.headelabel.Location = new System.Drawing.Point(4, 3);
			this.headelabel.Name = "headelabel";
			this.headelabel.Size = new System.Drawing.Size(71, 13);
			this.headelabel.TabIndex = 1;
			this.headelabel.Text = "Field Attribute";
			this.headelabel.Enter += new System.EventHandler(this.headelabel_Enter);
			// 
			// showHidebutton
			// 
			this.showHidebutton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.showHidebutton.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
			this.showHidebutton.ImageIndex = 0;
			this.showHidebutton.ImageList = this.imageList1;
			this.showHidebutton.Location = new System.Drawing.Point(342, 3);
			this.showHidebutton.Name = "showHidebutton";
			this.showHidebutton.Size = new System.Drawing.Size(19, 17);
			this.showHidebutton.TabIndex = 3;
			this.showHidebutton.Visible = false;
			this.showHidebutton.Click += new System.EventHandler(this.showHidebutton_Click);
			// 
			// dataView1
			// 
			this.dataView1.AllowNew = false;
			// 
			// dataGrid1
			// 
			this.dataGrid1.AllowNavigation = false;
			this.dataGrid1.AllowSorting = false;
			this.dataGrid1.AlternatingBackColor = System.Drawing.Color.White;
			this.dataGrid1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
			this.dataGrid1.BackColor = System.Drawing.Color.White;
			this.dataGrid1.BackgroundColor = System.Drawing.SystemColors.Window;
			this.dataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.dataGrid1.CaptionBackColor = System.Drawing.Color.Maroon;
			this.dataGrid1.CaptionFont = new System.Drawing.Font("Tahoma", 8F);
			this.dataGrid1.CaptionForeColor = System.Drawing.Color.White;
			this.dataGrid1.CaptionVisible = false;
			this.dataGrid1.CausesValidation = false;
			this.dataGrid1.DataMember = "";
			this.dataGrid1.Font = new System.Drawing.Font("Tahoma", 8F);
			this.dataGrid1.ForeColor = System.Drawing.Color.Black;
			this.dataGrid1.GridLineColor = System.Drawing.SystemColors.ControlLightLight;
			this.dataGrid1.HeaderFont = new System.Drawing.Font("Tahoma", 8F);
			this.dataGrid1.HeaderForeColor = System.Drawing.Color.Black;
			this.dataGrid1.LinkColor = System.Drawing.Color.Maroon;
			this.dataGrid1.Location = new System.Drawing.Point(0, 22);
			this.dataGrid1.Margin = new System.Windows.Forms.Padding(0);
			this.dataGrid1.Name = "dataGrid1";
			this.dataGrid1.ParentRowsBackColor = System.Drawing.Color.Silver;
			this.dataGrid1.ParentRowsForeColor = System.Drawing.Color.Black;
			this.dataGrid1.ParentRowsVisible = false;
			this.dataGrid1.PreferredColumnWidth = 100;
			this.dataGrid1.PreferredRowHeight = 12;
			this.dataGrid1.ReadOnly = true;
			this.dataGrid1.RowHeadersVisible = false;
			this.dataGrid1.SelectionBackColor = System.Drawing.Color.Maroon;
			this.dataGrid1.SelectionForeColor = System.Drawing.Color.White;
			this.dataGrid1.Size = new System.Drawing.Size(361, 329);
			this.dataGrid1.TabIndex = 0;
			// Mono refuses two table styles with the same (still empty) mapping name, so the names
			// are given before the styles are added.
			this.propertyTableStyle.MappingName = "Property";
			this.valueTableStyle.MappingName = "Value";
			this.dataGrid1.TableStyles.AddRange(new System.Windows.Forms.DataGridTableStyle[] {
            this.propertyTableStyle,
            this.valueTableStyle});
			this.dataGrid1.TabStop = false;
			this.dataGrid1.CurrentCellChanged += new System.EventHandler(this.dataGrid1_CurrentCellChanged);
			this.dataGrid1.Scroll += new System.EventHandler(this.dataGrid1_Scroll);
			this.dataGrid1.Click += new System.EventHandler(this.dataGrid1_Click);
			this.dataGrid1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dataGrid1_KeyDown);
			this.dataGrid1.Leave += new System.EventHandler(this.dataGrid1_Leave);
			this.dataGrid1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.dataGrid1_MouseDown);
			// 
			// propertyTableStyle
			// 
			this.propertyTableStyle.AllowSorting = false;
			this.propertyTableStyle.ColumnHeadersVisible = false;
			this.propertyTableStyle.DataGrid = this.dataGrid1;
			this.propertyTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.propertyTableStyle.MappingName = "Property";
			this.propertyTableStyle.PreferredColumnWidth = 120;
			this.propertyTableStyle.PreferredRowHeight = 40;
			this.propertyTableStyle.ReadOnly = true;
			this.propertyTableStyle.RowHeadersVisible = false;
			// 
			// valueTableStyle
			// 
			this.valueTableStyle.AllowSorting = false;
			this.valueTableStyle.ColumnHeadersVisible = false;
			this.valueTableStyle.DataGrid = this.dataGrid1;
			this.valueTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.valueTableStyle.MappingName = "Value";
			this.valueTableStyle.PreferredColumnWidth = 105;
			this.valueTableStyle.PreferredRowHeight = 30;
			this.valueTableStyle.RowHeadersVisible = false;
			// 
			// PropertyPane
			// 
			this.AutoScroll = true;
			this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.Controls.Add(this.showHidebutton);
			this.Controls.Add(this.headelabel);
			this.Controls.Add(this.dataGrid1);
			this.Name = "PropertyPane";
			this.Size = new System.Drawing.Size(364, 351);
			this.DockChanged += new System.EventHandler(this.PropertyPane_DockChanged);
			this.Paint += new System.Windows.Forms.PaintEventHandler(this.PropertyPane_Paint);
			this.Leave += new System.EventHandler(this.PropertyPane_Leave);
			this.Resize += new System.EventHandler(this.PropertyPane_Resize);
			((System.ComponentModel.ISupportInitialize)(this.dataView1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();

		}
        #endregion

        /// <summary>
        /// Rebuilds every row from objectAttributes while keeping the grid's scroll position. If
        /// the application data or the attributes are missing, it returns without touching the
        /// table. The rebuild happens with the grid unbound and the table in load mode. Afterwards
        /// it rebinds and moves the current row back.
        /// </summary>
        public void UpdateAttributeTable()
        {
            if (m_ApplicationData == null)
                return;

            if (objectAttributes == null)
                return;

	        // DataGrid keeps its first visible row in a private field. The field is looked up
	        // under the .NET name and then the Mono name, and read by reflection.
	        FieldInfo fi = typeof(DataGrid).GetField("firstVisibleRow", BindingFlags.NonPublic | BindingFlags.Instance)
	            ?? typeof(DataGrid).GetField("first_visible_row", BindingFlags.NonPublic | BindingFlags.Instance); // Mono's name
	        int firstVisibleRow = Convert.ToInt32(fi.GetValue(this.dataGrid1), CultureInfo.InvariantCulture);

	        // Targets the second-to-last visible row so that it scrolls into view. For example,
	        // first visible row 5 and 10 visible rows give i = 13. If 5 + 10 equals a row count of
	        // 15, the last row, 14, is used instead. An empty grid gives a negative value, which
	        // is clamped to 0.
	        int i = firstVisibleRow + this.dataGrid1.VisibleRowCount - 2;

	        if (firstVisibleRow + this.dataGrid1.VisibleRowCount == this.dataView1.Count)
	        {
		        i = this.dataView1.Count - 1;
	        }

	        if (i < 0)
	        {
		        i = 0;
	        }

            // Mono's grid, bound meanwhile, moves its current cell on the rows' reset before it has
            // rows for them and then ignores every later move; so it is unbound until they are built.
            object dataSource = this.dataGrid1.DataSource;
            this.dataGrid1.DataSource = null;
            // BeginLoadData suspends notifications and index upkeep until EndLoadData in the
            // finally block, so many rows can be added at once.
            dataTable1.BeginLoadData();

            externalUpdate = true;
            if (dataTable1.Rows.Count > 0)
            {
                dataTable1.Rows.Clear();
            }

            // Cleared together with the rows, so keys always match the rows that exist.
            attributeScreenNames.Clear();
            try
            {
                // The first flag decides whether the attribute gets a row at all. The second
                // decides whether its value is shown and whether its children are expanded.
                bool bDisplayvalue = true;
                bool got_conditional_parent = true;

                foreach (string screenNameKey in this.objectAttributes.Items.Keys)
                {
                    // Applies only to the pane named "fieldPropertyGrid" when more than one field
                    // is selected. The first loop keeps the attribute only if every other selected
                    // field has it, and stops at the first field that lacks it. The second loop
                    // shows the value only if every other field holds the same value as
                    // selectedField. For example, two fields with heights 3 and 5 give a row with
                    // an empty value.
                    if (this.Name.Equals("fieldPropertyGrid") && m_ApplicationData.SelectedFields != null && m_ApplicationData.SelectedFields.Count > 1)
                    {
                        foreach (LabelField f in m_ApplicationData.SelectedFields)
                        {
                            if (f != selectedField)
                            {
                                if (f.Attributes[screenNameKey] != null)
                                {
                                    bDisplayvalue = true;
                                }
                                else
                                {
                                    bDisplayvalue = false;
                                    got_conditional_parent = false;
                                    break;
                                }
                            }
                        }
                        foreach (LabelField f in m_ApplicationData.SelectedFields)
                        {
                            if (f != selectedField)
                            {
                                if (f.Attributes[screenNameKey] != null &&
                                    selectedField.Attributes.GetAttributeByName(screenNameKey).Value ==
                                    f.Attributes.GetAttributeByName(screenNameKey).Value)
                                {
                                    got_conditional_parent = true;
                                }
                                else
                                {
                                    got_conditional_parent = false;
                                    break;
                                }
                            }
                        }
                    }
                    else
                    {
                        // With a single field or a label, every attribute is shown with its value.
                        bDisplayvalue = true;
                        got_conditional_parent = true;
                    }
                    if (bDisplayvalue)
                    {
                        FieldAttributes fa = this.objectAttributes.GetAttributeByName(screenNameKey);
                        FieldAttributesToDataTable(fa, "Self", got_conditional_parent);
                        // Children are expanded only when the value is common to all selected
                        // fields and the attribute has choices. SelectType attributes are expanded
                        // inside FieldAttributesToDataTable instead.
                        if (got_conditional_parent && fa.NumberOfChoices() > 0 && fa.AttributeType != FieldAttributeType.SelectType)
                        {
                            // An empty value is replaced on the attribute itself by the first
                            // choice key, so building the table can change the stored attributes.
                            if (string.IsNullOrEmpty(fa.Value))
                            {
                                IEnumerator AttribEnum = fa.ChoiceKeys().GetEnumerator();
                                AttribEnum.MoveNext();
                                fa.Value = (string)AttribEnum.Current;
                            }
                            String choice = fa.Value;
                            if (fa.AttributeType == FieldAttributeType.SelectType)
                            {
                                choice = fa.SelectedType;
                            }
                            // Child attributes that belong to the current choice; a choice without
                            // children returns null and adds no rows.
                            OrderedKeyCollection childAttributes = fa.AttributesForChoice(choice);
                            if (childAttributes != null)
                            {
                                foreach (string childAttributesKey in childAttributes.Keys)
                                {
                                    // fa is reused for the child; from here on, the checks and the
                                    // row refer to the child, not the top-level attribute.
                                    fa = (FieldAttributes)childAttributes[childAttributesKey];



                                    // Compares the child value across the other selected fields by
                                    // looking up the same top-level attribute in each one and
                                    // taking its child for the same choice. The flag carries over
                                    // from the parent, so a differing parent already blanks its
                                    // children. A field without children for that choice leaves
                                    // the flag as it was.
                                    if (m_ApplicationData.SelectedFields != null && m_ApplicationData.SelectedFields.Count > 1)
                                    {
                                        foreach (LabelField f in m_ApplicationData.SelectedFields)
                                        {
                                            if (f != selectedField)
                                            {
                                                FieldAttributes fa_field = f.Attributes.GetAttributeByName(screenNameKey);
                                                OrderedKeyCollection childAttributes_field = fa_field.AttributesForChoice(choice);
                                                if (childAttributes_field != null)
                                                {
                                                    fa_field = (FieldAttributes)childAttributes_field[childAttributesKey];
                                                    if (fa.Value == fa_field.Value)
                                                    {
                                                        got_conditional_parent = true;
                                                    }
                                                    else
                                                    {
                                                        got_conditional_parent = false;
                                                        break;
                                                    }
                                                }
                                            }
                                        }
                                    }



                                    // Child rows get a five-space indent in the Property column,
                                    // which is also part of their attributeScreenNames key.
                                    FieldAttributesToDataTable(fa, "Child", got_conditional_parent);
                                    // Same rule one level down: a shared value with choices
                                    // expands to nested children, and an empty value defaults to
                                    // the first choice.
                                    if (got_conditional_parent && fa.NumberOfChoices() > 0 && fa.AttributeType != FieldAttributeType.SelectType)
                                    {
                                        if (string.IsNullOrEmpty(fa.Value))
                                        {
                                            IEnumerator choiceEnum = fa.ChoiceKeys().GetEnumerator();
                                            choiceEnum.MoveNext();
                                            fa.Value = (string)choiceEnum.Current;
                                        }
                                        choice = fa.Value;
                                        if (fa.AttributeType == FieldAttributeType.SelectType)
                                        {
                                            choice = fa.SelectedType;
                                        }
                                        OrderedKeyCollection nestedChildAttributes = fa.AttributesForChoice(choice);
                                        if (nestedChildAttributes != null)
                                        {
                                            foreach (string nestedChildAttributesKey in nestedChildAttributes.Keys)
                                            {
                                                fa = (FieldAttributes)nestedChildAttributes[nestedChildAttributesKey];



                                                if (m_ApplicationData.SelectedFields != null && m_ApplicationData.SelectedFields.Count > 1)
                                                {
                                                    foreach (LabelField f in m_ApplicationData.SelectedFields)
                                                    {
                                                        if (f != selectedField)
                                                        {
                                                            // At this depth the other fields are searched by the
                                                            // child's key, childAttributesKey, because the
                                                            // nested rows belong to that child's choice.
                                                            FieldAttributes fa_field = f.Attributes.GetAttributeByName(childAttributesKey);
                                                            OrderedKeyCollection childAttributes_field = fa_field.AttributesForChoice(choice);
                                                            if (childAttributes_field != null)
                                                            {
                                                                fa_field = (FieldAttributes)childAttributes_field[nestedChildAttributesKey];
                                                                if (fa.Value == fa_field.Value)
                                                                {
                                                                    got_conditional_parent = true;
                                                                }
                                                                else
                                                                {
                                                                    got_conditional_parent = false;
                                                                    break;
                                                                }
                                                            }
                                                        }
                                                    }
                                                }


                                                
                                                // Nested rows get a ten-space indent. Expansion
                                                // stops at this third level, so children of nested
                                                // children get no rows.
                                                FieldAttributesToDataTable(fa, "NestedChild", got_conditional_parent);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            catch(DuplicateKeyException de)
            {
                // The new exception carries the full text of the original, stack trace included,
                // as its message.
                throw new DuplicateKeyException(de.ToString());
            }
            finally
            {
                // Runs even on failure. EndLoadData ends load mode, and AcceptChanges makes the
                // freshly built values the baseline that Checkrow's RejectChanges returns to. The
                // flag is reset and the grid is rebound to the data source saved earlier.
                dataTable1.EndLoadData();
                dataTable1.AcceptChanges();
                externalUpdate = false;
                this.dataGrid1.DataSource = dataSource;
            }
            // Run after EndLoadData: Mono's grid sees the rebuilt rows only once loading has ended.
            // Moving to i first scrolls that row into view, then the position is set to the
            // row recorded on the last click. CallCellSelectionChange is off so these moves do
            // not open an editor through CurrentCellChanged.
            if (this.dataGrid1.DataSource != null)
            {
                // The CurrencyManager of the bound view holds the grid's current row, so setting
                // its Position moves the current cell.
                CurrencyManager currencyManager = ((CurrencyManager)this.BindingContext[this.dataGrid1.DataSource]);
                // Mono refuses to move the current cell of a grid not yet shown (no handle).
                if (i >= 0 && this.dataGrid1.IsHandleCreated)
                {
                    this.CallCellSelectionChange = false;
                    currencyManager.Position = i;
                    currencyManager.Position = m_ApplicationData.CurrentRow;
                    this.CallCellSelectionChange = true;
                }
            }
        }

        /// <summary>
        /// Turns one attribute into a grid row, choosing the value text by AttributeType. Column 0
        /// holds the localized screen name, indented 5 spaces for "Child" and 10 for "NestedChild".
        /// Column 1 holds the display value, or "" when _displayValue is false. Each added row is
        /// registered in attributeScreenNames under its column-0 text. Some types add no row at
        /// all: SelectType without children, and conditional Bool and other attributes while
        /// conditionNumber is false.
        /// </summary>
        private void FieldAttributesToDataTable(FieldAttributes fa, string _childAttribute, bool _displayValue)
        {
            DataRow dataRow = null;

            // An Enumeration appears when it is unconditional, or when it is conditional and the
            // last ConditionEnumeration set conditionNumber. A conditional Enumeration while
            // conditionNumber is false matches no later branch except the final else, and that
            // branch returns without a row.
            if (((( fa.AttributeType == FieldAttributeType.Enumeration && conditionNumber && fa.Condition == true))) || ((fa.AttributeType == FieldAttributeType.Enumeration) && (fa.Condition == false)))
            {
                // The attribute's own table maps stored values to display text; column 1 shows the
                // text for fa.Value.
                Hashtable hashtable1 = fa.GetAttributeTable(fa.ScreenName);
                dataRow = dataTable1.NewRow();

                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);

                if (_displayValue)
                    dataRow[1] = (string)hashtable1[fa.Value];
                else
                    dataRow[1] = "";

                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
            else if (fa.AttributeType == FieldAttributeType.TableRef)
            {
                // TableRef values come from a shared table in the application data, found by the
                // attribute's TableName.
                Hashtable hashtable1 = (Hashtable)m_ApplicationData.Tables[fa.TableName];
                dataRow = dataTable1.NewRow();

                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);

                if (hashtable1 != null)
                {
                    if (hashtable1.Count > 0)
                    {
                        // A value missing from the table is replaced on the attribute by the first
                        // key the Hashtable enumerates. Hashtable order is not specified, so which
                        // key that is depends on the table's contents.
                        if (hashtable1[fa.Value] == null)
                        {
                            IEnumerator attributeValue = hashtable1.GetEnumerator();
                            attributeValue.MoveNext();
                            DictionaryEntry myenum = (DictionaryEntry) attributeValue.Current;
                            fa.Value = (string) myenum.Key;
                        }

                        if (_displayValue)
                            dataRow[1] = (string)hashtable1[fa.Value];
                        else
                            dataRow[1] = "";
                    }
                    else
                    {
                        // An existing but empty table shows an empty value and leaves fa.Value as
                        // it is.
                        dataRow[1] = "";
                    }
                }
                else
                {
                    dataRow[1] = "";
                    // A missing table shows an empty value and is recorded once in TableNotFound,
                    // keyed by its name.
                    if (!m_ApplicationData.TableNotFound.ContainsKey(fa.TableName))
                    {
                        m_ApplicationData.TableNotFound.Add(fa.TableName, fa.TableName);
                    }
                }

                dataTable1.Rows.Add(dataRow);

                attributeScreenNames.Add(dataRow[0], fa);
            }
            else if (fa.AttributeType == FieldAttributeType.Select)
            {
                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                if (_displayValue)
                    dataRow[1] = fa.RetrieveScreenValue();
                else
                    dataRow[1] = "";
                
                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
			else if (fa.AttributeType == FieldAttributeType.ConditionEnumeration)
			{
				// The attribute's table maps each value key to a Condition object, which supplies
				// the display text and the Number flag.
				Hashtable hashtable1 = (Hashtable)fa.Tables[fa.ScreenName];
				dataRow = dataTable1.NewRow();

				if (_childAttribute == "NestedChild")
					dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
				else if (_childAttribute == "Child")
					dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
				else
					dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);

                Condition condition;

                if (string.IsNullOrEmpty(fa.Value))
                {
                    // With no value yet, the first entry is taken. Hashtable's Keys and Values
                    // enumerate in matching order, so the key stored in fa.Value belongs to the
                    // Condition read here.
                    IEnumerator valueEnumerator = hashtable1.Values.GetEnumerator();
                    IEnumerator keyEnumerator = hashtable1.Keys.GetEnumerator();
                    valueEnumerator.MoveNext();
                    condition = (Condition)valueEnumerator.Current;
                    keyEnumerator.MoveNext();
                    fa.Value = (string)keyEnumerator.Current;
                }
                else
                {
                    condition = (Condition)hashtable1[fa.Value];
                }
				// Updates the shared flag that later rows test, and stores it on the attribute as
				// well.
				conditionNumber = condition.Number;
				fa.NumberCondition = conditionNumber;

				if (_displayValue)
					dataRow[1] = condition.ScreenName;
				else
					dataRow[1] = "";

				dataTable1.Rows.Add(dataRow);
				attributeScreenNames.Add(dataRow[0], fa);
			}
            else if (fa.AttributeType == FieldAttributeType.SelectType)
            {
                // The children listed for the selected type decide the row. Without them, no row
                // is added and nothing is registered.
                OrderedKeyCollection selectEnumeration = fa.AttributesForChoice(fa.SelectedType);
                if (selectEnumeration == null)
                {
                    return;   
                }              
                // If the first child is a FixedString, its screen value becomes this attribute's
                // value, and that is what column 1 then shows.
                FieldAttributes fa0 = (FieldAttributes)selectEnumeration[0];
                if (fa0.AttributeType == FieldAttributeType.FixedString)                
                {
                    fa.Value = fa0.RetrieveScreenValue();
                }
                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                if (_displayValue)
                    dataRow[1] = fa.RetrieveScreenValue();
                else
                    dataRow[1] = "";

                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
            else if (fa.AttributeType == FieldAttributeType.FixedString)
            {
                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                if (_displayValue)
                    dataRow[1] = fa.RetrieveScreenValue();
                else
                    dataRow[1] = "";
                
                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
            else if (fa.AttributeType == FieldAttributeType.Number)
            {
                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (fa.FileName == "FNH")
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString("Font Height (pt)");
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                // Numbers are parsed with the invariant culture. A screen value that is not such a
                // number makes float.Parse throw out of this method and out of
                // UpdateAttributeTable.
                if (_displayValue)
                    if (fa.FileName == "FNH")
                    {
                        // Millimetres to whole points: 3.5 × 2.8346457 = 9.92, shown as 10.
                        dataRow[1] = Math.Round((double)(float.Parse(fa.RetrieveScreenValue(), CultureInfo.InvariantCulture) * POINTS_IN_ONE_MM), 0);
                    }
                    else
                    {
                        // Other numbers are rounded to the attribute's DP decimals, so 12.346 with
                        // DP 2 shows as 12.35.
                        dataRow[1] = Math.Round((double)float.Parse(fa.RetrieveScreenValue(), CultureInfo.InvariantCulture), fa.DP);
                    }
                else
                    dataRow[1] = "";

                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
            else if (fa.AttributeType == FieldAttributeType.Bool)
            {
                // Conditional Bool attributes are shown only while the last ConditionEnumeration's
                // Number flag is set.
                if (!conditionNumber && fa.Condition == true)
                    return;

                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                if (_displayValue)
                    dataRow[1] = m_ApplicationData.LanguageResource.GetString(fa.Value);
                else
                    dataRow[1] = "";

                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
            else
            {
                // The same condition rule applies to all remaining types, such as Alphanumeric and
                // Color, which show their raw Value.
                if (!conditionNumber && fa.Condition == true)
                    return;

                dataRow = dataTable1.NewRow();
                if (_childAttribute == "NestedChild")
                    dataRow[0] = "          " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else if (_childAttribute == "Child")
                    dataRow[0] = "     " + m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                else
                    dataRow[0] = m_ApplicationData.LanguageResource.GetString(fa.ScreenName);
                if (_displayValue)
                    dataRow[1] = fa.Value;
                else
                    dataRow[1] = "";

                dataTable1.Rows.Add(dataRow);
                attributeScreenNames.Add(dataRow[0], fa);
            }
        }

        /// <summary>
        /// Opens the input UI that fits the selected attribute and passes the result to Checkrow.
        /// The work runs in a delegate called through DynamicInvoke, so any exception arrives
        /// wrapped in TargetInvocationException. That exception is shown in a message box with the
        /// inner message instead of escaping to the grid.
        /// </summary>
        private void CellSelectionChanged()
        {
            MethodInvoker selectionChange = null;
            try
            {
                if (selectionChange == null)
                {
                    selectionChange = delegate
                    {
                        // Holds the value returned by a dialog or touch pad until it is written to
                        // the row and checked.
                        string childAttribute = "";
                        // Clicks on the label column move to the value column. Setting CurrentCell
                        // raises CurrentCellChanged again, which re-enters here for column 1, so
                        // this call returns. Mono ignores a move made while its grid moves the
                        // current cell (CurrentCellChanged), so the move waits for the grid's end.
                        if (dataGrid1.CurrentCell.ColumnNumber == 0)
                        {
                            dataGrid1.BeginInvoke((MethodInvoker)delegate
                            {
                                DataGridCell myCell = dataGrid1.CurrentCell;
                                myCell.ColumnNumber = 1;
                                dataGrid1.CurrentCell = myCell;
                            });
                            return;
                        }

                        // Nothing is pending when the current cell moved without a click on a
                        // cell, for example by keyboard.
                        if (selectedAttribute == null)
                            return;

                        // List-like types get a touch combo only in touch mode; outside touch mode
                        // this branch does nothing here.
                        if (selectedAttribute.AttributeType == FieldAttributeType.Bool ||
                            selectedAttribute.AttributeType == FieldAttributeType.Select ||
                            selectedAttribute.AttributeType == FieldAttributeType.Enumeration ||
                            selectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration ||
                            selectedAttribute.AttributeType == FieldAttributeType.TableRef)
                        {
                            string attributeValue = "";

                            if (touchMode)
                            {
                                ArrayList rawValueList = selectedAttribute.ValueList();
                                attributeValue = selectedAttribute.RetrieveScreenValue();
                                m_TouchControls.ShowCombo(rawValueList, m_ApplicationData.LanguageResource.GetString(selectedAttribute.ScreenName), attributeValue);

                                // Activate returns once the touch control has a DialogResult,
                                // which is then read below.
                                m_TouchControls.Activate();
                                if (m_TouchControls.DialogResult != DialogResult.Cancel)
                                {
                                    // Checked again after the touch control returns, because
                                    // selectedAttribute is a field that other handlers clear.
                                    if (selectedAttribute == null)
                                        return;

                                    if (!this.externalUpdate)
                                    {
                                        // The new value goes into the row before Checkrow, so
                                        // Checkrow can either accept it or restore the old one
                                        // with RejectChanges.
                                        dataTable1.Rows[this.selectedRow][1] = m_TouchControls.Value;
                                        Checkrow(m_TouchControls.Value);
                                    }
                                }
                                else
                                {
                                    // Clearing the selection on cancel means the next click starts
                                    // a fresh edit.
                                    selectedAttribute = null;
                                    return;
                                }
                            }
                        }
                        else if (selectedAttribute.AttributeType == FieldAttributeType.SelectType)
                        {
                            // SelectType attributes always use the modal ParameterForm, in touch
                            // mode too; the form gets the current mode.
                            selectTypeInputForm = new ParameterForm(m_ApplicationData);
                            selectTypeInputForm.SetAttribute(selectedAttribute);
                            selectTypeInputForm.TouchMode = touchMode;
                            selectTypeInputForm.ShowDialog(dataGrid1);

                            // Focus moves to the header label, whose Enter handler closes dp's
                            // editor.
                            GetFocus();

                            if (selectTypeInputForm.DialogResult != DialogResult.Cancel)
                            {
                                childAttribute = selectTypeInputForm.SelectedValue;

                                if (!this.externalUpdate)
                                {

                                    // The form's value and type are stored first. The row then
                                    // shows the attribute's new screen value, and Checkrow commits
                                    // the row and raises AttributeChanged without storing the
                                    // value again. Afterwards, Checkrow resets selectedRow for
                                    // this type.
                                    objectAttributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName, selectTypeInputForm.SelectedValue, selectTypeInputForm.SelectedType);
                                    dataTable1.Rows[this.selectedRow][1] = this.selectedAttribute.RetrieveScreenValue();
                                    dp.LooseFocus();
                                    Checkrow(this.selectedAttribute.RetrieveScreenValue());
                                }
                            }
                            else
                            {
                                selectedAttribute = null;
                                return;
                            }
                        }
                        else if (touchMode)
                        {
                            // Numbers open a number pad. In MPMode, a decimal pad is used when DP
                            // is above 0 and an integer pad otherwise. Each pad gets the minimum,
                            // maximum and current value.
                            if (selectedAttribute.AttributeType == FieldAttributeType.Number)
                            {
                                if (m_ApplicationData.MPMode == false)
                                {
                                    m_TouchControls.ShowNumbers(m_ApplicationData.LanguageResource.GetString(selectedAttribute.ScreenName), selectedAttribute.Value, selectedAttribute.Minimum, selectedAttribute.Maximum, selectedAttribute.DP);
                                    childAttribute = m_TouchControls.Value;
                                }
                                else if (m_ApplicationData.MPMode == true)
                                {
                                    if (selectedAttribute.DP > 0)
                                    {
                                        m_TouchControls.ShowMPDecimal(m_ApplicationData.LanguageResource.GetString(selectedAttribute.ScreenName), selectedAttribute.Value, selectedAttribute.Minimum, selectedAttribute.Maximum, selectedAttribute.DP);
                                        childAttribute = m_TouchControls.Value;
                                    }
                                    else
                                    {
                                        m_TouchControls.ShowMPInteger(m_ApplicationData.LanguageResource.GetString(selectedAttribute.ScreenName), selectedAttribute.Value, selectedAttribute.Minimum, selectedAttribute.Maximum);
                                        childAttribute = m_TouchControls.Value;
                                    }
                                }
                            }
                            else if (selectedAttribute.AttributeType == FieldAttributeType.Color)
                            {
                                // Colors are stored as an ARGB integer in invariant text.
                                this.colorPicker.Color = Color.FromArgb(Convert.ToInt32(selectedAttribute.Value, CultureInfo.InvariantCulture));
                                DialogResult result = this.colorPicker.ShowDialog();
                                if (result == DialogResult.OK)
                                {
                                    // The chosen color is stored with alpha 0. Pure red becomes
                                    // FromArgb(0, 255, 0, 0).ToArgb() = 16711680. Setting the
                                    // touch control's result to OK lets the shared check below
                                    // commit it.
                                    childAttribute = Color.FromArgb(0, this.colorPicker.Color.R, this.colorPicker.Color.G, this.colorPicker.Color.B).ToArgb().ToString(CultureInfo.InvariantCulture);
                                    dataTable1.Rows[this.selectedRow][1] = childAttribute;
                                    m_TouchControls.DialogResult = DialogResult.OK;
                                }
                            }
                            if (selectedAttribute != null)
                            {
                                // Text attributes use the on-screen keyboard. In MPMode, a
                                // separate keyboard form is used instead, with Maximum as its
                                // length limit, and its result always counts as OK.
                                if (selectedAttribute.AttributeType == FieldAttributeType.Alphanumeric || selectedAttribute.AttributeType == FieldAttributeType.FixedString)
                                {
                                    if (m_ApplicationData.MPMode == false)
                                    {
                                        m_TouchControls.ShowKeys(m_ApplicationData.LanguageResource.GetString(selectedAttribute.ScreenName), selectedAttribute.Value);
                                        childAttribute = m_TouchControls.Value;
                                    }
                                    else
                                    {
                                        KeyboardExe.KeyboardForm MPKyes = new KeyboardExe.KeyboardForm();
                                        MPKyes.DoKeyboard(selectedAttribute.Value, selectedAttribute.ScreenName, Convert.ToInt32(selectedAttribute.Maximum));
                                        childAttribute = MPKyes.Value.ToString();
                                        m_TouchControls.DialogResult = DialogResult.OK;
                                    }
                                }

                                // One result check serves all touch editors. OK writes Number,
                                // Color and text values to the row and checks them; any other
                                // result drops the selection.
                                if (m_TouchControls.DialogResult == DialogResult.OK)
                                {

                                    if (selectedAttribute != null)
                                    {
                                        if (!this.externalUpdate && (selectedAttribute.AttributeType == FieldAttributeType.Number || selectedAttribute.AttributeType == FieldAttributeType.Color || selectedAttribute.AttributeType == FieldAttributeType.Alphanumeric || selectedAttribute.AttributeType == FieldAttributeType.FixedString))
                                        {
                                            dataTable1.Rows[this.selectedRow][1] = childAttribute;
                                            Checkrow(childAttribute);

                                        }
                                    }

                                }
                                else
                                {
                                    selectedAttribute = null;
                                    return;
                                }
                            }
                        }
                    };
                }
                // DynamicInvoke is what wraps exceptions thrown inside the delegate, so the catch
                // below receives them.
                selectionChange.DynamicInvoke(new object[] { });
            }
            catch (System.Reflection.TargetInvocationException e1)
            {
                CustomMessageBox.Show(e1.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Cell Selection Change Error"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
        }

        /// <summary>
        /// Validates cellValue for selectedAttribute and then commits or reverts row selectedRow,
        /// whose column 1 already holds the new value. On success, it records undo history when the
        /// value differs, stores the converted value, spreads it to the other selected fields and
        /// raises AttributeChanged. It expects selectedAttribute to be set and selectedRow to be a
        /// valid row, and it clears selectedAttribute at the end.
        /// </summary>
        protected void Checkrow(String cellValue)
        {
            String childAttribute = "";
            OrderedKeyCollection childAttributes;
            FieldAttributes fa;
            AttributeStruct AttribStruct;
            List<AttributeStruct> AttribStructList;
            FieldAttributes nextDown;
            OrderedKeyCollection nextDownList;
            AttributeStruct AttribStruct0;
            OrderedKeyCollection childAttributes0;
            // The number check runs through DynamicInvoke, so a FormatException from float.Parse
            // arrives as TargetInvocationException and marks the edit as an error.
            MethodInvoker validateNumber = null;
         
            {
                bool error = false;
                childAttribute = "";
                float tempCellValue = 0f;

                if (selectedAttribute.AttributeType == FieldAttributeType.Number || selectedAttribute.AttributeType == FieldAttributeType.Color)
                {
                    try
                    {
                        if (validateNumber == null)
                        {
                            validateNumber = delegate
                            {       
                                tempCellValue = float.Parse(cellValue, CultureInfo.InvariantCulture);
                                // Bounds are inclusive. With minimum 0 and maximum 100, the value
                                // 100 passes, while 150 shows the maximum warning and is rejected.
                                // Colors are checked against the same bounds.
                                if ((tempCellValue < selectedAttribute.Minimum))
                                {
                                    CustomMessageBox.Show(this, m_ApplicationData.LanguageResource.GetString("Minimum value") + " " + selectedAttribute.Minimum + " " + m_ApplicationData.LanguageResource.GetString("allowed"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                                    error = true;
                                }

                                if ((tempCellValue > selectedAttribute.Maximum))
                                {
                                    CustomMessageBox.Show(this, m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + m_ApplicationData.LanguageResource.GetString("allowed"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                                    error = true;
                                }
                            };
                        }
                        validateNumber.DynamicInvoke(new object[] { });
                        // The touch pads give "." as the separator, while ConvertScreenValue reads
                        // the number in the current culture, as the grid shows it.
                        if (selectedAttribute.AttributeType == FieldAttributeType.Number)
                            cellValue = double.Parse(cellValue, CultureInfo.InvariantCulture).ToString(CultureInfo.CurrentCulture);
                    }
                    catch (System.Reflection.TargetInvocationException)
                    {
                        
                        error = true;
                        
                    }
                    // Any non-empty designId rejects Number and Color edits even after they pass
                    // the range check.
                    if (!string.IsNullOrEmpty(designId))
                        error = true;

                }
                else if (selectedAttribute.AttributeType == FieldAttributeType.Bool)
                {
                    // A Bool passes only as the exact localized "true" or "false" text.
                    if (cellValue != m_ApplicationData.LanguageResource.GetString("true") && cellValue != m_ApplicationData.LanguageResource.GetString("false"))
                        error = true;
                }
                else if (selectedAttribute.AttributeType == FieldAttributeType.Alphanumeric)
                {
                    // A text that is too short only shows a warning and is still committed. A text
                    // that is too long is cut to Maximum characters and written back at once: with
                    // Maximum 8, "ABCDEFGHIJ" becomes "ABCDEFGH".
                    if (cellValue.Length < selectedAttribute.Minimum)
                    {
                        CustomMessageBox.Show(this, m_ApplicationData.LanguageResource.GetString("Minimum of") + " " + selectedAttribute.Minimum + " " + m_ApplicationData.LanguageResource.GetString("characters required"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                    }
                    if (cellValue.Length > selectedAttribute.Maximum)
                    {
                        CustomMessageBox.Show(this, m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + selectedAttribute.Maximum + " " + m_ApplicationData.LanguageResource.GetString("characters required"), m_ApplicationData.LanguageResource.GetString("Input Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                        cellValue = cellValue.Substring(0, (int)selectedAttribute.Maximum);
                        dataTable1.Rows[this.selectedRow][1] = cellValue;
                        dataTable1.Rows[this.selectedRow].AcceptChanges();
                    }
                }
                else if (selectedAttribute.AttributeType == FieldAttributeType.FixedString)
                {
                    // FixedString values are not committed here; their row reverts.
                    error = true;
                }
                else if (string.IsNullOrEmpty(cellValue))
                {
                    // For the remaining types (the choice lists and SelectType), only an empty
                    // value is rejected.
                    error = true;
                }

                if (error)
                {
                    // RejectChanges restores the value accepted by the last rebuild or commit.
                    dataTable1.Rows[this.selectedRow].RejectChanges();
                }
                else
                {
                    // The old value is kept so that the orientation error handling below can
                    // restore it if LabelOrientationError is set once the event has run.
                    m_ApplicationData.TempLabelOrientation = selectedAttribute.OldValue;

                    // SelectType values were already stored by CellSelectionChanged, so undo and
                    // storing are skipped for them.
                    if (selectedAttribute.AttributeType != FieldAttributeType.SelectType)
                    {
                        // For field attributes, an undo entry is needed if some selected field's
                        // stored value differs from the converted new value, and the loop stops at
                        // the first such field. When a field's value matches, its children for the
                        // current choice are compared as well. If the loop finishes without a
                        // difference, the flag reflects the last field checked.
                        if (m_ApplicationData.AttributesType == "Field Attributes")
                        {
                            //check if any field in the selected fields has a diff value for this Attribute
                            foreach (LabelField f1 in m_ApplicationData.SelectedFields)
                            {
                                if (f1.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value != selectedAttribute.ConvertScreenValue(cellValue))
                                {
                                    m_ApplicationData.AddToUndo = true;
                                    break;
                                }
                                else
                                {
                                    m_ApplicationData.AddToUndo = false;
                                    childAttributes = selectedAttribute.AttributesForChoice(selectedAttribute.Value);
                                    if (childAttributes != null)
                                    {
                                        foreach (string childAttributesKey in childAttributes.Keys)
                                        {
                                            fa = (FieldAttributes)childAttributes[childAttributesKey];
                                            if (fa.Value != f1.Attributes.GetAttributeByName(childAttributesKey).Value)
                                            {
                                                m_ApplicationData.AddToUndo = true;
                                                break;
                                            }
                                            else
                                            {
                                                m_ApplicationData.AddToUndo = false;
                                            }

                                        }
                                    }
                                }
                            }

                        }
                        else if (m_ApplicationData.AttributesType == "Label Attributes")
                        {
                            // Label attributes compare only the attribute's own value with the
                            // converted new one.
                            if (selectedAttribute.Value != selectedAttribute.ConvertScreenValue(cellValue))
                            {
                                m_ApplicationData.AddToUndo = true;
                            }
                            else
                            {
                                m_ApplicationData.AddToUndo = false;
                            }

                        }
                        if (m_ApplicationData.AddToUndo)
                        {
                            if (m_ApplicationData.AttributesType == "Field Attributes")
                            {
                                // Each entry keys the field by its hash code text and saves the
                                // old value and type of the edited attribute. It also saves every
                                // child attribute under the field's current choice, so undoing
                                // restores the whole branch.
                                AttribStruct = new AttributeStruct();
                                AttribStructList = new List<AttributeStruct>();

                                if (m_ApplicationData.SelectedFields != null)
                                {
                                    foreach (LabelField f1 in m_ApplicationData.SelectedFields)
                                    {
                                        AttribStruct.Key = f1.GetHashCode().ToString(CultureInfo.InvariantCulture);
                                        AttribStruct.ScreenName = selectedAttribute.ScreenName.Clone().ToString();
                                        AttribStruct.OldValue = f1.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value.Clone().ToString();
                                        AttribStruct.SelectType = selectedAttribute.SelectedType.Clone().ToString();

                                        // The custom name entry also keeps the field's screen
                                        // text; the name compare ignores case.
                                        if (selectedAttribute.ScreenName.ToUpperInvariant() == "custom_name".ToUpperInvariant())
                                        {
                                            AttribStruct.ScreenText = f1.ScreenText;
                                        }

                                        AttribStructList.Add(AttribStruct);

                                        nextDown = f1.Attributes.GetAttributeByName(selectedAttribute.ScreenName);
                                        nextDownList = nextDown.AttributesForChoice(f1.Attributes.GetAttributeByName(selectedAttribute.ScreenName).Value);
                                        if (nextDownList != null)
                                        {
                                            foreach (string nextDownKey in nextDownList.Keys)
                                            {
                                                nextDown = (FieldAttributes) nextDownList[nextDownKey];
                                                AttribStruct.Key = f1.GetHashCode().ToString(CultureInfo.InvariantCulture);
                                                AttribStruct.ScreenName = nextDown.ScreenName;
                                                AttribStruct.OldValue = nextDown.Value.Clone().ToString();
                                                AttribStruct.SelectType = nextDown.SelectedType;
                                                AttribStructList.Add(AttribStruct);
                                            }
                                        }
                                    }
                                    HistoryManager.RetrieveManager().AttributeChanged(AttribStructList);
                                }
                            }
                            else if (m_ApplicationData.AttributesType == "Label Attributes")
                            {
                                AttribStruct0 = new AttributeStruct();
                                AttribStruct0.Key = null;
                                AttribStruct0.ScreenName = selectedAttribute.ScreenName;
                                AttribStruct0.OldValue = selectedAttribute.Value;
                                AttribStruct0.SelectType = selectedAttribute.SelectedType;
                                // Label attributes get a single entry with a null key, since no
                                // field is involved.
                                HistoryManager.RetrieveManager().AttributeChanged(AttribStruct0);
                            }
                            // The flag is reset so the next edit starts from false.
                            m_ApplicationData.AddToUndo = false;
                        }

                        objectAttributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName, selectedAttribute.ConvertScreenValue(cellValue), childAttribute);

                        // Children of the new choice, used below to reset each selected field's
                        // children to their defaults.
                        childAttributes0 = selectedAttribute.AttributesForChoice(selectedAttribute.ConvertScreenValue(cellValue));
                        if (m_ApplicationData.SelectedFields != null && m_ApplicationData.SelectedFields.Count > 1)
                        {
                            foreach (LabelField f2 in m_ApplicationData.SelectedFields)
                            {
                                // Only fields whose FirstSelected is false get the value here.
                                // Font height is converted from the points shown back to
                                // millimetres: 10 pt / 2.8346457 = 3.53 with DP 2.
                                if (f2.FirstSelected == false)
                                {
                                    string f2Value = selectedAttribute.ConvertScreenValue(cellValue);
                                    if (selectedAttribute.FileName == "FNH")
                                        f2Value = Math.Round((double)(float.Parse(f2Value, CultureInfo.InvariantCulture) / POINTS_IN_ONE_MM), selectedAttribute.DP).ToString(CultureInfo.InvariantCulture);
                                    f2.Attributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName, f2Value, childAttribute);
                                }
                                // Every selected field, the first one included, has each child of
                                // the new choice reset to its DefaultValue and SelectedType.
                                if (childAttributes0 != null)
                                {
                                    foreach (string childAttributes0Key in childAttributes0.Keys)
                                    {
                                        f2.Attributes.SetAttributeUsingScreenName(childAttributes0Key, f2.Attributes.GetAttributeByName(childAttributes0Key).DefaultValue, f2.Attributes.GetAttributeByName(childAttributes0Key).SelectedType);
                                    }
                                }
                            }
                        }
                    }
                    //call label or field AttributeChanged event 
                    OnAttributeChanged(new AttributeChangedEventArgs(selectedAttribute));

                    // When the orientation update failed, the attribute, the row and the design's
                    // orientation all go back to the value saved before the edit.
                    if (m_ApplicationData.LabelOrientationError == true)
                    {
                        selectedAttribute.Value = m_ApplicationData.TempLabelOrientation;
                        m_ApplicationData.LabelOrientationError = false;
                        dataTable1.Rows[this.selectedRow].RejectChanges();
                        m_ApplicationData.LabelDesign.LabelOrientation = float.Parse(m_ApplicationData.TempLabelOrientation, CultureInfo.InvariantCulture);
                    }
                    else
                    {
                        // The row is committed with the value text as entered, then the editor
                        // closes and focus moves away.
                        dataTable1.Rows[this.selectedRow][1] = cellValue;
                        dataTable1.Rows[this.selectedRow].AcceptChanges();
                        dp.LooseFocus();
                        GetFocus();
                    }
                }
            }

            // Runs after a rejected edit too. A changed Select or ConditionEnumeration value
            // changes which child and conditional rows exist, so the table is rebuilt.
            if (this.selectedAttribute.AttributeType == FieldAttributeType.Select || this.selectedAttribute.AttributeType == FieldAttributeType.ConditionEnumeration)
            {
                this.UpdateAttributeTable();
                dp.LooseFocus();
            }
            if (this.selectedAttribute.AttributeType == FieldAttributeType.SelectType)
            {
                //cancel select type parameter
                this.selectedRow = -1;
            }
            this.selectedAttribute = null;
        }

        /// <summary>
        /// Stores the selected attribute's own screen value and type through objectAttributes
        /// again; does nothing when no attribute is selected. dataGrid1_MouseDown calls it after a
        /// click outside the cells.
        /// </summary>
        public void SaveChange()
        {
            if (selectedAttribute == null)
            {
                return;
            }

            objectAttributes.SetAttributeUsingScreenName(selectedAttribute.ScreenName, this.selectedAttribute.RetrieveScreenValue(), selectedAttribute.SelectedType);
        }

        /// <summary>
        /// Focusing the header label triggers headelabel_Enter, which closes dp's editor. The
        /// ScrollToControl override keeps the pane from scrolling to the label.
        /// </summary>
        private void GetFocus()
        {
            headelabel.Focus();    
            return;
        }  

        private void headelabel_Enter(object sender, EventArgs e)
        {
            dp.LooseFocus();
        }

        private void dataGrid1_Scroll(object sender, EventArgs e)
        {
            dp.LooseFocus();
        }

        /// <summary>
        /// Invalidating on resize makes Paint redraw the border at the new size.
        /// </summary>
        private void PropertyPane_Resize(object sender, EventArgs e)
        {
            Invalidate();
        }

        private void showHidebutton_Click(object sender, EventArgs e)
        {
            ShowGrid();

        }
        /// <summary>
        /// Toggles between expanded and collapsed. Collapsing saves the current height unless it is
        /// already the collapsed height, then shrinks to the button's bottom plus 2. With the
        /// designer layout that is 3 + 17 + 2 = 22 pixels. The tooltip names the action the button
        /// now performs.
        /// </summary>
        private void ShowGrid()
        {
            if (this.gridShowing == false)
            {
                this.gridShowing = true;
                this.showHidebutton.ImageIndex = 0;
                Height = oldHeight;
                if (m_ApplicationData != null)
                    this.toolTip1.SetToolTip(showHidebutton, m_ApplicationData.LanguageResource.GetString("Hide"));
            }
            else
            {
                if (this.Height != (this.showHidebutton.Bottom + 2))
                    this.oldHeight = this.Height;
                this.Height = this.showHidebutton.Bottom + 2;
                this.gridShowing = false;
                this.showHidebutton.ImageIndex = 1;
                if (m_ApplicationData != null)
                    this.toolTip1.SetToolTip(showHidebutton, m_ApplicationData.LanguageResource.GetString("Show"));
            }

        }

        /// <summary>
        /// A filling pane cannot be resized, so the show/hide button is disabled while docked to
        /// Fill.
        /// </summary>
        private void PropertyPane_DockChanged(object sender, EventArgs e)
        {
            if (Dock == DockStyle.Fill)
            {
                this.showHidebutton.Enabled = false;
            }
            else
            {
                this.showHidebutton.Enabled = true;
            }
        }

        /// <summary>
        /// The rectangle is drawn with Width - 2 and Height - 2 so that the one-pixel right and
        /// bottom edges fall inside the control.
        /// </summary>
        private void PropertyPane_Paint(object sender, PaintEventArgs e)
        {
            Pen rectPen = new Pen(SystemColors.ControlDark, 1);
            e.Graphics.DrawRectangle(rectPen, 0, 0, this.Width - 2, this.Height - 2);
            rectPen.Dispose();
        }

        #region Events

        /// <summary>
        /// Skipped while UpdateAttributeTable moves rows itself.
        /// </summary>
        private void dataGrid1_CurrentCellChanged(object sender, EventArgs e)
        {
            if(this.CallCellSelectionChange)
                CellSelectionChanged();
        }

        /// <summary>
        /// On a cell, the row's attribute is looked up by its column-0 text, and the row and a
        /// scroll anchor are recorded before CellSelectionChanged runs. A click elsewhere closes
        /// the editor and saves the pending attribute. The work runs through DynamicInvoke so that
        /// errors arrive as TargetInvocationException and are shown in a message box.
        /// </summary>
        private void dataGrid1_MouseDown(object sender, MouseEventArgs e)
        {
            MethodInvoker getRow = null;
            try
            {
                if (getRow == null)
                {
                    getRow = delegate
                    {
                        hti = dataGrid1.HitTest(e.X, e.Y);
                        if (hti.Type == DataGrid.HitTestType.Cell)
                        {
                            selectedAttribute = (FieldAttributes)attributeScreenNames[(string)dataTable1.Rows[hti.Row][0]];
                            selectedRow = hti.Row;
                            // The anchor is the row just above the grid's bottom edge, measured 51
                            // pixels up for the taller touch rows and 18 otherwise.
                            // UpdateAttributeTable returns to this row after a rebuild.
                            if (m_ApplicationData.TouchMode == true)
                                m_ApplicationData.CurrentRow = dataGrid1.HitTest(0, dataGrid1.Height - 51).Row - 1;
                            else
                                m_ApplicationData.CurrentRow = dataGrid1.HitTest(0, dataGrid1.Height - 18).Row - 1;

                            // When no row lies at that height, HitTest gives -1 and the anchor
                            // becomes -2. The anchor then falls back to the row at the top edge of
                            // the clicked cell.
                            if (m_ApplicationData.CurrentRow < 0)
                            {

                                DataGridCell myGridCell = new DataGridCell(selectedRow, 1);
                                int row_y_position = dataGrid1.GetCellBounds(myGridCell).Y;
                                m_ApplicationData.CurrentRow = dataGrid1.HitTest(0, row_y_position).Row;
                            }
                            if (dataGrid1.DataSource != null)
                                _ = (CurrencyManager)this.BindingContext[dataGrid1.DataSource];

                            CellSelectionChanged();
                        }
                        else
                        {
                            dp.LooseFocus();
                            SaveChange();
                        }
                    };
                }
                getRow.DynamicInvoke(new object[] { });
            }
            catch (System.Reflection.TargetInvocationException e1)
            {
                CustomMessageBox.Show(e1.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Get Row Error"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
        }

        #endregion Events        

        #region Properties

        /// <summary>
        /// Changing the mode sets the row height to 38 or 12 and sizes the property column to the
        /// grid width minus 100, leaving dp's 100 pixels. A 361-pixel client width gives 261. The
        /// table is then rebuilt and dp told the new mode. Setting the current value does nothing.
        /// </summary>
        public bool TouchMode
        {
            get { return touchMode; }
            set 
            {
                if (value != touchMode)
                {
                    touchMode = value;
                    if (value)
                    {
                        this.tableStyle.PreferredRowHeight = 38;
                        this.dt.Width = this.dataGrid1.ClientSize.Width - 100;
                    }
                    else
                    {
                        this.tableStyle.PreferredRowHeight = 12;
                        this.dt.Width = this.dataGrid1.ClientSize.Width - 100;
                    }
                    UpdateAttributeTable();
                    dp.LooseFocus();
                    dp.TouchMode = value;
                }
            }
        }

        public string HeaderName
        {
            get { return this.headelabel.Text; }
            set { this.headelabel.Text = value; }
        }
        public string DesignIdScreenName
        {
            get { return designIdScreenName; }
            set { designIdScreenName = value; }
        }
        public string DesignId
        {
            get { return designId; }
            set { designId = value; }
        }

        /// <summary>
        /// Setting clears any pending edit, refreshes the localized headers if data is present, and
        /// shows the new set. Null unbinds the grid and leaves dp with its previous set.
        /// </summary>
        public Attributes SelectedAttributes
        {

            get { return objectAttributes; }
            set
            {
                if(m_ApplicationData != null)
                {
                    this.dt.HeaderText = m_ApplicationData.LanguageResource.GetString("Property");
                    this.dp.HeaderText = m_ApplicationData.LanguageResource.GetString("Value");
                }
                selectedAttribute = null;
                GetFocus();

                this.objectAttributes = value;

                if (objectAttributes == null)
                {
                    this.dataGrid1.DataSource = null;
                    return;
                }
                dp.ObjectAttributes = objectAttributes;
                this.UpdateAttributeTable();

                dp.LooseFocus();
                dataGrid1.DataSource = this.dataView1;
            }
        }

        /// <summary>
        /// Ignored until SetApplicationData has run. Null empties the table but keeps it bound. A
        /// field shows its own attributes, which then also become SelectedAttributes.
        /// </summary>
        public LabelField SelectedField
        {
            get { return selectedField; }
            set
            {
                if (m_ApplicationData == null)
                    return;

                this.dt.HeaderText = m_ApplicationData.LanguageResource.GetString("Property");
                this.dp.HeaderText = m_ApplicationData.LanguageResource.GetString("Value");

                selectedAttribute = null;
                GetFocus();
                this.selectedField = value;
                selectedRow = -1;

                if (selectedField == null)
                {
                    dataTable1.Clear();
                }
                else
                {
                    objectAttributes = selectedField.Attributes;
                    dp.ObjectAttributes = objectAttributes;
                    this.UpdateAttributeTable();
                    dp.LooseFocus();

                    dataGrid1.DataSource = this.dataView1;
                }
                dp.LooseFocus();
            }
        }

        /// <summary>
        /// The flag is flipped before ShowGrid toggles it back, so the shown state is kept while
        /// oldHeight is replaced. Shown: flipped to false, ShowGrid expands to the new height.
        /// Collapsed: flipped to true, ShowGrid collapses again and keeps the new oldHeight,
        /// because the height is already the collapsed one.
        /// </summary>
        public int MaximizedHeight
        {
            get { return oldHeight; }
            set
            {
                oldHeight = value;
                this.gridShowing = !this.gridShowing;
                ShowGrid();
            }
        }

        /// <summary>
        /// ShowGrid toggles gridShowing, so assigning value first makes true end collapsed and
        /// false end expanded.
        /// </summary>
        public bool Minimized
        {
            get { return !gridShowing; }
            set
            {
                gridShowing = value;
                ShowGrid();
            }
        }

        /// <summary>
        /// Works only when there are subscribers. A changed coordinate (X1, X2, Y1 or Y2) refreshes
        /// the design's field status first. A font height is converted from points back to
        /// millimetres on the attribute itself before handlers see it: 12 pt with DP 2 becomes
        /// "4.23".
        /// </summary>
        public virtual void OnAttributeChanged(AttributeChangedEventArgs e)
		{
			if (this.attributeChanged != null)
			{
                if (e.Attribute.FileName == "X1" ||
                    e.Attribute.FileName == "X2" ||
                    e.Attribute.FileName == "Y1" ||
                    e.Attribute.FileName == "Y2")
                {
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                }
                else if (e.Attribute.FileName == "FNH")
                {
                    e.Attribute.Value = Math.Round((double)(float.Parse(e.Attribute.Value, CultureInfo.InvariantCulture) / POINTS_IN_ONE_MM), e.Attribute.DP).ToString(CultureInfo.InvariantCulture);
                }
                this.attributeChanged(this, e);
			}
        }
        #endregion Properties

        private void dataGrid1_Leave(object sender, EventArgs e)
        {
            dp.LooseFocus();
        }

        private void PropertyPane_Leave(object sender, EventArgs e)
        {
            dp.LooseFocus();
        }

        /// <summary>
        /// The grid starts read-only; a key press or a click makes it editable.
        /// </summary>
        private void dataGrid1_KeyDown(object sender, KeyEventArgs e)
        {
            this.dataGrid1.ReadOnly = false;
        }

        private void dataGrid1_Click(object sender, EventArgs e)
        {
            this.dataGrid1.ReadOnly = false;
        }

        /// <summary>
        /// Lets other code close the value editor from outside the pane.
        /// </summary>
        public void TextBoxLostFocus()
        {
            dp.LooseFocus();
        }
    }
}
