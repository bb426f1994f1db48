/*
 * Represents one keyboard design as an ordered collection of KeyboardKey objects, together with
 * its view settings, overlay appearance, key styles and the capability file that decides which
 * features apply. Loading runs PrivateLoadFromXml, then LoadFromXmlNode, then LoadKeys: the
 * capability's template first supplies the layout, property rules and key style defaults, and the
 * design XML then fills in the rest. SaveToXml and WriteToXmlWriter write the same structure back
 * and embed the images it refers to. Capability and Template are loaded lazily from the stored
 * capability path and cached, so SetCapability must run before either is read. The class also
 * supplies its own property descriptors for property grids, and it keeps zoom listeners in one
 * handler that Clone and TransferHandlers pass on.
 */
using System;
using System.ComponentModel;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Imaging;
using System.Reflection;
using System.Windows.Forms;
using System.Xml;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.KeyboardUI;
using WeifenLuo.WinFormsUI.Docking;
using System.IO;
using System.Linq;

namespace KeyboardDesigner.BL.KB
{
    [Serializable]
    internal class KeyboardDocument : AbstractCollection<KeyboardKey>, ICustomTypeDescriptor, IKeyboard, IDisposable
    {
        #region Member Variables

        /// <summary>
        /// Zoom as a scale factor, where 1.0 is 100 percent; files store it as a whole percentage,
        /// so a saved zoom_level of 150 loads as 1.5.
        /// </summary>
        private float _curZoom = 1.0F;

        /// <summary>
        /// View centre kept as a mutable struct field; the CenterPosition setter copies X and Y
        /// into it rather than replacing the field.
        /// </summary>
        private Point _centerPosition = new Point(0, 0);

        /// <summary>
        /// Keyboard-Key Layout Info
        /// </summary>
        private KeyLayout _keyLayout = new KeyLayout();

        /// <summary>
        /// The image back image layout
        /// </summary>
        private KeyBackImageLayout _backgroundImageLayout = KeyBackImageLayout.Stretch;

        /// <summary>
        /// The background image
        /// </summary>
        private string _backgroundImage = string.Empty;

        /// <summary>
        /// The keyboard description
        /// </summary>
        private string _keyboardDescription = string.Empty;

        /// <summary>
        /// The type
        /// </summary>
        private string _type = string.Empty;

        /// <summary>
        /// The message category id
        /// </summary>
        private int _messageCategoryId;

        /// <summary>
        /// The message id
        /// </summary>
        private int _messageId;

        /// <summary>
        /// The capability file
        /// </summary>
        private string _capabilityFile = string.Empty;

        /// <summary>
        /// The file name
        /// </summary>
        private string _fileName = string.Empty;

        /// <summary>
        /// The media id
        /// </summary>
        private string _mediaId = string.Empty;

        /// <summary>
        /// The menu image
        /// </summary>
        private string _menuImage = string.Empty;

        /// <summary>
        /// The keyboard reference
        /// </summary>
        private long _keyboardReference;

        /// <summary>
        /// The zoom change handler
        /// </summary>
        [NonSerialized]
        private EventHandler zoomChangeHandler;

        /// <summary>
        /// The m capability
        /// </summary>
        [NonSerialized]
        private Capability m_capability;

        /// <summary>
        /// The _template
        /// </summary>
        [NonSerialized]
        private KeyboardTemplate _template;

        /// <summary>
        /// The last ID
        /// </summary>
        private int lastID = 0;

        /// <summary>
        /// The _key styles
        /// </summary>
        private readonly KeyboardStyleCollection _keyStyles = new KeyboardStyleCollection();

        /// <summary>
        /// The overlay outline points
        /// </summary>
        private readonly PositionPointCollection _overlayOutlinePoints = new PositionPointCollection();

        /// <summary>
        /// The _selected keys
        /// </summary>
        private readonly List<KeyboardKey> _selectedKeys = new List<KeyboardKey>();

        /// <summary>
        /// The _properties
        /// </summary>
        [NonSerialized]
        private PropertyDescriptorCollection _properties;

        /// <summary>
        /// The m_main form
        /// </summary>
        [NonSerialized]
        private FormKeyboardDesigner m_mainForm;

        /// <summary>
        /// The m_parent collection
        /// </summary>
        [NonSerialized]
        private KeyboardCollection m_parentCollection;

