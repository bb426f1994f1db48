/*
 * Event data for drags on the keyboard. KeyDragEventArgs carries the source keys, indexed by
 * integer, together with a drag action and two offset points. The generic ItemDragEventArgs pairs
 * a dragged item with the key it is dropped on. The constructors set every value, and the
 * properties only read them.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using KeyboardDesigner.BL.KB;

namespace KeyboardDesigner.UI.KeyboardUI
{
    internal class KeyDragEventArgs:EventArgs
    {
        private readonly Dictionary<int, KeyboardKey> _sourceKeys;
        private readonly KDDragAction _dragAction;
        private Point m_dragOffset;
        private Point m_keyboardOffset;

        public Point DragOffset => m_dragOffset;

        public Point KeyboardOffset => m_keyboardOffset;

        public KeyDragEventArgs(Dictionary<int, KeyboardKey> sourceKeys,
                                            KDDragAction dragAction,
                                            Point dragOffset,
                                            Point keyboardOffset)
        {
            m_dragOffset = dragOffset;
            _sourceKeys = sourceKeys;
            _dragAction = dragAction;
            m_keyboardOffset = keyboardOffset;
        }

        /// <summary>
        /// The property hands back the same dictionary instance, so a handler that edits it changes
        /// the sender's collection.
        /// </summary>
        internal Dictionary<int, KeyboardKey> SourceKeys => _sourceKeys;

        public KDDragAction DragAction => _dragAction;
    }
    /// <summary>
    /// T has no constraint, so the item can be any value or reference type.
    /// </summary>
    internal class ItemDragEventArgs<T>:EventArgs
    {
        T m_item;
        KeyboardKey m_targetKey;
        public ItemDragEventArgs(T item, KeyboardKey target)
        {
            m_targetKey = target;
            m_item = item;
        }

        public KeyboardKey TargetKey => m_targetKey;
        internal T Item => m_item;
    }
}
