/*
 * Builds a dock panel holding a two-page tab control, each page filled by a PropertyPane, and
 * exposes both panes and the tab control so other code can fill and switch them. The constructor
 * first lays out the controls with fixed English captions, then overwrites those captions with
 * strings from the language resource, so InitializeComponent must run before the lookups. Key
 * presses reach an optional callback set through RegisterCallback, but only while the window is
 * floating.
 */
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace LabelDesigner.UI
{
    /// <summary>
    /// Dock window with two tabs: the attributes of the selected field(s) and of the label. Like
    /// FieldsTabContainer, the user cannot close it or re-dock it.
    /// </summary>
    [ComVisible(false)]
    public class AttributesTabContainer : DockContent
    {
        /// <summary>
        /// Null until RegisterCallback is called; ProcessCmdKey checks for null before invoking it.
        /// </summary>
        private Callback m_callback;
        private TabControl attributesTabControl;
        private TabPage fieldTabPage;
        private PropertyPane fieldPropertyGrid;
        private TabPage labelTabPage;
        private PropertyPane labelPropertyGrid;

        public void RegisterCallback(Callback callback)
        {
            this.m_callback = callback;
        }

        /// <summary>
        /// Keys go to the registered callback only while the window floats.
        /// </summary>
        [SecurityPermission(SecurityAction.LinkDemand, Flags = SecurityPermissionFlag.UnmanagedCode)]
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (m_callback != null && this.DockState == DockState.Float)
            {
                m_callback.Invoke(keyData);
            }
            // The key is passed on to the base handler even after the callback runs, so normal
            // command-key handling still happens.
            return base.ProcessCmdKey(ref msg, keyData);
        }

        public AttributesTabContainer(ApplicationData data)
        {
            InitializeComponent(data);
            this.TabText = data.LanguageResource.GetString("Attributes");
            fieldTabPage.Text = data.LanguageResource.GetString("Field Attributes");
            labelTabPage.Text = data.LanguageResource.GetString("Label Attributes");
        }

        public PropertyPane FieldPropertyGrid
        {
            get { return fieldPropertyGrid; }
        }

        public PropertyPane LabelPropertyGrid
        {
            get { return labelPropertyGrid; }
        }

        public TabControl TabControl
        {
            get { return attributesTabControl; }
        }

        private void InitializeComponent(ApplicationData data)
        {
            this.attributesTabControl = new TabControl();
            this.fieldTabPage = new TabPage();
            this.labelTabPage = new TabPage();
            this.fieldPropertyGrid = new PropertyPane();
            this.labelPropertyGrid = new PropertyPane();
            this.attributesTabControl.SuspendLayout();
            this.SuspendLayout();

            this.fieldPropertyGrid.Dock = DockStyle.Fill;
            this.fieldPropertyGrid.Name = "fieldPropertyGrid";
            this.labelPropertyGrid.Dock = DockStyle.Fill;
            this.labelPropertyGrid.Name = "labelPropertyGrid";

            this.fieldTabPage.Controls.Add(this.fieldPropertyGrid);
            this.fieldTabPage.Name = "fieldTabPage";
            this.fieldTabPage.Text = "Field Attributes";
            this.fieldTabPage.UseVisualStyleBackColor = true;
            this.labelTabPage.Controls.Add(this.labelPropertyGrid);
            this.labelTabPage.Name = "labelTabPage";
            this.labelTabPage.Text = "Label Attributes";
            this.labelTabPage.UseVisualStyleBackColor = true;

            this.attributesTabControl.Controls.Add(this.fieldTabPage);
            this.attributesTabControl.Controls.Add(this.labelTabPage);
            this.attributesTabControl.Dock = DockStyle.Fill;
            this.attributesTabControl.Multiline = true;
            this.attributesTabControl.Name = "attributesTabControl";
            this.attributesTabControl.SelectedIndex = 0;
            this.attributesTabControl.TabStop = false;

            this.AllowEndUserDocking = false;
            this.ClientSize = new System.Drawing.Size(292, 400);
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add(this.attributesTabControl);
            this.DockAreas = DockAreas.Float | DockAreas.DockLeft | DockAreas.DockRight | DockAreas.DockTop | DockAreas.DockBottom;
            this.DoubleBuffered = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "AttributesTabContainer";
            this.ShowInTaskbar = false;
            this.TabText = "Attributes";
            this.Text = "Attributes";
            this.attributesTabControl.ResumeLayout(false);
            this.ResumeLayout(false);
            this.fieldPropertyGrid.SetApplicationData(data);
            this.labelPropertyGrid.SetApplicationData(data);
        }
    }
}
