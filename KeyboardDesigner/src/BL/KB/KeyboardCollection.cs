/*
 * An abstract, serializable container holds a list of keyboard designs built from one required
 * template, tracks which design is current, and exposes them through the IKeyboard members.
 * Designs enter through AddDesign, which asks the template for a fresh keyboard, resets its layout
 * to default rows and columns and forwards its property changes, or through AddDesignDirect, which
 * only sets parent and capability on the given keyboard. SetCurrentDesign switches the active
 * design, handing handlers from the old one to the new one. Dirty and ValidateForSave both look at
 * every design.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.BL.KB
{
	[Serializable]
	abstract class KeyboardCollection : AbstractObject, IKeyboard
	{
		readonly List<KeyboardDocument> _designs = new List<KeyboardDocument>();
		 private readonly long _id;
        private string fileName = string.Empty;
		public long ID
		{
			get{return _id;}
		}

		private string _type;

        public string Type {
            get { return _type; }
            set { _type = value; }
        }

        KeyboardTemplate _template;

        public KeyboardTemplate Template
		{
			get { return _template; }
		}

		protected string Name
		{
			get
			{
				return base.Name;
			}

			set
			{
				base.Name = value;
			}
		}

		/// <summary>
		/// Throws KDException when template is null, so Template can be relied on until Dispose
		/// clears it.
		/// </summary>
		protected KeyboardCollection(string name, long id, KeyboardTemplate template)
		{
			if (template == null)
				throw new KDException(this.GetType().Name + "::cctor","Template is null");
			Name = name;
			_id = id;
			_template = template;
			
		}
				
		/// <summary>
		/// Does nothing for null or for a design not in this collection; otherwise the parent link
		/// is cleared before removal.
		/// </summary>
		protected void RemoveDesign(KeyboardDocument designToRemove)
		{
			if (designToRemove == null)
				return;
			if (!_designs.Contains(designToRemove))
				return;
			designToRemove.Parent = null;
			_designs.Remove(designToRemove);
		}
		/// <summary>
		/// The subscription re-raises each design property change as a change of this collection,
		/// keeping the old and new values.
		/// </summary>
		protected KeyboardDocument AddDesign(string name, long reference)
		{
			KeyboardDocument tmpKeyboard = Template.GetKeyboard();
			tmpKeyboard.KeyboardKeyLayout.Columns = tmpKeyboard.KeyboardKeyLayout.DefaultColumns ;
			tmpKeyboard.KeyboardKeyLayout.Rows = tmpKeyboard.KeyboardKeyLayout.DefaultRows ;
			tmpKeyboard.Parent = this;
			tmpKeyboard.PropertyChanged += new EventHandler<ObjectPropertyChangedEventArgs>(tmpKeyboard_PropertyChanged);
			tmpKeyboard.Name = name;
			tmpKeyboard.KeyboardReference = reference;
			tmpKeyboard.SetCapability(Template.Capability.FileName);
			_designs.Add(tmpKeyboard);
			return tmpKeyboard;
			
		}

        void tmpKeyboard_PropertyChanged(object sender, ObjectPropertyChangedEventArgs e)
        {
            this.OnPropertyChange(this, e.PropertyName, e.OldValue, e.Value);

        }

		/// <summary>
		/// Unlike AddDesign, this neither subscribes to property changes nor resets the layout, and
		/// it does not check whether the keyboard is already in the list.
		/// </summary>
		public KeyboardDocument AddDesignDirect(KeyboardDocument keyboard)
		{
			keyboard.SetCapability(Template.Capability.FileName);
			keyboard.Parent =this;
			_designs.Add(keyboard);
			return keyboard;
		}

		KeyboardDocument _currentDesign;
		protected IList<KeyboardDocument> AllDesigns
		{
			get {return _designs; }	
		}

		protected KeyboardDocument CurrentDesign
		{
			get { return _currentDesign; }
		}

		/// <summary>
		/// Returns true only when doc is in the list and differs from the current design. Example:
		/// with A current, passing B from the list moves A's handlers to B, arranges B and returns
		/// true; passing B again returns false, and so does passing a keyboard not in the list.
		/// </summary>
		public bool SetCurrentDesign(KeyboardDocument doc)
		{
            if (doc != null && _currentDesign != null)
            {
                if (_currentDesign.Equals(doc))
                    return false;
            }
			KeyboardDocument tmpKeyboard = _currentDesign;
			if (_designs.Contains(doc))
			{
				_currentDesign = doc;
				if (tmpKeyboard != null)
				{
					// The previous design's handlers are handed over before the new design is
					// arranged.
					tmpKeyboard.TransferHandlers(_currentDesign);
				}

				if (_currentDesign != null)
					KeyboardManager.ArrangeKeyboard(_currentDesign);
				
				return true;
			}
			return false;
		}

		bool _dirty;

        [NonSerialized]
        private FormKeyboardDesigner mainForm;

        [Browsable(false)]
        public FormKeyboardDesigner MainForm
        {
            get { return mainForm; }
            set { mainForm = value; }
        }

		/// <summary>
		/// Every design is disposed before the list is cleared, then the current design and
		/// template references are dropped.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				foreach (var keyboardDocument in _designs)
				{
					keyboardDocument.Dispose();
				}
				
                _designs.Clear();
			
				_currentDesign = null;
				_template = null;
			}
			base.Dispose(disposing);
		}

		public event EventHandler NameChanged;
        /// <summary>
        /// Falls back to a new empty list when no design is current, so this branch never yields
        /// null.
        /// </summary>
        public IList<KeyboardKey> SelectedItems { get { return _currentDesign == null ? new List<KeyboardKey>() : _currentDesign.SelectedKeys; } }

        public KeyboardDocument GetKeyboardToRender()
        {
            return _currentDesign;
        }

		public abstract void SaveKeyboard();

		#region IKeyboard Members
		/// <summary>
		/// A null or empty file name marks the collection as not yet saved.
		/// </summary>
		public bool IsNew
		{
			get
			{
				if (fileName == null)
					return true;
				return fileName.Length < 1;
			}
		}
        [Browsable(false)]
		public string KeyboardName
		{
			get
			{
				return this.Name;
			}
			set
			{
				this.Name = value;
				if (NameChanged != null)
                    NameChanged(this, EventArgs.Empty);
			}
		}

        [Browsable(false)]
        public bool Dirty
        {
            // Reads true if the collection's own flag is set or any design is dirty; setting false
            // clears only the own flag, so it can still read true afterwards.
            get
            {
                if (_dirty)
                    return true;
                
                foreach (KeyboardDocument doc in this._designs)
                {
                    if (doc.Dirty)
                        return true;
                    
                }

                return false;
            }
            set { _dirty = value; }
        }

        [Browsable(false)]
        public string FileName
        {
            get { return fileName; }
            set { fileName = value; }
        }
        


		/// <summary>
		/// Returns the first failing design's result unchanged; with no designs, or all passing, it
		/// reports success.
		/// </summary>
		public LoadResult<KeyboardDocument> ValidateForSave()
		{
			
			foreach (KeyboardDocument doc in this._designs)
			{
				LoadResult<KeyboardDocument> tmp = doc.ValidateForSave();
				if (!tmp.Success)
					return tmp;
			}

			return new LoadResult<KeyboardDocument>(true, null, string.Empty);
		}
			

		[Browsable(false)]
		public ReadOnlyCollection<KeyboardDocument> Designs
		{
			// Wraps the live list, so later adds and removes show through while callers cannot
			// modify it.
			get { return new ReadOnlyCollection<KeyboardDocument>(_designs); }
		}

		#endregion






		#region IKeyboard Members

        [Browsable(false)]
		public abstract string NameString
		{
			get;
		}

        [Browsable(false)]
		public abstract string ReferenceString
		{
			get;
		}

        [Browsable(false)]
		public abstract KDKeyboardType KeyboardType
		{
			get;
		}
		#endregion

		#region IKeyboard Members


        /// <summary>
        /// Capability for this Keyboard.
        /// </summary>
        public Capability Capability
        {
            get
            {
                // Template is null after Dispose, so Capability is null then.
                if (this.Template == null)
                    return null;
                return this.Template.Capability;
            }
        }

		#endregion
	}
}
