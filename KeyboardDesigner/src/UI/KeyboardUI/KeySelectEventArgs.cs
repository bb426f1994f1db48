/*
 * Event data for one selected keyboard key, stored by the constructor and returned unchanged by
 * SelectedKey.
 */
using System;
using KeyboardDesigner.BL.KB;

namespace KeyboardDesigner.UI.KeyboardUI
{
    internal class KeySelectEventArgs : EventArgs
    {
        private readonly KeyboardKey _selectedKey;

        public KeySelectEventArgs(KeyboardKey selectedKey)
        {
            _selectedKey = selectedKey;
        }

        public KeyboardKey SelectedKey => _selectedKey;
    }
}
