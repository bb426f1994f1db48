/*
 * Event data that carries a keyboard key and a new string, both set once in the constructor and
 * read-only after that.
 */
using System;
using KeyboardDesigner.BL.KB;

namespace KeyboardDesigner.UI.KeyboardUI
{
    internal class KDKeyEventArgs : EventArgs
    {
        private readonly KeyboardKey _keyEdited;
        private readonly string _newData;


        public KDKeyEventArgs(KeyboardKey keyEdited, string newText)
        {
            _keyEdited = keyEdited;
            _newData = newText;
        }

        public KeyboardKey KeyEdited => _keyEdited;

        /// <summary>
        /// Internal, so only code in this assembly can read the new string.
        /// </summary>
        internal string NewData => _newData;
    }
}
