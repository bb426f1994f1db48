/*
 * Event data that carries the WizardButton that was clicked, set at construction and exposed
 * read-only.
 */
using System;

namespace LAC.UI
{
    internal class ButtonClickEventArgs : EventArgs
    {
        private readonly WizardButton m_button;

        public WizardButton Button
        {
            get { return m_button; }
        }

        public ButtonClickEventArgs(WizardButton button)
        {
            m_button = button;
        }
    }
}
