using DormeTo.Utilities.Controls.Renderer;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Reflection;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Renderer;
using ColorConverter = KeyboardDesigner.BL.KDUtilities.ColorConverter;

namespace KeyboardDesigner.BL.KB
{
	/// <summary>
	/// The keyboard key object
	/// </summary>
	[Serializable]
	internal class KeyboardKey : AbstractObject, ICustomTypeDescriptor, IComparable, IComparable<KeyboardKey>
	{
		int _cornerradius;
		string _mediaId = string.Empty;//Its a ID of a media from which we have to fetch the image
		string _backgroundimage = string.Empty;//key image
		string _dynamicReference = string.Empty;
		OperationData _operationData;
		string _keylettar1 = string.Empty;//top left
		string _keylettar2 = string.Empty;//top right
		string _keylettar3 = string.Empty;//bottom right
		string _keylettar4 = string.Empty;//bottom left
		string _soundfile = string.Empty;
		bool _isenabled = true;
		int _width = 1;
		string _keytext = string.Empty;
        string _plunumber = string.Empty;//plu number, displayed in bottom right
		string _styleId = "0";
		KeyTextAlignment _alignment = KeyTextAlignment.MIDDLEMIDDLE;
		KeyPadding _padding = new KeyPadding(0, null);
		KeyBackImageLayout _backgroundimagelayout;
		KeyGradientStyle _gradientStyle;
		KeyBorderStyle _borderStyle = KeyBorderStyle.SOLID;
		Color _fillcolour = Color.White;
		Color _fillgradientcolour = Color.Gray;
		Color _textcolor = Color.Black;
		Color _keyBorderColor = Color.Black;
		Rectangle _curRectPos;
		bool _savedSelection;
		Font _textfont = new Font("Arial", 29, FontStyle.Bold);
		Point _letter_1 = new Point(0, 0);
		Point _letter_2 = new Point(0, 0);
		Point _letter_3 = new Point(0, 0);
		Point _letter_4 = new Point(0, 0);
		float _line1Width = 0.1f, _line2Width = 0.1f, _line3Width = 0.1f,
			_line4Width = 0.1f;
		Color _line1Color = Color.Black, _line2Color = Color.Black, _line3Color = Color.Black, _line4Color = Color.Black;
		readonly ItemCollection<Item> _contains = new ItemCollection<Item>();
		readonly PositionPointCollection _points = new PositionPointCollection();

		[NonSerialized]
		GraphicsPath _keyPath;

		bool _dirtyPath = true;
		int m_UniqueId;

		[NonSerialized]
		Capability m_capability;

		[NonSerialized]
		PropertyDescriptorCollection _properties;

		OperationData storedOperation;
		string storedOperationPLUText;
		string storedOperationText;

        /// <summary>
        /// Contrstructor for creating new key
        /// </summary>
        /// <param name="position">Position of the key in keyboard</param>
        /// <param name="parent">Parent of this key</param>
		public KeyboardKey(int position, KeyboardDocument parent)
		{
			// Name holds the position as text, because Position, the template lookups and the XML
			// id are all derived from it.
			Name = position.ToString(KDGlobal.FormatProvider);
			ParentKeyboard = parent;
			if (parent != null)
			{
				// UniqueID stays 0 when the key is created without a parent keyboard.
				m_UniqueId = parent.GetUniqueID();
			}
		}

		/// <summary>
		/// Returns a copy of the key
		/// </summary>
		/// <returns>Returns Clonde object.</returns>
		public override object Clone()
		{
			return base.Clone();
		}

		[Browsable(false)]
		public int UniqueID
		{
			get { return m_UniqueId; }
		}

		static System.EventHandler operationChanged;

        /// <summary>
        /// Event to fire when operation of key changes.
        /// </summary>
		public static event EventHandler OperationChanged
		{
			// Lock-free subscribe. It combines the handler into a snapshot of operationChanged and swaps it in
			// with CompareExchange. If another thread changed operationChanged in between, the loop retries with
			// the fresh value, so no concurrent subscription is lost.
			add { EventHandler current = operationChanged; EventHandler snapshot; do { snapshot = current; EventHandler updated = (EventHandler)System.Delegate.Combine(snapshot, value); current = System.Threading.Interlocked.CompareExchange(ref operationChanged, updated, snapshot); } while ((object)current != (object)snapshot); }
			// This mirrors add. The removal is retried until the swap succeeds against an
			// unchanged snapshot of operationChanged.
			remove { EventHandler current = operationChanged; EventHandler snapshot; do { snapshot = current; EventHandler updated = (EventHandler)System.Delegate.Remove(snapshot, value); current = System.Threading.Interlocked.CompareExchange(ref operationChanged, updated, snapshot); } while ((object)current != (object)snapshot); }
		}

        /// <summary>
        /// Position of the key in the key store
        /// </summary>
		[Browsable(false)]
		public int Position
		{
			// Position is parsed back from Name, which the constructor sets from the position
			// number. Giving the key a non-numeric Name makes this getter throw.
			get { return Convert.ToInt32(Name, KDGlobal.FormatProvider); }
		}

        [KDPropertyMapping("text", "letter_1")]
        [Description("LETTER TO BE PRINTED IN THE TOP LEFT OF THE KEY.")]
        [Browsable(true)]
        [DisplayName("LETTER1")]
        [Category("APPEARANCE")]
        public string Letter1
		{
			get { return _keylettar1; }
			set
			{
                // Null is stored as empty, and the letter is cut to at most 2 characters. For
                // example, "ABC" becomes "AB". The change event sees the trimmed value.
                value = value ?? string.Empty;

				if (value.Length > 2)
					value = value.Substring(0, 2);

				//Fire Update event
				if (OnPropertyChange(this, "Letter1", _keylettar1, value))
					return;

				_keylettar1 = value;
			}
		}

        [DisplayName("LETTER2")]
        [KDPropertyMapping("text", "letter_2")]
        [Browsable(true)]
        [Category("APPEARANCE")]
        [Description("LETTER TO BE PRINTED IN THE TOP RIGHT OF THE KEY.")]
        public string Letter2
		{
			get { return _keylettar2; }
			set
			{
                value = value ?? string.Empty;

				if (value.Length > 2)
					value = value.Substring(0, 2);

				//Fire Update event
				if (OnPropertyChange(this, "Letter2", _keylettar2, value))
					return;

				_keylettar2 = value;
			}
		}

        [DisplayName("LETTER3")]
        [Description("LETTER TO BE PRINTED IN THE BOTTOM RIGHT OF THE KEY.")]
        [KDPropertyMapping("text", "letter_3")]
        [Browsable(true)]
        [Category("APPEARANCE")]
        public string Letter3
		{
			get { return _keylettar3; }
			set
			{
                value = value ?? string.Empty;

				if (value.Length > 2)
					value = value.Substring(0, 2);

				//Fire Update event
				if (OnPropertyChange(this, "Letter3", _keylettar3, value))
					return;

				_keylettar3 = value;
			}
		}

