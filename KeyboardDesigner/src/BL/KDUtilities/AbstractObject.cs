using System;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// Base for designer objects. It holds a name and a parent link, raises property-change events
    /// that can bubble to the parent, and supports event suspension, deep cloning and disposal. The
    /// handler fields are NonSerialized, so serialization does not write the subscribers.
    /// </summary>
    [Serializable]
    internal abstract class AbstractObject : ICloneable, IDisposable
    {
        private string m_name = string.Empty;
        [NonSerialized]
        private EventHandler<ObjectPropertyChangedEventArgs> _propChangeHandler = null;

        [NonSerialized]
        private EventHandler<ObjectPropertyChangedEventArgs> _HolderpropChangeHandler = null;

        [NonSerialized]
        private EventHandler<ObjectPropertyChangedEventArgs> _afterPropChangeHandler = null;

        [NonSerialized]
        private EventHandler<ObjectPropertyChangedEventArgs> _HolderafterPropChangeHandler = null;
        /// <summary>
        /// allow detection for property revert, for example: color picker
        /// </summary>
        public event EventHandler<ObjectPropertyChangedEventArgs> PropertyChanged
        {
            // Duplicates are matched with Delegate.Equals, which compares target and method. The
            // same method on the same instance subscribed twice is therefore called once per
            // change.
            add
            {
                // Prevent adding the same handler more than once
                if (_propChangeHandler != null)
                {
                    Delegate[] handlers = _propChangeHandler.GetInvocationList();
                    foreach (Delegate hd in handlers)
                    {
                        if ((hd != null) && (hd.Equals(value)))
                        {
                            return;
                        }
                    }
                }
                _propChangeHandler += value;
            }
            remove
            {
                _propChangeHandler -= value;
            }
        }
        /// <summary>
        /// Blueprint objects have the option of firing an event after the property has been changed, classes like
        /// KeyboardDefinition, PageDefinition and KeyDefinition.
        /// </summary>
        public event EventHandler<ObjectPropertyChangedEventArgs> AfterPropertyChanged
        {
            add
            {
                // Prevent adding the same handler more than once
                if (_afterPropChangeHandler != null)
                {
                    Delegate[] handlers = _afterPropChangeHandler.GetInvocationList();
                    foreach (Delegate hd in handlers)
                    {
                        if ((hd != null) && (hd.Equals(value)))
                        {
                            return;
                        }
                    }
                }
                _afterPropChangeHandler += value;
            }
            remove
            {
                _afterPropChangeHandler -= value;
            }
        }
        /// <summary>
        /// Moves both handler lists into holders. A second call while suspended finds both lists
        /// empty and returns, so the saved handlers are not overwritten. While suspended,
        /// OnPropertyChange finds no local handler and passes the change on to Parent.
        /// </summary>
        public void SuspandEvents()
        {
            if (_propChangeHandler == null && _afterPropChangeHandler == null)
            {
                return;
            }
            _HolderpropChangeHandler = _propChangeHandler;
            _HolderafterPropChangeHandler = _afterPropChangeHandler;

            _propChangeHandler = null;
            _afterPropChangeHandler = null;
        }
        /// <summary>
        /// Handlers subscribed during suspension are replaced by the saved ones. If nothing was
        /// saved, they stay.
        /// </summary>
        public void ResumeEvents()
        {
            if (_HolderafterPropChangeHandler == null && _HolderpropChangeHandler == null)
            {
                return;
            }
            _propChangeHandler = _HolderpropChangeHandler;
            _afterPropChangeHandler = _HolderafterPropChangeHandler;

            _HolderpropChangeHandler = null;
            _HolderafterPropChangeHandler = null;
        }
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.Description("Name of the Object to be used in building up the criteria.")]
        [System.ComponentModel.Category("General")]
        public string Name
        {
            get
            {
                return m_name;
            }
            set
            {
                if (m_parent != null)
                {
                    m_parent.BeforeChildNameChange(new NameChangeEventArgs(this, value, false));
                }
                m_name = value;
            }
        }

        private AbstractObject m_parent;
        [System.ComponentModel.Category("General")]
        [System.ComponentModel.Description("Parent of this object.")]
        [System.ComponentModel.Browsable(false)]
        public AbstractObject Parent
        {
            get
            {
                return m_parent;
            }
            set
            {
                m_parent = value;
            }
        }

        /// <summary>
        /// Returns whether the change is cancelled. Equal non-null values raise nothing and return
        /// true: old 5 and new 5 give true with no event. A null on either side always raises. A
        /// local handler answers alone; only without one is the parent asked. With neither, the
        /// result is false.
        /// </summary>
        protected bool OnPropertyChange(AbstractObject obj, string name, object oldValue, object newValue)
        {
            if (oldValue != null && newValue != null)
            {
                if (oldValue.Equals(newValue))
                {
                    return true;
                }
            }
            if (_propChangeHandler != null)
            {
                ObjectPropertyChangedEventArgs e = new ObjectPropertyChangedEventArgs(name, oldValue, newValue, false);
                _propChangeHandler(obj, e);
                return e.Cancel;
            }
            if (m_parent != null)
            {
                return m_parent.OnPropertyChange(obj, name, oldValue, newValue);
            }
            return false;
        }
        /// <summary>
        /// Tells a parent that holds its children by name that a child is about to be renamed.
        /// </summary>
        protected virtual void BeforeChildNameChange(NameChangeEventArgs e)
        {
        }
        /// <summary>
        /// Unlike OnPropertyChange, this notifies the local handlers and then always continues up
        /// the parent chain.
        /// </summary>
        protected void OnAfterPropertyChange(AbstractObject obj, string name, object oldValue, object newValue)
        {
            if (_afterPropChangeHandler != null)
            {
                _afterPropChangeHandler(obj, new ObjectPropertyChangedEventArgs(name, oldValue, newValue, false));
            }

            if (m_parent != null)
            {
                m_parent.OnAfterPropertyChange(obj, name, oldValue, newValue);
            }
        }

        /// <summary>
        /// Moves rather than shares the handlers: afterwards this object has none, and any handlers
        /// obj had are replaced. Suspended handlers in the holders are not moved.
        /// </summary>
        public void TransferHandlers(AbstractObject obj)
        {
            if (obj == null)
            {
                return;
            }
            obj._propChangeHandler = _propChangeHandler;
            obj._afterPropChangeHandler = _afterPropChangeHandler;

            _afterPropChangeHandler = null;
            _propChangeHandler = null;
        }

        #region ICloneable Members

        public virtual object Clone()
        {
            return CloneHelper.DeepCloneObject(this);
        }

        #endregion

        #region IDisposable Members

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// virtual method to be overridded by derived classes to release their own unmanaged resources. All derived classes
        /// can override this method.
        /// On overriden version of this method, make sure to call the base.Dispose(), and explicitly dispose
        /// any objects, if any, that implement IDisposable.
        /// You can call this method either from the client or the destructor.
        /// If called from the Destructor, disposing will be false.
        /// </summary>
        /// <param name="disposing">true if called from client, false if called from destructor.</param>
        protected virtual void Dispose(bool disposing)
        {
            // Clearing the parent stops bubbled notifications at this object. When disposing is
            // false, these fields are left alone.
            if (disposing)
            {
                // Free other state (managed objects). Classes like KeyboardDefinition, PageDefinition and KeyDefinition contain
                // a list of properties whose values need to be made null.
                _propChangeHandler = null;
                _afterPropChangeHandler = null;
                m_parent = null;
            }
        }

        #endregion

        ~AbstractObject()
        {
            Dispose(false);
        }

    }
}
