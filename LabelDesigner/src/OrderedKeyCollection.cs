/*
 * Pairs an ArrayList of keys, which fixes the order, with a Hashtable that holds the values. Adds
 * and removes update both, so Count and the positions stay in step. A lookup by key goes to the
 * table; a lookup by position first reads the key at that position. Keys, Values and enumeration
 * build fresh lists, so changing the collection inside a foreach does not disturb the loop.
 */
using System;
using System.Collections;

namespace LabelDesigner
{
    /// <summary>
    /// Dictionary that keeps its entries in the order they were added. Entries are read by key or
    /// by position; enumerating gives DictionaryEntry items in that order. Adding a key twice
    /// throws DuplicateKeyException.
    /// </summary>
    [Serializable]
    public class OrderedKeyCollection : IEnumerable
    {
        private ArrayList keys = new ArrayList();
        private Hashtable table = new Hashtable();

        public void Add(object key, object value)
        {
            // A null key throws ArgumentNullException here, before either list has changed.
            if (table.ContainsKey(key))
            {
                throw new DuplicateKeyException(Convert.ToString(key, System.Globalization.CultureInfo.InvariantCulture));
            }

            keys.Add(key);
            table.Add(key, value);
        }

        /// <summary>
        /// An int argument binds to the positional indexer below, so an int key must be passed
        /// typed as object.
        /// </summary>
        public object this[object key]
        {
            // A null key reads as null here, where the Hashtable would throw.
            get { return key == null ? null : table[key]; }
            set
            {
                if (table.ContainsKey(key))
                {
                    table[key] = value;
                }
                else
                {
                    // A new key goes to the end of the order; replacing the value of an existing
                    // key keeps its position.
                    Add(key, value);
                }
            }
        }

        /// <summary>
        /// Value at the position; null when there is none (callers check for null).
        /// </summary>
        public object this[int index]
        {
            get { return index >= 0 && index < keys.Count ? table[keys[index]] : null; }
            // The setter has no range check, so a bad index throws ArgumentOutOfRangeException
            // from the ArrayList.
            set { table[keys[index]] = value; }
        }

        public bool Contains(object key)
        {
            return key != null && table.ContainsKey(key);
        }

        public void Remove(object key)
        {
            if (table.ContainsKey(key))
            {
                table.Remove(key);
                // ArrayList.Remove searches by Equals, so removing takes time in proportion to
                // Count.
                keys.Remove(key);
            }
        }

        public void Clear()
        {
            keys.Clear();
            table.Clear();
        }

        public int Count
        {
            get { return keys.Count; }
        }

        public ICollection Keys
        {
            // The clone is a copy, so changing it leaves the order of the collection unchanged.
            get { return (ArrayList)keys.Clone(); }
        }

        public ICollection Values
        {
            get
            {
                ArrayList values = new ArrayList(keys.Count);
                foreach (object key in keys)
                {
                    values.Add(table[key]);
                }
                return values;
            }
        }

        public IEnumerator GetEnumerator()
        {
            ArrayList entries = new ArrayList(keys.Count);
            foreach (object key in keys)
            {
                entries.Add(new DictionaryEntry(key, table[key]));
            }
            return entries.GetEnumerator();
        }
    }
}
