using System.Drawing;
using System.Windows.Forms;

namespace JobManager.User_Interface
{
    /// <summary>
    /// Shows one driver log entry (a log node's value) read-only, with the node's name as title.
    /// </summary>
    public class DialogLogViewer : DevExpress.XtraEditors.XtraForm
    {
        private readonly TextBox m_Text = new TextBox { Dock = DockStyle.Fill, Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Font = new Font(FontFamily.GenericMonospace, 9f) };

        public DialogLogViewer()
        {
            Size = new Size(700, 500);
            StartPosition = FormStartPosition.CenterParent;
            ShowInTaskbar = false;
            Controls.Add(m_Text);
        }

        public DialogResult ShowDialog(IWin32Window owner, string text, string caption)
        {
            Text = caption;
            m_Text.Text = text;
            m_Text.Select(0, 0);
            return ShowDialog(owner);
        }
    }
}
