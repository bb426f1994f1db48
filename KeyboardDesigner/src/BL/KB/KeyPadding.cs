/*
 * Holds the four non-negative padding sides of a keyboard key and exposes them to a property grid.
 * Each side setter rejects negative input and reports a real change to the subscribed handler
 * before storing it. The All property sets every side at once, but when the owning keyboard can be
 * reached it writes only the sides whose padding properties that keyboard marks visible. The
 * owning key comes from the constructor argument or, failing that, from the subscribed handler's
 * target, and the keyboard is found through that key. Property descriptors are wrapped once and
 * cached for the grid.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL.KB
{
    [Serializable]
    internal class KeyPadding : ICloneable, IDisposable, ICustomTypeDescriptor
    {
        /// <summary>
        /// The subscriber; its Target also serves as the way back to the owning key.
        /// </summary>
        private EventHandler<ObjectPropertyChangedEventArgs> valueChangehandler;

        [Browsable(false)]
        public KeyboardKey ParentKey
        {
            // Yields a key only when the handler is an instance method on a KeyboardKey; a static
            // handler or one on another object gives null.
            get { return valueChangehandler != null ? valueChangehandler.Target as KeyboardKey : null; }
        }

        public event EventHandler<ObjectPropertyChangedEventArgs> OnValueChange
        {
            add
            {
                // Assigning rather than combining means each add replaces the previous subscriber
                // instead of joining it.
                valueChangehandler = value;
            }
            remove
            {
                // Removing with null clears the subscriber outright.
                if (value == null)
                    valueChangehandler = null;
                else
                    valueChangehandler -= value;
            }
        }

        #region Constructors

        private KeyPadding(KeyboardKey referenceKey)
        {
            // Every public constructor chains here, so the reference key is stored before any side
            // is set; the All setter used by the next constructor needs it to find the keyboard.
            m_ReferenceKey = referenceKey;
        }

        public KeyPadding(int allValue, KeyboardKey referenceKey)
            : this(referenceKey)
        {
            // Goes through the All setter, so with a reachable keyboard only visible sides take
            // allValue and hidden ones stay 0; a negative allValue leaves all sides 0.
            All = allValue;
        }

        public KeyPadding(KeyPadding paddingToCopy, KeyboardKey referenceKey)
            : this(referenceKey)
        {
            // A null source leaves all four sides at 0. No handler is attached yet, so these
            // assignments raise no event.
            if (paddingToCopy != null)
            {
                Left = paddingToCopy.Left;
                Right = paddingToCopy.Right;
                Top = paddingToCopy.Top;
                Bottom = paddingToCopy.Bottom;
            }
        }

        public KeyPadding(int left, int top, int right, int bottom, KeyboardKey referenceKey)
            : this(referenceKey)
        {
            Left = left;
            Right = right;
            Top = top;
            Bottom = bottom;
        }

        #endregion

        #region Public Properties

        [KDPropertyMapping("padding", "left")]
        [Browsable(true)]
        [DisplayName("LEFT")]
        [TypeConverter(typeof(DisplayUnitConverter))]
        public int Left
        {
            get { return _left; }
            set
            {
                // A negative value is replaced by the current value, so the change test below
                // fails and nothing is stored or raised; e.g. with Left at 5, setting -3 leaves 5
                // and fires no event.
                if (value < 0)
                    value = _left;

                if (_left != value)
                {
                    // The handler runs before the field changes, so during the call the getter
                    // still returns the old value, while the old and new values are passed in the
                    // event args.
                    if (valueChangehandler != null)
                        valueChangehandler(this,
                                           new ObjectPropertyChangedEventArgs("Left", _left, value, false));
                    _left = value;
                }
            }
        }

        [KDPropertyMapping("padding", "top")]
        [TypeConverter(typeof(DisplayUnitConverter))]
        [DisplayName("TOP")]
        [Browsable(true)]
        public int Top
        {
            get { return _top; }
            set
            {
                if (value < 0)
                    value = _top;

                if (_top != value)
                {
                    if (valueChangehandler != null)
                        valueChangehandler(this,
                                           new ObjectPropertyChangedEventArgs("Top", _top, value, false));
                    _top = value;
                }
            }
        }

        [KDPropertyMapping("padding", "right")]
        [Browsable(true)]
        [DisplayName("RIGHT")]
        [TypeConverter(typeof(DisplayUnitConverter))]
        public int Right
        {
            get { return _right; }
            set
            {
                if (value < 0)
                    value = _right;

                if (_right != value)
                {
                    if (valueChangehandler != null)
                        valueChangehandler(this,
                                           new ObjectPropertyChangedEventArgs("Right", _right, value, false));
                    _right = value;
                }
            }
        }

        [KDPropertyMapping("padding", "bottom")]
        [Browsable(true)]
        [DisplayName("BOTTOM")]
        [TypeConverter(typeof(DisplayUnitConverter))]
        public int Bottom
        {
            get { return _bottom; }
            set
            {
                if (value < 0)
                    value = _bottom;

                if (_bottom != value)
                {
                    if (valueChangehandler != null)
                        valueChangehandler(this,
                                           new ObjectPropertyChangedEventArgs("Bottom", _bottom, value, false));
                    _bottom = value;
                }
            }
        }

        [KDPropertyMapping("padding", "left")]
        [KDPropertyMapping("padding", "top")]
        [KDPropertyMapping("padding", "right")]
        [KDPropertyMapping("padding", "bottom")]
        [Browsable(true)]
        [DisplayName("ALL")]
        [TypeConverter(typeof(DisplayUnitConverter))]
        public int All
        {
            // Returns the shared value when all four sides match and -1 otherwise, e.g. 3,3,3,3
            // gives 3 but 3,4,3,3 gives -1; -1 can't be a real side because the setters never
            // store negatives.
            get { return _left == _right && _top == _bottom && _left == _top ? _left : -1; }
            set
            {
                // Negative input is ignored, which also keeps a -1 read from a mixed padding from
                // being written back.
                if (value < 0) return;

                var pKeyboard = GetKeyboard();
                // The event fires only when the combined value changes, but the sides below are
                // written either way.
                if (All != value)
                {
                    if (valueChangehandler != null)
                        valueChangehandler(this, new ObjectPropertyChangedEventArgs("All", All, value, false));
                }

                // Without a keyboard every side takes the value; with one, only visible sides do,
                // e.g. sides 2,2,2,2 with right hidden and value 4 give 4,4,2,4, after which All
                // reads -1.
                if (pKeyboard == null)
                    _left = _right = _top = _bottom = value;
                else
                {
                    if (pKeyboard.Properties.IsPropertyVisible("padding", "left"))
                        _left = value;
                    if (pKeyboard.Properties.IsPropertyVisible("padding", "right"))
                        _right = value;
                    if (pKeyboard.Properties.IsPropertyVisible("padding", "top"))
                        _top = value;
                    if (pKeyboard.Properties.IsPropertyVisible("padding", "bottom"))
                        _bottom = value;
                }
            }
        }

        #endregion

        #region Public Methods

        KeyboardDocument GetKeyboard()
        {
            // Caches the key found through the handler, so later calls keep it even after the
            // subscriber is removed.
            if (m_ReferenceKey == null)
                m_ReferenceKey = ParentKey;
            return m_ReferenceKey != null ? m_ReferenceKey.ParentKeyboard : null;
        }

        public override string ToString()
        {
            return
                _left.ToString("0.####", KDGlobal.FormatProvider) + ", " +
                _top.ToString("0.####", KDGlobal.FormatProvider) + ", " +
                _right.ToString("0.####", KDGlobal.FormatProvider) + ", " +
                _bottom.ToString("0.####", KDGlobal.FormatProvider);
        }

        public override bool Equals(object obj)
        {
            if (obj == null)
                return false;
            // Requires the exact type, so a subclass instance is never equal.
            if (obj.GetType() != typeof(KeyPadding))
                return false;
            var pPadding = (KeyPadding)obj;
            // All is derived from the four sides, so this check rejects only cases the side checks
            // below would also reject.
            if (All != pPadding.All)
                return false;
            if (Left != pPadding.Left)
                return false;
            if (Top != pPadding.Top)
                return false;
            if (Right != pPadding.Right)
                return false;
            if (Bottom != pPadding.Bottom)
                return false;
            return true;
        }

        public override int GetHashCode()
        {
            return base.GetHashCode();
        }

        public object Clone()
        {
            // Copies the four sides and the reference key but not the subscriber, so the clone
            // raises no events until something subscribes.
            return new KeyPadding(this, m_ReferenceKey);
        }

        public void Dispose()
        {
            // After this ParentKey returns null, and GetKeyboard falls back to whatever key it
            // cached earlier, if any.
            valueChangehandler = null;
            GC.SuppressFinalize(this);
        }

        #endregion

        #region ICustomTypeDescriptor

        public AttributeCollection GetAttributes()
        {
            return TypeDescriptor.GetAttributes(this, true);
        }

        public string GetClassName()
        {
            return TypeDescriptor.GetClassName(this, true);
        }

        public string GetComponentName()
        {
            return TypeDescriptor.GetComponentName(this, true);
        }

        public TypeConverter GetConverter()
        {
            return TypeDescriptor.GetConverter(this, true);
        }

        public EventDescriptor GetDefaultEvent()
        {
            return TypeDescriptor.GetDefaultEvent(this, true);
        }

        public PropertyDescriptor GetDefaultProperty()
        {
            return TypeDescriptor.GetDefaultProperty(this, true);
        }

        public object GetEditor(Type editorBaseType)
        {
            return TypeDescriptor.GetEditor(this, editorBaseType, true);
        }

        public EventDescriptorCollection GetEvents(Attribute[] attributes)
        {
            return TypeDescriptor.GetEvents(this, attributes, true);
        }

        public EventDescriptorCollection GetEvents()
        {
            return TypeDescriptor.GetEvents(this, true);
        }

        public PropertyDescriptorCollection GetProperties(Attribute[] attributes)
        {
            // The attribute filter is ignored; the same cached set is returned.
            return GetProperties();
        }

        public PropertyDescriptorCollection GetProperties()
        {
            // Built once per instance; each default descriptor is wrapped in a
            // KeyPaddingPropertyDescriptor bound to this padding.
            if (_properties == null)
            {
                _properties = new PropertyDescriptorCollection(null);
                var pDesc = TypeDescriptor.GetProperties(this, true);
                foreach (PropertyDescriptor p in pDesc)
                    _properties.Add(new KeyPaddingPropertyDescriptor(p, this));
            }
            return _properties;
        }

        public object GetPropertyOwner(PropertyDescriptor pd)
        {
            return this;
        }

        #endregion

        #region Instance Variables

        /// <summary>
        /// Not serialized, so after deserialization the keyboard is reached only through ParentKey.
        /// </summary>
        [NonSerialized]
        private KeyboardKey m_ReferenceKey;
        int _left;
        int _top;
        int _right;
        int _bottom;

        #endregion

        /// <summary>
        /// Lazily filled by GetProperties and not serialized, so a deserialized instance rebuilds
        /// it on first request.
        /// </summary>
        [NonSerialized]
        PropertyDescriptorCollection _properties;
    }
}