        [Browsable(true)]
        [DisplayName("LETTER4")]
        [Description("LETTER TO BE PRINTED IN THE BOTTOM LEFT OF THE KEY.")]
        [KDPropertyMapping("text", "letter_4")]
        [Category("APPEARANCE")]
        public string Letter4
        {
            get { return _keylettar4; }
            set
            {
                value = value ?? string.Empty;

                if (value.Length > 2)
                    value = value.Substring(0, 2);

                //Fire Update event
                if (OnPropertyChange(this, "Letter4", _keylettar4, value))
                    return;

                _keylettar4 = value;
            }
        }

        /// <summary>
        /// Coordinate of letter 1
        /// </summary>
		[Browsable(false)]
		public Point Letter1Points
		{
			get { return _letter_1; }
			set { _letter_1 = value; }
		}

		/// <summary>
		/// Coordinate of letter 2
		/// </summary>
		[Browsable(false)]
		public Point Letter2Points
		{
			get { return _letter_2; }
			set { _letter_2 = value; }
		}

		/// <summary>
		/// Coordinate of letter 3
		/// </summary>
		[Browsable(false)]
		public Point Letter3Points
		{
			get { return _letter_3; }
			set { _letter_3 = value; }
		}

		/// <summary>
		/// Coordinate of letter 4
		/// </summary>
		[Browsable(false)]
		public Point Letter4Points
		{
			get { return _letter_4; }
			set { _letter_4 = value; }
		}

		/// <summary>
		/// Width of line1 of letter 1
		/// </summary>
		[Browsable(false)]
		public float LetterLine1Width
		{
			get { return _line1Width; }
			set { _line1Width = value; }
		}

		/// <summary>
		/// Width of line1 of letter 2
		/// </summary>
		[Browsable(false)]
		public float LetterLine2Width
		{
			get { return _line2Width; }
			set { _line2Width = value; }
		}

		/// <summary>
		/// Width of line1 of letter 3
		/// </summary>
		[Browsable(false)]
		public float LetterLine3Width
		{
			get { return _line3Width; }
			set { _line3Width = value; }
		}

		/// <summary>
		/// Width of line1 of letter 4
		/// </summary>
		[Browsable(false)]
		public float LetterLine4Width
		{
			get { return _line4Width; }
			set { _line4Width = value; }
		}

		/// <summary>
		/// Colour of line1 of letter 1
		/// </summary>
		[Browsable(false)]
		public Color LetterLine1Color
		{
			get { return _line1Color; }
			set { _line1Color = value; }
		}

		/// <summary>
		/// Colour of line1 of letter 2
		/// </summary>
		[Browsable(false)]
		public Color LetterLine2Color
		{
			get { return _line2Color; }
			set { _line2Color = value; }
		}

		/// <summary>
		/// Colour of line1 of letter 3
		/// </summary>
		[Browsable(false)]
		public Color LetterLine3Color
		{
			get { return _line3Color; }
			set { _line3Color = value; }
		}

		/// <summary>
		/// Colour of line1 of letter 4
		/// </summary>
		[Browsable(false)]
		public Color LetterLine4Color
		{
			get { return _line4Color; }
			set { _line4Color = value; }
		}


		/// <summary>
		/// Main text to be displayed
		/// </summary>
        [Browsable(true)]
		[Category("APPEARANCE")]
		[Description("THE TEXT TO PRINT INSIDE THE KEY.")]
		[DisplayName("TEXT")]
		[KDPropertyMapping("text", "main_text")]
		public string Text
		{
			get { return _keytext; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "Text", _keytext, value))
					return;

				_keytext = value;

