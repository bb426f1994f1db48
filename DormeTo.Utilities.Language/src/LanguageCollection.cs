/*
 * Loads a set of languages from an XML file into LanguageTranslation objects, keeps one of them as
 * the current language and translates Windows Forms controls into it. LoadLanguageFile reads the
 * file with a schema taken from an embedded resource and fills each language's typed translations.
 * It then selects the first language through SetLanguage. Changing the language raises
 * LanguageChanged for subscribers, and SetLanguage also raises LanguageChangedForFactory, which
 * LanguageManagerCollection uses to switch other managers that hold the same language name.
 * Translate walks a control tree of tool strips, menus and nested controls, replacing Text and
 * ToolTipText with screen_texts lookups. It records each property's first-seen text in a shared
 * dictionary, so later switches start from the source text.
 */
#region System Libaray
using System;
using System.Collections.Generic;
using System.Xml;
using System.Windows.Forms;
using System.ComponentModel;
using log4net;
#endregion

namespace DormeTo.Utilities.Language
{
    /// <summary>
    /// Manages the languages for the program.  Typical of most languages, some translations are missing and others
    /// are not yet translated into any languages.
    /// </summary>
    public class LanguageCollection : AbstractCollection<LanguageTranslation>
    {
        /// <summary>
        /// Log Writer.
        /// </summary>
        private static ILog m_Logger = LogManager.GetLogger(typeof (LanguageCollection));
        /// <summary>
        /// Translation event handler.
        /// </summary>
        public event EventHandler<LanguageChangedEventArgs> LanguageChanged;
        /// <summary>
        /// Translation event handler.
        /// </summary>
        internal event EventHandler<LanguageChangedEventArgs> LanguageChangedForFactory;

        /// <summary>
        /// Currently selected language.  To change the current langauge use <see cref="SetLanguage"/>
        /// </summary>
        public LanguageTranslation CurrentLanguage
        {
            get { return _currentLanguage; }
            // An equal language returns early and raises nothing. A null value passes the check,
            // so clearing the language still raises LanguageChanged with a null Language. Only
            // LanguageChanged is raised here, so when LanguageManagerCollection sets this property
            // on other managers, they do not raise LanguageChangedForFactory again and the
            // propagation stops after one round.
            private set
            {
                if (_currentLanguage != null && value != null && _currentLanguage.Equals(value))
                {
                    return;
                }
                _currentLanguage = value;
                CommonUtilities.NoThumbnail = null;
                if (LanguageChanged != null)
                {
                    LanguageChanged(this, new LanguageChangedEventArgs(_currentLanguage));
                }
            }
        }
        #region Current Language
        /// <summary>
        /// Currently selected language.  To change the current langauge use <see cref="SetLanguage"/>
        /// </summary>
        private LanguageTranslation _currentLanguage;
        #endregion
        /// <summary>
        /// [Bool] has the file been loaded yet.
        /// </summary>
        public bool IsFileLoaded
        {
            get { return m_fileLoaded; }
        }
        /// <summary>
        /// Set by PrivateLoadLanguageFile once the XML has been read, even when the file held no
        /// languages at all.
        /// </summary>
        private bool m_fileLoaded;
        /// <summary>
        /// Name of the Screen Text translation type.
        /// </summary>
        private const string ScreenTexts = "screen_texts";
        /// <summary>
        /// internal creation
        /// </summary>
        /// <param name="id"></param>
        internal LanguageCollection(string id)
        {
            // The id becomes Name, which LanguageManagerCollection uses to find this manager
            // again, ignoring case.
            Name = id;
        }

        /// <summary>
        /// Holds the first-seen text per component and property, keyed by the component's
        /// GetHashCode and then by property name. TranslateProperty reads it back so that each
        /// language switch translates from the source text, not from the previous translation.
        /// </summary>
        private readonly Dictionary<int, Dictionary<string, string>> orignalValues =
            new Dictionary<int, Dictionary<string, string>>();

        #region methods
        #region Static Methods

        /// <summary>
        /// Get translation from a language.
        /// </summary>
        /// <param name="language"></param>
        /// <param name="type"></param>
        /// <param name="resID"></param>
        /// <returns></returns>
        private static Translation GetTranslation(LanguageTranslation language, string type, string resID)
        {
            // A null language gives null, which callers treat as "no translation".
            if (language != null)
            {
                return language.GetTranslation(type, resID);
            }
            return null;
        }


