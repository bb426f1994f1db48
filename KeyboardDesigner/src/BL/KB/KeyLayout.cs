/*
 * Holds the grid settings for a keyboard's keys (row and column counts with their defaults, key
 * size, gaps, shape and a set flag) and reports changes through PropertyChanged. Every setter
 * raises the event before it stores the new value, and it raises it even when the value is
 * unchanged. Clone builds a fresh instance with copied values and no subscribers. Equals compares
 * the live settings but ignores the default counts, and GetHashCode sums the numeric ones.
 */
#region Using directives

using System;

#endregion

namespace KeyboardDesigner.BL.KB
{
    [Serializable]
    internal class KeyLayout : ICloneable
    {
        #region Data Members

        /// <summary>
        /// Subscribers are kept in a NonSerialized delegate field, so a deserialized layout starts
        /// with no listeners and they have to be attached again.
        /// </summary>
        public event EventHandler PropertyChanged
        {
            add { propChangeHandler += value; }
            remove { propChangeHandler -= value; }
        }

        private bool _set;
        private int _columns;
        private int _defaultColumns;
        private int _rows;
        private int _defaultRows;
        private float _horizontalGap;
        private float _verticalGap;
        private float _height;
        private float _width;
        private KeyShape _keyshape;

        [NonSerialized]
        private EventHandler propChangeHandler;
        #endregion

        #region Accessors

        public bool Set
        {
            get
            {
                return _set;
            }
            set
            {
                // The event fires before the field changes, so handlers still see the old value.
                RaisePropertyChange();
                _set = value;
            }
        }

        /// <summary>
        /// Width, Height and the gaps are floats compared with == in Equals, so a NaN in any of
        /// them makes a layout unequal even to itself.
        /// </summary>
        public float Width
        {
            get
            {
                return _width;
            }
            set
            {
                RaisePropertyChange();
                _width = value;
            }
        }

        public float Height
        {
            get
            {
                return _height;
            }
            set
            {
                RaisePropertyChange();
                _height = value;
            }
        }

        public float VerticalGap
        {
            get
            {
                return _verticalGap;
            }
            set
            {
                RaisePropertyChange();
                _verticalGap = value;
            }
        }

        public int Rows
        {
            get
            {
                return _rows;
            }
            // No range check is made, so zero or negative row counts are stored as given. The same
            // holds for the other setters.
            set
            {
                RaisePropertyChange();
                _rows = value;
            }
        }

        public int DefaultRows
        {
            get
            {
                return _defaultRows;
            }
            set
            {
                RaisePropertyChange();
                _defaultRows = value;
            }
        }

        public float HorizontalGap
        {
            get
            {
                return _horizontalGap;
            }
            set
            {
                RaisePropertyChange();
                _horizontalGap = value;
            }
        }

        public int Columns
        {
            get
            {
                return _columns;
            }
            set
            {
                RaisePropertyChange();
                _columns = value;
            }
        }

        public int DefaultColumns
        {
            get
            {
                return _defaultColumns;
            }
            set
            {
                RaisePropertyChange();
                _defaultColumns = value;
            }
        }

        public KeyShape Keyshape
        {
            get
            {
                return _keyshape;
            }
            set
            {
                RaisePropertyChange();
                _keyshape = value;
            }
        }

        #endregion

        /// <summary>
        /// The event carries EventArgs.Empty and no property name, so a handler can't tell which
        /// setting changed. Because it runs before the field is written, a handler that reads the
        /// layout sees the previous value.
        /// </summary>
        private void RaisePropertyChange()
        {
            if (propChangeHandler != null)
                propChangeHandler(this, EventArgs.Empty);
        }

        private KeyLayout ClonePrivate()
        {
            // Values are copied through the public setters, so each assignment raises the new
            // instance's own event. With no subscribers yet, those calls do nothing.
            KeyLayout l = new KeyLayout();
            l.Columns = this.Columns;
            l.DefaultColumns = this.DefaultColumns;
            l.Height = this.Height;
            l.HorizontalGap = this.HorizontalGap;
            l.Keyshape = this.Keyshape;
            l.Rows = this.Rows;
            l.DefaultRows = this.DefaultRows;
            // Every setter raises PropertyChanged on the new copy, but no handler is attached yet.
            // Handlers are never copied.
            l.Set = this.Set;
            l.VerticalGap = this.VerticalGap;
            l.Width = this.Width;
            return l;
        }


        #region Clonable
        /// <summary>
        /// Returns a new KeyLayout typed as object, so callers must cast the result.
        /// </summary>
        public object Clone()
        {
            return ClonePrivate();
        }
        #endregion //Clonabe
        #region Equatable
        public override bool Equals(object obj)
        {
            if (obj == null)
                return false;
            // The as-cast also accepts derived types, and such an object is compared on these
            // fields alone.
            KeyLayout other = obj as KeyLayout;
            if (other == null)
                return false;

            // DefaultColumns and DefaultRows are left out, so layouts that differ only in their
            // defaults compare equal.
            return  other.Columns == this.Columns &&
                other.Height == this.Height &&
                other.HorizontalGap == this.HorizontalGap &&
                other.Set == this.Set &&
                other.Keyshape == this.Keyshape &&
                other.Rows == this.Rows &&
                other.VerticalGap == this.VerticalGap &&
                other.Width == this.Width;
        }

        /// <summary>
        /// Example: 4 columns, 3 rows, width 10.5, height 20.25 and gaps of 1.25 each sum to 40.25,
        /// which the cast truncates to 40. Set and Keyshape don't enter the sum, so layouts that
        /// differ only in those still hash alike.
        /// </summary>
        public override int GetHashCode()
        {
            // This sum is truncated to int and leaves out the same fields as Equals, so equal
            // layouts always hash alike.
            return ((int)(this.Columns + this.Height + this.HorizontalGap + this.Rows + this.VerticalGap + this.Width));
        }
        #endregion //Equatable
    }
}