        /// <summary>
        /// Gets or sets the properties.
        /// </summary>
        /// <value>
        /// The properties.
        /// </value>
        [Browsable(false)]
        public PropertyTypeCollection Properties { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [grouping allowed].
        /// </summary>
        /// <value>
        /// <c>true</c> if [grouping allowed]; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool GroupingAllowed { get; set; }

        /// <summary>
        /// Gets a value indicating whether this instance is menu image defined.
        /// </summary>
        /// <value>
        /// <c>true</c> if this instance is menu image defined; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool IsMenuImageDefined { get; protected set; }

        /// <summary>
        /// Gets a value indicating whether [custom fonts].
        /// </summary>
        /// <value>
        /// <c>true</c> if [custom fonts]; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool CustomFonts
        {
            get
            {
                // Without a capability there are no custom fonts, so an unloadable capability file
                // reads as false instead of throwing.
                return (Capability != null) && Capability.CustomFonts;
            }
        }

        /// <summary>
        /// Gets the automatic layout.
        /// </summary>
        /// <value>
        /// The automatic layout.
        /// </value>
        [Browsable(false)]
        public KeyboardLayoutType AutoLayout
        {
            get
            {
                // Falls back to Fixed when no capability is available, which also means
                // WriteToXmlWriter still writes the grid rows and columns.
                if (Capability == null)
                {
                    return KeyboardLayoutType.Fixed;
                }

                return Capability.AutoLayout;
            }
        }

        /// <summary>
        /// Gets the selected keys.
        /// </summary>
        /// <value>
        /// The selected keys.
        /// </value>
        [Browsable(false)]
        public IList<KeyboardKey> SelectedItems { get { return SelectedKeys; } }

        public IList<KeyboardKey> SelectedKeys
        {
            get
            {
                // Built fresh on each read from every key's Selected flag, so it reflects the
                // keys' own state, not the _selectedKeys list kept by SetSelection and
                // RemoveSelection; changing the returned list does not change the selection.
                List<KeyboardKey> selection = new List<KeyboardKey>();
                foreach (KeyboardKey key in this)
                {
                    if (key.Selected)
                    {
                        selection.Add(key);
                    }
                }

                return selection;
            }
        }

        /// <summary>
        /// Gets a value indicating whether this <see cref="KeyboardDocument"/> is unassigned.
        /// </summary>
        /// <value>
        ///   <c>true</c> if unassigned; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool Unassigned { get; set; }

        /// <summary>
        /// Gets the index of the selected key at.
        /// </summary>
        /// <param name="index">The index.</param>
        /// <returns></returns>
        public KeyboardKey GetSelectedKeyAt(int index)
        {
            // Rebuilds the same selection list as SelectedKeys, in the collection's enumeration
            // order, and then indexes into it.
            List<KeyboardKey> selection = new List<KeyboardKey>();
            foreach (KeyboardKey key in this)
            {
                if (key.Selected)
                {
                    selection.Add(key);
                }
            }

            // Out-of-range indexes give null instead of throwing: with three selected keys,
            // indexes 0 to 2 return keys, while -1 or 3 return null.
            if ((index > -1) && (index < selection.Count))
            {
                return selection[index];
            }

            return null;
        }

        /// <summary>
        /// Gets or sets the name of the keyboard.
        /// </summary>
        /// <value>
        /// The name of the keyboard.
        /// </value>
        [DisplayName("NAME")]
        [Browsable(true)]
        [Category("GENERAL")]
        [Description("SPECIFIES NAME OF THE DESIGN")]
        public string Name
        {
            get
            {
                // Paged capabilities show a computed name: the localized screen text for the
                // stored name, then a space and the reference formatted with no decimals, so
                // reference 3 is shown as that text followed by " 3".
                if ((Capability != null) && Capability.IsPaged)
                {
                    return string.Format("{0} {1}", LanguageManager.GetScreenText(base.Name), KeyboardReference.ToString("0", KDGlobal.FormatProvider));
                }

                return base.Name;
            }

            set
            {
                // For paged capabilities the name is derived, so assignments are dropped without
                // error and the stored name never changes.
                if ((Capability != null) && Capability.IsPaged)
                {
                    return;
                }

                // The error text reads this.Name and so runs through the getter above; a null or
                // whitespace-only name throws KDException, which LoadFromXmlNode turns into a
                // failed load result.
                if (value == null)
                {
                    throw new KDException(this.Name + "::set_Name", "KEYBOARD NAME CAN NOT BE NULL");
                }

                if (value.Trim().Length < 1)
                {
                    throw new KDException(this.Name + "::set_Name", "KEYBOARD NAME CAN NOT BE BLANK");
                }

                // Writes to the base name only after validation; the constructor assigns base.Name
                // directly and so skips these checks.
                base.Name = value;
            }
        }

        /// <summary>
        /// Gets or sets the media identifier.
        /// </summary>
        /// <value>
        /// The media identifier.
        /// </value>
        public string MediaId
        {
            get
            {
                return this._mediaId;
            }

            set
            {
                this._mediaId = value;
            }
        }

        /// <summary>
        /// Gets or sets the menu image of the keyboard.
        /// </summary>
        /// <value>The menu image.</value>
        [Editor(typeof(FileBrowseEditor), typeof(UITypeEditor)), Browsable(true), Category("APPEARANCE"), TypeConverter(typeof(FileBrowseConverter)), Description("THE FILENAME OF THE BACKGROUND IMAGE FOR THE KEYBOARD."), DisplayName("MENU IMAGE")]
        public string MenuImage
        {
            get
            {
                return this._menuImage;
            }

            set
            {
                // OnPropertyChange runs before the field changes; when it returns true the
                // assignment is abandoned and no after-change notice is raised.
                if (this.OnPropertyChange(this, "MenuImage", this._menuImage, value))
                {
                    return;
                }

                this._menuImage = value;
                this.OnAfterPropertyChange(this, "MenuImage", this._menuImage, this._menuImage);
            }
        }

        /// <summary>
        /// Indicate the image back image layout on the keyboard overlay.
        /// </summary>
        [Category("APPEARANCE"),
        Editor(typeof(EnumDisplayEditor<KeyBackImageLayout>), typeof(UITypeEditor)),
        DisplayName("BACKGROUND IMAGE LAYOUT"),
        Description("SPECIFIES IMAGE LAYOUT ON THE KEYBOARD OVERLAY."),
        TypeConverter(typeof(EnumDisplayConverter))]
        public KeyBackImageLayout BackgroundImageLayout
        {
            get
            {
                return this._backgroundImageLayout;
            }

            set
            {
                // Same guard as MenuImage: a true result from OnPropertyChange keeps the old
                // layout.
                if (this.OnPropertyChange(this, "BackgroundImageLayout", this._backgroundImageLayout, value))
                {
                    return;
                }

                this._backgroundImageLayout = value;
            }
        }

        /// <summary>
        /// Gets or sets the background image for the overlay of the keyboard.
        /// </summary>
        /// <value>The background image.</value>
        [Editor(typeof(FileBrowseEditor), typeof(UITypeEditor)), Category("APPEARANCE"), TypeConverter(typeof(FileBrowseConverter)), Description("THE FILENAME OF THE BACKGROUND IMAGE FOR THE KEYBOARD."), DisplayName("BACKGROUND IMAGE")]
        public string BackgroundImage
        {
            get
            {
                return this._backgroundImage;
            }

            set
            {
                // The change is reported under the name KeyboardBackgroundImage rather than the
                // property's own name, so listeners that match on names must use that string.
                if (this.OnPropertyChange(this, "KeyboardBackgroundImage", this._backgroundImage, value))
                {
                    return;
                }

                this._backgroundImage = value;
            }
        }

        /// <summary>
        /// Gets or sets the keyboard reference.
        /// </summary>
        /// <value>
        /// The keyboard reference.
        /// </value>
        [DisplayName("REFERENCE")]
        [Category("GENERAL")]
        [Description("SPECIFIES THE REFERENCE NAME FOR THIS KEYBOARD.")]
        [TypeConverter(typeof(ReadOnlyConverter))]
        public long KeyboardReference
        {
            get
            {
                return this._keyboardReference;
            }

            set
            {
                // A negative reference is not stored but replaced by the current value, so setting
                // -5 on a keyboard with reference 7 leaves 7; the change notice still runs, with
                // old and new values equal.
                if (value < 0)
                {
                    value = this._keyboardReference;
                }

                if (this.OnPropertyChange(this, "KeyboardReference", this._keyboardReference, value))
                {
                    return;
                }

                this._keyboardReference = value;
            }
        }

        /// <summary>
        /// Gets or sets the name of the file.
        /// </summary>
        /// <value>The name of the file.</value>
        [Browsable(false)]
        public string FileName
        {
            get
            {
                return this._fileName;
            }

            set
            {
                this._fileName = value;
            }
        }

        /// <summary>
        /// Gets or sets the thumbnail.
        /// </summary>
        /// <value>
        /// The thumbnail.
        /// </value>
        [Browsable(false)]
        public Image Thumbnail { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether this <see cref="KeyboardDocument"/> is dirty.
        /// </summary>
        /// <value>
        ///   <c>true</c> if dirty; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool Dirty { get; set; }

        /// <summary>
        /// Gets the keyboard styles.
        /// </summary>
        /// <value>The keyboard styles.</value>
        [Browsable(false)]
        public KeyboardStyleCollection KeyStyles
        {
            get
            {
                return this._keyStyles;
            }
        }

        /// <summary>
        /// Gets the capability.
        /// </summary>
        /// <value>The capability.</value>
        [Browsable(false)]
        public Capability Capability
        {
            get
            {
                // Loaded on first use from _capabilityFile and cached in a non-serialized field;
                // if the load yields no object the field stays null and the next access tries
                // again, so callers must handle null.
                if (m_capability == null)
                {
                    m_capability = BL.Capability.LoadFromXml(this._capabilityFile).ReturnObject;
                }

                return m_capability;
            }
        }

        /// <summary>
        /// Gets the name of the capability file.
        /// </summary>
        /// <value>The name of the capability file.</value>
        [Browsable(false)]
        public string CapabilityFile
        {
            get
            {
                return this._capabilityFile;
            }
        }

        /// <summary>
        /// Gets the template.
        /// </summary>
        /// <value>The template.</value>
        [Browsable(false)]
        public KeyboardTemplate Template
        {
            get
            {
                if (this._template == null)
                {
                    // Lazy like Capability and loaded from the same capability path; SetCapability
                    // clears neither cache, so changing the path after first use leaves the old
                    // objects in place.
                    this._template = KeyboardTemplate.LoadTemplate(this._capabilityFile).ReturnObject;
                }

                return this._template;
            }
        }

        /// <summary>
        /// Gets or sets the keyboard key layout.
        /// </summary>
        /// <value>The keyboard key layout.</value>
        [Browsable(false)]
        public KeyLayout KeyboardKeyLayout
        {
            get
            {
                return this._keyLayout;
            }

            set
            {
                // OnPropertyChange receives the caller's layout as the new value, before it is
                // cloned.
                if (this.OnPropertyChange(this, "KeyboardKeyLayout", this._keyLayout, value))
                {
                    return;
                }

                if (this._keyLayout != null)
                {
                    // Detaches the handler from the outgoing layout so its later edits no longer
                    // count as changes to this document.
                    this._keyLayout.PropertyChanged -= this.keyLayout_PropertyChanged;
                }

                if (value != null)
                {
                    // Stores a clone, so the document never shares a layout with the caller;
                    // LoadFromXmlNode relies on this when it overrides Rows and Columns without
                    // touching the template's own layout.
                    this._keyLayout = (KeyLayout)value.Clone();
                }
                else
                {
                    this._keyLayout = value;
                }

                if (this._keyLayout != null)
                {
                    // Subscribes to the stored copy, so edits inside the layout are reported as
                    // KeyboardKeyLayout changes through keyLayout_PropertyChanged.
                    this._keyLayout.PropertyChanged += this.keyLayout_PropertyChanged;
                }
            }
        }

        /// <summary>
        /// Keys the layout_ property changed.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
        private void keyLayout_PropertyChanged(object sender, EventArgs e)
        {
            // Reports an in-place layout edit as a KeyboardKeyLayout change, passing the current
            // layout as the old value and null as the new one; the return value, which cancels a
            // setter, is ignored because the edit has already happened.
            this.OnPropertyChange(this, "KeyboardKeyLayout", this._keyLayout, null);
        }

        /// <summary>
        /// Gets the overlay outline points.
        /// </summary>
        /// <value>The overlay outline points.</value>
        [Browsable(false)]
        public PositionPointCollection OverlayOutlinePoints
        {
            get
            {
                return this._overlayOutlinePoints;
            }
        }

        /// <summary>
        /// Gets or sets the current zoom.
        /// </summary>
        /// <value>The current zoom.</value>
        [Browsable(false)]
        public float CurrentZoom
        {
            get
            {
                return this._curZoom;
            }

            set
            {
                // The new value is always stored; only the notification depends on the checks
                // below.
                bool zoomChanged = this._curZoom != value;
                this._curZoom = value;
                if (this.zoomChangeHandler != null)
                {
                    // Raises ZoomChanged only when the value really changed and PreventZoomChange
                    // is off; WriteToXmlWriter sets that flag while drawing the thumbnail so that
                    // rendering does not notify listeners.
                    if (zoomChanged && (!this.PreventZoomChange))
                    {
                        this.zoomChangeHandler(this, EventArgs.Empty);
                    }
                }
            }
        }

        /// <summary>
        /// Gets or sets the keyboard description.
        /// </summary>
        /// <value>The keyboard description.</value>
        [Browsable(false)]
        public string KeyboardDescription
        {
            get
            {
                return this._keyboardDescription;
            }

            set
            {
                this._keyboardDescription = value;
            }
        }

        /// <summary>
        /// Gets or sets the type.
        /// </summary>
        /// <value>The type.</value>
        [Browsable(false)]
        public string Type
        {
            get
            {
                return this._type;
            }

            set
            {
                this._type = value;
            }
        }

        /// <summary>
        /// Gets or sets the center position.
        /// </summary>
        /// <value>The center position.</value>
        [Browsable(false)]
        public Point CenterPosition
        {
            get
            {
                return this._centerPosition;
            }

            set
            {
                // Copies the coordinates into the existing field; Point is a value type, so the
                // getter returns a copy and changing that copy does not move the view.
                this._centerPosition.X = value.X;
                this._centerPosition.Y = value.Y;
            }
        }

        /// <summary>
        /// Gets the key count.
        /// </summary>
        /// <value>The key count.</value>
        [Browsable(false)]
        public int KeyCount
        {
            get
            {
                // Number of keys in the document; ValidateForSave requires at least one.
                return this.Count;
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether [prevent zoom change].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [prevent zoom change]; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool PreventZoomChange { get; set; }

        /// <summary>
        /// Gets or sets the message category id.
        /// </summary>
        /// <value>
        /// The message category id.
        /// </value>
        [Browsable(false)]
        public int MessageCategoryId
        {
            get
            {
                return this._messageCategoryId;
            }

            set
            {
                this._messageCategoryId = value;
            }
        }

        /// <summary>
        /// Gets or sets the message id.
        /// </summary>
        /// <value>
        /// The message id.
        /// </value>
        [Browsable(false)]
        public int MessageId
        {
            get
            {
                return this._messageId;
            }

            set
            {
                this._messageId = value;
            }
        }

        #endregion

        /// <summary>
        /// Occurs when [zoom changed].
        /// </summary>
        public event EventHandler ZoomChanged
        {
            add
            {
                // Custom accessors keep handlers in the non-serialized zoomChangeHandler field, so
                // serialized copies start without listeners, and TransferHandlers and Clone can
                // move or share them.
                this.zoomChangeHandler += value;
            }

            remove
            {
                this.zoomChangeHandler -= value;
            }
        }

        #region Static Methods

        /// <summary>
        /// Loads from XML.
        /// </summary>
        /// <param name="fileName">Name of the file.</param>
        /// <returns></returns>
        public static LoadResult<IKeyboard> LoadFromXml(string fileName)
        {
            // Public entry point for reading a design file; schema and structure problems come
            // back as a failed result with a message rather than an exception.
            return PrivateLoadFromXml(fileName);
        }

        /// <summary>
        /// Private method
        /// Loads from XML.
        /// </summary>
        /// <param name="filename">The filename.</param>
        /// <returns></returns>
        [EditorBrowsable(EditorBrowsableState.Never)]
        private static LoadResult<IKeyboard> PrivateLoadFromXml(string filename)
        {
            // Reads the file and validates it against the design schema; a failure is passed
            // through with its message and inner exception.
            LoadResult<XmlDocument> rtnObj = XMLUtils.LoadXmlDocumentFromFile(filename, Schema.DESIGN);
            if (!rtnObj.Success)
            {
                return new LoadResult<IKeyboard>(false, null, rtnObj.Message, rtnObj.InnerException);
            }

            XmlDocument doc = rtnObj.ReturnObject;

            // The first name comes from the filtered file name; the menu element's name attribute
            // replaces it below when the template loads.
            KeyboardDocument tmpKeyboard = new KeyboardDocument(Utils.FilterFileName(filename));
            tmpKeyboard.FileName = filename;

            // Design files wrap the keyboard in a menu root element; any other root is rejected.
            XmlNode rootNode = doc.SelectSingleNode("/menu");
            if (rootNode == null)
            {
                // not a valid file
                return new LoadResult<IKeyboard>(false, null, "INVALID DESIGN FILE");
            }

            // The capability attribute is resolved through the template loader, and the capability
            // path, type, id and name are copied only on success; otherwise the capability path
            // stays empty, and LoadFromXmlNode fails if Capability then resolves to null.
            LoadResult<KeyboardTemplate> tmpResult = KeyboardTemplate.LoadTemplate(XMLUtils.GetAttributeValue(rootNode, "capability", string.Empty));
            if (tmpResult.Success)
            {
                tmpKeyboard.SetCapability(tmpResult.ReturnObject.CapabilityFile);
                tmpKeyboard.Type = XMLUtils.GetAttributeValue(rootNode, "type", string.Empty);
                // A missing id gives 0; non-numeric id text makes int.Parse throw FormatException.
                tmpKeyboard.ID = int.Parse(XMLUtils.GetAttributeValue(rootNode, "id", "0"));
                // The menu name replaces the file-based name; blank text makes the Name setter
                // throw KDException, and this method does not catch it.
                tmpKeyboard.Name = XMLUtils.GetAttributeValue(rootNode, "name", string.Empty);
            }

            // Reads the nested keyboard element; if that element is absent, the node is null and
            // the result is a failure.
            LoadResult<IKeyboard> keyResult = LoadFromXmlNode(rootNode.SelectSingleNode("keyboard"), tmpKeyboard);
            if (keyResult.Success)
            {
                // The menu-level images element is the one SaveToXml writes; for each image
                // element, Utils.LoadImage receives the filename attribute and the element's text
                // content.
                XmlNode imagesNode = rootNode.SelectSingleNode("images");
                if (imagesNode != null)
                {
                    XmlNodeList nodesList = imagesNode.SelectNodes("image");
                    if (nodesList != null)
                    {
                        foreach (XmlNode fileNode in nodesList)
                        {
                            // The unusual default string marks a missing filename attribute, so
                            // image elements without one are skipped.
                            string fileName = XMLUtils.GetAttributeValue(fileNode, "filename", "!#@(");
                            if (!fileName.Equals("!#@(", StringComparison.CurrentCultureIgnoreCase))
                            {
                                Utils.LoadImage(fileName, XMLUtils.GetNodeValue(fileNode, string.Empty));
                            }
                        }
                    }
                }
            }

            // The result of the keyboard element load is returned unchanged; image loading does
            // not affect it.
            return keyResult;
        }

        /// <summary>
        /// Loads from XML node.
        /// </summary>
        /// <param name="rootNode">The root node.</param>
        /// <param name="keyboard">The keyboard.</param>
        /// <returns></returns>
        public static LoadResult<IKeyboard> LoadFromXmlNode(XmlNode rootNode, KeyboardDocument keyboard)
        {
            // Both a node and a target document are required; the document is still returned in
            // the failed result so that callers can inspect it.
            if ((rootNode == null) || (keyboard == null))
            {
                return new LoadResult<IKeyboard>(false, keyboard, "INVALID KEYBOARD FILE");
            }

            // The element name is compared ignoring case.
            if (!rootNode.Name.Equals("keyboard", StringComparison.OrdinalIgnoreCase))
            {
                return new LoadResult<IKeyboard>(false, keyboard, "INVALID KEYBOARD FILE");
            }

            try
            {
                // A name already set from the menu element wins; the keyboard element's own name
                // attribute is used only when the name is empty.
                if (string.IsNullOrEmpty(keyboard.Name))
                {
                    keyboard.Name = XMLUtils.GetAttributeValue(rootNode, "name", string.Empty);
                }
            }
            catch (KDException)
            {
                // A blank or missing name makes the Name setter throw KDException, which becomes
                // this failed result.
                return new LoadResult<IKeyboard>(false, keyboard, "BLANK KEYBOARD NAME");
            }

            // int.Parse limits the reference to the int range even though the property is long; a
            // missing attribute gives 0.
            keyboard.KeyboardReference = int.Parse(XMLUtils.GetAttributeValue(rootNode, "reference", "0"), KDGlobal.FormatProvider);
            // A missing unassigned attribute means true; any value other than true, ignoring case,
            // means false, which matches the lowercase text WriteToXmlWriter writes.
            keyboard.Unassigned = XMLUtils.GetAttributeValue(rootNode, "unassigned", "true").Equals("true", StringComparison.OrdinalIgnoreCase);
            keyboard.MenuImage = XMLUtils.GetAttributeValue(rootNode, "menu_image", string.Empty);

            // Capability is resolved from the path set earlier; without it the load fails with a
            // null document, because layout, property rules and media handling all depend on it.
            if (keyboard.Capability == null)
            {
                return new LoadResult<IKeyboard>(false, null, "CAPABILITY FILE NOT FOUND");
            }

            LoadResult<KeyboardTemplate> tmpKeyRes = KeyboardTemplate.LoadTemplate(keyboard.Capability.FileName);
            if (!tmpKeyRes.Success)
            {
                return new LoadResult<IKeyboard>(false, null, tmpKeyRes.Message, tmpKeyRes.InnerException);
            }

            KeyboardTemplate tmpTemplate = tmpKeyRes.ReturnObject;
            // Layout, property rules and grouping come from the template; they must be in place
            // before the properties element overrides rows and columns, and before LoadKeys reads
            // keyboard.Properties for every key.
            keyboard.KeyboardKeyLayout = tmpTemplate.KeyboardKeyLayout;
            keyboard.Properties = tmpTemplate.Properties;
            keyboard.GroupingAllowed = tmpTemplate.GroupingAllowed;

            XmlNode propertyNode = rootNode.SelectSingleNode("properties");
            if (propertyNode != null)
            {
                // zoom_level is a whole percentage, so 100 gives 1.0 and 125 gives 1.25;
                // CurrentZoom raises ZoomChanged here if a handler is already attached and the
                // value differs.
                keyboard.CurrentZoom = float.Parse(XMLUtils.GetPropertyValue(propertyNode, "view", "zoom_level", "100"), KDGlobal.FormatProvider) / 100.0F;
                keyboard.CenterPosition = new Point(int.Parse(XMLUtils.GetPropertyValue(propertyNode, "view", "center_position_x", "0"), KDGlobal.FormatProvider), int.Parse(XMLUtils.GetPropertyValue(propertyNode, "view", "center_position_y", "0"), KDGlobal.FormatProvider));
                // Grid rows and columns default to the template's values, formatted and parsed
                // again, so an absent grid entry keeps the template layout.
                keyboard.KeyboardKeyLayout.Rows = int.Parse(XMLUtils.GetPropertyValue(propertyNode, "grid", "rows", keyboard.KeyboardKeyLayout.Rows.ToString("0", KDGlobal.FormatProvider)), KDGlobal.FormatProvider);
                keyboard.KeyboardKeyLayout.Columns = int.Parse(XMLUtils.GetPropertyValue(propertyNode, "grid", "columns", keyboard.KeyboardKeyLayout.Columns.ToString("0", KDGlobal.FormatProvider)), KDGlobal.FormatProvider);
                keyboard.MessageCategoryId = int.Parse(XMLUtils.GetPropertyValue(propertyNode, "appearance", "message_type", "0"), KDGlobal.FormatProvider);
                keyboard.MessageId = int.Parse(XMLUtils.GetPropertyValue(propertyNode, "appearance", "message_id", "0"), KDGlobal.FormatProvider);
            }

            propertyNode = rootNode.SelectSingleNode("overlay");
            if (propertyNode != null)
            {
                // Enum.Parse accepts the numeric text that WriteToXmlWriter writes with the "d"
                // format, as well as member names; an unknown name throws ArgumentException.
                keyboard.BackgroundImageLayout = (KeyBackImageLayout)Enum.Parse(typeof(KeyBackImageLayout), XMLUtils.GetPropertyValue(propertyNode, "background_image", "layout", "0"));
                keyboard.BackgroundImage = XMLUtils.GetPropertyValue(propertyNode, "background_image", "filename", string.Empty);
            }

            propertyNode = rootNode.SelectSingleNode("keys");
            if (propertyNode != null)
            {
                // Keys and key styles are read only when a keys element exists; otherwise the
                // document has no keys.
                LoadKeys<KeyboardDocument>(keyboard, propertyNode);
            }

            propertyNode = rootNode.SelectSingleNode("thumbnail");
            if (propertyNode != null)
            {
                // A thumbnail that fails to decode is ignored, and Thumbnail keeps its previous
                // value.
                LoadResult<Image> imageRes = Utils.GetImageFromBase64(XMLUtils.GetNodeValue(propertyNode, string.Empty));
                if (imageRes.Success)
                {
                    keyboard.Thumbnail = imageRes.ReturnObject;
                }
            }

            // Load image assets
            propertyNode = rootNode.SelectSingleNode("images");
            // Images nested in the keyboard element are registered the same way as those in the
            // menu element.
            if (propertyNode != null)
            {
                XmlNodeList nodesList = propertyNode.SelectNodes("image");
                if (nodesList != null)
                {
                    foreach (XmlNode fileNode in nodesList)
                    {
                        string fileName = XMLUtils.GetAttributeValue(fileNode, "filename", "!#@(");
                        if (!fileName.Equals("!#@(", StringComparison.CurrentCultureIgnoreCase))
                        {
                            Utils.LoadImage(fileName, XMLUtils.GetNodeValue(fileNode, string.Empty));
                        }
                    }
                }
            }

            // Success is reported once every section present has been read; parse errors in the
            // numeric fields above throw instead of producing a failed result.
            return new LoadResult<IKeyboard>(true, keyboard);
        }

        /// <summary>
        /// Loads the points.
        /// </summary>
        /// <param name="points">The points.</param>
        /// <param name="pointsNode">The points node.</param>
        protected static void LoadPoints(PositionPointCollection points, XmlNode pointsNode)
        {
            // Points are named by their 1-based order in the file, so the third point element
            // becomes "3"; missing x or y attributes default to 0, and a null node adds nothing.
            int x = 1;
            if (pointsNode != null)
            {
                XmlNodeList nodes = pointsNode.SelectNodes("point");
                if (nodes != null)
                {
                    foreach (XmlNode node in nodes)
                    {
                        points.AddPoint(x.ToString(KDGlobal.FormatProvider), int.Parse(XMLUtils.GetAttributeValue(node, "x", "0"), KDGlobal.FormatProvider), int.Parse(XMLUtils.GetAttributeValue(node, "y", "0"), KDGlobal.FormatProvider));
                        x++;
                    }
                }
            }
        }

        /// <summary>
        /// New way of loading but maintaining compatibility
        /// </summary>
        /// <param name="tmpKeyboard">The keyboard.</param>
        /// <param name="keys">The keys.</param>
        protected static void LoadKeys<T>(KeyboardDocument tmpKeyboard, XmlNode keys)
        {
            // Reads key elements by default; the three-argument overload also reads styles through
            // its recursive call.
            LoadKeys<T>(tmpKeyboard, keys, "key");
        }

        /// <summary>
        /// Loads the keys.
        /// </summary>
        /// <param name="tmpObj">The temporary keyboard.</param>
        /// <param name="keys">The keys.</param>
        /// <param name="nodeName">Name of the node.</param>
        protected static void LoadKeys<T>(IKeyboard tmpObj, XmlNode keys, string nodeName)
        {
            // A null argument ends the load quietly with nothing added.
            if (tmpObj == null || keys == null || nodeName == null)
            {
                return;
            }

            // Styles are read before the keys of the same element; the recursive call passes
            // "style" as the element name, so those nodes create key styles instead of keys.
            XmlNode propertyNode = keys.SelectSingleNode("styles");
            if (propertyNode != null)
            {
                LoadKeys<T>(tmpObj, propertyNode, "style");
            }

            XmlNodeList nodesList = keys.SelectNodes(nodeName);
            if (nodesList != null)
            {
                // The media table is fetched once per call and reused for every key; if it is
                // null, media lookup is skipped.
                Table mediaFiles = Tables.GetTable("mediafiles");
                foreach (XmlNode node in nodesList)
                {
                    bool isStyle = false;
                    KeyboardKey tmpKey;

                    // The two casts let the same loop fill either a design or a template; a
                    // KeyboardTemplate can be assigned to KeyboardDocument, so keyboard is the
                    // object being filled, and template is non-null only when filling a template.
                    KeyboardDocument keyboard = tmpObj as KeyboardDocument;
                    KeyboardTemplate template = tmpObj as KeyboardTemplate;

                    if (keyboard == null)
                    {
                        keyboard = template;
                    }

                    // Style elements create entries in KeyStyles, and every property below is then
                    // assigned, using the defaults for absent attributes.
                    if (nodeName.Equals("style", StringComparison.CurrentCultureIgnoreCase))
                    {
                        isStyle = true;
                        try
                        {
                            // A missing id gives -1; a duplicate id throws KDException, and that
                            // element is skipped.
                            tmpKey = keyboard.KeyStyles.AddKeyStyle(int.Parse(XMLUtils.GetAttributeValue(node, "id", "-1"), KDGlobal.FormatProvider), template);
                        }
                        catch (KDException)
                        {
                            // key already exists
                            continue;
                        }
                    }
                    else
                    {
                        try
                        {
                            // clearStyle true resets the new key's style when the document is
                            // exactly a KeyboardDocument; a duplicate position throws, the element
                            // is skipped, and the first key with that position is kept.
                            tmpKey = keyboard.AddKey(int.Parse(XMLUtils.GetAttributeValue(node, "id", "0"), KDGlobal.FormatProvider), true);
                        }
                        catch (KDException)
                        {
                            // key already exists
                            continue;
                        }

                        // The style id is kept as text; when filling a template, the matching
                        // style's full data is copied onto the key first, so the attribute reads
                        // below override only what the file sets.
                        tmpKey.StyleId = XMLUtils.GetAttributeValue(node, "style_id", "0");

                        if (template != null)
                        {
                            KeyboardKeyStyle tmpStyle = template.KeyStyles.LookUp(tmpKey.StyleId, StringComparison.CurrentCulture);
                            if (tmpStyle != null)
                            {
                                tmpStyle.CopyFullData(tmpKey);
                            }
                        }
                    }

                    // Outline points are appended to the key's own point collection in file order.
                    XmlNode pointsNode = node.SelectSingleNode("points");
                    if (pointsNode != null)
                    {
                        LoadPoints(tmpKey.Points, pointsNode);
                    }

                    bool attributePresent = false;

                    #region Appearance

                    // Each read below returns the default when the attribute is absent and reports
                    // presence through attributePresent; styles take every value, while keys take
                    // only values that are present and keep whatever the style copy or the
                    // constructor set.
                    string propertyValue = string.Empty;

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "media_id", string.Empty, out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Media id is read for every key, whatever the capability; GetMediaForKey
                        // may replace it at the end of the loop.
                        tmpKey.MediaId = propertyValue;
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "background_image", string.Empty, out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.BackgroundImage = propertyValue;
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "layout", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Enum values accept numeric text or member names; the default "0" gives
                        // the enum's zero value.
                        tmpKey.BackgroundImageLayout = (KeyBackImageLayout)Enum.Parse(typeof(KeyBackImageLayout), propertyValue);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "colour1", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.Colour = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "colour2", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.GradientColour = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "appearance", "gradient_style", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.GradientStyle = (KeyGradientStyle)Enum.Parse(typeof(KeyGradientStyle), propertyValue);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "border", "style", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.BorderStyle = (KeyBorderStyle)Enum.Parse(typeof(KeyBorderStyle), propertyValue);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "border", "thickness", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Thickness and radius must be whole numbers; decimal text makes int.Parse
                        // throw.
                        tmpKey.BorderWidth = int.Parse(propertyValue, KDGlobal.FormatProvider);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "border", "radius", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.CornerRadius = int.Parse(propertyValue, KDGlobal.FormatProvider);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "border", "colour", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.BorderColor = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    #endregion

                    #region Behaviour

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "behaviour", "enabled", "false", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Enabled is true only for the text true in any case; any other value that
                        // is present disables the key.
                        tmpKey.Enabled = propertyValue.Equals("true", StringComparison.OrdinalIgnoreCase);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "behaviour", "operation_id", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Assigning Operation replaces the whole operation object, so it must come
                        // before the two reference reads below, which set fields on the current
                        // Operation.
                        tmpKey.Operation = new OperationData(int.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "behaviour", "reference_1", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // References are parsed as long and wrapped in TableItem; GetMediaForKey
                        // later reads their ID values.
                        tmpKey.Operation.Reference1 = new TableItem(long.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "behaviour", "reference_2", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.Operation.Reference2 = new TableItem(long.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    #endregion

                    #region Font

                    // A style gets a complete font built in one step from name, size and the four
                    // flags, with Arial at size 29 as the defaults.
                    if (isStyle)
                    {
                        string name = keyboard.Properties.GetPropertyValueFromNode(node, "font", "name", "Arial", out attributePresent);
                        tmpKey.Font = new Font(name, float.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "font", "size", "29", out attributePresent), KDGlobal.FormatProvider), ((keyboard.Properties.GetPropertyValueFromNode(node, "font", "bold", "false", out attributePresent).Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Bold : FontStyle.Regular) | (keyboard.Properties.GetPropertyValueFromNode(node, "font", "italic", "false", out attributePresent).Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Italic : FontStyle.Regular) | (keyboard.Properties.GetPropertyValueFromNode(node, "font", "strikeout", "false", out attributePresent).Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Strikeout : FontStyle.Regular) | (keyboard.Properties.GetPropertyValueFromNode(node, "font", "underline", "false", out attributePresent).Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Underline : FontStyle.Regular)));
                    }
                    else
                    {
                        string name = keyboard.Properties.GetPropertyValueFromNode(node, "font", "name", "Arial", out attributePresent);
                        // For keys, each font attribute that is present rebuilds the font from the
                        // current one, changing only that aspect.
                        if (attributePresent)
                        {
                            tmpKey.Font = new Font(name, tmpKey.Font.Size, tmpKey.Font.Style);
                        }

                        string size = keyboard.Properties.GetPropertyValueFromNode(node, "font", "size", "29", out attributePresent);
                        if (attributePresent)
                        {
                            tmpKey.Font = new Font(tmpKey.Font.Name, float.Parse(size, KDGlobal.FormatProvider), tmpKey.Font.Style);
                        }

                        string bold = keyboard.Properties.GetPropertyValueFromNode(node, "font", "bold", "false", out attributePresent);
                        if (attributePresent)
                        {
                            // Flags are OR-ed onto the current style, so a present false leaves an
                            // inherited flag set: a key whose style font is bold stays bold when
                            // bold is false.
                            tmpKey.Font = new Font(tmpKey.Font, tmpKey.Font.Style | (bold.Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Bold : FontStyle.Regular));
                        }

                        string italic = keyboard.Properties.GetPropertyValueFromNode(node, "font", "italic", "false", out attributePresent);
                        if (attributePresent)
                        {
                            tmpKey.Font = new Font(tmpKey.Font, tmpKey.Font.Style | (italic.Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Italic : FontStyle.Regular));
                        }

                        string strikeout = keyboard.Properties.GetPropertyValueFromNode(node, "font", "strikeout", "false", out attributePresent);
                        if (attributePresent)
                        {
                            tmpKey.Font = new Font(tmpKey.Font, tmpKey.Font.Style | (strikeout.Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Strikeout : FontStyle.Regular));
                        }

                        string underline = keyboard.Properties.GetPropertyValueFromNode(node, "font", "underline", "Arial", out attributePresent);
                        if (attributePresent)
                        {
                            tmpKey.Font = new Font(tmpKey.Font, tmpKey.Font.Style | (underline.Equals("true", StringComparison.OrdinalIgnoreCase) ? FontStyle.Underline : FontStyle.Regular));
                        }
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "font", "colour", "0", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Text colour follows the same present-or-style rule as the appearance
                        // colours.
                        tmpKey.TextColour = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));
                    }

                    #endregion

                    #region Letters

                    // Letters
                    tmpKey.Letter1Points = new Point(int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_1_x", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_1_y", "0", out attributePresent), KDGlobal.FormatProvider));

                    // Letters
                    tmpKey.Letter2Points = new Point(int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_2_x", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_2_y", "0", out attributePresent), KDGlobal.FormatProvider));

                    // Letters
                    tmpKey.Letter3Points = new Point(int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_3_x", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_3_y", "0", out attributePresent), KDGlobal.FormatProvider));

