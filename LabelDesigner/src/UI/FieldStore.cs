/*
 * Shows available label fields in a panel that folds to a narrow strip with a vertical caption and
 * widens to ExpandedWidth when clicked. Clicks on the strip, on the control and on the show/hide
 * button all go through ShowFields. ShowFields flips Expanded and swaps the button image and
 * tooltip, and the Expanded setter resizes the control and repaints it. Field names, subcategory
 * nodes, duplicate warnings and field drags all work through two tables keyed by translated text.
 * NewFieldEventArgs carries a list index and type for a field to add, or a cancel request when
 * built without arguments.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.Resources;
using System.Collections;

namespace LabelDesigner.UI
{
    /*
     * This userControl displays a list of fields that
     * can be dragged onto a label design form.
     */

    public class FieldStore : UserControl
    {
        public event EventHandler<NewFieldEventArgs> NewField;

        /// <summary>
        /// Starts false, so the control first shows the Available Fields caption and the show
        /// image. Its width stays as laid out until Expanded is first set.
        /// </summary>
        bool expanded;
        bool touchMode = false;
        ApplicationData m_ApplicationData;

        private Panel panel1;
        private Button showHidebutton;
        private ToolTip toolTip1;
        private ImageList imageList1;
        private Panel textPanel;
        private TreeView fieldTreeView;
        private IContainer components;
        Hashtable fieldTypes = new Hashtable();
        Hashtable subCatNodes = new Hashtable();
        /// <summary>
        /// Width used when expanded; the collapsed width is fixed at 32 in the Expanded setter.
        /// </summary>
        int expandedWidth = 100;

        public FieldStore( ApplicationData data )
        {
            // Stored first, so the data is in place before InitializeComponent hooks the event
            // handlers that read it.
            m_ApplicationData = data;
            //  This call is required by the Windows.Forms Designer.
            InitializeComponent();
        }

        //  Clean up any resources being used.
        protected override void Dispose( bool disposing )
        {
            if ( disposing && ( components != null ) )
            {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

        #region Component Designer generated code

        //  Required method for Designer support - do not modify
        //  the contents of this method with the code editor.
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager( typeof( FieldStore ) );
            this.panel1 = new System.Windows.Forms.Panel();
            this.fieldTreeView = new System.Windows.Forms.TreeView();
            this.textPanel = new System.Windows.Forms.Panel();
            this.showHidebutton = new System.Windows.Forms.Button();
            this.imageList1 = new System.Windows.Forms.ImageList( this.components );
            this.toolTip1 = new System.Windows.Forms.ToolTip( this.components );
            this.panel1.SuspendLayout();
            this.textPanel.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.Anchor = ( (System.Windows.Forms.AnchorStyles)( ( ( ( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom )
                        | System.Windows.Forms.AnchorStyles.Left )
                        | System.Windows.Forms.AnchorStyles.Right ) ) );
            this.panel1.BackColor = System.Drawing.SystemColors.Control;
            this.panel1.Controls.Add( this.fieldTreeView );
            this.panel1.DockPadding.All = 2;
            this.panel1.Location = new System.Drawing.Point( 33, 3 );
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size( 195, 405 );
            this.panel1.TabIndex = 0;
            // 
            // fieldTreeView
            // 
            this.fieldTreeView.Anchor = ( (System.Windows.Forms.AnchorStyles)( ( ( ( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom )
                        | System.Windows.Forms.AnchorStyles.Left )
                        | System.Windows.Forms.AnchorStyles.Right ) ) );
            this.fieldTreeView.FullRowSelect = true;
            this.fieldTreeView.HideSelection = false;
            this.fieldTreeView.ImageIndex = -1;
            this.fieldTreeView.ItemHeight = 14;
            this.fieldTreeView.Location = new System.Drawing.Point( 3, 2 );
            this.fieldTreeView.Name = "fieldTreeView";
            this.fieldTreeView.SelectedImageIndex = -1;
            this.fieldTreeView.ShowPlusMinus = false;
            this.fieldTreeView.Size = new System.Drawing.Size( 189, 401 );
            this.fieldTreeView.TabIndex = 2;
            this.fieldTreeView.MouseDown += new System.Windows.Forms.MouseEventHandler( this.fieldTreeView_MouseDown );
            this.fieldTreeView.ItemDrag += new System.Windows.Forms.ItemDragEventHandler( this.fieldTreeView_ItemDrag );
            // 
            // textPanel
            // 
            this.textPanel.BackColor = System.Drawing.SystemColors.Control;
            this.textPanel.Controls.Add( this.showHidebutton );
            this.textPanel.Location = new System.Drawing.Point( 2, 2 );
            this.textPanel.Name = "textPanel";
            this.textPanel.Size = new System.Drawing.Size( 28, 160 );
            this.textPanel.TabIndex = 1;
            this.textPanel.Click += new System.EventHandler( this.textPanel_Click );
            this.textPanel.Paint += new System.Windows.Forms.PaintEventHandler( this.textPanel2_Paint );
            // 
            // showHidebutton
            // 
            this.showHidebutton.Anchor = ( (System.Windows.Forms.AnchorStyles)( ( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right ) ) );
            this.showHidebutton.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.showHidebutton.ImageIndex = 1;
            this.showHidebutton.ImageList = this.imageList1;
            this.showHidebutton.Location = new System.Drawing.Point( 5, 139 );
            this.showHidebutton.Name = "showHidebutton";
            this.showHidebutton.Size = new System.Drawing.Size( 19, 17 );
            this.showHidebutton.TabIndex = 4;
            this.showHidebutton.Click += new System.EventHandler( this.ShowHidebutton_Click );
            // 
            // imageList1
            // 
            this.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit;
            this.imageList1.ImageSize = new System.Drawing.Size( 16, 16 );
            this.imageList1.ImageStream = ( (System.Windows.Forms.ImageListStreamer)( resources.GetObject( "imageList1.ImageStream" ) ) );
            this.imageList1.TransparentColor = System.Drawing.Color.White;
            // 
            // FieldStore
            // 
            this.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.Controls.Add( this.panel1 );
            this.Controls.Add( this.textPanel );
            this.DockPadding.All = 10;
            this.Name = "FieldStore";
            this.Size = new System.Drawing.Size( 232, 412 );
            this.Click += new System.EventHandler( this.FieldStore_Click );
            this.Resize += new System.EventHandler( this.FieldStore_Resize );
            this.Paint += new System.Windows.Forms.PaintEventHandler( this.FieldStore_Paint );
            this.panel1.ResumeLayout( false );
            this.textPanel.ResumeLayout( false );
            this.ResumeLayout( false );
        }

        #endregion Component Designer generated code

        /// <summary>
        /// Raises the <see cref="NewField" /> event.
        /// </summary>
        /// <param name="e">An <see cref="NewFieldEventArgs" /> that contains the event data.  
        /// When the e.CancelAdd() is true , the mouse is just being moved over the label design space, so any previous actions must be cancelled.
        /// Otherwise, e.CancelAdd() is false and another button click handler must draw the field type in the design space.
        /// </param>
        protected virtual void OnNewField( NewFieldEventArgs e )
        {
            if ( NewField != null )
                NewField( this, e );
        }

        private void deselectButton_Click( object sender, System.EventArgs e )
        {
            // Built without arguments, so handlers see CancelAdd() as true.
            NewFieldEventArgs args = new NewFieldEventArgs();
            OnNewField( args );
        }

        private void fieldList_SelectedIndexChanged( object sender, System.EventArgs e )
        {
        }

        private void textPanel2_Paint( object sender, PaintEventArgs e )
        {
            if ( !e.ClipRectangle.IntersectsWith( new Rectangle( 0, 0, this.Width - 1, this.Height - 1 ) ) )
            { return; }

            // The caption is drawn top to bottom with DirectionVertical so it fits the
            // 28-pixel-wide strip; the bold font and the format are disposed after drawing.
            StringFormat drawFormat = new StringFormat();
            Font drawFont = new Font( this.Font, FontStyle.Bold );
            drawFormat.FormatFlags |= StringFormatFlags.DirectionVertical;

            // When collapsed, the strip shows the translated Available Fields caption; when
            // expanded, it shows Attributes. Both are drawn at (5,10) in the strip.
            if ( !expanded )
            {
                e.Graphics.DrawString( m_ApplicationData.LanguageResource.GetString( "Available Fields" ), drawFont, Brushes.Black, new PointF( 5, 10 ), drawFormat );
            }
            else
            {
                e.Graphics.DrawString( m_ApplicationData.LanguageResource.GetString( "Attributes" ), drawFont, Brushes.Black, new PointF( 5, 10 ), drawFormat );
            }
            drawFont.Dispose();
            drawFormat.Dispose();
        }

        private void FieldStore_Paint( object sender, PaintEventArgs e )
        {
            if ( !e.ClipRectangle.IntersectsWith( new Rectangle( 0, 0, this.Width - 1, this.Height - 1 ) ) )
            { return; }

            // Width - 1 and Height - 1 keep the right and bottom lines of the one-pixel border
            // inside the visible area.
            Pen blackPen = new Pen( SystemColors.ControlDark, 1 );
            e.Graphics.DrawRectangle( blackPen, 0, 0, Width - 1, Height - 1 );

            blackPen.Dispose();
        }

        private void textPanel_Click( object sender, System.EventArgs e )
        {
            // Takes focus before toggling, so clicks on the strip or the background also move
            // keyboard focus here; the button click toggles without this step.
            Focus();
            ShowFields();
        }

        private void FieldStore_Resize( object sender, System.EventArgs e )
        {
            this.Invalidate();
        }

        private void FieldStore_Click( object sender, System.EventArgs e )
        {
            Focus();
            ShowFields();
        }

        private void ShowHidebutton_Click( object sender, System.EventArgs e )
        {
            ShowFields();
        }

        private void ShowFields()
        {
            // Image 0 with a Hide tooltip marks the expanded state, and image 1 with Show marks
            // the collapsed one. No tooltip is set until the first toggle.
            if ( expanded == false )
            {
                Expanded = true;
                showHidebutton.ImageIndex = 0;
                toolTip1.SetToolTip( showHidebutton, m_ApplicationData.LanguageResource.GetString( "Hide" ) );
            }
            else
            {
                Expanded = false;
                showHidebutton.ImageIndex = 1;
                toolTip1.SetToolTip( showHidebutton, m_ApplicationData.LanguageResource.GetString( "Show" ) );
            }
        }

        public void AddField( string fieldName, string subCatName, string type )
        {
            // Names are translated first. Each subcategory gets one top-level node, and a repeated
            // field name raises a warning instead of being added.
            fieldName = m_ApplicationData.LanguageResource.GetString( fieldName );
            subCatName = m_ApplicationData.LanguageResource.GetString( subCatName );
            if ( !fieldTypes.Contains( fieldName ) )
            {
                if ( !String.IsNullOrEmpty( subCatName ) )
                {
                    if ( !subCatNodes.Contains( subCatName ) )
                    {
                        subCatNodes.Add( subCatName, fieldTreeView.Nodes.Add( subCatName ) );
                    }

                    TreeNode subCatNode = (TreeNode) subCatNodes[subCatName];
                    subCatNode.Nodes.Add( fieldName );
                }
                else
                {
                    fieldTreeView.Nodes.Add( fieldName );
                }
                fieldTypes.Add( fieldName, type );
            }
            else
            {
                string message = m_ApplicationData.LanguageResource.GetString( "The following field is duplicated" ) + ":\n" + fieldName + "\n" +
                    m_ApplicationData.LanguageResource.GetString( "This may prevent the correct operation of this application" ) + ".\n" +
                    m_ApplicationData.LanguageResource.GetString( "Please change the language.xml file to remove this duplicate field" ) + ".";

                CustomMessageBox.Show( message, m_ApplicationData.LanguageResource.GetString( "Duplicate field error" ), MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption );
            }
        }

        public void AddField( string fieldName, string type )
        {
            fieldName = m_ApplicationData.LanguageResource.GetString( fieldName );
            // The node is added before the check, so a repeated name still gets a tree node while
            // fieldTypes keeps the type stored first.
            fieldTreeView.Nodes.Add( fieldName );
            if ( !fieldTypes.Contains( fieldName ) )
            {
                fieldTypes.Add( fieldName, type );
            }
            else
            {
                string message = m_ApplicationData.LanguageResource.GetString( "The following field is duplicated" ) + ":\n" + fieldName + "\n" +
                    m_ApplicationData.LanguageResource.GetString( "This may prevent the correct operation of this application" ) + ".\n" +
                    m_ApplicationData.LanguageResource.GetString( "Please change the language.xml file to remove this duplicate field" ) + ".";

                CustomMessageBox.Show( message, m_ApplicationData.LanguageResource.GetString( "Duplicate field error" ), MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption );
            }
        }

        public void Clear()
        {
            // Clears the tree and both tables together, so no stale subcategory or duplicate entry
            // survives.
            fieldTreeView.Nodes.Clear();
            subCatNodes.Clear();
            fieldTypes.Clear();
        }

        private void fieldTreeView_MouseDown( object sender, MouseEventArgs e )
        {
            TreeNode selectedNode = fieldTreeView.GetNodeAt( e.X, e.Y );

            // The tree hides its plus/minus signs, so a click on a subcategory node expands or
            // collapses it here. A field node is left alone unless its text matches a subcategory
            // name.
            if ( selectedNode != null && subCatNodes.Contains(selectedNode.Text) )
            {
                if ( !selectedNode.IsExpanded )
                {
                    // Subcategory nodes are top-level, so their Index indexes the root collection;
                    // EnsureVisible scrolls the node into view before its children open.
                    fieldTreeView.Nodes[selectedNode.Index].EnsureVisible();
                    selectedNode.Expand();
                }
                else
                {
                    selectedNode.Collapse();
                }
            }
        }

        void fieldTreeView_ItemDrag( Object sender, ItemDragEventArgs e )
        {
            TreeNode clickedNode = (TreeNode) e.Item;
            if ( clickedNode != null )
            {
                fieldTreeView.SelectedNode = clickedNode;
                fieldTreeView.FullRowSelect = true;

                // Any node can start a drag here, subcategories included. A text that is not a key
                // of fieldTypes passes null as the type.
                LabelField newLabelField = m_ApplicationData.LabelDesign.GetFieldByType( (string) fieldTypes[clickedNode.Text] );

                FieldObjects data = new FieldObjects( newLabelField );
                DoDragDrop( data, DragDropEffects.Copy );
            }
        }

        public bool Expanded
        {
            get
            {
                return expanded;
            }
            set
            {
                // Expanding uses expandedWidth and collapsing uses 32 pixels. Invalidate then
                // repaints the border and the caption, which depends on the state.
                if ( value )
                {
                    this.Width = expandedWidth;
                }
                else
                {
                    this.Width = 32;
                }
                expanded = value;
                this.Invalidate();
            }
        }

        public int ExpandedWidth
        {
            get
            {
                return expandedWidth;
            }
            set
            {
                // Storing a new width does not resize the control; it takes effect the next time
                // Expanded is set to true.
                if ( value != expandedWidth )
                {
                    expandedWidth = value;
                }
            }
        }

        public int SelectedFieldIndex
        {
            get
            {
                // Index counts within the node's parent, so a field under a subcategory reports
                // its position inside that subcategory.
                if ( fieldTreeView.SelectedNode != null )
                    return fieldTreeView.SelectedNode.Index;
                else
                    return -1;
            }
        }

        public string SelectedFieldType
        {
            get
            {
                // Missing keys return null, so a selected subcategory gives null, while no
                // selection gives an empty string.
                if ( fieldTreeView.SelectedNode != null )
                    return (string) fieldTypes[fieldTreeView.SelectedNode.Text];
                else
                    return "";
            }
        }

        /// <summary>
        /// Auto touch mode.  This mode increases the height of the list items.
        /// </summary>
        public bool TouchMode
        {
            get
            {
                return touchMode;
            }
            set
            {
                // The row height changes only on a real change: 32 pixels in touch mode, 14
                // otherwise.
                if ( value != touchMode )
                {
                    touchMode = value;
                    if ( value )
                    {
                        fieldTreeView.ItemHeight = 32;
                    }
                    else
                    {
                        fieldTreeView.ItemHeight = 14;
                    }
                }
            }
        }
    }

    public class NewFieldEventArgs : EventArgs
    {
        /// <summary>
        /// Stays 0 when the parameterless constructor is used.
        /// </summary>
        readonly int fieldListIndex;
        /// <summary>
        /// True unless the two-argument constructor runs, so an instance built without arguments
        /// always signals cancel.
        /// </summary>
        bool cancelAdd = true;
        string fieldType = "";

        public NewFieldEventArgs( int fieldListIndex, string type )
        {
            this.fieldListIndex = fieldListIndex;
            cancelAdd = false;
            fieldType = type;

        }

        public NewFieldEventArgs()
        {
            cancelAdd = true;
        }

        /// <summary>
        /// Exposed as a method rather than a property; true means the sender built the arguments
        /// without a field.
        /// </summary>
        public bool CancelAdd()
        {
            return cancelAdd;
        }
        public int FieldListIndex
        {
            get { return fieldListIndex; }
        }

        public string FieldType
        {
            get { return fieldType; }
        }
    }
}
