/*
 * Reads a scale capability definition from an XML file into a Capability and exposes its settings
 * read-only. LoadFromXml resolves the path, starts a background KeyboardTemplate load for the same
 * name, and runs LoadPrivate through a shared static BufferedLoader keyed by the resolved path.
 * LoadPrivate reads the root scale attributes, then the allowed operations, custom fonts and an
 * optional base64 thumbnail. Operation ranges the file leaves out are taken from the matching
 * operation in ScaleOperation.LoadOperation(). Dispose releases the operations, thumbnail and font
 * list, then nulls every reference field.
 */
using System;
using System.Drawing;
using System.Xml;
using System.Collections.Generic;
using System.Design;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.BL
{
    [Serializable]
    internal class Capability : AbstractObject
    {
        #region Data Members

        /// <summary>
        /// Shared by every call to LoadFromXml; entries are keyed by "Capability: " plus the
        /// resolved path, so loads of the same file share one key.
        /// </summary>
        private static readonly BufferedLoader<string, LoadResult<Capability>> _capabilityBuffer = new BufferedLoader<string, LoadResult<Capability>>();

        private string _version;
        private string _keyboardType;
        private string _fileVersion;
        private string _image;
        private string _fileName;
        /// <summary>
        /// Set only by the constructor from the auto_layout attribute, which defaults to value 0
        /// when absent.
        /// </summary>
        private readonly KeyboardLayoutType _autoLayout;
        /// <summary>
        /// Set only by the constructor: 0 when the pixels attribute is "false" in any casing or
        /// absent, 1 for any other text.
        /// </summary>
        private readonly KeyboardOverlayUnit _overlayUnit;
        private Image _thumbnail;
        private bool _customFonts;
        private int _pages;
        private bool _usesMedia;
        private bool _messages;
        /// <summary>
        /// Parsed from max_refs, defaulting to 100 when the attribute is absent.
        /// </summary>
        private int _maxRefs;
        /// <summary>
        /// Filled by LoadPrivate from capability/operations/operation nodes; IsMenu and
        /// KeyboardType query it, and Dispose disposes it.
        /// </summary>
        private OperationManager _operations = new OperationManager();
        private List<string> _fonts = new List<string>();

        #endregion

        #region Constructor

        /// <summary>
        /// Private, so instances come only from LoadPrivate, which sets the remaining fields
        /// directly after construction. The scale name is stored in Name, which ScaleType returns.
        /// </summary>
        private Capability(string scaleName, string version, string keyboardType, string fileVersion,
                           KeyboardLayoutType autoLayout, KeyboardOverlayUnit overlayUnit)
            : base()
        {
            Name = scaleName;
            _keyboardType = keyboardType;
            _version = version;
            _fileVersion = fileVersion;
            _autoLayout = autoLayout;
            _overlayUnit = overlayUnit;
        }

        #endregion

        #region Properties

        public bool UsesMedia
        {
            get { return _usesMedia; }
        }

        public bool Messages
        {
            get { return _messages; }
        }

        public int Pages
        {
            get { return _pages; }
        }

        public bool IsPaged
        {
            // A page count of zero or less counts as not paged.
            get { return _pages > 0; }
        }

        public bool IsMenu
        {
            // A capability is a menu keyboard when its allowed operations include SwitchMenu.
            get { return OperationsAllowed == null ? false : OperationsAllowed.FindOperation(OperationFormat.SwitchMenu) != null; }
        }

        public string ScaleType
        {
            get { return Name; }
        }

        public string Version
        {
            get { return _version; }
        }

        public string KeyboardTypeString
        {
            get { return _keyboardType; }
        }

        public string FileVersion
        {
            get { return _fileVersion; }
        }

        public OperationManager OperationsAllowed
        {
            get { return _operations; }
        }

        public KeyboardLayoutType AutoLayout
        {
            get { return _autoLayout; }
        }

        internal KeyboardOverlayUnit OverlayUnit
        {
            get { return _overlayUnit; }
        }

        public bool CustomFonts
        {
            get { return _customFonts; }

            set { _customFonts = value; }
        }

        #endregion

        #region Methods

        public void AddFont(string fontName)
        {
            // Names that are empty or only whitespace are skipped, and an exact-case duplicate is
            // not added twice, so "Arial" and "arial" both stay.
            if (fontName.Trim().Length < 1)
                return;
            if (!_fonts.Contains(fontName))
                _fonts.Add(fontName);
        }

        /// <summary>
        /// Gets the list of custom fonts
        /// </summary>
        /// <returns></returns>
        public string[] GetCustomFonts()
        {
            // Returns a copy, so callers cannot change the stored list through it.
            return _fonts.ToArray();
        }

        public Image Thumbnail
        {
            get { return _thumbnail; }
            set { _thumbnail = value; }
        }

        public string FileName
        {
            get { return _fileName; }
            private set { _fileName = value; }
        }

        public string Image
        {
            get { return _image; }
            set { _image = value; }
        }

        public KDKeyboardType KeyboardType
        {
            get
            {
                // Paging takes precedence over menus: pages="3" together with a SwitchMenu
                // operation gives PAGED, not MENU.
                if (IsPaged)
                    return KDKeyboardType.PAGED;
                else if (IsMenu)
                    return KDKeyboardType.MENU;
                else
                    return KDKeyboardType.NORMAL;
            }
        }

        public int MaxRefs
        {
            get { return _maxRefs; }
        }

        #endregion

        #region Loading Logic

        /// <summary>
        /// Load a capability from xml file
        /// </summary>
        /// <param name="fileName"></param>
        /// <returns></returns>
        public static LoadResult<Capability> LoadFromXml(string fileName)
        {
            // A name that is not an existing file is resolved against the capability directory
            // through Utils.GetFile.
            string filePath = fileName;
            if (!System.IO.File.Exists(filePath))
            {
                filePath = Utils.GetFile(PathDir.CAPABILITY, filePath);
            }

            //start pre-loading KeyboardTemplates, we might need them later :D
            new OneParameterInvoker<string, LoadResult<KeyboardTemplate>>(KeyboardTemplate.LoadTemplate).BeginInvoke(fileName, null, null);

            // The buffer returns its own result wrapping LoadPrivate's result; on success the
            // inner result is passed on unchanged, even if that inner result is itself a failure.
            LoadResult<LoadResult<Capability>> l = _capabilityBuffer.Load("Capability: " + filePath, new OneParameterInvoker<string, LoadResult<Capability>>(LoadPrivate), new object[] { filePath });

            if (l.Success)
                return l.ReturnObject;

            // A failure in the buffer itself is turned into a failed capability result that
            // carries the buffer's message.
            return new LoadResult<Capability>(false, null, l.Message);
        }

        private static LoadResult<Capability> LoadPrivate(string fileName)
        {
            Capability capability = null;

            //Load Xml
            LoadResult<XmlDocument> xmlDocResult = XMLUtils.LoadXmlDocumentFromFile(fileName, Schema.CAPABILITY);
            if (!xmlDocResult.Success)
            {
                // A message starting with "FILE DOES" gets a "CAPABILITY " prefix so the caller
                // can tell which file was missing; other failures keep their message and inner
                // exception.
                if (xmlDocResult.Message.StartsWith("FILE DOES", StringComparison.CurrentCultureIgnoreCase))
                    return new LoadResult<Capability>(false, null, "CAPABILITY " + xmlDocResult.Message, xmlDocResult.InnerException);
                else
                    return new LoadResult<Capability>(false, null, xmlDocResult.Message, xmlDocResult.InnerException);
            }


            XmlDocument doc = xmlDocResult.ReturnObject;

            //Capability
            XmlNode node = doc.SelectSingleNode("/scale");
            // When the document has no /scale root, capability stays null and the method still
            // returns a successful result with a null object.
            if (node != null)
            {
                string scaleName = XMLUtils.GetAttributeValue(node, "name");
                string keyboardType = XMLUtils.GetAttributeValue(node, "keyboard_type");
                string version = XMLUtils.GetAttributeValue(node, "version");
                // Enum.Parse accepts either a member name or a numeric string, and throws on any
                // other text.
                KeyboardLayoutType layoutType = (KeyboardLayoutType)Enum.Parse(typeof(KeyboardLayoutType), XMLUtils.GetAttributeValue(node, "auto_layout", "0"));
                KeyboardOverlayUnit overlayUnit = (KeyboardOverlayUnit)(XMLUtils.GetAttributeValue(node, "pixels", "false").Equals("false", StringComparison.OrdinalIgnoreCase) ? 0 : 1);

                string fileVersion = XMLUtils.GetAttributeValue(node, "file_version");

                capability = new Capability(scaleName, version, keyboardType, fileVersion, layoutType, overlayUnit);

                // Unlike max_refs, pages has no default value here.
                capability._pages = int.Parse(XMLUtils.GetAttributeValue(node, "pages"), KDGlobal.FormatProvider);
                capability._maxRefs = int.Parse(XMLUtils.GetAttributeValue(node, "max_refs", "100"), KDGlobal.FormatProvider);
                capability._usesMedia = bool.Parse(XMLUtils.GetAttributeValue(node, "uses_media", bool.FalseString));
                capability._messages = bool.Parse(XMLUtils.GetAttributeValue(node, "messages", bool.FalseString));
                capability.Image = XMLUtils.GetAttributeValue(node, "image");
                capability.FileName = fileName;

                // Loaded once before the loop; its operations supply default ranges for each
                // capability operation with the same id.
                LoadResult<ScaleOperation> scaleOps = ScaleOperation.LoadOperation();

                XmlNodeList listNodes = node.SelectNodes("capability/operations/operation");
                if (listNodes != null)
                {
                    foreach (XmlNode operNode in listNodes)
                    {
                        int operId = 0;
                        try
                        {
                            // Each operation keeps -1 for any range attribute that is absent; a
                            // negative value marks the range as not set, so the base operation can
                            // fill it below.
                            operId = int.Parse(XMLUtils.GetAttributeValue(operNode, "id", "0"), KDGlobal.FormatProvider);
                            // AddOpration throws KDException for an id already added; the catch
                            // below logs it and skips the rest of that node.
                            OperationDetails details = capability.OperationsAllowed.AddOpration(operId, XMLUtils.GetAttributeValue(operNode, "name", "0"));
                            details.Singular = XMLUtils.GetAttributeValue(operNode, "singular", "false").Equals("true", StringComparison.OrdinalIgnoreCase);
                            details.Max_range_1 = long.Parse(XMLUtils.GetAttributeValue(operNode, "max_range_1", "-1"), KDGlobal.FormatProvider);
                            details.Max_range_2 = long.Parse(XMLUtils.GetAttributeValue(operNode, "max_range_2", "-1"), KDGlobal.FormatProvider);
                            details.Min_range_1 = long.Parse(XMLUtils.GetAttributeValue(operNode, "min_range_1", "-1"), KDGlobal.FormatProvider);
                            details.Min_range_2 = long.Parse(XMLUtils.GetAttributeValue(operNode, "min_range_2", "-1"), KDGlobal.FormatProvider);

                            if (scaleOps.Success)
                            {
                                details.BaseOperation = scaleOps.ReturnObject.OperationsSupported.FindOperation(operId);
                                OperationDetails baseOperation = details.BaseOperation;
                                if (baseOperation != null)
                                {
                                    // Only negative (unset) ranges are replaced: min_range_1
                                    // absent gives -1, so the base operation's Min_range_1 is
                                    // used, while an explicit 0 is kept.
                                    if (details.Min_range_1 < 0)
                                        details.Min_range_1 = baseOperation.Min_range_1;
                                    if (details.Min_range_2 < 0)
                                        details.Min_range_2 = baseOperation.Min_range_2;
                                    if (details.Max_range_1 < 0)
                                        details.Max_range_1 = baseOperation.Max_range_1;
                                    if (details.Max_range_2 < 0)
                                        details.Max_range_2 = baseOperation.Max_range_2;
                                }
                            }

                        }
                        catch (KDException)
                        {
                            // Only KDException is caught here; a FormatException from a bad
                            // numeric attribute leaves the loop and ends the load.
                            KDLogger.WriteEntry("Duplicate operation found '" + operId.ToString("0", KDGlobal.FormatProvider) + "' in capabilty '" + capability.FileName + "'");
                        } //ignore duplicates 

                    }
                }

                XmlNode fontNode = node.SelectSingleNode("capability/fonts");
                if (fontNode != null)
                {
                    // Matching here ignores case under the current culture, unlike the ordinal
                    // comparisons used for the operation attributes.
                    capability.CustomFonts = XMLUtils.GetAttributeValue(fontNode, "custom", "false").Equals("true", StringComparison.CurrentCultureIgnoreCase);

                    XmlNodeList nodeList = fontNode.SelectNodes("font");
                    if (nodeList != null)
                    {
                        foreach (XmlNode fonts in nodeList)
                        {
                            capability.AddFont(XMLUtils.GetAttributeValue(fonts, "name"));
                        }
                    }
                }

                XmlNode thumbnailnode = node.SelectSingleNode("thumbnail");
                if (thumbnailnode != null)
                {
                    // A thumbnail that fails to decode is ignored, and Thumbnail stays null.
                    LoadResult<Image> img = Utils.GetImageFromBase64(XMLUtils.GetNodeValue(thumbnailnode));
                    if (img.Success)
                        capability.Thumbnail = img.ReturnObject;
                }
            }

            if (capability != null)
                KDLogger.WriteEntry("Capability Loaded. File: " + Utils.FilterFileName(capability.FileName) + ", Version: " + capability.FileVersion);
            return new LoadResult<Capability>(true, capability);
        }

        #endregion

        #region IDisposable Members

        /// <summary>
        /// Managed members are cleared or disposed only when disposing is true, but the fields are
        /// set to null on both paths before the base class runs.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                //Free managed resource
                if (_fonts != null)
                    _fonts.Clear();
                if (_operations != null)
                    _operations.Dispose();
                if (_thumbnail != null)
                    _thumbnail.Dispose();
            }

            _fileName = null;
            _fileVersion = null;
            _fonts = null;
            _image = null;
            _keyboardType = null;
            _operations = null;
            _thumbnail = null;
            _version = null;

            // Call Base Clase
            base.Dispose(disposing);
        }

        #endregion
    }
}