                    // Letters
                    tmpKey.Letter4Points = new Point(int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_4_x", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "letter_4_y", "0", out attributePresent), KDGlobal.FormatProvider));

                    // These float.Parse calls use the same format provider as the other parses.
                    tmpKey.LetterLine1Width = float.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_1_thickness", "1", out attributePresent), KDGlobal.FormatProvider);

                    // Letter points, line widths and line colours are assigned whether or not
                    // their attributes are present, so for keys they replace any style values with
                    // the defaults, such as width 1.
                    tmpKey.LetterLine2Width = float.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_2_thickness", "1", out attributePresent), KDGlobal.FormatProvider);

                    tmpKey.LetterLine3Width = float.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_3_thickness", "1", out attributePresent), KDGlobal.FormatProvider);

                    tmpKey.LetterLine4Width = float.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_4_thickness", "1", out attributePresent), KDGlobal.FormatProvider);

                    // Letter Line Colours
                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_1_color", "-16777216", out attributePresent);
                    tmpKey.LetterLine1Color = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_2_color", "-16777216", out attributePresent);
                    tmpKey.LetterLine2Color = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_3_color", "-16777216", out attributePresent);
                    tmpKey.LetterLine3Color = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "letter_lines", "line_4_color", "-16777216", out attributePresent);
                    tmpKey.LetterLine4Color = Utils.GetNamedColorFromArgb(int.Parse(propertyValue, KDGlobal.FormatProvider));

