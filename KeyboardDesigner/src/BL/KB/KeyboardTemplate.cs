/*
 * Reads keyboard template definitions from capability XML files into KeyboardTemplate objects.
 * Loads go through one static BufferedLoader, so every template shares a single cache that
 * DisposeCache releases. PrivateLoadTemplate parses the /scale root attributes, the overlay
 * outline, overlay settings, property types and keys, and embedded images, in that order.
 * GetKeyboard turns a loaded template into a separate document by cloning it.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL.KB
{
	#region KeyboardTemplate

	[Serializable]
	internal class KeyboardTemplate : KeyboardDocument
	{
		#region Private Members
		/// <summary>
		/// Shared by every template; the cache key is the resolved file path prefixed with
		/// "Template: ".
		/// </summary>
		private static readonly BufferedLoader<string, LoadResult<KeyboardTemplate>> _templateBuffer = new BufferedLoader<string, LoadResult<KeyboardTemplate>>();
		#endregion
		public KeyboardTemplate(string templateName)
			: base(templateName)
		{
		}
		#region Public interface
		#region Serializable Properties

		private int m_outlineThickness;

		#endregion


		#region Non Serializable Properties

		#region FileVersion
		/// <summary>
		/// Version of the template file.
		/// </summary>
		[Browsable(false)]
		public string FileVersion
		{
			get { return _fileVersion; }
			set { _fileVersion = value; }
		}
		private string _fileVersion = string.Empty;
		#endregion
		#region ScaleName
		/// <summary>
		/// Name of the template.
		/// </summary>
		[Browsable(false)]
		public string ScaleName
		{
			get { return _scaleName; }
			set { _scaleName = value; }
		}
		private string _scaleName = string.Empty;
		#endregion
		#region OutlineThikness
		/// <summary>
		/// Thickness of the no write area outline
		/// </summary>
		[Browsable(false)]
		public int OutlineThickness { get => m_outlineThickness; set => m_outlineThickness = value; }
		#endregion
		#region Margin
		/// <summary>
		/// Margin of the template.
		/// </summary>
		[Browsable(false)]
		public Padding Margin
		{
			get { return _margin; }
			set { _margin = value; }
		}
		private Padding _margin = new Padding(0);
		#endregion
		#endregion
		#region LoadTemplate
		/// <summary>
		/// A name that is not an existing file is resolved in the capability directory first. The
		/// loader wraps the parse result in its own LoadResult. An outer failure becomes a failed
		/// template result with its message. Otherwise the inner result is returned, even when it
		/// reports a failure.
		/// </summary>
		public static LoadResult<KeyboardTemplate> LoadTemplate(string template)
		{
			if (!System.IO.File.Exists(template))
				template = Utils.GetFile(PathDir.CAPABILITY, template);

			LoadResult<LoadResult<KeyboardTemplate>> result = _templateBuffer.Load("Template: " + template, new OneParameterInvoker<string, LoadResult<KeyboardTemplate>>(PrivateLoadTemplate), template);
			if (result.Success)
				return result.ReturnObject;
			return new LoadResult<KeyboardTemplate>(false, null, result.Message);
		}
		/// <summary>
		/// The file is loaded and checked against the capability schema, and a failure keeps its
		/// message and inner exception. A document without a /scale root still yields a successful
		/// template named "template" with nothing filled in.
		/// </summary>
		private static LoadResult<KeyboardTemplate> PrivateLoadTemplate(string filename)
		{
			LoadResult<XmlDocument> res = XMLUtils.LoadXmlDocumentFromFile(filename, Schema.CAPABILITY);
			if (!res.Success)
				return new LoadResult<KeyboardTemplate>(false, null, res.Message, res.InnerException);
			XmlDocument xDoc = res.ReturnObject;
			KeyboardTemplate template = new KeyboardTemplate("template");
			XmlNode xNode = xDoc.SelectSingleNode("/scale");
			if (xNode != null)
			{
				template.FileName = filename;
				template.SetCapability(filename);
				template.FileVersion = XMLUtils.GetAttributeValue(xNode, "file_version", string.Empty);
				template.ScaleName = XMLUtils.GetAttributeValue(xNode, "name", string.Empty);
				template.Type = XMLUtils.GetAttributeValue(xNode, "keyboard_type", string.Empty);
				xNode = xDoc.SelectSingleNode("/scale/overlay/outline");
				if (xNode != null)
				{
					// A missing thickness reads as 0. Numeric text is parsed with
					// KDGlobal.FormatProvider, and non-numeric text throws a FormatException that
					// is not caught here.
					template.OutlineThickness = int.Parse(XMLUtils.GetAttributeValue(xNode, "thickness", "0"), KDGlobal.FormatProvider);
				}
				xNode = xDoc.SelectSingleNode("/scale/overlay/outline/points");
				if (xNode != null)
				{
					LoadPoints(template.OverlayOutlinePoints, xNode);
				}
				xNode = xDoc.SelectSingleNode("/scale/overlay");
				if (xNode != null)
				{
					template.BackgroundImage = XMLUtils.GetPropertyValue(xNode, "background_image", "filename", string.Empty);
					// The layout text must name a KeyBackImageLayout member or hold its numeric
					// value.
					template.BackgroundImageLayout = (KeyBackImageLayout)Enum.Parse(typeof(KeyBackImageLayout), XMLUtils.GetPropertyValue(xNode, "background_image", "layout", string.Empty));
					int left = int.Parse(XMLUtils.GetPropertyValue(xNode, "margin", "left", "0"), KDGlobal.FormatProvider);
					int right = int.Parse(XMLUtils.GetPropertyValue(xNode, "margin", "right", "0"), KDGlobal.FormatProvider);
					int top = int.Parse(XMLUtils.GetPropertyValue(xNode, "margin", "top", "0"), KDGlobal.FormatProvider);
					int bottom = int.Parse(XMLUtils.GetPropertyValue(xNode, "margin", "bottom", "0"), KDGlobal.FormatProvider);
					// Padding takes left, top, right, bottom, an order that differs from the order
					// the values are read in. For example, left 5, right 10, top 2, bottom 0 gives
					// Padding(5, 2, 10, 0).
					template.Margin = new Padding(left, top, right, bottom);
					KeyLayout kl = template.KeyboardKeyLayout;
					// Set is true only when a key_layout property node exists. Without one, the
					// column, row, gap and size fields keep the values the template already had.
					kl.Set = xNode.SelectSingleNode("property[@type='key_layout']") != null;
					if (kl.Set)
					{
						kl.Columns = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "columns", "0"), KDGlobal.FormatProvider);
						// A missing default_columns falls back to the columns value just parsed,
						// so columns="6" alone gives DefaultColumns 6. Default rows work the same
						// way.
						kl.DefaultColumns = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "default_columns", kl.Columns.ToString()), KDGlobal.FormatProvider);
						kl.Rows = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "rows", "0"), KDGlobal.FormatProvider);
						kl.DefaultRows = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "default_rows", kl.Rows.ToString()), KDGlobal.FormatProvider);
						kl.HorizontalGap = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "horizontal_gap", "0"), KDGlobal.FormatProvider);
						kl.VerticalGap = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "vertical_gap", "0"), KDGlobal.FormatProvider);
						kl.Height = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "height", "0"), KDGlobal.FormatProvider);
						kl.Width = int.Parse(XMLUtils.GetPropertyValue(xNode, "key_layout", "width", "0"), KDGlobal.FormatProvider);
						kl.Keyshape = (KeyShape)Enum.Parse(typeof(KeyShape), XMLUtils.GetPropertyValue(xNode, "key_layout", "shape", "0"));
					}
					// The layout is read into a local, filled in, then assigned back, so the
					// template ends up holding the completed layout.
					template.KeyboardKeyLayout = kl;
					bool customVisibility = false;
					template.MediaId = XMLUtils.GetPropertyValue(xNode, "media_id", "id", string.Empty);
					// The out flag from reading menu_image is kept as IsMenuImageDefined, apart
					// from the filename itself.
					template.MenuImage = XMLUtils.GetPropertyValue(xNode, "menu_image", "filename", string.Empty, out customVisibility);
					template.IsMenuImageDefined = customVisibility;
				}
				xNode = xDoc.SelectSingleNode("/scale/keys");
				if (xNode != null)
				{
					// allow_grouping must be exactly "true" in an ordinal comparison, whereas a
					// property's visible attribute below is compared ignoring case.
					template.GroupingAllowed = XMLUtils.GetAttributeValue(xNode, "allow_grouping", "false").Equals("true", StringComparison.Ordinal);
					// Property definitions are rebuilt from this file alone, so none from earlier
					// values carry over.
					template.Properties = new PropertyTypeCollection();//reset
					foreach (XmlNode pType in xNode.SelectNodes("properties/type"))
					{
						string pTypeName = XMLUtils.GetAttributeValue(pType, "name", string.Empty).Trim();
						// Types and properties whose trimmed name is empty are skipped.
						if (pTypeName.Length < 1)
							continue;

						foreach (XmlNode prop in pType.SelectNodes("property"))
						{
							string propName = XMLUtils.GetAttributeValue(prop, "name", string.Empty).Trim();
							if (propName.Length < 1)
								continue;
							//property define
							Property propDef = template.Properties.AddProperty(propName, pTypeName, XMLUtils.GetAttributeValue(prop, "default", string.Empty));
							propDef.Visible = XMLUtils.GetAttributeValue(prop, "visible", "false").Equals("true", StringComparison.OrdinalIgnoreCase);
						}
					}
					// Keys are loaded only after all property types from the same keys node have
					// been registered.
					LoadKeys<KeyboardTemplate>(template, xNode);
				}
				xNode = xDoc.SelectSingleNode("/scale/images");
				if (xNode != null)
				{
					XmlNodeList xImageList = xNode.SelectNodes("image");
					if (xImageList != null)
					{
						foreach (XmlNode imageData in xImageList)
						{
							// The odd default acts as a marker for a missing filename attribute,
							// so an image element without one is skipped; an empty filename is
							// still passed on.
							string imageFilename = XMLUtils.GetAttributeValue(imageData, "filename", "!#@(");
							if (!imageFilename.Equals("!#@(", StringComparison.CurrentCultureIgnoreCase))
							{
								Utils.LoadImage(imageFilename, XMLUtils.GetNodeValue(imageData, string.Empty));
							}
						}
					}
				}
			}
			return new LoadResult<KeyboardTemplate>(true, template);
		}
		#endregion
		#region GetKeyboard
		/// <summary>
		/// The clone is renamed "template", and the template object itself is not returned.
		/// </summary>
		public KeyboardDocument GetKeyboard()
		{
			KeyboardDocument kbd = Clone();
			kbd.Name = "template";
			return kbd;
		}
		#endregion
		#region Dispose
		protected override void Dispose(bool disposing)
		{
			_fileVersion = null;
			_scaleName = null;
			base.Dispose(disposing);
		}
		/// <summary>
		/// Disposes the loader that every KeyboardTemplate shares, not just one template's entry.
		/// </summary>
		public static void DisposeCache()
		{
			_templateBuffer.Dispose();
		}
		#endregion
		#endregion
	}

	#endregion
}
