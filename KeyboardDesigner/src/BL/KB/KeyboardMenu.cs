/*
 * Holds a menu system: a collection of keyboard designs, each carrying a numeric
 * KeyboardReference. Designs are linked by keys whose operation is SwitchMenu and whose Reference1
 * ID equals the target design's reference. AddSubMenu hands out the lowest free reference from
 * CalculateNextReferenceNumber. The finder, path and delete methods walk AllDesigns and their
 * keys, matching on that ID. Dialog-driven methods create, edit or select sub menus and rewire
 * keys to them. LoadFromXml rebuilds the system from a menu element with keyboard children and an
 * optional images block, and SaveKeyboard writes that same layout back.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.UI.Prompts;
using System.Windows.Forms;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.UI.KeyboardUI;

#endregion

namespace KeyboardDesigner.BL.KB
{
    /// <summary>
    /// Keyboad Menu Class.
    /// </summary>
    [Serializable]
    internal class KeyboardMenu : KeyboardCollection
    {
        #region Constructors

        /// <summary>
        /// Initializes a new instance of the <see cref="KeyboardMenu"/> class.
        /// </summary>
        /// <param name="name">Name</param>
        /// <param name="id">ID</param>
        /// <param name="template">Keyboard Template.</param>
        public KeyboardMenu(string name, long id, KeyboardTemplate template) : base(name, id, template)
        {
        }

        #endregion

        #region Public Members

        /// <summary>
        /// Add Sub Menu.
        /// </summary>
        /// <param name="name">Name.</param>
        /// <returns>KeyboardDocument</returns>
        public KeyboardDocument AddSubMenu(string name)
        {
            // References must not repeat across designs. A result of -1 means every candidate is
            // taken, so the new sub menu is refused with a KDException.
            long nextReferenceNumber = CalculateNextReferenceNumber();
            if(nextReferenceNumber == -1)
            {
                throw new KDException(GetType().Name + "::AddSubMenu", KDGlobal.GetKDMessage(KDMessageType.MaxSubMenuAlreadyCreated));
            }

            // The design is created with the reference just computed, and the name is then set
            // again on the returned document.
            KeyboardDocument designDocument = AddDesign(name, nextReferenceNumber);
            designDocument.Name = name;

            // Only the design holding reference 1 starts as assigned. Every other new sub menu is
            // flagged Unassigned when it is created.
            if(designDocument.KeyboardReference != 1)
            {
                designDocument.Unassigned = true;
            }
            return designDocument;
        }

        /// <summary>
        /// Calculates the Next Reference Number.
        /// </summary>
        /// <returns>long</returns>
        public long CalculateNextReferenceNumber()
        {
            // The sorted list works as an ordered set of free references, so Keys[0] is always the
            // lowest free one.
            SortedList<long, long> result = new SortedList<long, long>();

            // Candidates run from 1 up to MaxRefs - 1. For example, MaxRefs 5 gives the candidates
            // 1, 2, 3 and 4.
            for(int i = 1; i < this.Capability.MaxRefs; i++)
                result.Add(i, i);

            // Each reference already held by a design is struck out. With designs at 1 and 3 and
            // MaxRefs 5, the candidates 2 and 4 remain and 2 is returned.
            foreach(KeyboardDocument item in AllDesigns)
            {
                if(result.ContainsKey(item.KeyboardReference))
                {
                    result.Remove(item.KeyboardReference);
                }
            }
            if (result.Count > 0)
            {
                return result.Keys[0];
            }
            // No free reference is left, which also happens when MaxRefs is 1 or less.
            return -1;
        }

        /// <summary>
        /// Gets all Keyboard references
        /// and their potenial Keyboard documents.
        /// </summary>
        /// <returns>Dictionary</returns>
        public Dictionary<string, KeyboardDocument> GetAllKeyboardRefToKeyboardDocument()
        {
            Dictionary<string, KeyboardDocument> data = new Dictionary<string, KeyboardDocument>();

            foreach(KeyboardDocument doc in AllDesigns)
            {
                // Keys are references padded to three digits, so 7 becomes "007". Dictionary.Add
                // throws if two designs share a reference.
                data.Add(doc.KeyboardReference.ToString("D3"), doc);
            }
            return data;
        }

        /// <summary>
        /// Gets All Paths.
        /// </summary>
        /// <returns>List</returns>
        public List<string> GetAllPaths()
        {
            // A set is used so a path reached by several routes is listed once. The returned list
            // is not sorted.
            HashSet<string> results = new HashSet<string>();
            Dictionary<string, KeyboardDocument> allKeyboards = GetAllKeyboardRefToKeyboardDocument();

            foreach (KeyboardDocument menu in AllDesigns)
            {
                // Every design is taken as a root in turn, so the result also includes paths that
                // start at sub menus, not only at the top menu.
                string currentPath = menu.KeyboardReference.ToString("D3");
                // A path is a run of three-digit references, each followed by a space, for example
                // "001 004 012 ".
                GetAllPaths(allKeyboards, menu, currentPath + " ", results);
            }
            return results.ToList();
        }

        /// <summary>
        /// Gets All Paths.
        /// </summary>
        /// <param name="allKeyboards">All Keyboard Designs.</param>
        /// <param name="keyboardDocument">Root Keyboard Document.</param>
        /// <param name="path">Current Path</param>
        /// <param name="results">Paths.</param>
        /// <param name="menusAlreadyProcessed">Already Processed Menu Ids.</param>
        public void GetAllPaths(Dictionary<string, KeyboardDocument> allKeyboards, KeyboardDocument keyboardDocument, string path, HashSet<string> results, HashSet<string> menusAlreadyProcessed = null)
        {
            // One menusAlreadyProcessed set is created at the top call and passed down through the
            // whole descent from that root. This is what stops the recursion when menus refer to
            // each other in a cycle.
            if (menusAlreadyProcessed == null)
                menusAlreadyProcessed = new HashSet<string>();
            // The current design's path is recorded before any of its children.
            results.Add(path);
            // This set is local to each call, so several keys in one design that switch to the
            // same target are followed only once.
            HashSet<string> subMenusProcessed = new HashSet<string>();
            TableItem subMenu;
            string menu;
            foreach (KeyboardKey key in keyboardDocument)
            {
                if (key.Operation.OperationID == OperationFormat.SwitchMenu)
                {
                    subMenu = key.Operation.Reference1;
                    // A key with no Reference1, or with ID 0, is not treated as a link.
                    if (subMenu != null && subMenu.ID != 0)
                    {
                        menu = subMenu.ID.ToString("D3");
                        if(subMenusProcessed.Add(menu))
                        {
                            // A target reference with no matching design is skipped.
                            if (allKeyboards.ContainsKey(menu))
                            {
                                // A menu already seen anywhere in this descent gets its path
                                // recorded but is not expanded again. For example, with
                                // 001→002→004 and 001→003→004, only the first route to reach 004
                                // lists 004's children.
                                string currentPath = String.Format("{0}{1} ", path, menu);
                                //If already processed, there is a recursive call within the Menu Tree..
                                //We should not process in that case
                                if (!menusAlreadyProcessed.Add(menu))
                                {
                                    //we still need to return the path
                                    results.Add(currentPath);
                                }
                                else
                                {
                                    // Recursion continues with the extended path. For example,
                                    // root 001 with a key to 004 produces "001 004 ", and 004's
                                    // own keys extend that path further.
                                    GetAllPaths(allKeyboards, allKeyboards[menu], currentPath, results, menusAlreadyProcessed);
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Finds the Referenced Keyboard.
        /// </summary>
        /// <param name="id">Reference ID.</param>
        /// <returns>KeyboardDocument</returns>
        public KeyboardDocument FindReferencedKeyboard(long id)
        {
            // Returns the first design whose reference equals id.
            foreach(KeyboardDocument doc in AllDesigns)
            {
                if(doc.KeyboardReference == id)
                {
                    return doc;
                }
            }
            // With no match, a system holding exactly one design still returns that design.
            // Otherwise the result is null.
            if (AllDesigns.Count == 1)
            {
                return AllDesigns[0];
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Finds the Parent Keyboard.
        /// </summary>
        /// <param name="doc">Keyboard Document.</param>
        /// <returns>KeyboardDocument</returns>
        public KeyboardDocument FindParentKeyboard(KeyboardDocument doc)
        {
            // The parent is the keyboard holding the first referencing key found in AllDesigns
            // order. If several designs link to doc, only that first one is returned.
            KeyboardKey key = FindReferencingKey(doc);
            return key == null ? null : key.ParentKeyboard;
        }

        /// <summary>
        /// Finds the Referencing Key.
        /// </summary>
        /// <param name="parentDoc">Parent.</param>
        /// <param name="lookFor">Find.</param>
        /// <returns>KeyboardKey</returns>
        public static KeyboardKey FindReferencingKey(KeyboardDocument parentDoc, KeyboardDocument lookFor)
        {
            // A key refers to lookFor when it is a SwitchMenu key whose Reference1 ID equals
            // lookFor's reference. The first such key in parentDoc is returned.
            if (lookFor == null || parentDoc == null) return null;
            foreach (KeyboardKey key in parentDoc)
            {
                if (key.Operation != null && key.Operation.OperationID == OperationFormat.SwitchMenu &&
                    key.Operation.Reference1 != null && key.Operation.Reference1.ID == lookFor.KeyboardReference)
                {
                    return key;
                }
            }
            return null;
        }

        /// <summary>
        /// Deletes the Sub Menu.
        /// </summary>
        /// <param name="doc">Keyboard Document.</param>
        public void DeleteSubMenu(KeyboardDocument doc)
        {
            if(doc != null)
            {
                // Every SwitchMenu key in any design that points at doc's reference is cleared:
                // its operation is emptied and its text and PLU number are blanked, so no key is
                // left pointing at the removed reference.
                foreach (KeyboardDocument parentDoc in AllDesigns)
                {
                    foreach (KeyboardKey key in parentDoc)
                    {
                        if (key.Operation != null && key.Operation.OperationID == OperationFormat.SwitchMenu
                                && key.Operation.Reference1 != null && key.Operation.Reference1.ID == doc.KeyboardReference)
                        {
                            key.Operation = OperationData.Empty;
                            key.Text = string.Empty;
                            key.PLUNumber = string.Empty;
                        }
                    }
                }
            }
            // The design is removed from the collection and disposed only after its incoming links
            // are cleared.
            RemoveDesign(doc);
            doc.Dispose();
        }

        /// <summary>
        /// Finds the Referencing Key.
        /// </summary>
        /// <param name="doc">Keyboard Document.</param>
        /// <returns>KeyboardKey</returns>
        public KeyboardKey FindReferencingKey(KeyboardDocument doc)
        {
            if (doc == null) return null;
            // Designs are searched in AllDesigns order, and the first matching key wins.
            foreach(KeyboardDocument parentDoc in AllDesigns)
            {
                KeyboardKey retVal = FindReferencingKey(parentDoc, doc);
                if (retVal != null) return retVal;
            }
            return null;
        }

        /// <summary>
        /// Finds All Referencing Keys.
        /// </summary>
        /// <param name="keyboardDocumentToFind">Keyboard Document to find.</param>
        /// <returns>KeyboardKey List.</returns>
        public List<KeyboardKey> FindReferencingKeys(KeyboardDocument keyboardDocumentToFind)
        {
            // Unlike FindReferencingKey, this collects every matching key across all designs into
            // one list. A null target gives an empty list.
            List<KeyboardKey> keys = new List<KeyboardKey>();

            if (keyboardDocumentToFind != null)
            {
                foreach (KeyboardDocument keyboardDocument in AllDesigns)
                {
                    FindReferencingKeys(keyboardDocument, keyboardDocumentToFind, keys);
                }
            }

            return keys;
        }

        /// <summary>
        /// Finds the Referencing Keys.
        /// </summary>
        /// <param name="keyboardDocument">Keyboard Document.</param>
        /// <param name="keyboardDocumentToFind">Keyboard Document to find.</param>
        /// <param name="keys">Keyboard Keys.</param>
        private void FindReferencingKeys(KeyboardDocument keyboardDocument, KeyboardDocument keyboardDocumentToFind, List<KeyboardKey> keys)
        {
            if (keyboardDocument != null && keyboardDocumentToFind != null)
            {
                foreach (KeyboardKey key in keyboardDocument)
                {
                    // Matching uses the same rule as FindReferencingKey, but every hit is appended
                    // instead of stopping at the first one.
                    if (key.Operation != null
                        && key.Operation.OperationID == OperationFormat.SwitchMenu
                        && key.Operation.Reference1 != null
                        && key.Operation.Reference1.ID == keyboardDocumentToFind.KeyboardReference)
                    {
                        keys.Add(key);
                    }
                }
            }
        }

        /// <summary>
        /// Gets the Unassigned Sub Menu List.
        /// </summary>
        /// <returns>Keyboard Document List.</returns>
        public KeyboardDocument[] GetUnassignedSubMenuList()
        {
            List<KeyboardDocument> docList = new List<KeyboardDocument>();

            foreach (KeyboardDocument keyboardDocument in AllDesigns)
            {
                // Returns every design except the current one. The unassigned flag is not
                // consulted, and Equals decides which design counts as current.
                if (!keyboardDocument.Equals(CurrentDesign))
                {
                    docList.Add(keyboardDocument);
                }
            }

            return docList.ToArray();
        }

        /// <summary>
        /// Gets the keyboard document by name.
        /// </summary>
        /// <param name="name">Name.</param>
        /// <returns>Keyboard Document.</returns>
        public KeyboardDocument GetKeyboardDocumentByName(string name)
        {
            foreach (KeyboardDocument doc in AllDesigns)
            {
                // The comparison ignores case by upper-casing both sides. Both the stored names
                // and the argument must be non-null.
                if (doc.Name.ToUpper() == name.ToUpper())
                {
                    return doc;
                }
            }
            return null;
        }

        /// <summary>
        /// Contains Reference.
        /// </summary>
        /// <param name="docParent">Parent.</param>
        /// <param name="doc">Document.</param>
        /// <returns>bool</returns>
        public static bool ContainsReference(KeyboardDocument docParent, KeyboardDocument doc)
        {
            // Returns true as soon as one SwitchMenu key in docParent targets doc's reference.
            if (doc == null || docParent == null) return false;

            foreach(KeyboardKey key in docParent)
            {
                if(key.Operation != null && key.Operation.OperationID == OperationFormat.SwitchMenu && key.Operation.Reference1 != null 
                    && key.Operation.Reference1.ID == doc.KeyboardReference)
                {
                    return true;
                }
                    
            }
            return false;
        }

        /// <summary>
        /// Sets the Current Design.
        /// </summary>
        /// <param name="doc">Keyboard Document.</param>
        /// <returns>bool</returns>
        public new bool SetCurrentDesign(KeyboardDocument doc)
        {
            // Hides the base method with new and simply forwards the call to it.
            return base.SetCurrentDesign(doc);
        }

        /// <summary>
        /// Creates the Select Sub Menu.
        /// </summary>
        /// <param name="key">Keyboard Key.</param>
        /// <param name="useOperation">A value indicating whether to use the key's assigned operation.</param>
        /// <param name="created">out parameter that dertermines whether the keyboard was created or assigned.</param>
        /// <returns>KeyboardDocument</returns>
        public KeyboardDocument CreateSelectSubMenu(KeyboardKey key, bool useOperation, out bool created)
        {
            // Reports an error and returns null when the next free reference is above 99 and no
            // design other than the current one exists to pick from.
            if (CalculateNextReferenceNumber() > 99 && GetUnassignedSubMenuList().Length < 1)
            {
                KDLogger.RaiseError(KDGlobal.GetKDMessage(KDMessageType.MaxSubMenuAlreadyCreated), string.Empty);
                created = false;
                return null;
            }

            SelectMenu sel = new SelectMenu(this);
            KeyboardDocument doc = null;
            created = false;
            // Nothing changes unless the dialog returns OK. In that case doc is the selected or
            // newly created sub menu, and created tells which of the two it was.
            if (CustomDialog.ShowCustomDialog(KDLogger.GetMainForm(), sel, "SELECT SUB MENU") == DialogResult.OK)
            {
                doc = sel.SelectedSubMenu;
                created = sel.IsNewlyCreated;

                // Inside the chosen sub menu, each ReturnMain key is pointed back at the calling
                // key's parent keyboard. It takes that keyboard's ID for Reference1, and its name
                // and menu image for text and background.
                foreach (KeyboardKey childKey in doc)
                {
                    if (childKey.Operation != null && childKey.Operation.OperationID == OperationFormat.ReturnMain)
                    {
                        childKey.Operation.Reference1 = new TableItem(key.ParentKeyboard.ID);
                        childKey.Text = key.ParentKeyboard.Name;
                        childKey.BackgroundImage = key.ParentKeyboard.MenuImage;
                    }
                }
                
                // When useOperation is true, the key's existing operation object is modified in
                // place. Otherwise a new SwitchMenu operation is built and assigned to the key. In
                // both cases Reference1 ends up holding the sub menu's reference.
                OperationData op = useOperation ? key.Operation : new OperationData(OperationFormat.SwitchMenu);
                op.Reference1 = new TableItem(doc.KeyboardReference);
                if (!useOperation)
                {
                    key.Operation = op;
                }
                // The calling key then shows the sub menu's name, menu image and media id.
                key.Text = doc.Name;
                key.BackgroundImage = doc.MenuImage;
                key.MediaId = doc.MediaId;
            }
            return doc;
        }

        /// <summary>
        /// Creates the New Main Menu.
        /// </summary>
        public void CreateNewRootMenu()
        {
            // The dialog's media and message options follow the capability's settings.
            CreateMenu createMenu = new CreateMenu(Capability.UsesMedia, Capability.Messages);

            try
            {
                if (CustomDialog.ShowCustomDialog(null, createMenu, "SUB MENU DETAILS") == System.Windows.Forms.DialogResult.OK)
                {
                    KeyboardDocument doc = null;
                    try
                    {
                        // Names must be unique, compared case-insensitively through
                        // GetKeyboardDocumentByName. A clash shows an error box and adds nothing.
                        if (GetKeyboardDocumentByName(createMenu.MenuName) != null)
                        {
                            System.Windows.Forms.MessageBox.Show(LanguageManager.GetScreenText("Please choose another name"), LanguageManager.GetScreenText("Error"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                            return;
                        }

                        // AddSubMenu throws KDException when no reference is free. That error is
                        // reported and the method returns, and the finally block still disposes
                        // the dialog.
                        doc = AddSubMenu(createMenu.MenuName);
                        doc.BackgroundImage = createMenu.MenuImage;
                        doc.MediaId = createMenu.MediaID;
                        doc.MessageCategoryId = createMenu.MessageCategoryId;
                        doc.MessageId = createMenu.MessageId;                      
                    }
                    catch (KDException ex)
                    {
                        KDLogger.RaiseError(ex.Message, string.Empty);
                        return;
                    }
                }
            }
            finally
            {
                createMenu.Dispose();
            }
        }

        /// <summary>
        /// Edits the Menu.
        /// </summary>
        /// <param name="name">Name.</param>
        public void EditMenu(string name)
        {
            CreateMenu createMenu = new CreateMenu(Capability.UsesMedia, Capability.Messages);
            try
            {
                // An unknown name does nothing, and the dialog is never shown.
                KeyboardDocument doc = GetKeyboardDocumentByName(name);
                if (doc != null)
                {
                    createMenu.MenuName = doc.Name;
                    createMenu.MenuImage = doc.BackgroundImage;
                    createMenu.MediaID = doc.MediaId;
                    createMenu.MessageCategoryId = doc.MessageCategoryId;
                    createMenu.MessageId = doc.MessageId;
                    // The edited values are copied back only on OK, so cancelling leaves the
                    // design unchanged.
                    if (CustomDialog.ShowCustomDialog(null, createMenu, "SUB MENU DETAILS") == System.Windows.Forms.DialogResult.OK)
                    {
                        doc.Name = createMenu.MenuName;
                        doc.BackgroundImage = createMenu.MenuImage;
                        doc.MediaId = createMenu.MediaID;
                        doc.MessageCategoryId = createMenu.MessageCategoryId;
                        doc.MessageId = createMenu.MessageId;                       
                    }
                }
            }
            finally
            {
                createMenu.Dispose();
            }
        }
        
        /// <summary>
        /// Loads the keyboard from XML file.
        /// </summary>
        /// <param name="fileName">File name.</param>
        /// <returns>LoadResult of IKeyboard.</returns>
        public new static LoadResult<IKeyboard> LoadFromXml(string fileName)
        {
            // The design file is read and validated here independently of LoadKeyoard, which
            // passes only the file name.
            LoadResult<XmlDocument> retVal = XMLUtils.LoadXmlDocumentFromFile(fileName, KDUtilities.Schema.DESIGN);
            if (!retVal.Success)
            {
                return new LoadResult<IKeyboard>(false, null, retVal.Message, retVal.InnerException);
            }

            XmlDocument document = retVal.ReturnObject;
            XmlNode menu = document.SelectSingleNode("/menu");
            // The template comes from the capability attribute. If it fails to load, the
            // template's message is returned as a failed result.
            LoadResult<KeyboardTemplate> templateResult = KeyboardTemplate.LoadTemplate(XMLUtils.GetAttributeValue(menu, "capability", string.Empty));
            if (templateResult.Success)
            {
                // The capability is loaded from the file name recorded in the template.
                Capability capability = Capability.LoadFromXml(templateResult.ReturnObject.CapabilityFile).ReturnObject;
                // The id attribute defaults to "0" and is parsed as an int with the application's
                // format provider, so a non-numeric id throws FormatException.
                KeyboardMenu menuSystem = new KeyboardMenu(XMLUtils.GetAttributeValue(menu, "name", string.Empty), int.Parse(XMLUtils.GetAttributeValue(menu, "id", "0"), KDGlobal.FormatProvider), templateResult.ReturnObject);

                menuSystem.FileName = fileName;
                menuSystem.Type = XMLUtils.GetAttributeValue(menu, "type", string.Empty);
                // A missing dynamic_keyboard_type attribute defaults to "group".
                menuSystem.DynamicKeyboardType = XMLUtils.GetAttributeValue(menu, "dynamic_keyboard_type", "group");

                XmlNodeList keyboards = menu.SelectNodes("keyboard");
                if (keyboards != null)
                {
                    foreach (XmlNode node in keyboards)
                    {
                        KeyboardDocument doc;
                        try
                        {
                            // Each keyboard node becomes a sub menu through AddSubMenu, so it gets
                            // the next free reference and the Unassigned rule. Its default keys
                            // are cleared before the node's content is loaded into it. Running out
                            // of references ends the whole load with a failed result.
                            doc = menuSystem.AddSubMenu(XMLUtils.GetAttributeValue(node, "name", string.Empty));
                            doc.ClearKeys();
                        }
                        catch (KDException ex)
                        {
                            return new LoadResult<IKeyboard>(false, null, ex.Message);
                        }

                        KeyboardDocument.LoadFromXmlNode(node, doc);
                    }
                }

                List<string> imageFiles = new List<string>();
                foreach (KeyboardDocument doc in menuSystem.AllDesigns)
                {
                    // Each design's name is written to the log.
                    KDLogger.WriteEntry(doc.Name);
                    foreach (KeyboardKey key in doc)
                    {
                        if (imageFiles.Contains(key.Position.ToString("0", KDGlobal.FormatProvider)))
                        {
                            imageFiles.Remove(key.Position.ToString("0", KDGlobal.FormatProvider));
                        }
                        else if (key.Operation != null && key.Operation.OperationID == OperationFormat.SwitchMenu) //switch menu
                        {
                            OperationDetails od = capability.OperationsAllowed.FindOperation(key.Operation.OperationID);
                            bool unique = true;
                            if (od != null)
                            {
                                unique = !od.Singular;
                            }

                            if (key.Contains.Count > 0)
                            {
                                if (unique)
                                {
                                    foreach (Item item in key.Contains)
                                    {
                                        imageFiles.Add(item.Name);
                                    }
                                }
                            }
                        }
                    }
                }

                XmlNode imgNodes = menu.SelectSingleNode("images");
                if (imgNodes != null)
                {
                    XmlNodeList imgNodeList = imgNodes.SelectNodes("image");
                    if (imgNodeList != null)
                    {
                        foreach (XmlNode imgNode in imgNodeList)
                        {
                            // The default value is compared back to skip image nodes that have no
                            // filename attribute. Every other node passes its filename and text
                            // content to Utils.LoadImage.
                            string imageFileName = XMLUtils.GetAttributeValue(imgNode, "filename", "!#@(");
                            if (!imageFileName.Equals("!#@(", StringComparison.CurrentCultureIgnoreCase))
                            {
                                Utils.LoadImage(imageFileName, XMLUtils.GetNodeValue(imgNode, string.Empty));
                            }
                        }
                    }
                }

                // The first design becomes current whenever at least one design exists.
                if (menuSystem.AllDesigns.Count > 0)
                {
                    menuSystem.SetCurrentDesign(menuSystem.AllDesigns[0]);
                }

                // Success is reported even when no keyboard nodes were present.
                return new LoadResult<IKeyboard>(true, menuSystem);
            }
            return new LoadResult<IKeyboard>(false, null, templateResult.Message);
        }

        /// <summary>
        /// Saves the keyboard.
        /// </summary>
        public override void SaveKeyboard()
        {
            // A system that has never been saved gets a file in the designs folder, named after
            // the system with a .kbd extension.
            if (FileName.Length < 1)
            {
                FileName = Utils.GetFile(PathDir.DESIGNS, Name + ".kbd");
            }

            // The file is written as UTF-8 with tab indentation, using the layout LoadFromXml
            // reads: a menu element with attributes, then keyboard children, then an optional
            // images block.
            System.Xml.XmlTextWriter writer = new System.Xml.XmlTextWriter(FileName, System.Text.Encoding.UTF8);
            writer.Formatting = System.Xml.Formatting.Indented;
            writer.Indentation = 1;
            writer.IndentChar = '\t';
            writer.WriteStartDocument();

            writer.WriteStartElement("menu");
            writer.WriteAttributeString("name", Name);
            writer.WriteAttributeString("id", ID.ToString(KDGlobal.FormatProvider));
            writer.WriteAttributeString("capability", Template.Capability.FileName);
            writer.WriteAttributeString("type", Type);
            // The pages attribute is always written as 0 for a menu system.
            writer.WriteAttributeString("pages", "0");
            writer.WriteAttributeString("dynamic_keyboard_type", this.DynamicKeyboardType);

            List<string> imageFiles = new List<string>();
            foreach (KeyboardDocument doc in AllDesigns)
            {
                // WriteToXmlWriter writes each design and returns the image file names it uses.
                // Those names and each design's menu image are collected once each.
                foreach (string item in doc.WriteToXmlWriter(writer))
                {
                    if (!imageFiles.Contains(item)) imageFiles.Add(item);
                }
                if (doc.MenuImage != null && doc.MenuImage.Length > 0 && !imageFiles.Contains(doc.MenuImage)) imageFiles.Add(doc.MenuImage);
            }

            string imgBase64;
            LoadResult<string> lostFile;
            //write images
            if (imageFiles.Count > 0 && !Capability.UsesMedia)
            {
                // Images are embedded only when the capability does not use media and at least one
                // image is referenced.
                writer.WriteStartElement("images");
                foreach (string fileName in imageFiles)
                {
                    // For a file missing from disk, the Base64 text comes from Utils.GetLostFile
                    // if that succeeds, otherwise from encoding the Utils.LoadImage result as PNG.
                    // A file that exists is encoded directly from disk.
                    if (!System.IO.File.Exists(fileName))
                    {
                        lostFile = Utils.GetLostFile(fileName);
                        imgBase64 = lostFile.Success ? lostFile.ReturnObject : Utils.EncodeImageToBase64(Utils.LoadImage(fileName), System.Drawing.Imaging.ImageFormat.Png);
                    }
                    else
                    {
                        imgBase64 = Utils.EncodeFileToBase64(fileName);
                    }

                    writer.WriteStartElement("image");
                    writer.WriteAttributeString("filename", fileName);
                    writer.WriteString(imgBase64);
                    writer.WriteEndElement();
                }
                writer.WriteEndElement();
            }

            // Closes the menu element. Dirty is cleared only after the writer has been flushed and
            // closed.
            writer.WriteEndElement();
            writer.Flush();
            writer.Close();
            Dirty = false;
        }

        #endregion

        #region Public Properties

        /// <summary>
        /// Gets Name String.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public override string NameString
        {
            get
            {
                // The label text is translated through LanguageManager.
                return LanguageManager.GetScreenText("NAME:");
            }
        }

        /// <summary>
        /// Gets Reference String.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public override string ReferenceString
        {
            get
            {
                // The reference label is translated through LanguageManager.
                return LanguageManager.GetScreenText("MENU ID:");
            }
        }

        /// <summary>
        /// Gets Keyboard Type.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public override KDKeyboardType KeyboardType
        {
            get
            {
                // This class always reports MENU.
                return KDKeyboardType.MENU;
            }
        }

        /// <summary>
        /// Gets or sets Dynamic Keyboard Type. (Menu / Group)
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public string DynamicKeyboardType { get; set; }

        #endregion
    }
}
