using System;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// Generic class to pass item ponter as event arguments
    /// </summary>
    /// <typeparam name="T"></typeparam>
    class ItemEventArgs<T> : EventArgs
    {
        private readonly T _item;
        /// <summary>
        /// The item is stored exactly as given, can be null, and can't be replaced afterwards.
        /// </summary>
        public ItemEventArgs(T item)
        {
            _item = item;
        }

        public T Item
        {
            get
            {
                return _item;
            }
        }
    }
}
