/*
 * Models a keyboard made of pages that share one template, steps through them by list position,
 * and reads and writes them as a menu XML file. Pages live in the inherited design list, and both
 * AddPages and LoadFromXml give page n reference n. CurrentIndex is worked out from the current
 * design, so the Has and Move methods stay within the list. LoadFromXml builds pages in file
 * order, loads embedded images, then selects the first page. SaveKeyboard writes every page and
 * embeds each distinct image once, unless the capability uses media.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.BL.KB
{
    /// <summary>
    /// A paged keyboard: a fixed number of pages of the same layout, shown one at a time and
    /// stepped through with previous and next. Page n has reference n.
    /// </summary>
    [Serializable]
    internal class PagedKeyboard : KeyboardCollection
    {
        public PagedKeyboard(string name, long id, KeyboardTemplate template) : base(name, id, template)
        {
        }

        /// <summary>Adds pages until there are count of them.</summary>
        public void AddPages(int count)
        {
            // Starts one past the existing count, so AddPages(5) on 2 pages adds pages 3, 4 and 5,
            // each named from Name and its number. A count at or below the current number adds
            // nothing and removes nothing.
            for (int page = AllDesigns.Count + 1; page <= count; page++)
                AddDesign(string.Format(KDGlobal.FormatProvider, "{0} {1}", Name, page), page);
        }

        /// <summary>
        /// Gives -1 when there is no current design or it is not in the list. HasNext is then true
        /// whenever any page exists (0 &lt; Count), so MoveNext goes to page 0, while HasPrevious
        /// is false.
        /// </summary>
        private int CurrentIndex { get { return CurrentDesign == null ? -1 : AllDesigns.IndexOf(CurrentDesign); } }

        public void MoveFirst()
        {
            if (AllDesigns.Count > 0)
                SetCurrentDesign(AllDesigns[0]);
        }

        public bool HasNext() { return CurrentIndex + 1 < AllDesigns.Count; }

        public bool HasPrevious() { return CurrentIndex > 0; }

        public void MoveNext()
        {
            if (HasNext())
                SetCurrentDesign(AllDesigns[CurrentIndex + 1]);
        }

        public void MovePrevious()
        {
            if (HasPrevious())
                SetCurrentDesign(AllDesigns[CurrentIndex - 1]);
        }

        /// <summary>Loads a paged design: each keyboard element is one page, in file order.</summary>
        public static LoadResult<IKeyboard> LoadFromXml(string fileName)
        {
            LoadResult<XmlDocument> retVal = XMLUtils.LoadXmlDocumentFromFile(fileName, Schema.DESIGN);
            if (!retVal.Success)
                return new LoadResult<IKeyboard>(false, null, retVal.Message, retVal.InnerException);
            XmlNode menu = retVal.ReturnObject.SelectSingleNode("/menu");
            LoadResult<KeyboardTemplate> templateResult = KeyboardTemplate.LoadTemplate(XMLUtils.GetAttributeValue(menu, "capability", string.Empty));
            if (!templateResult.Success)
                return new LoadResult<IKeyboard>(false, null, templateResult.Message);
            // A missing id defaults to 0, but a non-numeric id makes int.Parse throw instead of
            // returning a failed LoadResult.
            PagedKeyboard paged = new PagedKeyboard(XMLUtils.GetAttributeValue(menu, "name", string.Empty),
                int.Parse(XMLUtils.GetAttributeValue(menu, "id", "0"), KDGlobal.FormatProvider), templateResult.ReturnObject);
            paged.FileName = fileName;
            paged.Type = XMLUtils.GetAttributeValue(menu, "type", string.Empty);
            int page = 0;
            foreach (XmlNode node in menu.SelectNodes("keyboard"))
            {
                page++;
                KeyboardDocument doc = paged.AddDesign(XMLUtils.GetAttributeValue(node, "name", string.Empty), page);
                // The page is emptied before loading, so keys AddDesign may have given it do not
                // mix with those read from the node.
                doc.ClearKeys();
                KeyboardDocument.LoadFromXmlNode(node, doc);
            }
            XmlNodeList images = menu.SelectNodes("images/image");
            if (images != null)
            {
                foreach (XmlNode imgNode in images)
                {
                    string imageFile = XMLUtils.GetAttributeValue(imgNode, "filename", string.Empty);
                    // Image entries without a filename are skipped. The node's text is passed
                    // along with the filename.
                    if (imageFile.Length > 0)
                        Utils.LoadImage(imageFile, XMLUtils.GetNodeValue(imgNode, string.Empty));
                }
            }
            // With no keyboard elements in the file, there is no page to select and no current
            // design is set.
            paged.MoveFirst();
            return new LoadResult<IKeyboard>(true, paged);
        }

        /// <summary>Writes the pages as keyboard elements of one menu element, like a menu system.</summary>
        public override void SaveKeyboard()
        {
            // An empty FileName gets a default path in the designs directory, built from Name plus
            // ".kbd".
            if (FileName.Length < 1)
                FileName = Utils.GetFile(PathDir.DESIGNS, Name + ".kbd");
            XmlTextWriter writer = new XmlTextWriter(FileName, System.Text.Encoding.UTF8);
            writer.Formatting = Formatting.Indented;
            writer.Indentation = 1;
            writer.IndentChar = '\t';
            writer.WriteStartDocument();
            writer.WriteStartElement("menu");
            writer.WriteAttributeString("name", Name);
            writer.WriteAttributeString("id", ID.ToString(KDGlobal.FormatProvider));
            writer.WriteAttributeString("capability", Template.Capability.FileName);
            writer.WriteAttributeString("type", Type);
            writer.WriteAttributeString("pages", AllDesigns.Count.ToString(KDGlobal.FormatProvider));
            List<string> imageFiles = new List<string>();
            // Each page writes itself and returns the image files it uses. The list keeps
            // first-seen order and drops repeats, so an image used on three pages is embedded
            // once.
            foreach (KeyboardDocument doc in AllDesigns)
                foreach (string item in doc.WriteToXmlWriter(writer))
                    if (!imageFiles.Contains(item))
                        imageFiles.Add(item);
            if (imageFiles.Count > 0 && !Capability.UsesMedia)
            {
                writer.WriteStartElement("images");
                foreach (string imageFile in imageFiles)
                {
                    writer.WriteStartElement("image");
                    writer.WriteAttributeString("filename", imageFile);
                    // An existing file is encoded as it is. Otherwise the image comes from
                    // Utils.LoadImage and is encoded as PNG.
                    writer.WriteString(System.IO.File.Exists(imageFile) ? Utils.EncodeFileToBase64(imageFile)
                        : Utils.EncodeImageToBase64(Utils.LoadImage(imageFile), System.Drawing.Imaging.ImageFormat.Png));
                    writer.WriteEndElement();
                }
                writer.WriteEndElement();
            }
            writer.WriteEndElement();
            writer.Flush();
            writer.Close();
            // Dirty is cleared only after the writer has closed, so an exception while writing
            // leaves it set.
            Dirty = false;
        }

        public override string NameString { get { return LanguageManager.GetScreenText("NAME:"); } }

        public override string ReferenceString { get { return LanguageManager.GetScreenText("PAGE:"); } }

        public override KDKeyboardType KeyboardType { get { return KDKeyboardType.PAGED; } }
    }
}
