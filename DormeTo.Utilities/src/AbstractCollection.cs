using System;
using System.Collections;
using System.Collections.Generic;

namespace DormeTo.Utilities
{
    /// <summary>
    /// A collection of named objects, kept in the order they were added. Names are unique: adding
    /// a second object with a name already present throws ArgumentException.
    /// </summary>
    [Serializable]
    public abstract class AbstractCollection<T> : AbstractObject, IEnumerable<T>
        where T : AbstractObject
    {
        private readonly List<T> _objects = new List<T>();

        public int Count
        {
            get { return _objects.Count; }
        }

        /// <summary>
        /// An index out of range gives null.
        /// </summary>
        public T this[int index]
        {
            get { return index > -1 && index < _objects.Count ? _objects[index] : null; }
        }

        /// <summary>
        /// Lookup by name, ignoring case; null when not found.
        /// </summary>
        public T this[string name]
        {
            get { return Find(name, StringComparison.OrdinalIgnoreCase); }
        }

        public T Find(string name, StringComparison comparison)
        {
            lock (_objects)
            {
                return _objects.Find(o => string.Equals(o.Name, name, comparison));
            }
        }

        public bool ContainsMember(string name, StringComparison comparison)
        {
            return Find(name, comparison) != null;
        }

        public void Add(T item)
        {
            if (item == null)
            {
                throw new ArgumentNullException("item");
            }
            lock (_objects)
            {
                if (_objects.Exists(o => string.Equals(o.Name, item.Name, StringComparison.OrdinalIgnoreCase)))
                {
                    throw new ArgumentException("An object named '" + item.Name + "' is already in the collection.", "item");
                }
                _objects.Add(item);
            }
        }

        public IEnumerator<T> GetEnumerator()
        {
            return _objects.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }

        /// <summary>
        /// Disposes the members along with the collection.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                lock (_objects)
                {
                    foreach (T item in _objects)
                    {
                        item.Dispose();
                    }
                    _objects.Clear();
                }
            }
            base.Dispose(disposing);
        }
    }
}
