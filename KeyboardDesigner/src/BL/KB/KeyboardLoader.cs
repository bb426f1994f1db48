/*
 * Turns either a saved design file or a capability file into an IKeyboard. LoadKeyoard reads the
 * design file's root menu element and its capability attribute. It then picks a loader by the
 * capability's keyboard type (PagedKeyboard, KeyboardMenu or KeyboardDocument), and that loader
 * parses the same file again. CreateNewKeyboard loads a Capability and a KeyboardTemplate from one
 * capability file and builds a paged system, a menu system or a single keyboard. For paged and
 * menu systems, a blank name makes it ask the user for details in a modal dialog, and cancelling
 * that dialog returns null.
 */
using System;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.Xml;

using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Prompts;
using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.BL.KB
{
    /// <summary>
    /// Keyboad Loader Class.
    /// </summary>
    internal static class KeyboardLoader
    {
        #region Public Members

        /// <summary>
        /// Loads the keyboard.
        /// </summary>
        /// <param name="fileName">File name.</param>
        /// <returns>Load Result.</returns>
        public static LoadResult<IKeyboard> LoadKeyoard(string fileName)
        {
            // The file is parsed against the design schema. A parse failure is passed on as a
            // failed IKeyboard result that keeps the original message and inner exception.
            LoadResult<XmlDocument> retVal = XMLUtils.LoadXmlDocumentFromFile(fileName, KDUtilities.Schema.DESIGN);
            if (!retVal.Success)
            {
                return new LoadResult<IKeyboard>(false, null, retVal.Message, retVal.InnerException);
            }
            XmlDocument document = retVal.ReturnObject;
            // Every design type is expected under a root menu element. Without one, control falls
            // through to the generic invalid-file result at the end.
            XmlNode myRoot = document.SelectSingleNode("/menu");
            if (myRoot != null)
            {
                // The capability attribute names a capability file. When the attribute is missing,
                // an empty string is passed, and Capability.LoadFromXml decides whether that
                // counts as success.
                LoadResult<Capability> capabilityResult = Capability.LoadFromXml(XMLUtils.GetAttributeValue(myRoot, "capability", string.Empty));
                if (capabilityResult.Success)
                {
                    Capability capability = capabilityResult.ReturnObject;
                    // Each branch passes the file name, not the parsed document, so the chosen
                    // loader reads and validates the file a second time. A keyboard type outside
                    // these three cases leaves the switch and ends at the invalid-file result.
                    switch (capability.KeyboardType)
                    {
                        //paged system
                        case KDKeyboardType.PAGED:
                            return PagedKeyboard.LoadFromXml(fileName);

                        //menu system
                        case KDKeyboardType.MENU:
                            return KeyboardMenu.LoadFromXml(fileName);
                        case KDKeyboardType.NORMAL:
                            return KeyboardDocument.LoadFromXml(fileName);
                    }
                }
                else
                {
                    // A capability failure keeps its own message but carries no inner exception.
                    return new LoadResult<IKeyboard>(false, null, capabilityResult.Message);
                }
            }

            return new LoadResult<IKeyboard>(false, null, "INVALID DESIGN FILE");
        }

        /// <summary>
        /// Creates the new keyboard.
        /// </summary>
        /// <param name="capabilityFile">Capability file.</param>
        /// <param name="name">Name..</param>
        /// <param name="id">ID.</param>
        /// <param name="dynamicKeyboardType">Dynamic Keyboard Type.</param>
        /// <returns>IKeyboard.</returns>
        public static IKeyboard CreateNewKeyboard(string capabilityFile, string name, long id, string dynamicKeyboardType)
        {
            // Only a null capability file is rejected here. The name is trimmed further down, so
            // callers must pass a non-null name.
            if (capabilityFile == null) return null;
            LoadResult<Capability> capabilityResult = Capability.LoadFromXml(capabilityFile);
            if (capabilityResult.Success)
            {
                // The template is read from the same capability file. If either the capability or
                // the template fails to load, the method returns null without a message.
                LoadResult<KeyboardTemplate> tempResult = KeyboardTemplate.LoadTemplate(capabilityFile);
                if (tempResult.Success)
                {
                    Capability capability = capabilityResult.ReturnObject;
                    KeyboardTemplate template = tempResult.ReturnObject;
                   
                    // IsPaged is tested before IsMenu, so a capability reporting both builds a
                    // paged system.
                    if (capability.IsPaged)
                    {
                        // An empty or whitespace-only name means the name, ID and menu image come
                        // from the user. Otherwise the given name and id are used without a
                        // prompt.
                        if (name.Trim().Length < 1)
                        {
                            CreateMenuSystem prompt = new CreateMenuSystem("MENU ID");
                            prompt.MenuImageInputVisible = template.IsMenuImageDefined;
                            try
                            {
                                // The keyboard is built only when the dialog returns OK, and any
                                // other result gives null. The finally block disposes the dialog
                                // on every path, including an exception.
                                if (CustomDialog.ShowCustomDialog(KDLogger.GetMainForm(), prompt, "PAGED SYSTEM DETAILS") == System.Windows.Forms.DialogResult.OK)
                                {
                                    PagedKeyboard paged = new PagedKeyboard(prompt.MenuName, prompt.ID, tempResult.ReturnObject);
                                    paged.Type = capability.KeyboardTypeString;
                                    // Pages come from the capability. MoveFirst runs before the
                                    // designs are updated, so the first page is current once the
                                    // method returns.
                                    paged.AddPages(capability.Pages);
                                    paged.MoveFirst();

                                    // Every page design gets the same menu image that was chosen
                                    // in the dialog.
                                    foreach(KeyboardDocument doc in paged.Designs)
                                    {
                                        doc.MenuImage = prompt.MenuImage;
                                    }

                                    return paged;
                                }
                                else
                                {
                                    return null;
                                }
                            }
                            finally
                            {
                                prompt.Dispose();
                            }
                        }
                        else
                        {
                            // When a name is supplied there is no dialog, so the pages are not
                            // given a menu image here.
                            PagedKeyboard paged = new PagedKeyboard(name, id, tempResult.ReturnObject);
                            paged.Type = capability.KeyboardTypeString;
                            paged.AddPages(capability.Pages);
                            paged.MoveFirst();

                            return paged;
                        }
                    }
                    else if (capability.IsMenu)
                    {
                        if (name.Trim().Length < 1)
                        {
                            CreateMenuSystem prompt = new CreateMenuSystem("MENU ID");
                            prompt.MenuImageInputVisible = template.IsMenuImageDefined;
                            // Unlike the paged branch, this dialog is prefilled with the
                            // template's menu image.
                            prompt.MenuImage = template.MenuImage;
                            try
                            {
                            if (CustomDialog.ShowCustomDialog(KDLogger.GetMainForm(), prompt, "MENU SYSTEM DETAILS") == System.Windows.Forms.DialogResult.OK)
                            {
                                KeyboardMenu menuSystem = new KeyboardMenu(prompt.MenuName, prompt.ID, tempResult.ReturnObject);
                                menuSystem.Type = capability.KeyboardTypeString;
                                menuSystem.DynamicKeyboardType = dynamicKeyboardType;
                                // The new system starts with one sub menu named after the system.
                                // With no designs yet, AddSubMenu gives it reference 1 when
                                // MaxRefs is above 1, so it is not flagged Unassigned.
                                KeyboardDocument doc = menuSystem.AddSubMenu(prompt.MenuName);
                                doc.MenuImage = prompt.MenuImage;                                    

                                return menuSystem;
                            }
                            else
                            {
                                return null;
                            }
                            }
                            finally
                            {
                                prompt.Dispose();
                            }
                        }
                        else
                        {
                            KeyboardMenu menuSystem = new KeyboardMenu(name, id, tempResult.ReturnObject);
                            menuSystem.Type = capability.KeyboardTypeString;
                            menuSystem.DynamicKeyboardType = dynamicKeyboardType;
                            KeyboardDocument doc = menuSystem.AddSubMenu(name);
                            // Without a dialog, the first sub menu takes its menu image straight
                            // from the template.
                            doc.MenuImage = tempResult.ReturnObject.MenuImage;

                            return menuSystem;
                        }
                    }
                    else
                    {
                        // Any capability that is neither paged nor menu yields a single
                        // KeyboardDocument taken from the template.
                        KeyboardDocument newDoc = tempResult.ReturnObject.GetKeyboard();
                        if (name.Trim().Length < 1)
                        {
                            // A blank name becomes the scale type and version joined by one space.
                            // For example, scale type "X" with version 2 gives "X 2".
                            name = string.Format("{0} {1}", capability.ScaleType, capability.Version);
                        }
                        newDoc.Name = name;
                        newDoc.ID = id;
                        // A standalone keyboard uses its id as its keyboard reference as well.
                        newDoc.KeyboardReference = id;
                        newDoc.SetCapability(capabilityFile);

                        // For a self-service auto layout, each template key is disposed and then
                        // the key list is cleared, so the document starts with no keys.
                        if(capability.AutoLayout == KeyboardLayoutType.SelfService)
                        {
                            for(int i = 0; i < newDoc.KeyCount; i++)
                            {
                                newDoc[i].Dispose();
                            }
                            newDoc.Clear();
                        }
                        return newDoc;
                    }
                }
            }
            // Reached when loading the capability or the template fails.
            return null;
        }

        #endregion
    }
}
