/*
 * Keeps AbstractObject items in insertion order with a parallel list of their names, so each item
 * is found through the name at the same index. Add refuses null items and exact-duplicate names
 * with KDException. Lookups go by index, by exact name or by a chosen StringComparison, and
 * removals and renames update both lists together. Renames reach the collection through
 * BeforeChildNameChange only when the renamed child's Parent is this collection, and disposing the
 * collection disposes every item and empties both lists.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace KeyboardDesigner.BL.KDUtilities
{
    [Serializable]
    [DefaultProperty("Name")]
    internal abstract class AbstractCollection<T> : AbstractObject, IEnumerable<T>
        where T : AbstractObject
    {
        /// <summary>
        /// Parallel to _objects: entry i is the name that item i had when it was added or last
        /// renamed through this collection.
        /// </summary>
        private readonly List<string> _names = new List<string>();
        private readonly List<T> _objects = new List<T>();
        public T this[int index]
        {
            get
            {
                // Out-of-range indexes, including negative ones, return null instead of throwing.
                if (index > -1 && index < _objects.Count)
                {
                    return _objects[index];
                }
                return default(T);
            }
        }

        public T this[string name]
        {
            get
            {
                // Exact-name lookup; see LookUp for how CurrentCulture is matched.
                return LookUp(name, StringComparison.CurrentCulture);
            }
        }

        [Browsable(false)]
        public int Count
        {
            get
            {
                return _objects.Count;
            }
        }

        [Browsable(false)]
        public bool IsReadOnly
        {
            get
            {
                return (_objects != null);
            }
        }


        /// <summary>
        /// Lookup an object in the current collection.
        /// </summary>
        /// <param name="objName">Name of the object to look for.</param>
        /// <param name="comparisonType">
        /// 	<para>Case sensitive compare - StringComparison.CurrentCulture;</para>
        /// 	<para>Case in-sensitive compare - StringComparison.OrdinalIgnoreCase;</para>
        /// </param>
        /// <returns>T</returns>
        public T LookUp(string objName) { return LookUp(objName, StringComparison.CurrentCulture); }

        public virtual T LookUp(string objName, StringComparison comparisonType)
        {
            // These three comparison types all go through List.Contains and IndexOf, which use
            // ordinal string equality, so they match exactly and case-sensitively. Other types
            // scan the names with String.Equals; for example, OrdinalIgnoreCase finds "Width" when
            // given "WIDTH". The first match in insertion order wins.
            if (comparisonType == StringComparison.CurrentCulture || comparisonType == StringComparison.InvariantCulture || comparisonType == StringComparison.Ordinal)
            {
                if (_names.Contains(objName))
                {
                    return _objects[_names.IndexOf(objName)];
                }
            }
            else
            {
                for (int index = 0; index < _names.Count; index++)
                {
                    if (_names[index].Equals(objName, comparisonType))
                    {
                        return _objects[index];
                    }
                }
            }
            return default(T);
        }
        /// <summary>
        /// get the index for the speciefied item.
        /// </summary>
        /// <param name="item">Item to get the index for.</param>
        public int IndexOf(T item)
        {
            // A null item is reported as absent.
            if (item == null)
            {
                return -1;
            }
            return _objects.IndexOf(item);
        }
        /// <summary>
        /// add an item into the collection.
        /// </summary>
        /// <param name="item">Item to add.</param>
        public void Add(T item)
        {
            if (item != null)
            {
                string objName = item.Name;

                // The duplicate check is exact and case-sensitive. Callers that want
                // case-insensitive uniqueness check first, as PropertyCollection.AddProperty does.
                if (_names.Contains(objName))
                {
                    throw new KDException(GetType().Name + "::Add",
                        "Object with this name already exists");
                }
                // Both lists grow together, which keeps their indexes aligned.
                _names.Add(objName);
                _objects.Add(item);
            }
            else
            {
                throw new KDException(GetType().Name + "::Add",
                    "Object not initialized");
            }
        }
        /// <summary>
        /// clear all objects from the collection.
        /// </summary>
        public void Clear()
        {
            _objects.Clear();
            _names.Clear();
        }
        /// <summary>
        /// remove an item from the collection
        /// </summary>
        /// <param name="item">item to remove.</param>
        /// <returns>true on success, false otherwise.</returns>
        public bool Remove(T item)
        {
            if (item == null)
            {
                return false;
            }
            // The index is taken before removal so the name at the same position can be dropped
            // from _names.
            int idx = _objects.IndexOf(item);
            if (idx > -1)
            {
                _objects.Remove(item);
                _names.RemoveAt(idx);
                return true;
            }
            return false;
        }

        public bool Remove(string itemName)
        {
            // Removes only the first item whose recorded name matches exactly.
            int idx = _names.IndexOf(itemName);
            if (idx > -1)
            {
                _names.RemoveAt(idx);
                _objects.RemoveAt(idx);
                return true;
            }
            return false;
        }

        #region IEnumerable<T> Members

        public IEnumerator<T> GetEnumerator()
        {
            return _objects.GetEnumerator();
        }

        #endregion

        #region IEnumerable Members

        IEnumerator IEnumerable.GetEnumerator()
        {
            return _objects.GetEnumerator();
        }

        #endregion

        public AbstractCollection<T> Clone()
        {
            // Copies through AbstractObject.Clone, which uses CloneHelper.DeepCloneObject, and
            // casts the result back.
            return (AbstractCollection<T>)base.Clone();
        }

        /// <summary>
        /// Child page definition name changed, update the page collection in here, for
        /// examples when user change PageLink property on a KeyDefinition,
        /// update the PageListCollection's object name map.
        /// </summary>
        /// <param name="e"></param>
        protected override void BeforeChildNameChange(NameChangeEventArgs e)
        {
            if (e.ChangedObject != null)
            {
                // Finds the child with List.IndexOf and rewrites its recorded name before
                // AbstractObject.Name stores the new value. A child that is not in this collection
                // is ignored.
                int idx = _objects.IndexOf((T)e.ChangedObject);
                if (idx > -1)
                {
                    _names[idx] = e.NewName;
                }
            }
        }
        IEnumerator<T> IEnumerable<T>.GetEnumerator()
        {
            return _objects.GetEnumerator();
        }

        [Browsable(false)]
        public static bool IsSynchronized
        {
            get
            {
                return false;
            }
        }

        [Browsable(false)]
        public object SyncRoot
        {
            get
            {
                // SyncRoot is the collection itself; this class does no locking of its own.
                return this;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                try
                {
                    // Each item is disposed and then both lists are emptied. A
                    // NullReferenceException or InvalidCastException ends the loop early and skips
                    // Clear, but base.Dispose still runs afterwards.
                    for (int index = 0; index < Count; index++)
                    {
                        T obj = this[index];
                        obj.Dispose();
                    }
                    Clear();
                }
                catch (NullReferenceException) { }
                catch (InvalidCastException) { }

            }
            base.Dispose(disposing);
        }
    }
}
