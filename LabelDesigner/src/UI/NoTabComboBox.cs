using System;
using System.Windows.Forms;
using System.Security.Permissions;

namespace LabelDesigner.UI
{
    public class SelectedIndexEventArgs : EventArgs
    {
        private int m_index;

        public int Index
        {
            get { return m_index; }
        }

        public SelectedIndexEventArgs(int index)
        {
            m_index = index;
        }
    }

    public class NoTabComboBox : ComboBox
    {
        private const int WM_KEYUP= 0x101;
        private const int WM_KEYDOWN = 0x100;

        public event EventHandler<SelectedIndexEventArgs> ComboBoxKeyDown;

        private bool commitRaised;

        // Mono sets the index of a choice from the dropped list (SelectedIndexChanged) before it
        // raises SelectionChangeCommitted; Windows commits first, and the grid column writes the
        // choice on the index change only once committed. The commit is raised first here and
        // Mono's later one dropped.
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            if(DroppedDown && !commitRaised)
            {
                commitRaised = true;
                base.OnSelectionChangeCommitted(e);
            }
            base.OnSelectedIndexChanged(e);
        }

        protected override void OnSelectionChangeCommitted(EventArgs e)
        {
            if(commitRaised)
                commitRaised = false;
            else
                base.OnSelectionChangeCommitted(e);
        }

        // The item already selected, chosen again, gets Mono's commit first and a second one here;
        // the flag that leaves is cleared when the list drops next.
        protected override void OnDropDown(EventArgs e)
        {
            commitRaised = false;
            base.OnDropDown(e);
        }

        [SecurityPermission(SecurityAction.LinkDemand, Flags = SecurityPermissionFlag.UnmanagedCode)]
        protected override void WndProc(ref Message m)
        {
            // Key-up and key-down messages never reach the base control, so the box never moves
            // its own selection; only the host acts on the proposed index.
            if(m.Msg == WM_KEYUP)
                return;
            else if(m.Msg == WM_KEYDOWN)
            {
                // 38 and 40 are the Windows virtual-key codes for the up and down arrows. With no
                // selection (-1), up proposes nothing.
                if(m.WParam.ToInt32() == 38 && SelectedIndex > 0)
                {
                    if(ComboBoxKeyDown != null)
                    {
                        ComboBoxKeyDown(this, new SelectedIndexEventArgs(SelectedIndex - 1));
                        return;
                    }
                }
                else if(m.WParam.ToInt32() == 40 && SelectedIndex < this.Items.Count - 1)
                {
                    if(ComboBoxKeyDown != null)
                    {
                        ComboBoxKeyDown(this, new SelectedIndexEventArgs(SelectedIndex + 1));
                        return;
                    }
                }
            }
            else
            {
                base.WndProc(ref m);
            }
        }
    }
}
