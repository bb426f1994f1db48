using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using KeyboardDesigner.UI.Ribbon;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner.UI.KeyboardUI
{
    /// <summary>
    /// One open design in the KeyboardTabControl: a document window holding its canvas. Closing the
    /// window asks the control (CloseButtonClick) unless ForceClose is set.
    /// </summary>
    internal class KeyboardTabPage : DockContent
    {
        private readonly KeyboardDesignCanvas _canvas;

        public event EventHandler CloseButtonClick;

        public KeyboardTabPage(IKeyboard keyboard)
        {
            _keyboard = keyboard;
            _canvas = new KeyboardDesignCanvas(keyboard);
            _canvas.Dock = DockStyle.Fill;
            Controls.Add(_canvas);
            DockAreas = DockAreas.Document;
            UpdateTitle();
        }

        private readonly IKeyboard _keyboard;

        public KeyboardDesignCanvas KeyboardDesignDocument { get { return _canvas; } }

        /// <summary>The sub-header of the owning tab control, shown above the canvas.</summary>
        public Control SubHeaderControl { get; set; }

        /// <summary>Set before Close to close without asking.</summary>
        public bool ForceClose { get; set; }

        /// <summary>Shows the name and id of the design, with a star while it is unsaved.</summary>
        public void UpdateTitle()
        {
            string title = _keyboard.KeyboardName + " (ID = " + _keyboard.ID + ")" + (_keyboard.Dirty ? " *" : string.Empty);
            Text = title;
            TabText = title;
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            if (!ForceClose && e.CloseReason == CloseReason.UserClosing)
            {
                e.Cancel = true;
                if (CloseButtonClick != null)
                    CloseButtonClick(this, EventArgs.Empty);
            }
            base.OnFormClosing(e);
        }
    }

    /// <summary>The pages of a KeyboardTabControl in opening order.</summary>
    internal class KeyboardtabPageCollection : Collection<KeyboardTabPage>, IDisposable
    {
        public KeyboardTabPage AddPage(IKeyboard keyboard)
        {
            KeyboardTabPage page = new KeyboardTabPage(keyboard);
            Add(page);
            return page;
        }

        public void Dispose()
        {
            foreach (KeyboardTabPage page in this)
                page.Dispose();
            Clear();
        }
    }

    internal class KeyboardTabPageEventArgs : EventArgs
    {
        public KeyboardTabPageEventArgs(KeyboardTabPage page) { Page = page; }
        public KeyboardTabPage Page { get; private set; }
    }

    internal class SubHeaderButonClickEventArgs : EventArgs
    {
        public SubHeaderButonClickEventArgs(SubHeaderButton button) { Button = button; }
        public SubHeaderButton Button { get; private set; }
    }

    /// <summary>A button of the tab control's sub-header (add key, next page, add row ...).</summary>
    internal class TabControlSubHeaderButton : RibbonButton
    {
        public SubHeaderButton ButtonType { get; set; }

        public bool UseVisualStyleBackColor { get; set; }
    }

    /// <summary>Design-time designer of the KeyboardTabControl.</summary>
    internal class MyTabcontrolUIDesigner : ControlDesigner
    {
    }

    /// <summary>A double-buffered control that scrolls its content.</summary>
    internal class DoubleBufferedControl : ScrollableControl
    {
        public DoubleBufferedControl()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            AutoScroll = true;
        }

        /// <summary>Holds layout and painting until ResumePaint.</summary>
        public void SuspandPaint()
        {
            SuspendLayout();
        }

        public void ResumePaint()
        {
            ResumeLayout();
            Invalidate();
        }
    }

    /// <summary>Rows and columns of a self-service layout.</summary>
    internal struct RowCol
    {
        public RowCol(int row, int col) : this() { Row = row; Col = col; }
        public int Row { get; set; }
        public int Col { get; set; }
    }
}
