/*
 * Hosts the available-fields list and the label-field list on two tabs of a dockable tool window
 * that cannot be closed. The constructor builds the controls, passes the shared application data
 * to both lists and replaces the tab captions with translated text. While the window floats, each
 * command key also goes to a registered callback before normal key handling.
 */
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace LabelDesigner.UI
{
    [ComVisible( false )]
    public class FieldsTabContainer : DockContent
    {
        /// <summary>
        /// Null until RegisterCallback is called; without it, keys get only normal handling.
        /// </summary>
        private Callback m_callback;
        private IContainer components;
        private TabControl fieldsTabControl;
        private TabPage tabPage3;
        private FieldList fieldList;
        private TabPage tabPage4;
        private LabelFieldList labelFieldList;

        #region Callback

        public void RegisterCallback( Callback callback )
        {
            this.m_callback = callback;
        }

        [SecurityPermission( SecurityAction.LinkDemand, Flags = SecurityPermissionFlag.UnmanagedCode )]
        protected override bool ProcessCmdKey( ref Message msg, Keys keyData )
        {
            // Keys are forwarded only while the window floats. Base processing follows either way,
            // so the callback does not stop the key.
            if (m_callback != null && this.DockState == DockState.Float)
            {
                m_callback.Invoke( keyData );
            }

            return base.ProcessCmdKey( ref msg, keyData );
        }

        #endregion

        /// <summary>
        /// constructor
        /// </summary>
        public FieldsTabContainer( ApplicationData data )
        {
            // Must run first, since it creates the lists and tab pages used below.
            InitializeComponent();

            labelFieldList.SetApplicationData( data );
            fieldList.SetApplicationData( data );

            this.TabText = data.LanguageResource.GetString( "Fields" );
            tabPage3.Text = data.LanguageResource.GetString( "Available Fields" );
            tabPage4.Text = data.LanguageResource.GetString( "Label Fields" );
        }

        public FieldList FieldList
        {
            get
            {
                return fieldList;
            }
        }

        public LabelFieldList LabelFieldList
        {
            get
            {
                return labelFieldList;
            }
        }

        public TabControl TabControl
        {
            get
            {
                return fieldsTabControl;
            }
        }

        protected override void Dispose( bool disposing )
        {
            if ( disposing && ( components != null ) )
            {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager( typeof( FieldsTabContainer ) );
            this.fieldsTabControl = new System.Windows.Forms.TabControl();
            this.tabPage3 = new System.Windows.Forms.TabPage();
            this.fieldList = new LabelDesigner.UI.FieldList();
            this.tabPage4 = new System.Windows.Forms.TabPage();
            this.labelFieldList = new LabelDesigner.UI.LabelFieldList();
            this.fieldsTabControl.SuspendLayout();
            this.tabPage3.SuspendLayout();
            this.tabPage4.SuspendLayout();
            this.SuspendLayout();
            // 
            // fieldsTabControl
            // 
            this.fieldsTabControl.Controls.Add( this.tabPage3 );
            this.fieldsTabControl.Controls.Add( this.tabPage4 );
            this.fieldsTabControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fieldsTabControl.Location = new System.Drawing.Point( 0, 0 );
            this.fieldsTabControl.Multiline = true;
            this.fieldsTabControl.Name = "fieldsTabControl";
            this.fieldsTabControl.SelectedIndex = 0;
            this.fieldsTabControl.Size = new System.Drawing.Size( 292, 273 );
            this.fieldsTabControl.TabIndex = 10;
            this.fieldsTabControl.TabStop = false;
            // 
            // tabPage3
            // 
            this.tabPage3.Controls.Add( this.fieldList );
            this.tabPage3.Location = new System.Drawing.Point( 4, 22 );
            this.tabPage3.Name = "tabPage3";
            this.tabPage3.Size = new System.Drawing.Size( 284, 247 );
            this.tabPage3.TabIndex = 2;
            this.tabPage3.Text = "Available Fields";
            this.tabPage3.UseVisualStyleBackColor = true;
            // 
            // fieldList
            // 
            this.fieldList.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fieldList.Location = new System.Drawing.Point( 0, 0 );
            this.fieldList.Name = "fieldList";
            this.fieldList.Size = new System.Drawing.Size( 284, 247 );
            this.fieldList.TabIndex = 0;
            this.fieldList.TabStop = false;
            this.fieldList.TouchMode = false;
            // 
            // tabPage4
            // 
            this.tabPage4.Controls.Add( this.labelFieldList );
            this.tabPage4.Location = new System.Drawing.Point( 4, 22 );
            this.tabPage4.Name = "tabPage4";
            this.tabPage4.Size = new System.Drawing.Size( 284, 247 );
            this.tabPage4.TabIndex = 3;
            this.tabPage4.Text = "Label Fields";
            this.tabPage4.UseVisualStyleBackColor = true;
            // 
            // labelFieldList
            // 
            this.labelFieldList.Dock = System.Windows.Forms.DockStyle.Fill;
            this.labelFieldList.Location = new System.Drawing.Point( 0, 0 );
            this.labelFieldList.Name = "labelFieldList";
            this.labelFieldList.Size = new System.Drawing.Size( 284, 247 );
            this.labelFieldList.TabIndex = 0;
            this.labelFieldList.TouchMode = false;
            // 
            // FieldsTabContainer
            // 
            this.AllowEndUserDocking = false;
            this.AutoScaleDimensions = new System.Drawing.SizeF( 6F, 13F );
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size( 292, 273 );
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add( this.fieldsTabControl );
            this.DockAreas = ( (WeifenLuo.WinFormsUI.Docking.DockAreas)( ( ( ( ( WeifenLuo.WinFormsUI.Docking.DockAreas.Float | WeifenLuo.WinFormsUI.Docking.DockAreas.DockLeft )
                        | WeifenLuo.WinFormsUI.Docking.DockAreas.DockRight )
                        | WeifenLuo.WinFormsUI.Docking.DockAreas.DockTop )
                        | WeifenLuo.WinFormsUI.Docking.DockAreas.DockBottom ) ) );
            this.DoubleBuffered = true;
            this.Icon = ( (System.Drawing.Icon)( resources.GetObject( "$this.Icon" ) ) );
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FieldsTabContainer";
            this.ShowInTaskbar = false;
            this.TabText = "Fields";
            this.Text = "Fields";
            this.TopMost = true;
            this.fieldsTabControl.ResumeLayout( false );
            this.tabPage3.ResumeLayout( false );
            this.tabPage4.ResumeLayout( false );
            this.ResumeLayout( false );
        }
    }
}
