/*
 * Keeps a caller-supplied map of named customizable tool strips and loads or saves their
 * visibility and placement as XML settings. ReadSettings applies only the visible flag from
 * settings/toolbars/toolbar elements whose name matches a key in the map, and sets both the live
 * Visible property and the stored VisibleSetting. WriteSettings writes one toolbar element per map
 * entry, with its position, its parent's dock style and the stored visible flag. Dispose releases
 * a spare tool strip that the constructor creates for itself.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Controls
{
    class ToolStripManager : IDisposable
    {
        #region [ Variables ]

        /// <summary>
        /// Shared with the caller: the dictionary is held by reference, so later changes to it show
        /// up here.
        /// </summary>
        private readonly Dictionary<string, CustomizableToolStrip> _toolbars;
        private readonly CustomizableToolStrip _buffer;

        #endregion [ Variables ]

        #region [ Constructors ]

        /// <summary>
        /// Initializes a new instance of the <see cref="ToolStripManager"/> class.
        /// </summary>
        public ToolStripManager(Dictionary<string, CustomizableToolStrip> toolbars)
        {
            _toolbars = toolbars;

            _buffer = new CustomizableToolStrip();
        }

        #endregion [ Constructors ]

        #region [ Properties ]

        /// <summary>
        /// Gets the toolbars.
        /// </summary>
        /// <value>The toolbars.</value>
        internal Dictionary<string, CustomizableToolStrip> Toolbars
        {
            get { return _toolbars; }
        }

        #endregion [ Properties ]

        #region [ Methods ]

        #region -- Public --

        /// <summary>
        /// Reads the settings.
        /// </summary>
        /// <param name="xmlDoc">The XML doc.</param>
        public void ReadSettings(XmlDocument xmlDoc)
        {
            // Toolbars
            XmlNodeList nodes = xmlDoc.SelectNodes("settings/toolbars/toolbar");
            if (nodes != null)
            {
                foreach (XmlNode node in nodes)
                {
                    string tbName = XMLUtils.GetAttributeValue(node, "name", string.Empty);
                    // Elements with a missing or empty name, or a name not in the map, are
                    // skipped.
                    if (tbName.Length >= 1 && Toolbars.ContainsKey(tbName))
                    {
                        // Any value other than "true" (case-insensitive) counts as hidden, and a
                        // missing attribute counts as visible, so visible="TRUE" shows the toolbar
                        // and visible="no" hides it.
                        Boolean bVisible = XMLUtils.GetAttributeValue(node, "visible", "true").Equals("true", 
                            StringComparison.OrdinalIgnoreCase);
                        CustomizableToolStrip toolbar = Toolbars[tbName];

                        if (toolbar != null)
                        {
                            toolbar.Visible = bVisible;
                            // VisibleSetting is the value WriteSettings saves, so it is kept in
                            // step with Visible.
                            toolbar.VisibleSetting = bVisible;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Writes the settings.
        /// </summary>
        /// <param name="xmlwriter">The xmlwriter.</param>
        public void WriteSettings(XmlWriter xmlwriter)
        {
            // Toolbars
            xmlwriter.WriteStartElement("toolbars");
            foreach (KeyValuePair<string, CustomizableToolStrip> toolbar in Toolbars)
            {
                xmlwriter.WriteStartElement("toolbar");
                xmlwriter.WriteAttributeString("name", toolbar.Key);
                xmlwriter.WriteAttributeString("xpos", toolbar.Value.Left.ToString( KDGlobal.FormatProvider));
                xmlwriter.WriteAttributeString("ypos", toolbar.Value.Top.ToString(KDGlobal.FormatProvider));
                // Dock is read from the tool strip's parent container, so every toolbar needs a
                // parent when settings are written.
                xmlwriter.WriteAttributeString("dock", toolbar.Value.Parent.Dock.ToString());
                // The stored VisibleSetting is written, not the live Visible property.
                xmlwriter.WriteAttributeString("visible", toolbar.Value.VisibleSetting ? "true" : "false");
                xmlwriter.WriteEndElement(); // end of each toolbar
            }
            xmlwriter.WriteEndElement(); // end of toolbars
        }

        #endregion -- Public --

        #region -- Public --

        /// <summary>
        /// Releases unmanaged and - optionally - managed resources
        /// </summary>
        public void Dispose()
        {
            if (_buffer != null)
                _buffer.Dispose();
            GC.SuppressFinalize(this);
        }

        #endregion -- Public --

        #endregion [ Methods ]
    }
}
