/*
 * A dockable window that hosts a PropertyGrid filling its client area, with the grid's toolbar
 * hidden. Callers hand it an object through SelectedObject, which goes straight to the grid. The
 * caption setter also keeps the dock tab label in step. The window has no close button and hides
 * rather than closes.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using KeyboardDesigner.Properties;
using WeifenLuo.WinFormsUI.Docking;


namespace KeyboardDesigner.UI.DockWindows
{
    /// <summary>
    /// Dock可能なプロパティグリッドWindow
    /// </summary>
    internal class DockPropertyGrid : DockContent
    {
        public DockPropertyGrid()
        {
            InitializeComponent();
        }

        public override string Text
        {
            get => base.Text;
            set
            {
                // The dock tab shows TabText rather than Text, so both are set to keep the tab
                // label and the caption the same.
                base.TabText = value;
                base.Text = value;
            }
        }

        public object SelectedObject
        {
            get => propGrid.SelectedObject;
            set => propGrid.SelectedObject = value;
        }

        public override void Refresh()
        {
            // The grid is refreshed first so the values it shows are current before the window
            // itself repaints.
            propGrid.Refresh();

            base.Refresh();
        }

        #region 破棄
        /// <summary>
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージド リソースを破棄する場合は true を、破棄しない場合は false を指定。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                // InitializeComponent never assigns components, so the null check keeps disposal
                // from throwing.
                components?.Dispose();
            }

            base.Dispose(disposing);
        } 
        #endregion

        #region Windows フォーム デザイナーで生成されたコード

        private IContainer components;
        private PropertyGrid propGrid;

        private void InitializeComponent()
        {
            var resources = new ComponentResourceManager(typeof(DockPropertyGrid));
            this.propGrid = new PropertyGrid();
            this.SuspendLayout();
            //
            // propGrid
            //
            this.propGrid.BackColor = SystemColors.Control;
            this.propGrid.Dock = DockStyle.Fill;
            this.propGrid.LineColor = SystemColors.Control;
            this.propGrid.Location = new Point(0, 0);
            this.propGrid.Margin = new Padding(0, 0, 1, 0);
            this.propGrid.Name = "propGrid";
            this.propGrid.Size = new Size(224, 265);
            this.propGrid.TabIndex = 2;
            this.propGrid.ToolbarVisible = false;
            //
            // DockPropertyGrid
            //
            this.AllowEndUserDocking = false;
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(224, 265);
            this.CloseButton = false;
            this.ControlBox = false;
            this.Controls.Add(this.propGrid);
            this.DockAreas = DockAreas.Float | DockAreas.DockLeft | DockAreas.DockRight
                | DockAreas.DockTop | DockAreas.DockBottom;
            this.DoubleBuffered = true;
            this.FormBorderStyle = FormBorderStyle.FixedToolWindow;
            this.HideOnClose = true;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DockPropertyGrid";
            this.ShowInTaskbar = false;
            this.TabText = "DockPropertyGrid";
            this.Text = "DockPropertyGrid";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