        /// <summary>
        /// Load a language file into a language manager.
        /// </summary>
        /// <param name="manager"></param>
        /// <param name="fileName"></param>
        /// <param name="schemaFileReader"> </param>
        /// <returns></returns>
        private static LoadResult<LanguageCollection> PrivateLoadLanguageFile(LanguageCollection manager, string fileName, XmlReader schemaFileReader)
        {
            // A null manager yields a failed result with a message instead of an exception.
            if (manager == null)
            {
                return new LoadResult<LanguageCollection>(false, null, "Manager is null");
            }

            // If the read fails, the result carries the XML loader's message and the manager is
            // left untouched.
            LoadResult<XmlDocument> doc = XmlUtilities.LoadXmlDocumentFromFile(fileName, schemaFileReader);
            if (!doc.Success)
            {
                return new LoadResult<LanguageCollection>(false, null, doc.Message);
            }
            LanguageCollection ret = manager;
            XmlDocument xmlDoc = doc.ReturnObject;
            // Expected shape: languages > language[name] > translations[type] > text[value,
            // translation, reference_1, reference_2]. For example, a text with value "Open" and
            // translation "Ouvrir" under type screen_texts makes GetScreenText("Open") return
            // "Ouvrir" once that language is current.
            XmlNode root = xmlDoc.SelectSingleNode("/languages");
            XmlNodeList languageNodes = root.SelectNodes("language");
            if (languageNodes != null)
            {
                foreach (XmlNode languageNode in languageNodes)
                {
                    string languageName = XmlUtilities.GetAttributeValue(languageNode, "name", "");
                    // A language element without a name attribute is skipped.
                    if (languageName.Length > 0)
                    {
                        try
                        {
                            // A repeated language name returns the existing LanguageTranslation,
                            // so its translations merge into the earlier one. An ArgumentException
                            // below abandons the rest of that language element but keeps what was
                            // already added.
                            LanguageTranslation language = ret.AddLanguageTranslation(languageName);
                            XmlNodeList translationNodes = languageNode.SelectNodes("translations");
                            foreach (XmlNode translationNode in translationNodes)
                            {
                                string type = XmlUtilities.GetAttributeValue(translationNode, "type", "");
                                // A translations element without a type attribute is skipped.
                                if (type.Length > 0)
                                {
                                    FillTranslation(language, translationNode, "text", type);
                                }
                            }
                        }
                        catch (ArgumentException)
                        {
                            //intentionally left bland;
                        }

                    }
                }

            }
            // Every load resets the current language to the first one stored, which raises the
            // change events. An empty collection leaves the current language as it was.
            if (ret.Count > 0)
            {
                ret.SetLanguage(ret[0].Name);
            }
            ret.m_fileLoaded = true;
            return new LoadResult<LanguageCollection>(true, ret);
        }

        #endregion

        #region public methods

        /// <summary>
        /// Gets a translated text.
        /// </summary>
        /// <param name="type"></param>
        /// <param name="lookFor"></param>
        /// <returns></returns>
        public string GetTranslatedText(string type, string lookFor)
        {
            // With no current language, or no entry for lookFor, the key itself comes back, so
            // untranslated text shows unchanged.
            Translation trans = GetTranslation(type, lookFor);
            if (trans != null)
            {
                return trans.TranslatedText;
            }
            // A found entry whose translation attribute was absent holds an empty TranslatedText,
            // and that empty string is returned rather than lookFor.
            return lookFor;
        }

        /// <summary>
        /// Get a translation
        /// </summary>
        /// <param name="type"></param>
        /// <param name="resId"></param>
        /// <returns></returns>
        public Translation GetTranslation(string type, string resId)
        {
            // Lookups only ever use the current language, and give null when none is set.
            if (_currentLanguage != null)
            {
                return GetTranslation(_currentLanguage, type, resId);
            }
            return null;
        }

        /// <summary>
        /// Get a translation used for screen displays.
        /// </summary>
        /// <param name="lookFor"></param>
        /// <returns></returns>
        public string GetScreenText(string lookFor)
        {
            // Screen texts are the translations elements whose type attribute is screen_texts.
            // Every control translation goes through this lookup.
            return GetTranslatedText(ScreenTexts, lookFor);
        }

        /// <summary>
        /// Set the current language.
        /// </summary>
        /// <param name="languageName"></param>
        public void SetLanguage(string languageName)
        {
            // The name is matched ignoring case, and unknown names are ignored without error.
            if (ContainsMember(languageName, StringComparison.OrdinalIgnoreCase))
            {
                CurrentLanguage = this[languageName];
                // Raised even when the language was already current, because the setter's early
                // return does not end this method. Only this public path raises the factory event,
                // so switching other managers through the setter does not bounce back here.
                if (LanguageChangedForFactory != null)
                {
                    LanguageChangedForFactory(this, new LanguageChangedEventArgs(_currentLanguage));
                }
            }
        }