                    #endregion

                    #region Sound

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "sound", "filename", string.Empty, out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Sound holds a file name; a style without one gets an empty string.
                        tmpKey.Sound = propertyValue;
                    }

                    #endregion

                    #region Text

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "main_text", string.Empty, out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        tmpKey.Text = propertyValue;
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "alignment", "4", out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // Alignment defaults to the enum value 4 when a style has no alignment
                        // attribute.
                        tmpKey.TextAlignment = (KeyTextAlignment)Enum.Parse(typeof(KeyTextAlignment), propertyValue);
                    }

                    propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "plu_number", string.Empty, out attributePresent);
                    if (isStyle || attributePresent)
                    {
                        // The PLU number is kept as text, so leading zeros survive.
                        tmpKey.PLUNumber = propertyValue;
                    }

                    // Only in designs
                    if (tmpObj.FileName == tmpObj.Capability.FileName)
                    {
                        // Letter texts are read only when the object's own file is its capability
                        // file; any other load keeps the letter texts the key already has.
                        propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "letter_1", string.Empty, out attributePresent);
                        if (isStyle || attributePresent)
                        {
                            tmpKey.Letter1 = propertyValue;
                        }

                        propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "letter_2", string.Empty, out attributePresent);
                        if (isStyle || attributePresent)
                        {
                            tmpKey.Letter2 = propertyValue;
                        }

                        propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "letter_3", string.Empty, out attributePresent);
                        if (isStyle || attributePresent)
                        {
                            tmpKey.Letter3 = propertyValue;
                        }

                        propertyValue = keyboard.Properties.GetPropertyValueFromNode(node, "text", "letter_4", string.Empty, out attributePresent);
                        if (isStyle || attributePresent)
                        {
                            tmpKey.Letter4 = propertyValue;
                        }
                    }

                    #endregion

                    #region Contains

                    // Each contained id is stored with the same text as name and value;
                    // WriteToXmlWriter later uses these names to write the containing key's data
                    // in place of the contained keys.
                    XmlNodeList keyNodeList = node.SelectNodes("contains/key");
                    if (keyNodeList != null)
                    {
                        foreach (XmlNode cNode in keyNodeList)
                        {
                            string idVal = XMLUtils.GetAttributeValue(cNode, "id", string.Empty);
                            tmpKey.Contains.AddItem(idVal, idVal);
                        }
                    }

                    #endregion

                    #region Padding

                    // Padding is always rebuilt from the four sides, each defaulting to 0, and is
                    // given the key it belongs to.
                    tmpKey.Padding = new KeyPadding(
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "padding", "left", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "padding", "top", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "padding", "right", "0", out attributePresent), KDGlobal.FormatProvider),
                        int.Parse(keyboard.Properties.GetPropertyValueFromNode(node, "padding", "bottom", "0", out attributePresent), KDGlobal.FormatProvider), tmpKey);

                    #endregion

                    // Media lookup runs only for keys with a non-zero operation on capabilities
                    // that use media, and it overwrites MediaId and BackgroundImage.
                    if ((tmpKey.Operation.OperationID != 0) && keyboard.Capability.UsesMedia)
                    {
                        if (mediaFiles != null)
                        {
                            GetMediaForKey(mediaFiles, ref tmpKey, keyboard);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Gets the media for key.
        /// </summary>
        /// <param name="mediaFiles">The media files.</param>
        /// <param name="tmpkey">The tmpkey.</param>
        /// <param name="keyboard">The keyboard.</param>
        private static void GetMediaForKey(Table mediaFiles, ref KeyboardKey tmpkey, KeyboardDocument keyboard)
        {
            // get operation references
            using (OperationDetails op = keyboard.Capability.OperationsAllowed.FindOperation(tmpkey.Operation.OperationID))
            {
                Table tab;
                // The operation's base table decides where the key's data is looked up; an unknown
                // operation leaves the table null.
                if (op != null)
                {
                    tab = Tables.GetTable(op.BaseOperation.Table);
                }
                else
                {
                    tab = null;
                }

                // Both references are turned into text to build the lookup key.
                string reference1 = tmpkey.Operation.Reference1.ID.ToString();
                string reference2 = tmpkey.Operation.Reference2.ID.ToString();
                string id = string.Empty;
                string backimage = string.Empty;

                // get category and plu number from operations table using the 2 operation references
                string key = string.Empty;
                if (tab != null)
                {
                    // For the table named plu the lookup key combines both references; every other
                    // table is looked up by the first reference alone.
                    if (tab.Name == "plu")
                    {
                        key = reference1 + 1000000 + reference2;
                    }
                    else
                    {
                        key = reference1;
                    }

                    // The lookup compares with the invariant culture; when no row matches, the id
                    // and image stay empty.
                    TableItem opItem = tab.LookUp(key, StringComparison.InvariantCulture);
                    if (opItem != null)
                    {
                        // get media_id
                        string mediaID = opItem.GetField("Media ID") ?? string.Empty;
                        if (mediaID != string.Empty)
                        {
                            // Scans the media table for the first row whose Media ID equals the
                            // operation row's and takes that row's Image field as the background.
                            foreach (TableItem med in mediaFiles)
                            {
                                string mid = med.GetField("Media ID") ?? string.Empty;
                                if (mid != string.Empty && mid == mediaID)
                                {
                                    id = mid;
                                    backimage = med.GetField("Image") ?? string.Empty;
                                    break;
                                }
                            }
                        }
                    }
                }
                else if (tmpkey.MediaId != string.Empty)
                {
                    // Without an operation table, the key's existing MediaId is looked up directly
                    // in the media table.
                    foreach (TableItem med in mediaFiles)
                    {
                        string mid = med.GetField("Media ID") ?? string.Empty;
                        if (mid != string.Empty && mid == tmpkey.MediaId)
                        {
                            id = mid;
                            backimage = med.GetField("Image") ?? string.Empty;
                            break;
                        }
                    }
                }

                // Both are always assigned, so a key with no match ends with an empty MediaId and
                // BackgroundImage, replacing what was read from the file.
                tmpkey.MediaId = id;
                tmpkey.BackgroundImage = backimage;
            }
        }
        #endregion

        /// <summary>
        /// Clears the keys.
        /// </summary>
        public void ClearKeys()
        {
            // Each key is disposed before the collection is emptied, so references to removed keys
            // must not be used afterwards.
            foreach (KeyboardKey kb in this)
            {
                kb.Dispose();
            }

            this.Clear();
        }

        /// <summary>
        /// Gets the keyboard overlay unit.
        /// </summary>
        /// <value>The keyboard overlay unit.</value>
        [Browsable(false)]
        public KeyboardOverlayUnit OverlayUnit
        {
            get
            {
                if (this.Capability != null)
                {
                    return this.Capability.OverlayUnit;
                }
                // MM100 is the unit used when no capability is available.
                return KeyboardOverlayUnit.MM100;
            }
        }

        /// <summary>
        /// Sets the selection.
        /// </summary>
        /// <param name="key">The key.</param>
        public void SetSelection(KeyboardKey key)
        {
            // The explicit list holds each key once and is sorted again after every change, so its
            // order comes from KeyboardKey's default comparison rather than from insertion; it is
            // separate from the keys' Selected flags that SelectedKeys reads.
            if (!this._selectedKeys.Contains(key))
            {
                this._selectedKeys.Add(key);
                this._selectedKeys.Sort();
            }
        }

        /// <summary>
        /// Removes the selection.
        /// </summary>
        /// <param name="key">The key.</param>
        public void RemoveSelection(KeyboardKey key)
        {
            if (this._selectedKeys.Contains(key))
            {
                this._selectedKeys.Remove(key);
                // Removing a key that is not in the list does nothing.
                this._selectedKeys.Sort();
            }
        }

        /// <summary>
        /// Determines whether [is selected] [the specified key].
        /// </summary>
        /// <param name="key">The key.</param>
        /// <returns>
        /// <c>true</c> if [is selected] [the specified key]; otherwise, <c>false</c>.
        /// </returns>
        public bool IsSelected(KeyboardKey key)
        {
            // Checks only the explicit selection list, not the key's Selected flag.
            return this._selectedKeys.Contains(key);
        }

        /// <summary>
        /// Adds the key.
        /// </summary>
        /// <param name="position">The position.</param>
        /// <param name="clearStyle">if set to <c>true</c> [clear style].</param>
        /// <returns></returns>
        public KeyboardKey AddKey(int position, bool clearStyle)
        {
            // The key is created already pointing at this document, before it is added.
            KeyboardKey key = new KeyboardKey(position, this);
            // Exact type check: subclasses such as templates keep the new key's style even when
            // clearStyle is true.
            if (this.GetType() == typeof(KeyboardDocument))
            {
                if (clearStyle)
                {
                    key.ClearStyle();
                }
            }

            try
            {
                // Add throws KDException when a key with the same position exists; the new key is
                // then disposed, the clash is logged and a wrapped KDException is thrown, while
                // the existing key stays in place.
                this.Add(key);
            }
            catch (KDException ex)
            {
                string keyPosition = key.Name;
                key.Dispose();
                KDLogger.WriteEntry(string.Format("Key with position '{0}' already exists. Ignoring this and using prevoius one.", keyPosition));
                throw new KDException(this.GetType().Name + "::AddKey", ex);
            }

            return key;
        }

        /// <summary>
        /// Sets the capability.
        /// </summary>
        /// <param name="capabilityFile">The capability file.</param>
        public void SetCapability(string capabilityFile)
        {
            // Only records the path; Capability and Template load from it on first access, and
            // objects already cached are not replaced.
            this._capabilityFile = capabilityFile;
        }

        /// <summary>
        /// Gets the keyboard outline.
        /// </summary>
        /// <returns></returns>
        public System.Drawing.Drawing2D.GraphicsPath GetKeyboardOutline()
        {
            System.Drawing.Drawing2D.GraphicsPath outlinePath = new System.Drawing.Drawing2D.GraphicsPath();

            // With no outline points the path is empty; the caller owns the returned GraphicsPath
            // and should dispose it.
            if (this.OverlayOutlinePoints.Count > 0)
            {
                outlinePath.AddPolygon(this.OverlayOutlinePoints.ToPointArray());
            }

            return outlinePath;
        }

        /// <summary>
        /// Call this method after a zoom related update to property ... 
        /// </summary>
        public void Invalidate()
        {
            for (int pos = 0; pos < this.Count; pos++)
            {
                // Invalidates every key in index order, for use after zoom-related changes.
                this[pos].Invalidate();
            }
        }

        /// <summary>
        /// Saves the key selection.
        /// </summary>
        public void SaveKeySelection()
        {
            for (int pos = 0; pos < this.Count; pos++)
            {
                KeyboardKey key = this[pos];
                // Asks each key to save its own selection state, which LoadKeySelection later
                // restores.
                key.SaveSelection();
            }
        }

        /// <summary>
        /// Loads the key selection.
        /// </summary>
        public void LoadKeySelection()
        {
            for (int pos = 0; pos < this.Count; pos++)
            {
                KeyboardKey key = this[pos];
                // Restores the state that SaveKeySelection stored on each key.
                key.LoadSelection();
            }
        }

        /// <summary>
        /// Saves to XML.
        /// </summary>
        public void SaveToXml()
        {
            // An unsaved document gets a file in the designs folder named after its Name plus
            // .kbd; after this, IsNew reports false.
            if (this.FileName.Length < 1)
            {
                this.FileName = Utils.GetFile(PathDir.DESIGNS, this.Name + ".kbd");
            }

            // The file is written as indented UTF-8 with one tab per level.
            XmlTextWriter xWriter = new XmlTextWriter(this.FileName, System.Text.Encoding.UTF8);
            xWriter.Formatting = Formatting.Indented;
            xWriter.Indentation = 1;
            xWriter.IndentChar = '\t';
            xWriter.WriteStartDocument();
            xWriter.WriteStartElement("menu");
            xWriter.WriteAttributeString("name", this.Name);
            xWriter.WriteAttributeString("id", this.ID.ToString(KDGlobal.FormatProvider));
            // The capability attribute comes from the template's capability, which
            // PrivateLoadFromXml resolves again through KeyboardTemplate.LoadTemplate on load.
            xWriter.WriteAttributeString("capability", this.Template.Capability.FileName);
            xWriter.WriteAttributeString("type", this.Type);
            // pages is always written as 0.
            xWriter.WriteAttributeString("pages", "0");

            // The keyboard element is written first and returns the image files it refers to; the
            // menu image is added once if it is not already listed.
            List<string> files = new List<string>(this.WriteToXmlWriter(xWriter));
            if (MenuImage != null && MenuImage.Length > 0)
            {
                if (!files.Contains(MenuImage))
                {
                    files.Add(MenuImage);
                }
            }

            // Images are embedded only when the capability does not use media and at least one
            // file is referenced; media capabilities write a media id on the keyboard instead.
            if (files.Count > 0 && !this.Capability.UsesMedia)
            {
                xWriter.WriteStartElement("images");
                foreach (string f in files)
                {
                    string buffer;
                    // Files not found on disk are recovered through Utils.GetLostFile, falling
                    // back to encoding the image that Utils.LoadImage returns as PNG; files on
                    // disk are encoded from the file itself as base64.
                    if (!File.Exists(f))
                    {
                        LoadResult<string> lr = Utils.GetLostFile(f);
                        if (lr.Success)
                        {
                            buffer = lr.ReturnObject;
                        }
                        else
                        {
                            var image = Utils.LoadImage(f);
                            buffer = Utils.EncodeImageToBase64(image, ImageFormat.Png);
                        }
                    }
                    else
                    {
                        buffer = Utils.EncodeFileToBase64(f);
                    }

                    // Each image element carries the original path as filename and the base64 data
                    // as text, the shape PrivateLoadFromXml reads back.
                    xWriter.WriteStartElement("image");
                    xWriter.WriteAttributeString("filename", f);
                    xWriter.WriteString(buffer);
                    xWriter.WriteEndElement();
                }

                xWriter.WriteEndElement();
            }

            // Closes the menu element, then flushes and closes the file.
            xWriter.WriteEndElement();
            xWriter.Flush();
            xWriter.Close();
        }

        /// <summary>
        /// Writes the XML writer.
        /// </summary>
        /// <param name="writer">The writer.</param>
        public string[] WriteToXmlWriter(XmlWriter writer)
        {
            List<string> files = new List<string>();
            writer.WriteStartElement("keyboard");
            // base.Name is written rather than Name, so the localized name with reference shown
            // for paged capabilities is never saved.
            writer.WriteAttributeString("name", base.Name);
            writer.WriteAttributeString("reference", this.KeyboardReference.ToString(KDGlobal.FormatProvider));
            // Written as lowercase true or false to match the loader's comparison.
            writer.WriteAttributeString("unassigned", this.Unassigned.ToString(KDGlobal.FormatProvider).ToLower(KDGlobal.FormatProvider));
            // Media capabilities store a media id on the keyboard, and others store the menu image
            // path; empty values are left out.
            if (this.Capability.UsesMedia)
            {
                if (this.MediaId != null)
                {
                    if (this.MediaId.Length > 0)
                    {
                        writer.WriteAttributeString("media_id", this.MediaId);
                    }
                }
            }
            else
            {
                if (this.MenuImage != null)
                {
                    if (this.MenuImage.Length > 0)
                    {
                        writer.WriteAttributeString("menu_image", this.MenuImage);
                    }
                }
            }

            writer.WriteStartElement("properties");
            // Zoom is written as a rounded whole percentage: 1.25 becomes 125, and 1.333 becomes
            // 133.
            XMLUtils.WritePropery(writer, "view", "zoom_level", Convert.ToInt32(this._curZoom * 100).ToString(KDGlobal.FormatProvider));
            XMLUtils.WritePropery(writer, "view", "center_position_x", this.CenterPosition.X.ToString(KDGlobal.FormatProvider));
            XMLUtils.WritePropery(writer, "view", "center_position_y", this.CenterPosition.Y.ToString(KDGlobal.FormatProvider));
            // Grid size is saved only for configurable and fixed layouts; for other layouts, such
            // as self-service, it is left out, and the loader then keeps the template's values.
            if (this.AutoLayout == KeyboardLayoutType.Configurable || this.AutoLayout == KeyboardLayoutType.Fixed)
            {
                XMLUtils.WritePropery(writer, "grid", "rows", this.KeyboardKeyLayout.Rows.ToString("0", KDGlobal.FormatProvider));
                XMLUtils.WritePropery(writer, "grid", "columns", this.KeyboardKeyLayout.Columns.ToString("0", KDGlobal.FormatProvider));
            }

            // Message settings are written only when the capability supports messages.
            if (this.Capability.Messages)
            {
                XMLUtils.WritePropery(writer, "appearance", "message_type", this.MessageCategoryId.ToString(KDGlobal.FormatProvider));
                XMLUtils.WritePropery(writer, "appearance", "message_id", this.MessageId.ToString(KDGlobal.FormatProvider));
            }

            writer.WriteEndElement();

            writer.WriteStartElement("overlay");
            // The layout is written as its numeric value through the "d" format, so renaming enum
            // members does not affect saved files, but renumbering them does.
            XMLUtils.WritePropery(writer, "background_image", "layout", Enum.Format(typeof(KeyBackImageLayout), this.BackgroundImageLayout, "d"));
            XMLUtils.WritePropery(writer, "background_image", "filename", this.BackgroundImage.Trim());
            writer.WriteEndElement();
            // The background image counts as a referenced file only when it is not blank.
            if (this.BackgroundImage.Trim().Length > 0)
            {
                files.Add(this.BackgroundImage);
            }

            writer.WriteStartElement("keys");

            // Maps each contained key name to the key that contains it.
            Dictionary<string, KeyboardKey> containedKeys = new Dictionary<string, KeyboardKey>();

            foreach (KeyboardKey kb in this)
            {
                KeyboardKey tmpKey = kb;
                if (tmpKey.Contains.Count > 0)
                {
                    foreach (Item contained in tmpKey.Contains)
                    {
                        // Dictionary.Add throws ArgumentException if two keys claim the same
                        // contained name.
                        containedKeys.Add(contained.Name, tmpKey);
                    }
                }

                string keynum = null;
                // A key listed in an earlier key's Contains is written with the containing key's
                // data under its own name: if key 3 contains 4, key 4 is written from key 3's data
                // with keynum "4"; a key reached before its container is written from its own
                // data.
                if (containedKeys.ContainsKey(tmpKey.Name))
                {
                    keynum = tmpKey.Name;
                    tmpKey = containedKeys[tmpKey.Name];
                }

                // Each background image is collected once, for embedding.
                if (tmpKey.BackgroundImage != null)
                {
                    if (tmpKey.BackgroundImage.Length > 0)
                    {
                        if (!files.Contains(tmpKey.BackgroundImage))
                        {
                            files.Add(tmpKey.BackgroundImage);
                        }
                    }
                }

                tmpKey.WriteToXmlWriter(writer, keynum);
            }

            writer.WriteEndElement();

            writer.WriteStartElement("thumbnail");
            // Zoom notifications are suppressed while the 256 by 256 thumbnail is drawn and
            // encoded as base64 PNG, then turned back on.
            this.PreventZoomChange = true;            
            writer.WriteString(Utils.EncodeImageToBase64(KeyboardRenderer.DrawToBitmap(this, 256, 256, true), ImageFormat.Png));
            this.PreventZoomChange = false;
            writer.WriteEndElement();

            writer.WriteEndElement();

            // A completed write clears Dirty, and the file list goes back to SaveToXml for
            // embedding.
            this.Dirty = false;
            return files.ToArray();
        }

        /// <summary>
        /// Transfers the handlers.
        /// </summary>
        /// <param name="obj">The object.</param>
        public void TransferHandlers(KeyboardDocument obj)
        {
            if (obj == null)
            {
                return;
            }

            // Hands the zoom listeners to the other document and clears them here, so each handler
            // stays attached to one document only; the base class then moves its own handlers.
            obj.zoomChangeHandler = this.zoomChangeHandler;
            this.zoomChangeHandler = null;
            base.TransferHandlers(obj);
        }

        /// <summary>
        /// Returns a <see cref="System.String" /> that represents this instance.
        /// </summary>
        /// <returns>A <see cref="System.String" /> that represents this instance.</returns>
        public override string ToString()
        {
            // Uses the Name getter, so paged keyboards show the computed name.
            return string.Format("Name: {0} Ref: {1}", this.Name, this.KeyboardReference.ToString("0", KDGlobal.FormatProvider));
        }

        /// <summary>
        /// Gets the unique ID.
        /// </summary>
        /// <returns></returns>
        public int GetUniqueID()
        {
            // Post-increment: the first call returns 0 and the next returns 1; lastID is
            // serialized, so numbering continues after deserialization.
            return this.lastID++;
        }

        /// <summary>
        /// Finds the by unique ID.
        /// </summary>
        /// <param name="id">The id.</param>
        /// <returns></returns>
        public KeyboardKey FindByUniqueID(int id)
        {
            foreach (KeyboardKey key in this)
            {
                // Linear search by UniqueID; returns null when no key matches.
                if (key.UniqueID == id)
                {
                    return key;
                }
            }

            return null;
        }

        #region Clone

        /// <summary>
        /// Clones this instance.
        /// </summary>
        /// <returns></returns>
        public KeyboardDocument Clone()
        {
            // The clone is constructed with the fixed name template through the constructor, which
            // skips name validation; the name is not copied from this document.
            KeyboardDocument clone = new KeyboardDocument("template");
            // The capability path is copied directly, so the clone loads its own Capability and
            // Template lazily from the same file.
            clone._capabilityFile = this._capabilityFile;
            clone.BackgroundImage = this.BackgroundImage;
            clone.BackgroundImageLayout = this.BackgroundImageLayout;
            clone.CurrentZoom = this.CurrentZoom;
            // The layout setter stores a copy, so the clone's rows and columns can change
            // independently.
            clone.KeyboardKeyLayout = this.KeyboardKeyLayout;
            clone.KeyboardDescription = this.KeyboardDescription;
            clone.KeyboardReference = this.KeyboardReference;
            // The thumbnail image is shared, not copied, so disposing either document disposes the
            // image both of them hold.
            clone.Thumbnail = this.Thumbnail;
            clone.BackgroundImage = this.BackgroundImage;
            clone.KeyboardDescription = this.KeyboardDescription;
            clone.KeyboardReference = this.KeyboardReference;
            if (this.Capability != null)
            {
                // Type is taken from the capability rather than copied.
                clone.Type = this.Capability.KeyboardTypeString;
            }
            clone.MenuImage = this.MenuImage;
            clone.GroupingAllowed = this.GroupingAllowed;
            clone.Properties = this.Properties;

            // Zoom handlers are shared only after CurrentZoom was set above, so cloning raises no
            // ZoomChanged.
            clone.zoomChangeHandler = this.zoomChangeHandler;

            // Self-service layouts are cloned without keys.
            if (this.AutoLayout == KeyboardLayoutType.SelfService)
            {
                return clone;
            }

            for (int i = 0; i < this.Count; i++)
            {
                // When the layout is set, copying stops at the default grid size: with 4 default
                // rows and 5 default columns, keys at indexes 0 to 19 are copied and the rest are
                // dropped.
                if (this.KeyboardKeyLayout.Set && (i > this.KeyboardKeyLayout.DefaultRows * this.KeyboardKeyLayout.DefaultColumns - 1))
                {
                    break; // prevent more keys than the number allowed for the Keyboard.
                }

                KeyboardKey key = this[i];
                try
                {
                    // Each key is added at its position without clearing its style and then filled
                    // by CopyFullData; a duplicate position is skipped.
                    key.CopyFullData(clone.AddKey(key.Position, false));
                }
                catch (KDException)
                {
                }
            }

            return clone;
        }
        #endregion

        #region Descriptor Overrides

        /// <summary>
        /// Gets the attributes.
        /// </summary>
        /// <returns></returns>
        public AttributeCollection GetAttributes()
        {
            // The true argument makes TypeDescriptor ignore this object's ICustomTypeDescriptor
            // implementation, which avoids recursion back into these methods; the other descriptor
            // members pass it for the same reason.
            return TypeDescriptor.GetAttributes(this, true);
        }

        /// <summary>
        /// Gets the name of the class.
        /// </summary>
        /// <returns></returns>
        public string GetClassName()
        {
            return TypeDescriptor.GetClassName(this, true);
        }

        /// <summary>
        /// Gets the name of the component.
        /// </summary>
        /// <returns></returns>
        public string GetComponentName()
        {
            return TypeDescriptor.GetComponentName(this, true);
        }

        /// <summary>
        /// Gets the converter.
        /// </summary>
        /// <returns></returns>
        public TypeConverter GetConverter()
        {
            return TypeDescriptor.GetConverter(this, true);
        }

        /// <summary>
        /// Gets the default event.
        /// </summary>
        /// <returns></returns>
        public EventDescriptor GetDefaultEvent()
        {
            return TypeDescriptor.GetDefaultEvent(this, true);
        }

        /// <summary>
        /// Gets the default property.
        /// </summary>
        /// <returns></returns>
        public PropertyDescriptor GetDefaultProperty()
        {
            return TypeDescriptor.GetDefaultProperty(this, true);
        }

        /// <summary>
        /// Gets the editor.
        /// </summary>
        /// <param name="editorBaseType">Type of the editor base.</param>
        /// <returns></returns>
        public object GetEditor(Type editorBaseType)
        {
            return TypeDescriptor.GetEditor(this, editorBaseType, true);
        }

        /// <summary>
        /// Gets the events.
        /// </summary>
        /// <param name="attributes">The attributes.</param>
        /// <returns></returns>
        public EventDescriptorCollection GetEvents(Attribute[] attributes)
        {
            return TypeDescriptor.GetEvents(this, attributes, true);
        }

        /// <summary>
        /// Gets the events.
        /// </summary>
        /// <returns></returns>
        public EventDescriptorCollection GetEvents()
        {
            return TypeDescriptor.GetEvents(this, true);
        }

        /// <summary>
        /// Gets the properties.
        /// </summary>
        /// <param name="attributes">The attributes.</param>
        /// <returns></returns>
        public PropertyDescriptorCollection GetProperties(Attribute[] attributes)
        {
            // The attribute filter is ignored; every call returns the same cached, wrapped set.
            return this.GetProperties();
        }

        /// <summary>
        /// Gets the properties.
        /// </summary>
        /// <returns></returns>
        public PropertyDescriptorCollection GetProperties()
        {
            // Built once and cached: each reflected property is wrapped in a
            // KeyboardPropertyDescriptor tied to this document, and the non-serialized cache is
            // rebuilt after deserialization.
            if (this._properties == null)
            {
                this._properties = new PropertyDescriptorCollection(null);
                PropertyDescriptorCollection originalProperties = TypeDescriptor.GetProperties(this, true);
                foreach (PropertyDescriptor pd in originalProperties)
                {
                    this._properties.Add(new KeyboardPropertyDescriptor(pd, this));
                }
            }

            return this._properties;
        }

        /// <summary>
        /// Gets the property owner.
        /// </summary>
        /// <param name="pd">The pd.</param>
        /// <returns></returns>
        public object GetPropertyOwner(PropertyDescriptor pd)
        {
            // The document itself owns every property descriptor.
            return this;
        }
        #endregion

        #region IDisposable Members

        /// <summary>
        /// Releases unmanaged and - optionally - managed resources
        /// </summary>
        /// <param name="disposing"><c>true</c> to release both managed and unmanaged resources; <c>false</c> to release only unmanaged resources.</param>
        protected override void Dispose(bool disposing)
        {
            // Managed parts are released only when disposing is true: key styles, outline points
            // and the thumbnail, which Clone may share; zoom handlers are also dropped.
            if (disposing)
            {
                if (this._keyStyles != null)
                {
                    this._keyStyles.Dispose();
                }

                if (this._overlayOutlinePoints != null)
                {
                    this._overlayOutlinePoints.Dispose();
                }

                if (this.Thumbnail != null)
                {
                    this.Thumbnail.Dispose();
                }

                this.zoomChangeHandler = null;
            }

            // Base disposal runs last in both cases.
            base.Dispose(disposing);
        }
        #endregion


        #region IKeyboard Implementation Requirements

        /// <summary>
        /// Gets the keyboard to render.
        /// </summary>
        /// <value>
        /// The keyboard to render.
        /// </value>
        /// <returns></returns>
        public KeyboardDocument GetKeyboardToRender()
        {
            // The document renders itself.
            return this;
        }

        /// <summary>
        /// Saves the keyboard.
        /// </summary>
        public void SaveKeyboard()
        {
            this.SaveToXml();
        }

        /// <summary>
        /// Gets a value indicating whether this instance is new.
        /// </summary>
        /// <value>
        ///   <c>true</c> if this instance is new; otherwise, <c>false</c>.
        /// </value>
        [Browsable(false)]
        public bool IsNew
        {
            get
            {
                // A document is new until it has a file name, which SaveToXml assigns.
                return this.FileName.Length < 1;
            }
        }

        /// <summary>
        /// Gets the keyboard type.
        /// </summary>
        /// <value>
        /// The keyboard type.
        /// </value>
        [Browsable(false)]
        public KDKeyboardType KeyboardType
        {
            get
            {
                // Always reports the normal keyboard type.
                return KDKeyboardType.NORMAL;
            }
        }

        /// <summary>
        /// Validates for save.
        /// </summary>
        /// <returns></returns>
        public LoadResult<KeyboardDocument> ValidateForSave()
        {
            // A design needs at least one key; the failed result carries the document, while
            // success returns a null object and an empty message.
            if (this.KeyCount < 1)
            {
                return new LoadResult<KeyboardDocument>(false, this, "THE DESIGN CAN NOT BE SAVED, AT LEAST ONE KEY IS REQUIRED.");
            }

            return new LoadResult<KeyboardDocument>(true, null, string.Empty);
        }

        /// <summary>
        /// Gets the designs.
        /// </summary>
        /// <value>
        /// The designs.
        /// </value>
        [Browsable(false)]
        public ReadOnlyCollection<KeyboardDocument> Designs
        {
            get
            {
                // A single design wraps itself in a one-item read-only list.
                return new ReadOnlyCollection<KeyboardDocument>(new[] { this });
            }
        }
        #endregion

        #region IKeyboard Overrides / Members


        /// <summary>
        /// Gets or sets the main form.
        /// </summary>
        /// <value>
        /// The main form.
        /// </value>
        [Browsable(false)]
        public FormKeyboardDesigner MainForm
        {
            get
            {
                // The parent collection's form takes precedence over the one set directly.
                if (this.Parent != null)
                {
                    return this.Parent.MainForm;
                }

                return this.m_mainForm;
            }

            set
            {
                this.m_mainForm = value;
            }
        }

        /// <summary>
        /// Gets or sets the parent.
        /// </summary>
        /// <value>
        /// The parent.
        /// </value>
        [Browsable(false)]
        public KeyboardCollection Parent
        {
            get
            {
                return this.m_parentCollection;
            }

            set
            {
                this.m_parentCollection = value;
            }
        }
        #endregion

        /// <summary>
        /// Gets the keyboard name.
        /// </summary>
        /// <value>
        /// The keyboard name.
        /// </value>
        [Browsable(false)]
        public string KeyboardName { get { return this.Name; } set { this.Name = value; } }

        /// <summary>
        /// Gets the name string.
        /// </summary>
        /// <value>
        /// The name string.
        /// </value>
        [Browsable(false)]
        public string NameString { get { return LanguageManager.GetScreenText("NAME:"); } }

        /// <summary>
        /// Gets the reference string.
        /// </summary>
        /// <value>
        /// The reference string.
        /// </value>
        [Browsable(false)]
        public string ReferenceString { get { return LanguageManager.GetScreenText("REFERENCE:"); } }

        /// <summary>
        /// Gets the identifier.
        /// </summary>
        /// <value>
        /// The identifier.
        /// </value>
        [Browsable(false)]
        public long ID { get; set; }

        /// <summary>
        /// Determines whether [is property visible] [the specified property name].
        /// </summary>
        /// <param name="propertyName">Name of the property.</param>
        /// <returns>
        ///   <c>true</c> if [is property visible] [the specified property name]; otherwise, <c>false</c>.
        /// </returns>
        public bool IsPropertyVisible(string propertyName)
        {
            // Resolves the property by name on the static dummy key and asks the property rules
            // whether it is visible; returns false when no rules were loaded.
            return this.Properties != null && (this.Properties.IsPropertyVisible(Utils.GetProperty(m_dummyKey, propertyName)));
        }

        /// <summary>
        /// Gets the custom fonts.
        /// </summary>
        /// <returns></returns>
        public string[] GetCustomFonts()
        {
            if (this.Capability != null)
            {
                // Returns an empty array when there is no capability, so callers never get null.
                return this.Capability.GetCustomFonts();
            }

            return new string[] { };
        }

        /// <summary>
        /// Gets the next free key number.
        /// </summary>
        /// <returns></returns>
        public int GetNextFreeKeyNumber()
        {
            // The template's layout type sets the upper bound on key numbers to try; layouts other
            // than self-service and configurable leave it at 0.
            KeyboardTemplate template = this.Template;
            int maxKeyNumber = 0;
            switch (template.AutoLayout)
            {
                case KeyboardLayoutType.SelfService:
                    // Self-service layouts allow as many numbers as the template has keys.
                    maxKeyNumber = template.KeyCount;
                    break;
                case KeyboardLayoutType.Configurable:
                    maxKeyNumber = this.KeyboardKeyLayout.Rows * this.KeyboardKeyLayout.Columns;
                    break;
            }

            // The bound becomes exclusive: a configurable 4 by 5 grid gives 21, so names 1 to 20
            // are tried and the first one no key uses is returned; 0 means every number is taken
            // or no bound applies.
            maxKeyNumber++; // we are also counting zero.
            for (int i = 1; i < maxKeyNumber; i++)
            {
                // Key names are compared ordinally with the number formatted with no decimals.
                if (this.LookUp(i.ToString("0", KDGlobal.FormatProvider), StringComparison.Ordinal) == null)
                {
                    return i;
                }
            }

            return 0;
        }

        /// <summary>
        /// The _m strip visibility
        /// </summary>
        [NonSerialized]
        private Dictionary<CustomizableToolStrip, bool> m_stripVisibility = new Dictionary<CustomizableToolStrip, bool>();

        /// <summary>
        /// Determines whether [is tool strip visible] [the specified strip].
        /// </summary>
        /// <param name="strip">The strip.</param>
        /// <returns>
        /// <c>true</c> if [is tool strip visible] [the specified strip]; otherwise, <c>false</c>.
        /// </returns>
        public bool IsToolStripVisible(CustomizableToolStrip strip)
        {
            if (strip == null)
            {
                return false;
            }

            // The dictionary is non-serialized and its initializer does not run on
            // deserialization, so it is created again here when it is null.
            if (this.m_stripVisibility == null)
            {
                this.m_stripVisibility = new Dictionary<CustomizableToolStrip, bool>();
            }

            // Answers are cached per strip for the document's lifetime, so later changes to
            // Properties do not change a cached answer.
            if (this.m_stripVisibility.ContainsKey(strip))
            {
                return this.m_stripVisibility[strip];
            }

            if (strip.ItemNames.Count < 1)
            {
                // A strip with no item names is always visible, and that answer is not cached.
                return true;
            }

            bool visible = false;

            foreach (KeyValuePair<string, string> kvp in strip.ItemNames)
            {
                // The strip is visible if any item's property is visible; Properties must already
                // be set, since it is not checked for null here.
                if (this.Properties.IsPropertyVisible(kvp.Key, kvp.Value))
                {
                    visible = true;
                    break;
                }
            }
            this.m_stripVisibility.Add(strip, visible);

            return visible;
        }

        #region Constructor

        /// <summary>
        /// Initializes a new instance of the <see cref="KeyboardDocument"/> class.
        /// </summary>
        /// <param name="name">The name.</param>
        public KeyboardDocument(string name)
        {
            // Assigns base.Name directly, bypassing the Name setter's checks and the paged-name
            // logic, so any name, including an empty one, is accepted.
            base.Name = name;
        }
        #endregion

        /// <summary>
        /// The _m dummy key
        /// </summary>
        private static KeyboardKey m_dummyKey = new KeyboardKey(1, null);
    }
}
