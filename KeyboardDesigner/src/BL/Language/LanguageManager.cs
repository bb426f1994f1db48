/*
 * Loads the language names from KDE_Language.xml into a singleton collection that is created
 * lazily, and loads each language's strings only when asked. It also translates WinForms controls
 * by rewriting their Text and ToolTipText properties. GetTranslations builds the singleton under a
 * lock. SetLanguage and SetLanguageStatic choose an entry from it, and the CurrentLanguage setter
 * raises LanguageChanged. A lookup that misses in the current language falls back to English; if
 * that misses too, the lookup key is returned unchanged. The first untranslated text of each
 * control property is cached, so every later translation starts from the source text.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Reflection;
using System.Windows.Forms;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Controls;

namespace KeyboardDesigner.BL.Language
{
  internal class LanguageManager : AbstractCollection<LanguageTranslation>
  {
    #region member variables

    /// <summary>
    /// Both LoadLanguages and LoadLanguageTranslation resolve this name under the language
    /// directory, so the file is parsed again for each language that is loaded.
    /// </summary>
    private const string _langFile = "KDE_Language.xml";

    /// <summary>
    /// Only the singleton creation in GetTranslations takes this lock.
    /// </summary>
    private static readonly object lockObj = new object();
    /// <summary>
    /// Maps a component's GetHashCode value to a map of property name to the first non-empty text
    /// seen for it. This cache is not locked.
    /// </summary>
    private static readonly Dictionary<int, Dictionary<string, string>> orignalValues = new Dictionary<int, Dictionary<string, string>>();

    #endregion

    #region Event

    /// <summary>
    /// Static, so subscribers stay attached across instances until Dispose clears the event. The
    /// sender is the singleton LoadResult, not a LanguageManager.
    /// </summary>
    public static event EventHandler<LanguageChangedEventArgs> LanguageChanged;

    #endregion

    #region Public Methods

    public static LanguageTranslation CurrentLanguage
    {
      get => _currentLanguage;
      // Null is accepted. The event fires on every assignment, even when the value is unchanged,
      // and Utils.NoThumbnail is cleared before it fires.
      set
      {
        _currentLanguage = value;

        Utils.NoThumbnail = null;
        LanguageChanged?.Invoke(_instance, new LanguageChangedEventArgs(_currentLanguage));
      }
    }
    #endregion

    #region Private static instance variables

    /// <summary>
    /// Set only after a successful load. A failed load is not stored, so the next call to
    /// GetTranslations tries the file again.
    /// </summary>
    private static LoadResult<LanguageManager> _instance;
    private static LanguageTranslation _currentLanguage;

    #endregion

    #region Private methods

    private LanguageManager()
    {
    }

    /// <summary>
    /// Falls back by recursion. If a language other than English (compared case-insensitively) has
    /// no entry, the lookup is repeated on the singleton's English entry. Example: a miss for
    /// "Save" in German retries in English; a miss there returns null. A missing English entry also
    /// ends in null through the null check.
    /// </summary>
    private static Translation GetTranslation(LanguageTranslation language, TranslationType type, string resID)
    {
      Translation translation = null;
      if (language != null)
      {
        translation = language.GetTranslation(type, resID);
        if (translation == null && !language.Name.Equals("English", StringComparison.CurrentCultureIgnoreCase))
        {
          translation = GetTranslation(_instance.ReturnObject["English"], type, resID);
        }
      }

      return translation;
    }

    /// <summary>
    /// Returns null while no language has been set.
    /// </summary>
    public static Translation GetTranslation(TranslationType type, string resID)
    {
      Translation translation = null;
      if (_currentLanguage != null)
      {
        translation = GetTranslation(_currentLanguage, type, resID);
      }

      return translation;
    }

    #region String lookup methods

    public static string GetCategoryText(string lookFor)
    {
      return GetTranslatedText(TranslationType.TYPE_CATEGORY, lookFor);
    }

    public static string GetOperationText(string lookFor)
    {
      return GetTranslatedText(TranslationType.OPERATION, lookFor);
    }

    public static string GetScreenText(string lookFor)
    {
      return GetTranslatedText(TranslationType.SCREEN_CAPTION, lookFor);
    }

    /// <summary>
    /// Returning the key itself means untranslated strings are shown in their source form rather
    /// than blank.
    /// </summary>
    private static string GetTranslatedText(TranslationType type, string lookFor)
    {
      var translation = GetTranslation(type, lookFor);
      if (translation != null)
      {
        return translation.TranslatedText;
      }

      return lookFor;
    }

    #endregion

    public static void SetLanguage(LanguageTranslation language)
    {
      CurrentLanguage = language;
    }

    /// <summary>
    /// Does nothing if the languages have not been loaded or the load failed.
    /// </summary>
    public static void SetLanguageStatic(string language)
    {
      if (_instance != null && _instance.Success)
      {
        _instance.ReturnObject.SetLanguage(language);
      }
    }

    /// <summary>
    /// An unknown name leaves the current language unchanged. A matching name reassigns it and
    /// raises LanguageChanged.
    /// </summary>
    public void SetLanguage(string language)
    {
      if (this[language] != null)
      {
        CurrentLanguage = this[language];
      }
    }

    #region Private methods

    /// <summary>
    /// When Add throws a KDException, the new object is disposed and logged, and the error is
    /// rethrown wrapped with this method's name.
    /// </summary>
    private void AddLanguageTranslation(string name)
    {
      var translation = new LanguageTranslation(name);
      try
      {
        Add(translation);
      }
      catch (KDException kde)
      {
        translation.Dispose();
        KDLogger.WriteEntry($"Translations with language name '{name}' already exists, using previous translation");
        throw new KDException(GetType().Name + "::AddLanguageTranslation", kde);
      }
    }

    /// <summary>
    /// Reads only the language names; each language's strings are loaded later by
    /// LoadLanguageTranslation. An XML load failure is returned with the loader's message and no
    /// object.
    /// </summary>
    private static LoadResult<LanguageManager> LoadLanguages()
    {
      var xmlDoc = XMLUtils.LoadXmlDocumentFromFile(Utils.GetFile(PathDir.LANGUAGE, _langFile), Schema.LANGUAGE);
      if (!xmlDoc.Success)
      {
        return new LoadResult<LanguageManager>(false, null, xmlDoc.Message);
      }

      var languages = new LanguageManager();

      var xmlResource = xmlDoc.ReturnObject;
      var xmlNode = xmlResource.SelectSingleNode("/languages");

      // The version is logged as "1" when the attribute is absent.
      KDLogger.WriteEntry($"Language file loaded, File: {_langFile}, Version: {XMLUtils.GetAttributeValue(xmlNode, "file_version", "1")}");

      var languageNodes = xmlNode.SelectNodes("language");
      if (languageNodes != null)
      {
        foreach (XmlNode node in languageNodes)
        {
          var name = XMLUtils.GetAttributeValue(node, "name", string.Empty);
          // Language elements with no name are skipped. Duplicate names are swallowed by the empty
          // catch, so the first entry with a given name is kept.
          if (name.Length > 0)
          {
            try
            {
              languages.AddLanguageTranslation(name);
            }
            catch (KDException)
            {
            }
          }
        }
      }

      // Succeeds even if no language element was found, giving an empty collection.
      return new LoadResult<LanguageManager>(true, languages);
    }

    /// <summary>
    /// Returns the available translations
    /// </summary>
    public static LoadResult<LanguageManager> GetTranslations()
    {
      // Both the check and the load sit inside the lock, so callers that arrive at the same time
      // load the file only once.
      lock (lockObj)
      {
        if (_instance == null)
        {
          var result = LoadLanguages();
          if (!result.Success)
          {

            return result;
          }

          _instance = result;
        }
      }

      return _instance;
    }

    /// <summary>
    /// An object already marked Loaded is returned without touching the file. Otherwise the file is
    /// re-read, the language element with the matching name is found, and up to three sections are
    /// added. If no element matches, the result is still a success with nothing added.
    /// </summary>
    public static LoadResult<LanguageTranslation> LoadLanguageTranslation(LanguageTranslation translationObj)
    {
      if (translationObj == null)
      {
        return new LoadResult<LanguageTranslation>(false, null, "INVALID TRANSLATION OBJECT");
      }

      if (translationObj.Loaded)
      {
        return new LoadResult<LanguageTranslation>(true, translationObj);
      }

      var xmlDoc = XMLUtils.LoadXmlDocumentFromFile(Utils.GetFile(PathDir.LANGUAGE, _langFile), Schema.LANGUAGE);
      if (!xmlDoc.Success)
      {
        return new LoadResult<LanguageTranslation>(false, null, xmlDoc.Message);
      }

      var xmlResource = xmlDoc.ReturnObject;
      var xmlNode = xmlResource.SelectSingleNode("/languages");

      var node = xmlNode.SelectSingleNode("language[@name='" + translationObj.LangaugeName + "']");
      if (node != null)
      {
        // Each section is optional: categories map to TYPE_CATEGORY, operations to OPERATION and
        // screen_texts to SCREEN_CAPTION.
        var typeNode = node.SelectSingleNode("translations[@type='categories']");
        if (typeNode != null)
        {
          FillTranslation(translationObj, typeNode, "text", TranslationType.TYPE_CATEGORY);
        }

        typeNode = node.SelectSingleNode("translations[@type='operations']");
        if (typeNode != null)
        {
          FillTranslation(translationObj, typeNode, "text", TranslationType.OPERATION);
        }

        typeNode = node.SelectSingleNode("translations[@type='screen_texts']");
        if (typeNode != null)
        {
          FillTranslation(translationObj, typeNode, "text", TranslationType.SCREEN_CAPTION);
        }
      }

      KDLogger.WriteEntry($"Language loaded, Name: {translationObj.LangaugeName}");
      return new LoadResult<LanguageTranslation>(true, translationObj);
    }

    /// <summary>
    /// Each matching child element adds a value/translation pair and sets the two references on the
    /// returned entry. Missing attributes become empty strings.
    /// </summary>
    private static void FillTranslation(LanguageTranslation translationObj, XmlNode node, string elementName, TranslationType type)
    {
      var nodes = node.SelectNodes(elementName);
      if (nodes != null)
      {
        foreach (XmlNode xmlNode in nodes)
        {
          var tr = translationObj.AddString(type, XMLUtils.GetAttributeValue(xmlNode, "value", string.Empty), XMLUtils.GetAttributeValue(xmlNode, "translation", string.Empty));
          tr.Reference_1 = XMLUtils.GetAttributeValue(xmlNode, "reference_1", string.Empty);
          tr.Reference_2 = XMLUtils.GetAttributeValue(xmlNode, "reference_2", string.Empty);
        }
      }
    }

    /// <summary>
    /// Children are translated before the form's own caption. Layout is suspended for the whole
    /// pass, then resumed and forced once.
    /// </summary>
    public static void TranslateForm(Form form)
    {
      form.SuspendLayout();
      TranslateControls(form);
      TranslateControl(form);
      form.ResumeLayout();
      form.PerformLayout();
    }

    public static void TranslateUserControl(Control uControl)
    {
      uControl.SuspendLayout();
      TranslateControls(uControl);
      TranslateControl(uControl);
      uControl.ResumeLayout();
      uControl.PerformLayout();
    }

    /// <summary>
    /// Dispatch compares the exact runtime type, so a subclass other than CustomizableToolStrip
    /// takes the generic branch. Every child has its own Text and ToolTipText translated after its
    /// contents.
    /// </summary>
    private static void TranslateControls(IComponent control)
    {
      foreach (IComponent innerControl in ((Control)control).Controls)
      {
        if (innerControl != null)
        {
          if (innerControl.GetType() == typeof(ToolStripContainer))
          {
            TranslateToolStripContainer((ToolStripContainer)innerControl);
          }
          else if (innerControl.GetType() == typeof(ToolStrip) || innerControl.GetType() == typeof(CustomizableToolStrip))
          {
            TranslateToolStrip((ToolStrip)innerControl);
          }
          else if (innerControl.GetType() == typeof(MenuStrip))
          {
            TranslateMenuStrip((MenuStrip)innerControl);
          }
          else
          {
            if (((Control)innerControl).Controls.Count > 0)
            {
              TranslateControls(innerControl);
            }
          }

          TranslateControl(innerControl);
        }
      }
    }

    /// <summary>
    /// When called off the UI thread, it re-invokes itself through OneParameterInvoker and returns,
    /// so the work runs only on the owning thread.
    /// </summary>
    private static void TranslateMenuStrip(MenuStrip control)
    {
      if (control.InvokeRequired)
      {
        new OneParameterInvoker<MenuStrip>(TranslateMenuStrip).Invoke(control);
        return;
      }
      control.SuspendLayout();
      foreach (ToolStripMenuItem item in control.Items)
      {
        if (item != null)
        {
          if (item.GetType() == typeof(ToolStripSeparator))
          {
            continue;
          }

          TranslateMenuStripItem(item);
        }
      }
      control.ResumeLayout();
      control.PerformLayout();
    }

    /// <summary>
    /// Items with their own drop-downs are handled by recursion, which translates their caption
    /// last. Leaf items are translated directly, and items that are not ToolStripMenuItem are
    /// skipped by the empty catch.
    /// </summary>
    private static void TranslateMenuStripItem(ToolStripDropDownItem control)
    {
      foreach (ToolStripItem item in control.DropDownItems)
      {
        if (item != null)
        {
          if (item is ToolStripSeparator)
          {
            continue;
          }

          try
          {
            var menuItem = (ToolStripMenuItem)item;
            if (menuItem.DropDownItems.Count > 0)
            {
              TranslateMenuStripItem(menuItem);
            }
            else
            {
              TranslateControl(item);
            }
          }
          catch (InvalidCastException)
          {
          }
        }
      }
      TranslateControl(control);
    }

    /// <summary>
    /// Walks the tool strips on the left, top, right and bottom panels, then the children of each
    /// control in the content panel.
    /// </summary>
    private static void TranslateToolStripContainer(ToolStripContainer control)
    {
      control.SuspendLayout();
      foreach (ToolStrip item in control.LeftToolStripPanel.Controls)
      {
        if (item != null)
        {
          TranslateToolStrip(item);
        }
      }
      foreach (ToolStrip item in control.TopToolStripPanel.Controls)
      {
        if (item != null)
        {
          TranslateToolStrip(item);
        }
      }

      foreach (ToolStrip item in control.RightToolStripPanel.Controls)
      {
        if (item != null)
        {
          TranslateToolStrip(item);
        }
      }

      foreach (ToolStrip item in control.BottomToolStripPanel.Controls)
      {
        if (item != null)
        {
          TranslateToolStrip(item);
        }
      }

      foreach (Control item in control.ContentPanel.Controls)
      {
        TranslateControls(item);
      }
      control.ResumeLayout();
      control.PerformLayout();
    }

    /// <summary>
    /// MenuStrip derives from ToolStrip, so it is redirected to the menu walk, which visits
    /// drop-downs. Other strips have only their top-level items translated.
    /// </summary>
    private static void TranslateToolStrip(ToolStrip control)
    {
      if (control == null)
      {
        return;
      }

      if (control.GetType() == typeof(MenuStrip))
      {
        TranslateMenuStrip((MenuStrip)control);
        return;
      }

      control.SuspendLayout();

      foreach (ToolStripItem item in control.Items)
      {
        if (item != null)
        {
          TranslateControl(item);
        }
      }

      control.ResumeLayout();
      control.PerformLayout();
    }

    /// <summary>
    /// Only these two properties are ever translated.
    /// </summary>
    private static void TranslateControl(IComponent control)
    {
      TranslateProperty(control, "Text");
      TranslateProperty(control, "ToolTipText");
    }

    /// <summary>
    /// The work is wrapped in a MethodInvoker called through DynamicInvoke. Any exception it throws
    /// therefore arrives as a TargetInvocationException, which is logged instead of propagating.
    /// </summary>
    private static void TranslateProperty(object obj, string property)
    {
      if (obj == null || property == null)
      {
        return;
      }

      try
      {
        MethodInvoker _method = new MethodInvoker(() =>
        {
          PropertyInfo _p = Utils.GetProperty(obj, property);
          if (_p != null)
          {
            var transValue = _p.GetValue(obj, null);

            if (transValue == null)
            {
              return;
            }

            // Empty texts are neither cached nor translated.
            if (transValue.ToString().Length > 0)
            {
              // On the first visit, the current text is stored as the original. On later visits
              // the cached original is used, so switching languages translates from the source
              // text rather than from the previous translation.
              if (orignalValues.ContainsKey(obj.GetHashCode()))
              {
                if (orignalValues[obj.GetHashCode()].ContainsKey(property))
                {
                  transValue = orignalValues[obj.GetHashCode()][property];
                }
                else
                {
                  orignalValues[obj.GetHashCode()].Add(property, transValue.ToString());
                }
              }
              else
              {
                orignalValues.Add(obj.GetHashCode(), new Dictionary<string, string>());
                orignalValues[obj.GetHashCode()].Add(property, transValue.ToString());
              }

              var cleanValue = transValue.ToString();

              // The flags come from the original text. Example: "&Save..." is looked up as "Save";
              // if that translates to "Speichern", the result is "&Speichern...". The accelerator
              // always moves to the front.
              var addAccelKey = cleanValue.Contains("&");
              var addDots = cleanValue.Contains("...");

              // Remove the '&' and '...' here
              var translation = GetTranslation(TranslationType.SCREEN_CAPTION, transValue.ToString().Replace("...", string.Empty).Replace("&", string.Empty).Trim());

              if (translation != null)
              {
                cleanValue = translation.TranslatedText;
                if (addDots)
                {
                  cleanValue += "...";
                }

                if (addAccelKey)
                {
                  cleanValue = "&" + cleanValue;
                }

                _p.SetValue(obj, cleanValue, null);
              }
              else
              {
                // With no entry found, the cached original is written back, so a control reverts
                // to its source text.
                _p.SetValue(obj, transValue, null);
              }
            }
          }
        });

        _method.DynamicInvoke();
      }
      catch (TargetInvocationException ex)
      {
        KDLogger.WriteEntry($"Unable to translate '{property}' of '{obj.GetType().Name}'");
        KDLogger.WriteException(ex);
      }
    }

    #endregion

    /// <summary>
    /// Clears every LanguageChanged subscriber, because the event is static and would otherwise
    /// keep them referenced.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
      if (disposing)
      {
        LanguageChanged = null;
      }

      base.Dispose(disposing);
    }

    #endregion
  }
}