        /// <summary>
        /// Load a lanuage file.
        /// </summary>
        /// <param name="fileName"></param>
        /// <returns></returns>
        public LoadResult<LanguageCollection> LoadLanguageFile(string fileName)
        {
            LoadResult<LanguageCollection> result;
            // The lock keeps two loads into the same manager from interleaving.
            lock (this)
            {
                // The schema is the embedded resource DormeTo.Utilities.Language.Language.xsd,
                // which is the namespace joined with "Language.xsd", so it must be embedded under
                // that exact name.
                result = PrivateLoadLanguageFile(this, fileName, XmlReader.Create(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(typeof(LanguageCollection).Namespace + "." + "Language" + ".xsd")));
            }
            return result;
        }

        /// <summary>
        /// Force an object to translate itself.  This interface is mainly used to performance enhance
        /// the display of a set of controls on an object by allowing for event suspension.
        /// </summary>
        /// <param name="instance"></param>
        public void TranslateNow(object instance)
        {
            // Only a LanguageChanged handler whose delegate target is this instance is called,
            // with ForceTranslate set to true. Handlers on static methods have no target and never
            // match, and the break stops after the first match.
            if (instance != null && LanguageChanged != null)
            {
                foreach (Delegate d in LanguageChanged.GetInvocationList())
                {
                    if (instance.Equals(d.Target))
                    {
                        d.DynamicInvoke(this, new LanguageChangedEventArgs(_currentLanguage, true));
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Translate a particular control that is a member of an instance of a class that has parent
        /// members of the same class.
        /// </summary>
        /// <param name="instance"></param>
        public void Translate(Control instance)
        {
            // Children are translated before the control itself, inside one
            // SuspendLayout/ResumeLayout pair, so layout runs once at the end.
            instance.SuspendLayout();
            TranslateControls(instance);
            TranslateControl(instance);
            instance.ResumeLayout();
            instance.PerformLayout();
        }
        #endregion

        /// <summary>
        /// Fill a language's translations of one type from the text elements of an XML node.
        /// </summary>
        /// <param name="translationObj"></param>
        /// <param name="node"></param>
        /// <param name="elementName"></param>
        /// <param name="type"></param>
        private static void FillTranslation(LanguageTranslation translationObj, XmlNode node, string elementName, string type)
        {
            // Each matching child becomes a Translation keyed by its value attribute, and missing
            // attributes become empty strings. A repeated value gets the entry AddString returns
            // for it, whose references are then overwritten.
            XmlNodeList textNodes = node.SelectNodes(elementName);
            if (textNodes != null)
            {
                foreach (XmlNode textNode in textNodes)
                {
                    Translation trans = translationObj.AddString(type, XmlUtilities.GetAttributeValue(textNode, "value", ""),
                                                 XmlUtilities.GetAttributeValue(textNode, "translation", ""));
                    trans.Reference1 = XmlUtilities.GetAttributeValue(textNode, "reference_1", "");
                    trans.Reference2 = XmlUtilities.GetAttributeValue(textNode, "reference_2", "");
                }
            }
        }

        private LanguageTranslation AddLanguageTranslation(string name)
        {
            // If Add throws ArgumentException, the unused new object is disposed. Either way, the
            // entry stored under that name is returned.
            LanguageTranslation ret = new LanguageTranslation(name);
            try
            {
                Add(ret);
            }
            catch (ArgumentException)
            {
                ret.Dispose();
            }
            return this[name];
        }

        /// <summary>
        /// Recurse down a list of controls to translate.
        /// </summary>
        /// <param name="control"></param>
        private void TranslateControls(Component control)
        {
            // The type check follows inheritance, so subclasses of a marked control type are
            // skipped together with all their children.
            if (control.GetType().GetCustomAttributes(typeof(NonTranslatableAttribute), true).Length > 0)
            {
                return;
            }
            // The argument is cast to Control, so only controls may be passed here even though the
            // parameter is a Component.
            foreach (Component subControl in ((Control)control).Controls)
            {
                // Child forms are not descended into from here.
                if (subControl != null && !((subControl) is Form))
                {
                    // These are exact type checks. A subclass such as StatusStrip matches none of
                    // them, falls through to the Controls branch and has only its own text
                    // translated, not its items.
                    if (subControl.GetType() == typeof(ToolStripContainer))
                    {
                        TranslateToolStripContainer((ToolStripContainer)subControl);
                    }
                    else if (subControl.GetType() == typeof(ToolStrip))
                    {
                        TranslateToolStrip((ToolStrip)subControl);
                    }
                    else if (subControl.GetType() == typeof(MenuStrip))
                    {
                        TranslateMenuStrip((MenuStrip)subControl);
                    }
                    else if (((Control)subControl).Controls.Count > 0)
                    {
                        TranslateControls(subControl);
                    }
                    // After its descendants, each child also has its own Text and ToolTipText
                    // translated.
                    TranslateControl(subControl);
                }
            }
        }

        private void TranslateMenuStrip(MenuStrip control)
        {
            // A call from another thread is marshalled to the control's UI thread, and the method
            // runs again there.
            if (control.InvokeRequired)
            {
                control.Invoke(new OneParameterInvoker<MenuStrip>(TranslateMenuStrip), control);
                return;
            }
            control.SuspendLayout();
            // Only drop-down items at top level are translated; other item types are skipped.
            foreach (ToolStripItem subControl in control.Items)
            {
                if (subControl != null && subControl.GetType() != typeof(ToolStripSeparator))
                {
                    ToolStripDropDownItem menuItem = subControl as ToolStripDropDownItem;
                    if (menuItem != null)
                    {
                        TranslateMenuStripItem(menuItem);
                    }
                }
            }
            control.ResumeLayout();
            control.PerformLayout();
        }

        /// <summary>
        /// Depth-first: an item with its own drop-down recurses and is translated by that call's
        /// final step, a leaf is translated directly, and the item passed in comes last. Each menu
        /// item is therefore translated once.
        /// </summary>
        private void TranslateMenuStripItem(ToolStripDropDownItem control)
        {
            foreach (ToolStripItem subControl in control.DropDownItems)
            {
                if (subControl != null && !(subControl is ToolStripSeparator))
                {
                    try
                    {
                        // Drop-down entries that are not ToolStripMenuItem, such as a
                        // ToolStripTextBox, fail this cast and stay untranslated.
                        ToolStripMenuItem menuControl = (ToolStripMenuItem)subControl;
                        if (menuControl.DropDownItems.Count > 0)
                        {
                            TranslateMenuStripItem(menuControl);
                        }
                        else
                        {
                            TranslateControl(subControl);
                        }
                    }
                    catch (InvalidCastException)
                    {
                        // Intentionally Ignored
                    }
                }
            }
            TranslateControl(control);
        }

        /// <summary>
        /// Tool strips in the four edge panels are translated first, then each content-panel child
        /// with its descendants. The panels themselves are not translated.
        /// </summary>
        private void TranslateToolStripContainer(ToolStripContainer control)
        {
            control.SuspendLayout();

            foreach (ToolStrip subControl in control.LeftToolStripPanel.Controls)
            {
                if (subControl != null)
                {
                    TranslateToolStrip(subControl);
                }
            }
            foreach (ToolStrip subControl in control.TopToolStripPanel.Controls)
            {
                if (subControl != null)
                {
                    TranslateToolStrip(subControl);
                }
            }
            foreach (ToolStrip subControl in control.RightToolStripPanel.Controls)
            {
                if (subControl != null)
                {
                    TranslateToolStrip(subControl);
                }
            }
            foreach (ToolStrip subControl in control.BottomToolStripPanel.Controls)
            {
                if (subControl != null)
                {
                    TranslateToolStrip(subControl);
                }
            }
            foreach (Control subControl in control.ContentPanel.Controls)
            {
                TranslateControls(subControl);
                // Both calls are needed, because TranslateControls covers only the descendants of
                // the control it receives.
                TranslateControl(subControl);
            }
            control.ResumeLayout();
            control.PerformLayout();
        }

        private void TranslateToolStrip(ToolStrip control)
        {
            if (control == null)
            {
                return;
            }
            // The exact type check hands a MenuStrip to the menu walker, so its nested drop-downs
            // are reached.
            if (control.GetType() == typeof(MenuStrip))
            {
                TranslateMenuStrip((MenuStrip)control);
                return;
            }
            control.SuspendLayout();

            // Items are translated flat, so the sub-items of a drop-down button on a plain tool
            // strip are not visited.
            foreach (ToolStripItem subControl in control.Items)
            {
                if (subControl != null)
                {
                    TranslateControl(subControl);
                }
            }
            control.ResumeLayout();
            control.PerformLayout();
        }

        private void TranslateControl(Component control)
        {
            // A component whose type carries NonTranslatable is skipped outright.
            if (control.GetType().GetCustomAttributes(typeof(NonTranslatableAttribute), true).Length > 0)
            {
                return;
            }
            Control winControl = control as Control;
            // A parent may also mark the control through a field named like the control, looked up
            // non-public first and then public. Only the immediate parent's type is searched, so a
            // control inside a panel is matched against the panel's type. ToolStripItems are not
            // Controls and get only the type check.
            if (winControl != null && winControl.Parent != null)
            {
                Type parentType = winControl.Parent.GetType();
                System.Reflection.BindingFlags bindFlags = System.Reflection.BindingFlags.NonPublic |
                                                           System.Reflection.BindingFlags.Instance;
                System.Reflection.FieldInfo fieldInfo = parentType.GetField(winControl.Name, bindFlags);
                if (fieldInfo == null)
                {
                    bindFlags = System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance;
                    fieldInfo = parentType.GetField(winControl.Name, bindFlags);
                }
                if (fieldInfo != null && fieldInfo.GetCustomAttributes(typeof(NonTranslatableAttribute), false).Length > 0)
                {
                    return;
                }
            }
            // The lock serializes use of the shared orignalValues dictionary, and ToolTipText is
            // handled before Text.
            lock (orignalValues)
            {
                TranslateProperty(control, "ToolTipText");

                TranslateProperty(control, "Text");
            }
        }

        /// <summary>
        /// The work runs through DynamicInvoke, which wraps anything thrown inside in
        /// TargetInvocationException. That exception is caught and ignored, so a missing setter or
        /// a non-string property leaves the value unchanged without an error.
        /// </summary>
        private void TranslateProperty(Component obj, string property)
        {
            MethodInvoker translate = null;
            if (obj == null || property == null)
            {
                return;
            }
            try
            {
                if (translate == null)
                {
                    translate =
                        delegate
                        {
                            System.Reflection.PropertyInfo field =
                                CommonUtilities.GetProperty(obj, property);
                            if (field != null )
                            {
                                // A NonTranslatable mark on the property itself leaves it
                                // untouched.
                                if (field.GetCustomAttributes(typeof(NonTranslatableAttribute), true).Length > 0)
                                {
                                    return;
                                }
                                object value = field.GetValue(obj, null);
                                // Null or empty values are neither translated nor recorded.
                                if (value == null)
                                {
                                    return;
                                }
                                if (value.ToString().Length > 0)
                                {
                                    // The first visit stores the current text as the original.
                                    // Later visits replace value with that stored text, so each
                                    // switch looks up the source string again.
                                    if (orignalValues.ContainsKey(obj.GetHashCode()))
                                    {
                                        if (orignalValues[obj.GetHashCode()].ContainsKey(property))
                                        {
                                            value = orignalValues[obj.GetHashCode()][property];
                                        }
                                        else
                                        {
                                            orignalValues[obj.GetHashCode()].Add(property, (string)CommonUtilities.CreateCopy(value.ToString()));
                                        }
                                    }
                                    else
                                    {
                                        orignalValues.Add(obj.GetHashCode(), new Dictionary<string,
                                                                                 string>());
                                        orignalValues[obj.GetHashCode()].Add(property, (string)CommonUtilities.CreateCopy(value.ToString()));
                                    }
                                    // Marks are stripped before the lookup and restored after it.
                                    // For example, "&Open..." is looked up as "Open", and "Ouvrir"
                                    // becomes "&Ouvrir...". Every "&" is removed and put back only
                                    // at the front, so an untranslated "Save &As" becomes "&Save
                                    // As".
                                    string fromLanguage = value.ToString();
                                    bool hasElips = fromLanguage.Contains("...");
                                    bool hasAmpersand = fromLanguage.Contains("&");
                                    fromLanguage =
                                        GetScreenText(value.ToString().Replace("...", "").Replace("&", "").Trim());
                                    if (hasElips)
                                    {
                                        fromLanguage = fromLanguage + "...";
                                    }
                                    if (hasAmpersand)
                                    {
                                        fromLanguage = "&" + fromLanguage;
                                    }
                                    field.SetValue(obj, fromLanguage, null);

                                }
                            }
                            return;
                        };
                }

                translate.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {

            }
        }

        /// <summary>
        /// Destruct the instance.
        /// </summary>
        /// <param name="disposing"></param>
        protected override void Dispose(bool disposing)
        {
            // Disposing drops every LanguageChanged subscriber before the base disposal runs.
            if (disposing)
            {
                LanguageChanged = null;
            }
            base.Dispose(disposing);
        }

        public override string ToString()
        {
            // The "Current Language" label is itself looked up in screen_texts.
            if (_currentLanguage != null)
            {
                return "[LanguageManager] " + GetScreenText("Current Language") + ": " + _currentLanguage.Name;
            }
            return "[LanguageManager] No Language Set";
        }
        #endregion
    }
}
