/*
 * Shows the fields available for a label in a tree, grouped under optional subcategories, and
 * starts a copy drag of a new label field when a leaf is dragged. AddField translates names
 * through the language resource and stores each translated field name with its type string in
 * fieldTypes. It creates each subcategory node only once, through subCatNodes. Dragging and
 * SelectedFieldType look the type up again by the node's displayed text, so tree text and table
 * keys must stay in step. SetApplicationData must be called before any field is added or dragged.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace LabelDesigner.UI
{
    /*
     * This userControl displays a list of fields that
     * can be dragged onto a label design form.
     */

    public class FieldList : UserControl
    {
        public event EventHandler<NewFieldEventArgs> NewField;

        bool touchMode = false;
        /// <summary>
        /// Supplies the language resource, the message box option and the label design; it is null
        /// until SetApplicationData is called.
        /// </summary>
        ApplicationData m_ApplicationData;

        public void SetApplicationData( ApplicationData data )
        {
            m_ApplicationData = data;
        }

        private ImageList imageList1;
        private TreeView fieldTreeView;
        private IContainer components;
        /// <summary>
        /// Maps each translated field name shown in the tree to its field type string.
        /// </summary>
        Hashtable fieldTypes = new Hashtable();
        /// <summary>
        /// Maps each translated subcategory name to its top-level tree node, so later fields with
        /// the same subcategory join the existing node.
        /// </summary>
        Hashtable subCatNodes = new Hashtable();


        public FieldList()
        {
            //  This call is required by the Windows.Forms Designer.
            InitializeComponent();
        }

        //  Clean up any resources being used.
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        //  Required method for Designer support - do not modify
        //  the contents of this method with the code editor.
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FieldList));
            this.fieldTreeView = new System.Windows.Forms.TreeView();
            this.imageList1 = new System.Windows.Forms.ImageList(this.components);
            this.SuspendLayout();
            // 
            // fieldTreeView
            // 
            this.fieldTreeView.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.fieldTreeView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fieldTreeView.FullRowSelect = true;
            this.fieldTreeView.HideSelection = false;
            this.fieldTreeView.ItemHeight = 14;
            this.fieldTreeView.Location = new System.Drawing.Point( 0, 0 );
            this.fieldTreeView.Name = "fieldTreeView";
            this.fieldTreeView.Size = new System.Drawing.Size( 232, 412 );
            this.fieldTreeView.TabIndex = 2;
            this.fieldTreeView.ItemDrag += new System.Windows.Forms.ItemDragEventHandler( this.fieldTreeView_ItemDrag );
            this.fieldTreeView.Click += new System.EventHandler( this.fieldTreeView_Click );
            // 
            // imageList1
            // 
            this.imageList1.ImageStream = ( (System.Windows.Forms.ImageListStreamer)( resources.GetObject( "imageList1.ImageStream" ) ) );
            this.imageList1.TransparentColor = System.Drawing.Color.White;
            this.imageList1.Images.SetKeyName( 0, "" );
            this.imageList1.Images.SetKeyName( 1, "" );
            // 
            // FieldList
            // 
            this.Controls.Add( this.fieldTreeView );
            this.Name = "FieldList";
            this.Size = new System.Drawing.Size( 232, 412 );
            this.Resize += new System.EventHandler( this.FieldStore_Resize );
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
            // The parameterless constructor marks the request as cancelled, which tells handlers
            // to drop any pending field addition.
            NewFieldEventArgs args = new NewFieldEventArgs();
            OnNewField( args );
        }

        private void fieldList_SelectedIndexChanged( object sender, System.EventArgs e )
        {
        }

        private void FieldStore_Resize( object sender, System.EventArgs e )
        {
            this.Invalidate();
        }

        public void AddField( string fieldName, string subCatName, string type )
        {
            // BeginUpdate and EndUpdate bracket the change so the tree redraws once; the duplicate
            // branch still reaches EndUpdate.
            fieldTreeView.BeginUpdate();
            fieldName = m_ApplicationData.LanguageResource.GetString( fieldName );
            subCatName = m_ApplicationData.LanguageResource.GetString( subCatName );
            // Duplicates are judged on the translated name, so two keys that translate to the same
            // text clash, and the second is reported instead of added.
            if ( !fieldTypes.Contains( fieldName ) )
            {
                if ( !String.IsNullOrEmpty( subCatName ) )
                {
                    if ( !subCatNodes.Contains( subCatName ) )
                    {
                        // The node returned by Nodes.Add is stored, so a subcategory's top-level
                        // node is created only with its first field.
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
                // The warning text is built from translated pieces joined with fixed punctuation
                // and line breaks.
                string message = m_ApplicationData.LanguageResource.GetString( "The following field is duplicated" ) + ":\n" + fieldName + "\n" +
                    m_ApplicationData.LanguageResource.GetString( "This may prevent the correct operation of this application" ) + ".\n" +
                    m_ApplicationData.LanguageResource.GetString( "Please change the language.xml file to remove this duplicate field" ) + ".";

                CustomMessageBox.Show( message, m_ApplicationData.LanguageResource.GetString( "Duplicate field error" ), MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption );
            }
            fieldTreeView.EndUpdate();
        }

        public void AddField( string fieldName, string type )
        {
            fieldTreeView.BeginUpdate();
            fieldName = m_ApplicationData.LanguageResource.GetString( fieldName );
            // This overload adds the node before the duplicate check. A repeated name therefore
            // still appears in the tree, while fieldTypes keeps the type stored first.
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
            fieldTreeView.EndUpdate();
        }

        /// <summary>
        /// Empties the tree and both tables together, so later AddField calls start with no
        /// subcategories and no names treated as duplicates.
        /// </summary>
        public void Clear()
        {
            fieldTreeView.Nodes.Clear();
            subCatNodes.Clear();
            fieldTypes.Clear();
        }

        void fieldTreeView_ItemDrag( Object sender, ItemDragEventArgs e )
        {
            TreeNode clickedNode = (TreeNode) e.Item;
            if ( clickedNode != null )
            {
                /* If clickedNode has subnodes, it's probably the category, which isn't a field, so don't do anything */

                if ( clickedNode.Nodes.Count != 0 )
                    return;

                // Selects the dragged node so SelectedFieldIndex and SelectedFieldType report it
                // during and after the drag.
                fieldTreeView.SelectedNode = clickedNode;
                fieldTreeView.FullRowSelect = true;

                // The type is found by the node's displayed text, and a new field of that type is
                // requested from the label design. The drop target receives that field wrapped in
                // FieldObjects as a copy.
                LabelField newLabelField = m_ApplicationData.LabelDesign.GetFieldByType( (string) fieldTypes[clickedNode.Text] );

                FieldObjects data = new FieldObjects( newLabelField );
                DoDragDrop( data, DragDropEffects.Copy );
            }
        }

        private void fieldTreeView_Click( object sender, System.EventArgs e )
        {
        }

        public int SelectedFieldIndex
        {
            get
            {
                // TreeNode.Index is the position within the node's parent, so for a field under a
                // subcategory it counts only within that subcategory.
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
                // A Hashtable returns null for a missing key, so a selected subcategory node gives
                // null, while no selection gives an empty string.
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
                // Rows are resized only when the value really changes: 32 pixels for touch use,
                // otherwise 14, the designer default.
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
}