				OnAfterPropertyChange(this, "Text", _keytext, _keytext);
			}
		}

		/// <summary>
		/// Back Ground Image
		/// </summary>
		[KDPropertyMapping("appearance", "background_image")]
		[Category("APPEARANCE")]
        [Description("THE FILENAME OF THE BACKGROUND IMAGE FOR THE KEY.")]
		[Editor(typeof(FileBrowseEditor), typeof(UITypeEditor))]
		[TypeConverterAttribute(typeof(FileBrowseConverter))]
		[DisplayName("BACKGROUND IMAGE")]
		[Browsable(true)]
		public string BackgroundImage
		{
			get { return _backgroundimage; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "BackgroundImage", _backgroundimage, value))
					return;

				_backgroundimage = value;

				OnAfterPropertyChange(this, "BackgroundImage", _backgroundimage, _backgroundimage);
			}
		}

		/// <summary>
		/// Media id
		/// </summary>
		public string MediaId
		{
			get { return _mediaId; }
		    set { _mediaId = value; }
		}
		/// <summary>
		/// Key text alignment
		/// </summary>
        [Category("APPEARANCE")]
        [Browsable(true)]
        [TypeConverterAttribute(typeof(AlignmentConverter))]
        [EditorAttribute(typeof(AlignmentEditor), typeof(UITypeEditor))]
		[KDPropertyMapping("text", "alignment")]
		[Description("SPECIFIES TEXT ALIGNMENT INSIDE THE KEY.")]
		[DisplayName("TEXT ALIGNMENT")]
		[KDEnumValuePainter(typeof(TextAlignMentEnumPainter))]
		public KeyTextAlignment TextAlignment
		{
			get { return _alignment; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "TextAlignment", _alignment, value))
					return;

				_alignment = value;
			}
		}

		/// <summary>
		/// Image layout
		/// </summary>
        [Browsable(true)]
		[Category("APPEARANCE")]
		[Description("SPECIFIES IMAGE LAYOUT INSIDE THE KEY.")]
		[DisplayName("BACKGROUND IMAGE LAYOUT")]
		[KDPropertyMapping("appearance", "layout")]
        [TypeConverter(typeof(EnumDisplayConverter))]
        [Editor(typeof(EnumDisplayEditor<KeyBackImageLayout>), typeof(UITypeEditor))]
		public KeyBackImageLayout BackgroundImageLayout
		{
			get { return _backgroundimagelayout; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "BackgroundImageLayout", _backgroundimagelayout, value))
					return;

				_backgroundimagelayout = value;
			}
		}

		/// <summary>
		/// Fill color
		/// </summary>
		[EditorAttribute(typeof(UIColorEditor), typeof(UITypeEditor))]
		[Category("APPEARANCE")]
		[Description("ALLOW RGB CODE AND PRESET COLOUR SELECTION.")]
		[DisplayName("COLOUR")]
		[Browsable(true)]
		[TypeConverterAttribute(typeof(ColorConverter))]
		[KDPropertyMapping("appearance", "colour1")]
		public Color Colour
		{
			get { return _fillcolour; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "Colour", _fillcolour, value))
					return;

				_fillcolour = value;
			}
		}

		/// <summary>
		/// Gredient color
		/// </summary>
		[Category("APPEARANCE")]
		[DisplayName("GRADIENT COLOUR")]
		[Browsable(true)]
		[TypeConverterAttribute(typeof(ColorConverter))]
		[Editor(typeof(UIColorEditor), typeof(UITypeEditor))]
		[KDPropertyMapping("appearance", "colour2")]
		[Description("ALLOW RGB CODE AND PRESET COLOUR SELECTION.")]
		public Color GradientColour
		{
			get { return _fillgradientcolour; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "GradientColour", _fillgradientcolour, value))
					return;

				_fillgradientcolour = value;
			}
		}

		/// <summary>
		/// Fill style
		/// </summary>
        [Browsable(true)]
		[KDEnumValuePainter(typeof(GredientEnumPainter))]
		[KDPropertyMapping("appearance", "gradient_style")]
		[TypeConverter(typeof(EnumDisplayConverter))]
        [Editor(typeof(EnumDisplayEditor<KeyGradientStyle>), typeof(UITypeEditor))]
        [Category("APPEARANCE")]
        [Description("THE STYLE OF GRADIENT.")]
        [DisplayName("GRADIENT STYLE")]
        public KeyGradientStyle GradientStyle
        {
            get { return _gradientStyle; }
            set
            {
                //Fire Update event
                if (OnPropertyChange(this, "GradientStyle", _gradientStyle, value))
                    return;

                _gradientStyle = value;
            }
        }

        [System.ComponentModel.Editor(typeof(KeyboardDesigner.BL.KDUtilities.FontEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[Description("THE FONT STYLE OF TEXT.")]
		[Browsable(true)]
		[KDPropertyMapping("font", "size")]
		[KDPropertyMapping("font", "italic")]
		[KDPropertyMapping("font", "bold")]
		[KDPropertyMapping("font", "strikeout")]
		[KDPropertyMapping("font", "underline")]
		[TypeConverterAttribute(typeof(FontDisplayConverter))]
		[KDPropertyMapping("font", "name")]
		[Category("APPEARANCE")]
		[DisplayName("TEXT FONT")]
        public Font Font
        {
            get { return _textfont; }
            // An oversize font is replaced by one of the same name and style at
            // KDGlobal.MaxLimitValue, and the passed-in font is disposed. A caller must not keep
            // using the Font object it assigned.
            set
            { if (value != null && value.Size > KDGlobal.DisplayMaxLimitValue) 
              { Font oldFont = value; value = new Font(oldFont.Name, KDGlobal.MaxLimitValue, oldFont.Style); oldFont.Dispose(); }
                //Fire Update event
                if (OnPropertyChange(this, "Font", _textfont, value))
					return;

				_textfont = value;
			}
		}

		/// <summary>
		/// Text Color
		/// </summary>
		[Description("ALLOW RGB CODE AND PRESET COLOUR SELECTION.")]
		[Browsable(true)]
		[TypeConverterAttribute(typeof(ColorConverter))]
		[EditorAttribute(typeof(UIColorEditor), typeof(UITypeEditor))]
		[Category("APPEARANCE")]
		[KDPropertyMapping("font", "colour")]
		[DisplayName("TEXT COLOUR")]
		public Color TextColour
		{
			get { return _textcolor; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "TextColour", _textcolor, value))
					return;

				_textcolor = value;
			}
		}

		/// <summary>
		/// Key state
		/// </summary>
		[Browsable(false)]
		[Category("BEHAVIOUR")]
		[Description("INDICATE WHETHER THE KEY IS ENABLED OR NOT.")]
		[DisplayName("ENABLED")]
		public bool Enabled
		{
			get { return _isenabled; }
			set
			{
				_isenabled = value;
			}
		}

		/// <summary>
		/// Key radius
		/// </summary>
		[Browsable(true)]
		[Description("SPECIFIES HOW ROUNDED THE CORNERS FOR THE BORDERS ARE.")]
		[TypeConverterAttribute(typeof(DisplayUnitConverter))]
		[KDPropertyMapping("border", "radius")]
		[DisplayName("CORNER RADIUS")]
		[Category("BORDER")]
		public int CornerRadius
		{
			get { return _cornerradius; }
			set
			{
				// A negative radius is turned into the current radius, so it leaves the value
				// unchanged instead of being rejected.
				if (value < 0)
					value = _cornerradius;
				//Fire Update event
				if (OnPropertyChange(this, "CornerRadius", _cornerradius, value))
					return;

				_cornerradius = value;
				// The cached outline depends on the radius, so it must be rebuilt on the next
				// GetKeyPath.
				_dirtyPath = true;
			}
		}

		/// <summary>
		/// Key border style
		/// </summary>
		[DisplayName("STYLE")]
		[Editor(typeof(EnumDisplayEditor<KeyBorderStyle>), typeof(UITypeEditor))]
		[Category("BORDER")]
		[Description("SPECIFIES STYLE OF THE BORDERS TO BE USED.")]
		[Browsable(true)]
		[KDEnumValuePainter(typeof(BorderStyleEnumPainter))]
		[KDPropertyMapping("border", "style")]
		[TypeConverter(typeof(EnumDisplayConverter))]
		public KeyBorderStyle BorderStyle
		{
			get { return _borderStyle; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "BorderStyle", _borderStyle, value))
					return;
				_borderStyle = value;
			}
		}

		/// <summary>
		/// Width of the key border
		/// </summary>
		[DisplayName("WIDTH")]
		[KDPropertyMapping("border", "thickness")]
		[Description("THE WIDTH OF THE BORDER TO BE PLACED AROUND THE KEY.")]
		[Browsable(true)]
		[TypeConverter(typeof(DisplayUnitConverter))]
		[Category("BORDER")]
		public int BorderWidth
		{
			get { return _width; }
			set
			{
				// A negative width keeps the current width.
				if (value < 0)
					value = _width;

				//Fire Update event
				if (OnPropertyChange(this, "BorderWidth", _width, value))
					return;

				// The width is capped at 10 mm, converted into the keyboard's overlay unit. The
				// cap is applied after the change event, so listeners see the uncapped value.
				// Without a parent keyboard no cap applies.
				if (ParentKeyboard != null)
					if (KDGlobal.ConvertToDisplayUnit(value, ParentKeyboard.OverlayUnit, DisplayUnit.MM) > 10)
						value = (int)KDGlobal.ConvertFromDisplayUnit(10, DisplayUnit.MM, ParentKeyboard.OverlayUnit);

				_width = value;
			}
		}

		[Browsable(false)]
		public string StyleId
		{
			get { return _styleId; }
			set { _styleId = value; }
		}

		/// <summary>
		/// PLU number of the product
		/// </summary>
		[Browsable(true)]
		[Description("OPTIONAL PLU NUMBER TO DISPLAY IN THE RIGHT BOTTOM CORNER OF THE KEY.")]
		[KDPropertyMapping("text", "plu_number")]
		[DisplayName("PLU NUMBER")]
		[Category("APPEARANCE")]
		public string PLUNumber
		{
			get { return _plunumber; }
			set
			{
				// The PLU number is cut to 14 characters.
				if (value.Length > 14)
					value = value.Substring(0, 14);

				//Fire Update event
				if (OnPropertyChange(this, "PLUNumber", _plunumber, value))
					return;

				_plunumber = value;
			}
		}

		/// <summary>
		/// Sound of the key
		/// </summary>
		[DisplayName("SOUND")]
		[KDPropertyMapping("sound", "filename")]
        [Browsable(true)]
		[Editor(typeof(FileBrowseEditor), typeof(UITypeEditor))]
		[TypeConverterAttribute(typeof(FileBrowseConverter))]
		[Category("APPEARANCE")]
		[Description("SPECIFIES A SOUND FILE TO PLAY WHEN A KEY IS PRESSED.")]
		public string Sound
		{
			get { return _soundfile; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "Sound", _soundfile, value))
					return;

				_soundfile = value;
			}
		}

		/// <summary>
		/// Key border color
		/// </summary>
		[ReportName("BORDER COLOUR")]
		[Editor(typeof(UIColorEditor), typeof(UITypeEditor))]
		[Description("SPECIFIES A COLOUR OF BORDER.")]
		[DisplayName("COLOUR")]
		[KDPropertyMapping("border", "colour")]
		[Browsable(true)]
		[Category("BORDER")]
		[TypeConverterAttribute(typeof(ColorConverter))]
		public Color BorderColor
		{
			get { return _keyBorderColor; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "BorderColor", _keyBorderColor, value))
					return;

				_keyBorderColor = value;
			}
		}

		/// <summary>
		/// Key padding details
		/// </summary>
		[Browsable(true)]
		[KDPropertyMapping("padding", "right")]
		[Category("BORDER")]
		[Description("CONTROLS HOW MUCH SPACE THERE IS BETWEEN THE KEY EDGE AND THE TEXT.")]
		[DisplayName("PADDING")]
		[TypeConverterAttribute(typeof(KeyPaddingConverter))]
		[KDPropertyMapping("padding", "left")]
		[KDPropertyMapping("padding", "bottom")]
		[KDPropertyMapping("padding", "top")]
		public KeyPadding Padding
		{
			get { return _padding; }
			set
			{
				// The key listens only to its current padding. The old instance is unhooked first
				// and the incoming one is cloned, so later edits to the caller's object do not
				// reach this key.
				try
				{
					if (_padding != null)
						_padding.OnValueChange -= new EventHandler<ObjectPropertyChangedEventArgs>(Padding_ValueChanged);

					if (value != null)
						value = (KeyPadding)value.Clone();

					//Fire Update event
					if (OnPropertyChange(this, "Padding", _padding, value))
						return;
					_padding = value;
				}
				finally
				{
					// This runs even when the change is cancelled, so whichever padding ends up
					// current is always subscribed again.
					if (_padding != null)
						_padding.OnValueChange += new EventHandler<ObjectPropertyChangedEventArgs>(Padding_ValueChanged);
				}
			}
		}

        /// <summary>
        /// Handles value changes in Padding
        /// needed once the Padding considered as seperate text rather than one text.
        /// </summary>
        /// <param name="sender">Sender object</param>
        /// <param name="e">Event argument</param>
		void Padding_ValueChanged(object sender, ObjectPropertyChangedEventArgs e)
		{
			// An edit inside the padding is replayed on a clone and then assigned through the
			// Padding setter. That way the change goes through the key's change events and can be
			// cancelled.
			KeyPadding nPadding = Padding.Clone() as KeyPadding;
			if (nPadding != null)
			{
				nPadding.OnValueChange -= new EventHandler<ObjectPropertyChangedEventArgs>(Padding_ValueChanged);
				// While the property is set on the clone, the real handler is swapped for an empty
				// one. Otherwise setting the property would raise OnValueChange back into this
				// method and recurse.
				nPadding.OnValueChange += new EventHandler<ObjectPropertyChangedEventArgs>(Padding_ValueChangedDummy);

                //Using reflection little because this class is designed for props collection not used as modern way of collection
                // i.e. "Padding.["Left"] = 1  " insted use Padding.Left = 1, kind of no indexaer support
				PropertyInfo propInfo = nPadding.GetType().GetProperty(e.PropertyName, System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance);
				if (propInfo != null)
					propInfo.SetValue(nPadding, e.Value, null);

				nPadding.OnValueChange -= new EventHandler<ObjectPropertyChangedEventArgs>(Padding_ValueChangedDummy);

				// The setter clones again and re-hooks Padding_ValueChanged on the stored copy.
				Padding = nPadding;
			}
		}

        /// <summary>
        /// Dummy.
        /// </summary>
        /// <param name="sender">Sender event</param>
        /// <param name="e">Event args</param>
		void Padding_ValueChangedDummy(object sender, ObjectPropertyChangedEventArgs e)
		{
		}

		/// <summary>
		/// Operation data for the key
		/// </summary>
		[Category("BEHAVIOUR")]
		[Editor(typeof(OperationEditor), typeof(UITypeEditor))]
        [Description("OPERATION TO BE PERFORMED")]
		[DisplayName("OPERATION")]
		[Browsable(true)]
		[KDPropertyMapping("behaviour", "operation_id")]
		[TypeConverterAttribute(typeof(OperationExpandConverter))]
		public OperationData Operation
		{
			get { return _operationData; }
			set
			{
				try
				{
					// The handlers are detached before the change event, so a cancelled change
					// still leaves the old data subscribed once by the finally block.
					if (_operationData != null)
					{
						_operationData.PropertyChanged -= new EventHandler<ObjectPropertyChangedEventArgs>(_operationData_PropertyChanged);
						_operationData.AfterPropertyChanged -= new EventHandler<ObjectPropertyChangedEventArgs>(operationData_AfterPropertyChanged);
					}

					//Fire Update event
					if (OnPropertyChange(this, "Operation", _operationData, value))
						return;

					// The key stores its own clone, so the caller's OperationData is never
					// attached to this key's events.
					_operationData = (OperationData)value.Clone();

					OnAfterPropertyChange(this, "Operation", _operationData, _operationData);
				}
				finally
				{
					// The handlers are removed before they are added, which keeps exactly one
					// subscription whichever path was taken. ParentKeyID is set to this key's Name
					// each time.
					if (_operationData != null)
					{
						_operationData.ParentKeyID = Name;
						_operationData.PropertyChanged -= new EventHandler<ObjectPropertyChangedEventArgs>(_operationData_PropertyChanged);
						_operationData.AfterPropertyChanged -= new EventHandler<ObjectPropertyChangedEventArgs>(operationData_AfterPropertyChanged);
						_operationData.PropertyChanged += new EventHandler<ObjectPropertyChangedEventArgs>(_operationData_PropertyChanged);
						_operationData.AfterPropertyChanged += new EventHandler<ObjectPropertyChangedEventArgs>(operationData_AfterPropertyChanged);
					}

					// OperationChanged is raised even when the change was cancelled, because it
					// sits in the finally block.
					if (operationChanged != null)
						operationChanged(this, EventArgs.Empty);
				}
			}
		}

		/// <summary>
		/// Key inbetween keys
		/// </summary>
        [Browsable(false)]
		public ItemCollection<Item> Contains
		{
			get { return _contains; }
			set
			{
				//Fire Update event
				if (OnPropertyChange(this, "Contains", _contains, value))
					return;

				// Keys merged before are shown again before the new set is hidden. A key that is
				// in both sets ends up hidden.
				if (_contains != null)
				{
					for (int i = 0; i < _contains.Count; i++)
					{
						KeyboardKey kb = ParentKeyboard[_contains[i].Name];
						if (kb != null)
						{
							kb.Hidden = false;
							kb.Invalidate();
						}
					}
					_contains.Clear();
				}

				if (value != null)
				{
					// Only the names are copied into the key's own collection, so the caller's
					// collection is not kept.
					_contains.Clear();
					for (int i = 0; i < value.Count; i++)
					{
						string key = value[i].Name;
						_contains.AddItem(key, key);
						KeyboardKey kbDataKey = ParentKeyboard[key];
						if (kbDataKey != null)
						{
							kbDataKey.Hidden = true;
							kbDataKey.Invalidate();
						}
					}
				}

				// The merged outline changes with the member set, so the path is marked dirty.
				Invalidate();
			}
		}

		[Browsable(false)]
		public int Category { get; set; }

        /// <summary>
        /// Coordinates of Key to be drawn
        /// </summary>
		[Browsable(false)]
		public PositionPointCollection Points
		{
			get { return _points; }
		}

        /// <summary>
        /// Dynamic mapping
        /// </summary>
		[Browsable(false)]
		public string DynamicReference
		{
			get { return _dynamicReference; }
			set { _dynamicReference = value; }
		}

        /// <summary>
        /// Save the selections states. Mainly used for zoomIn, zoomOut
        /// </summary>
        public void SaveSelection()
        {
            // The state is stashed and the selection is cleared, for example while zooming.
            // LoadSelection restores it once and then resets the stash.
            _savedSelection = Selected;
            Selected = false;
        }

        /// <summary>
        /// Load saved selection state.
        /// </summary>
        public void LoadSelection()
        {
            Selected = _savedSelection;
            _savedSelection = false;
        }

		/// <summary>
		/// Load default values of the key
		/// </summary>
		public void LoadDefaultData()
		{
			// The defaults come from the template key with the same position. Without a matching
			// template key nothing changes.
			KeyboardDesigner.BL.KB.KeyboardTemplate template = ParentKeyboard.Template;

			if (template != null)
			{
				KeyboardKey templateKey = template[Position.ToString(KDGlobal.FormatProvider)];
				if (templateKey != null)
					templateKey.CopyFullData(this);
			}
		}

		/// <summary>
		/// Clears the style of the key
		/// </summary>
		public void ClearStyle()
		{
			ClearStyle(false);
		}

        /// <summary>
        /// Clears the style of the key
        /// </summary>
        /// <param name="clearForDrag">True if the property is being cleared is to be used for group</param>
		public void ClearStyle(bool clearForDrag)
		{
			// The order is: the template key at this position, then the first template style, then
			// hard-coded defaults only when there is no template. With a template but no match and
			// no styles, the key is left unchanged.
			KeyboardTemplate template = ParentKeyboard.Template;

			if (template != null)
			{
				KeyboardKey last = template[Position.ToString(KDGlobal.FormatProvider)];

				if (last != null)
				{
					// In the drag case the merge group is left alone, because CopyToNormalKey does
					// not touch Contains.
					if (clearForDrag)
						last.CopyToNormalKey(this, true);
					else
						last.CopyFullData(this, true);
					return;
				}

				if (template.KeyStyles.Count > 0)
				{
					if (clearForDrag)
						template.KeyStyles[0].CopyToNormalKey(this, true);
					else
						template.KeyStyles[0].CopyFullData(this, true);
				}
			}
			else
			{
				MediaId = string.Empty;
				BackgroundImage = string.Empty;
				BackgroundImageLayout = KeyBackImageLayout.NONE;
				Colour = Color.White;
				GradientColour = Color.Gray;
				TextAlignment = KeyTextAlignment.MIDDLEMIDDLE;
				TextColour = Color.Black;
				Font = new Font("Arial", 13);
				GradientStyle = KeyGradientStyle.NONE;
				CornerRadius = 0;
				Padding = new KeyPadding(0, this);
				BorderStyle = KeyBorderStyle.SOLID;
				BorderWidth = 1;
				Text = string.Empty;
				Operation = OperationData.Empty;
			}
		}

        /// <summary>
        /// Copy this key to another. clone
        /// </summary>
        /// <param name="target">Target key to where this key to be cloned.</param>
		public void CopyFullData(KeyboardKey target)
		{
			CopyFullData(target, true);
		}

        /// <summary>
        /// Returns the overlay unit of parent keyboard
        /// </summary>
        /// <param name="defaultUnit">default unit if no parent keyboard.</param>
        /// <returns>Overlay unit</returns>
		public KeyboardOverlayUnit GetOverlayUnit(KeyboardOverlayUnit defaultUnit)
		{
			// The parent's capability is cached on first use. Later changes to
			// ParentKeyboard.Capability are not seen by this key.
			if (m_capability == null && ParentKeyboard != null && ParentKeyboard.Capability != null)
			{
				m_capability = ParentKeyboard.Capability;
			}

			if (m_capability != null)
			{
				return m_capability.OverlayUnit;
			}

			return defaultUnit;
		}

		/// <summary>
		/// Copies the full data of the key
		/// </summary>
        /// <param name="target">Target key object to which this key to be copied.</param>
        /// <param name="copyGroup">Whether to include combine keys.</param>
		public void CopyFullData(KeyboardKey target, bool copyGroup)
		{
			if (target == null)
				return;

			// Distances are stored in overlay units. This key falls back to MM100 when it has no
			// capability, and the target falls back to this key's unit, so with neither known no
			// conversion happens.
			KeyboardOverlayUnit thisOverlayUnit = GetOverlayUnit(KeyboardOverlayUnit.MM100);
			KeyboardOverlayUnit targetOverlayUnit = target.GetOverlayUnit(thisOverlayUnit);

			target.Letter1 = Letter1;
			// Letter coordinates are converted between units and rounded to whole points.
			target.Letter1Points = Point.Round(new PointF(Geometry.UnitToUnit(Letter1Points.X, thisOverlayUnit, targetOverlayUnit), Geometry.UnitToUnit(Letter1Points.Y, thisOverlayUnit, targetOverlayUnit)));

			target.Letter2 = Letter2;
			target.Letter2Points = Point.Round(new PointF(Geometry.UnitToUnit(Letter2Points.X, thisOverlayUnit, targetOverlayUnit), Geometry.UnitToUnit(Letter2Points.Y, thisOverlayUnit, targetOverlayUnit)));

			target.Letter3 = Letter3;
			target.Letter3Points = Point.Round(new PointF(Geometry.UnitToUnit(Letter3Points.X, thisOverlayUnit, targetOverlayUnit), Geometry.UnitToUnit(Letter3Points.Y, thisOverlayUnit, targetOverlayUnit)));

			target.Letter4 = Letter4;
			target.Letter4Points = Point.Round(new PointF(Geometry.UnitToUnit(Letter4Points.X, thisOverlayUnit, targetOverlayUnit), Geometry.UnitToUnit(Letter4Points.Y, thisOverlayUnit, targetOverlayUnit)));

			target.LetterLine1Width = LetterLine1Width;
			target.LetterLine2Width = LetterLine2Width;
			target.LetterLine3Width = LetterLine3Width;
			target.LetterLine4Width = LetterLine4Width;

			// The backing fields are written directly, matching the plain setters of these
			// properties.
			target._line1Color = LetterLine1Color;
			target._line2Color = LetterLine2Color;
			target._line3Color = LetterLine3Color;
			target._line4Color = LetterLine4Color;

			target.Enabled = Enabled;

			// The group is copied only when this key has one. Copying a non-merged key leaves the
			// target's existing group as it is.
			if (copyGroup && Contains.Count > 0)
			{
				if (target.Contains.Count > 0)
				{
					// Keys the target had merged are shown again before its group is replaced.
					foreach (Item item in target.Contains)
					{
						KeyboardKey targetItem = target.ParentKeyboard[item.Name];

						if (targetItem != null)
						{
							targetItem.Invalidate();
							targetItem.Hidden = false;
						}
					}
					target.Contains.Dispose();
					target.Contains = new ItemCollection<Item>();
				}

				foreach (Item item in Contains)
				{
					KeyboardKey targetItem = target.ParentKeyboard[item.Name];

					// A key that joins the target's group must not itself still own a group. Its
					// members are shown again and its collection is reset.
					if (targetItem != null && targetItem.Contains.Count > 0)
					{
						foreach (Item kItem in targetItem.Contains)
						{
							KeyboardKey kItemTarget = target.ParentKeyboard[kItem.Name];
							if (kItemTarget != null)
							{
								kItemTarget.Invalidate();
								kItemTarget.Hidden = false;
							}
						}

						targetItem.Contains.Dispose();
						targetItem.Contains = new ItemCollection<Item>();
					}

					target.Contains.AddItem(item.Name, item.Value); ;
				}
				target.Invalidate();
			}
			CopyToNormalKey(target, true);
		}

		/// <summary>
		/// Copies to normalkey
		/// </summary>
        /// <param name="target">This key to be copied to this target key.</param>
        /// <param name="copyOperation">Whether to copy operation also.</param>
		public void CopyToNormalKey(KeyboardKey target, bool copyOperation = true)
		{
			if (target == null)
				return;

			if (Operation != null)
			{
				if (copyOperation)
				{
					// A fresh OperationData is built rather than shared, so the two keys never
					// hold the same instance.
					OperationData data = new OperationData(Operation.OperationID);

					data.Reference1 = new TableItem(Operation.Reference1.ID);
					data.Reference1.TableItemName = Operation.Reference1.TableItemName;

					data.Reference2 = new TableItem(Operation.Reference2.ID);
					data.Reference2.TableItemName = Operation.Reference2.TableItemName;

					// A disabled target gets the field written directly. This skips the change
					// events, the cloning and the OperationChanged notification.
					if (target.Enabled)
						target.Operation = data;
					else
						target._operationData = data;
				}
			}
			else
			{
				OperationData oldData = target.Operation;

				if (target.Enabled)
					target.Operation = OperationData.Empty;
				else
					target._operationData = OperationData.Empty;

				// The target's previous operation is disposed only in the branch where this key
				// has no operation.
				if (oldData != null)
					oldData.Dispose();
			}

			CopyToDisableKey(target);
		}

        /// <summary>
        /// Copy to disable key
        /// </summary>
        /// <param name="target">Dsiable key target</param>
		public void CopyToDisableKey(KeyboardKey target)
		{
			if (target == null)
				return;

			// The shared style fields are copied first. Several of them are then assigned again
			// below, which is harmless because each setter receives the same value.
			CopySpecial(target);

			target.TextAlignment = TextAlignment;
			target.MediaId = MediaId;
			target.BackgroundImage = BackgroundImage;
			target.BackgroundImageLayout = BackgroundImageLayout;
			target.Colour = Colour;
			target.GradientColour = GradientColour;
			target.GradientStyle = GradientStyle;
			target.Font = Font == null ? null : (Font)Font.Clone();
			target.BorderStyle = BorderStyle;
			target.TextColour = TextColour;
			target.BorderColor = BorderColor;
			target.Sound = Sound;
			target.Text = Text;
			target.PLUNumber = PLUNumber;
		}

        /// <summary>
        /// Copy Special attributed
        /// </summary>
        /// <param name="target">Target key</param>
		public void CopySpecial(KeyboardKey target)
		{
			if (target == null)
				return;

			KeyboardOverlayUnit thisOverlayUnit = GetOverlayUnit(KeyboardOverlayUnit.MM100);
			KeyboardOverlayUnit targetOverlayUnit = target.GetOverlayUnit(thisOverlayUnit);


			target.MediaId = MediaId;
			target.BackgroundImageLayout = BackgroundImageLayout;
			target.Colour = Colour;
			target.GradientColour = GradientColour;
			target.GradientStyle = GradientStyle;
			// Converted sizes are rounded up with Ceiling, so a fractional result never shrinks to
			// a smaller whole number. For example, 2.1 becomes 3.
			target.CornerRadius = (int)Math.Ceiling(Geometry.UnitToUnit(CornerRadius, thisOverlayUnit, targetOverlayUnit));
			target.BorderWidth = (int)Math.Ceiling(Geometry.UnitToUnit(BorderWidth, thisOverlayUnit, targetOverlayUnit));

			target.BorderStyle = BorderStyle;
			// The padding is rebuilt per side with the same rounding, and the target key is set as
			// its owner.
			target.Padding = new KeyPadding((int)Math.Ceiling(Geometry.UnitToUnit(Padding.Left, thisOverlayUnit, targetOverlayUnit)), (int)Math.Ceiling(Geometry.UnitToUnit(Padding.Top, thisOverlayUnit, targetOverlayUnit)),
			   (int)Math.Ceiling(Geometry.UnitToUnit(Padding.Right, thisOverlayUnit, targetOverlayUnit)), (int)Math.Ceiling(Geometry.UnitToUnit(Padding.Bottom, thisOverlayUnit, targetOverlayUnit)), target);
			target.BorderColor = BorderColor;
		}

		[Browsable(false)]
		public KeyboardDocument ParentKeyboard
		{
			get
			{
				return (KeyboardDocument)Parent;
			}
			set
			{
				Parent = value;
			}
		}

		[Browsable(false)]
		public bool Visible
		{
			get { return !Hidden; }
        }

		[Browsable(false)]
		public bool Hidden { get; set; }

		
		[Browsable(false)]
		public bool Selected
		{
			get
			{
				if (ParentKeyboard == null)
					return false;

				return ParentKeyboard.IsSelected(this);
			}
			set
			{
				if (ParentKeyboard == null)
					return;
				if (value)
					ParentKeyboard.SetSelection(this);
				else
					ParentKeyboard.RemoveSelection(this);
			}
		}

		[Browsable(false)]
		public Rectangle CurrentBounds
		{
			get
			{
				// With no points the last computed bounds are returned, which is an empty
				// rectangle at first.
				if (Points.Count > 0)
				{
					_curRectPos = Rectangle.Round(GetKeyPath().GetBounds());
				}

				return _curRectPos;
			}
		}

        /// <summary>
        /// Builds the GraphicsPath of the key when it is missing or dirty.
        /// </summary>
        /// <returns>Returns grapics path of key to draw.</returns>
		public GraphicsPath GetKeyPath()
		{
			// The path is cached and rebuilt only when it is dirty or missing. Callers must not
			// dispose the returned path.
			if (_keyPath != null && _dirtyPath)
			{
				_keyPath.Dispose();
				_keyPath = null;
			}

			if (_keyPath == null)
			{
				_curRectPos = new Rectangle();
				_keyPath = new GraphicsPath();
				PositionPointCollection points;

				// A merged key is drawn from its own points plus the points of every member key,
				// renumbered in order. Members are hidden here as a side effect.
				if (Contains.Count > 0)
				{
					points = new PositionPointCollection();
					int index = 0;
					foreach (PositionPoint position in Points)
					{
						points.AddPoint(index.ToString("0", KDGlobal.FormatProvider), position.X, position.Y);
						index++;
					}
					foreach (Item item in Contains)
					{
						KeyboardKey foreighKey = ParentKeyboard.LookUp(item.Name, StringComparison.CurrentCulture);
						if (foreighKey != null)
						{
							foreighKey.Hidden = true;
							foreach (PositionPoint position in foreighKey.Points)
							{
								points.AddPoint(index.ToString("0", KDGlobal.FormatProvider), position.X, position.Y);
								index++;
							}
						}
					}
				}
				else
				{
					points = Points;
				}

				if (points.Count > 0)
				{
					// For a merged key only the outer boundary of the combined point cloud is
					// used. A single key uses its points in their stored order.
					PointF[] keyPoints = Contains.Count > 0 ? Geometry.GetBoundryPoints(points.ToPointArray()) : points.ToPointArray();
					float prevDistance, nextDistance;

					// Rounding needs at least a triangle. Each corner p2 is replaced by a Bezier
					// curve between points on its two edges.
					if (keyPoints.Length > 2 && CornerRadius > 0)
					{
						for (int idx = 0; idx < keyPoints.Length; idx++)
						{
							PointF p1 = keyPoints[idx];
							PointF p2 = keyPoints[(idx + 1) % keyPoints.Length];
							PointF p3 = keyPoints[(idx + 2) % keyPoints.Length];
							float radius = Geometry.UnitToPixels(CornerRadius, ParentKeyboard.OverlayUnit), maxHalf;

							// The curve endpoints are kept at 0.8 of the allowed half-length of
							// each edge, so curves on neighbouring corners cannot overlap. The
							// control points sit nearer the corner, at the endpoint distance
							// divided by 2.54.
							maxHalf = Geometry.GetMaxHalf(p2, p1, radius) * 0.8f;
							prevDistance = maxHalf;
							PointF prevLeft = Geometry.PointOnLine(p2, p1, prevDistance);
							PointF prevRight = Geometry.PointOnLine(p2, p1, prevDistance / 2.54f);

							maxHalf = Geometry.GetMaxHalf(p2, p3, radius) * 0.8f;
							nextDistance = maxHalf;
							PointF nextRight = Geometry.PointOnLine(p2, p3, nextDistance / 2.54f);
							PointF nextLeft = Geometry.PointOnLine(p2, p3, nextDistance);

							_keyPath.AddBezier(prevLeft, prevRight, nextRight, nextLeft);
						}
					}
					else
					{
						_keyPath.AddPolygon(keyPoints);
					}
					_keyPath.CloseFigure();
				}
				else
				{
					// A key without points gets a placeholder rounded rectangle 100 by 100 at
					// (10,10).
					_keyPath.AddPath(RenderEngine.CreateRoundRectPath(new RectangleF(10, 10, 100, 100), CornerRadius), false);
				}

				Capability capability = ParentKeyboard.Capability;
				switch (ParentKeyboard.KeyboardKeyLayout.Keyshape)
				{
					// For oval keyboards the computed outline is thrown away and only its bounds
					// are kept. A single key becomes an ellipse and a merged key a rounded
					// rectangle with half-size radii.
					case KeyShape.OVAL:
						{
							RectangleF rect = _keyPath.GetBounds();
							_keyPath.Reset();
							_keyPath.FillMode = FillMode.Winding;
							if (Contains.Count > 0)
							{
								float radiusX = Geometry.UnitToPixels(rect.Width / 2.0f, capability.OverlayUnit), radiusY = Geometry.UnitToPixels(rect.Height / 2.0f, capability.OverlayUnit);
								_keyPath.AddPath(RenderEngine.CreateRoundRectPath(rect, radiusX, radiusY, false), false);
							}
							else
							{
								_keyPath.AddEllipse(rect);
							}
							break;
						}
				}
			}
			// The cache is marked clean even when it was already clean. Anything that changes the
			// outline must call Invalidate or set _dirtyPath.
			_dirtyPath = false;
			return _keyPath;
		}

        /// <summary>
        /// Marks the key path as dirty and shows the key.
        /// </summary>
		public void Invalidate()
		{
			// Besides marking the path dirty, this also un-hides the key. Callers use it when
			// releasing merged members.
			_dirtyPath = true;

			Hidden = false;
		}

        /// <summary>
        /// Operation data propery handler
        /// </summary>
        /// <param name="sender">Event sender</param>
        /// <param name="e">Event args</param>
		void _operationData_PropertyChanged(object sender, ObjectPropertyChangedEventArgs e)
		{
			if (_operationData != null)
			{
				// The event is raised with the OperationData as source, so listeners can tell
				// nested operation edits from the key's own properties.
				OnPropertyChange(_operationData, e.PropertyName, e.OldValue, e.Value);
			}
		}

        /// <summary>
        /// After operatio data has been changed...
        /// </summary>
        /// <param name="sender">Event sender.</param>
        /// <param name="e">Event args.</param>
		void operationData_AfterPropertyChanged(object sender, ObjectPropertyChangedEventArgs e)
		{
			if (_operationData != null)
			{
				OnAfterPropertyChange(_operationData, e.PropertyName, e.Value, e.Value);
			}
		}

		#region ICustomTypeDescriptor Members

        /// <summary>
        /// Get all attributes
        /// </summary>
        /// <returns>Attribute collection.</returns>
		public AttributeCollection GetAttributes()
		{
			return TypeDescriptor.GetAttributes(this, true);
		}

        /// <summary>
        /// Returns name of class
        /// </summary>
        /// <returns>Class name of object.</returns>
		public string GetClassName()
		{
			return TypeDescriptor.GetClassName(this, true);
		}

        /// <summary>
        /// Returns component name of this object.
        /// </summary>
        /// <returns>Component name.</returns>
		public string GetComponentName()
		{
			return TypeDescriptor.GetComponentName(this, true);
		}

        /// <summary>
        /// Returns type converter
        /// </summary>
        /// <returns>When a valid type convertet is of this key then, returns that otherwise returns default key converter.</returns>
		public TypeConverter GetConverter()
		{
			return TypeDescriptor.GetConverter(this, true);
		}

        /// <returns>Event Descriptor</returns>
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

        /// <summary>
        /// Get property descriptor
        /// </summary>
        /// <param name="attributes">Atributes to get.</param>
        /// <returns>Property descriptors.</returns>
		public PropertyDescriptorCollection GetProperties(Attribute[] attributes)
		{
            // The attribute filter is ignored, so the full wrapped set is returned every time.
            return GetProperties();
		}

        /// <summary>
        /// Get property descriptor
        /// </summary>
        /// <returns>Property descriptors.</returns>
        public PropertyDescriptorCollection GetProperties()
        {
            // The wrapped descriptors are built once per key and reused. They are not serialized
            // and are rebuilt after deserialization.
            if (_properties == null)
            {
                _properties = new PropertyDescriptorCollection(null);
                PropertyDescriptorCollection stdProps = TypeDescriptor.GetProperties(this, true);
                foreach (PropertyDescriptor stdProp in stdProps)
                {
                    _properties.Add(new KeyboardKeyPropertyDescriptor(stdProp, this));
                }

            }
            return _properties;
        }

		public object GetPropertyOwner(PropertyDescriptor pd)
		{
			return this;
		}

		#endregion


        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
				// The key owns its clones of padding and operation and its font, so it disposes
				// them. CopyToDisableKey gives each key its own copy of the font, so no other key
				// uses it.
				if (_contains != null) _contains.Dispose();
				if (_keyPath != null) _keyPath.Dispose();
				if (_operationData != null) _operationData.Dispose();
				if(_points != null) _points.Dispose();
				if (_textfont != null) _textfont.Dispose();
				if (_padding != null) _padding.Dispose();
            }

            base.Dispose(disposing); //call base class implementation
        }


        /// <summary>
        /// Save current key aparameter at given stream.
        /// </summary>
        /// <param name="writer">Writer object to write key as xml.</param>
        /// <param name="id">When id is null - key position will be taken.</param>
		public void WriteToXmlWriter(XmlWriter writer, string id)
		{
			if (writer == null)
				return;

			writer.WriteStartElement("key");
			// With a null id the position is written. An explicit id also suppresses the contains
			// block below.
			writer.WriteAttributeString("id", id ?? Position.ToString(KDGlobal.FormatProvider));

			// Keyboards that use media store a media id instead of the image filename.
			if (!ParentKeyboard.Capability.UsesMedia)
			{
				XMLUtils.WritePropery(writer, "appearance", "background_image", BackgroundImage.Trim());
			}
			else
			{
				XMLUtils.WritePropery(writer, "appearance", "media_id", MediaId);
			}

			// Enums and colours are written as numbers. Colours use the ARGB integer and enums
			// their underlying value, so renaming an enum member does not change the file.
			XMLUtils.WritePropery(writer, "appearance", "layout", Enum.Format(typeof(KeyBackImageLayout), BackgroundImageLayout, "d"));
			XMLUtils.WritePropery(writer, "appearance", "colour1", Colour.ToArgb().ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "appearance", "colour2", GradientColour.ToArgb().ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "appearance", "gradient_style", Enum.Format(typeof(KeyGradientStyle), GradientStyle, "d"));

			OperationData data;
			// An incomplete operation is written as the empty operation. The temporary copy is
			// disposed straight after writing.
			if (!Operation.IsComplete)
				data = OperationData.Empty;
			else
				data = Operation;

			XMLUtils.WritePropery(writer, "behaviour", "enabled", Enabled ? "true" : "false");
			XMLUtils.WritePropery(writer, "behaviour", "operation_id", data.OperationID.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "behaviour", "reference_1", data.Reference1.ID.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "behaviour", "reference_2", data.Reference2.ID.ToString(KDGlobal.FormatProvider));

			if (!Operation.IsComplete)
				data.Dispose();


			XMLUtils.WritePropery(writer, "border", "style", Enum.Format(typeof(KeyBorderStyle), BorderStyle, "d"));
			XMLUtils.WritePropery(writer, "border", "thickness", BorderWidth.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "border", "radius", CornerRadius.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "border", "colour", BorderColor.ToArgb().ToString(KDGlobal.FormatProvider));

			XMLUtils.WritePropery(writer, "font", "name", Font.Name);
			// The font size is rounded to a whole number. For example, 12.5 becomes 12 under
			// banker's rounding.
			XMLUtils.WritePropery(writer, "font", "size", Convert.ToInt32(Font.Size).ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "font", "italic", Font.Italic ? "true" : "false");
			XMLUtils.WritePropery(writer, "font", "bold", Font.Bold ? "true" : "false");
			XMLUtils.WritePropery(writer, "font", "strikeout", Font.Strikeout ? "true" : "false");
			XMLUtils.WritePropery(writer, "font", "underline", Font.Underline ? "true" : "false");
			XMLUtils.WritePropery(writer, "font", "colour", TextColour.ToArgb().ToString(KDGlobal.FormatProvider));

			XMLUtils.WritePropery(writer, "text", "main_text", Text);
			XMLUtils.WritePropery(writer, "text", "alignment", Enum.Format(typeof(KeyTextAlignment), TextAlignment, "d"));
			XMLUtils.WritePropery(writer, "text", "plu_number", PLUNumber);

			XMLUtils.WritePropery(writer, "padding", "left", Padding.Left.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "padding", "top", Padding.Top.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "padding", "right", Padding.Right.ToString(KDGlobal.FormatProvider));
			XMLUtils.WritePropery(writer, "padding", "bottom", Padding.Bottom.ToString(KDGlobal.FormatProvider));

			XMLUtils.WritePropery(writer, "sound", "filename", Sound.Trim());

			// Merged members are listed only when the key is saved at its own position.
			if (Contains.Count > 0 && id == null)
			{
				writer.WriteStartElement("contains");
				foreach (Item item in Contains)
				{
					writer.WriteStartElement("key");
					writer.WriteAttributeString("id", item.Name);
					writer.WriteEndElement();
				}
				writer.WriteEndElement();
			}

			writer.WriteEndElement();
		}


		public override string ToString()
		{
			if (ParentKeyboard != null)
				return string.Format("[{0}] Name: {1} - [{2}]", ParentKeyboard.Name, Name, GetType().Name);
			else
				return string.Format("Name: {0} - [{1}]", Name, GetType().Name);
		}

        /// <summary>
        /// Whether a property is currently visibile
        /// </summary>
        /// <param name="propertyName">Property to be checkd whether it has to be shown</param>
        /// <returns>True if the properties to be shown otherwise false</returns>
		public bool IsPropertyVisible(string propertyName)
		{
			return ParentKeyboard == null || ParentKeyboard.IsPropertyVisible(propertyName);
		}

        /// <summary>
        /// Comapres key with another key to figure out which key is last or first
        /// </summary>
        /// <param name="other">Other key to which this to be compared.</param>
        /// <returns>1 - indicated other key is small, 0 - both are equal, -1 - other key is lager than this</returns>
        public int CompareTo(KeyboardKey other)
		{
			// A non-null key compares as less than null, and an object that is not a key is
			// treated as null. Otherwise keys are ordered by their numeric Position.
			if (other == null)
				return -1;
			return Position.CompareTo(other.Position);
		}

        /// <summary>
        /// Compares with any object to see which is lager
        /// </summary>
        /// <param name="obj">Object to compare which might be a simple key.</param>
        /// <returns>According to compare.</returns>
        public int CompareTo(Object obj)
        {
            return CompareTo(obj as KeyboardKey);
        }

        /// <summary>
        /// Save current operation and keep for further use
        /// </summary>
		public void SaveOperation()
		{
			// The operation is cloned, so later edits do not change the snapshot.
			storedOperation = (OperationData)Operation.Clone();
			storedOperationPLUText = PLUNumber;
			storedOperationText = Text;
		}

        /// <summary>
        /// Restore last saved operation
        /// </summary>
        public void RestoreOperation()
        {
            // Restoring goes through the setters, so change events fire and can cancel. The stored
            // values are kept and can be restored again.
            if (storedOperation != null) Operation = storedOperation;
            if (storedOperationPLUText != null) PLUNumber = storedOperationPLUText;
            if (storedOperationText != null) Text = storedOperationText;
        }
    }
}
