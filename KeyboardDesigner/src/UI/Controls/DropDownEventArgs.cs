/*
 * Event data carrying the DropDownItem chosen in the operation selector, or null when no item
 * applies.
 */
using System;

namespace KeyboardDesigner.UI.Controls
{
    class DropDownEventArgs : EventArgs
    {
        private DropDownItem m_operation;
        public DropDownItem Item
        {
            get { return m_operation; }
        }
        public DropDownEventArgs(DropDownItem operation)
        {
            m_operation = operation;
        }
    }
}
