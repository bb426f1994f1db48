/*
 * Drives a four-step cascade of drop-downs (scale type, then version, then keyboard type, then
 * variant) over a collection of keyboard entries. When a capability is given, the constructor
 * first narrows that collection. Each combo's change handler clears its own level and every level
 * below, enables the next combo and refills it; a list with a single item is selected
 * automatically, which fires the next handler in turn. Picking a variant resolves the entry and
 * loads its capability file on a worker thread to show a preview image. ValidateInput checks the
 * levels in the same order, then disposes the collection and sets it to null, so it must come
 * after the selection is complete.
 */
namespace KeyboardDesigner.UI.Prompts
{
  using System;
  using System.Collections.Generic;
  using System.Drawing;
  using System.Windows.Forms;

  using KeyboardDesigner.BL;
  using KeyboardDesigner.BL.KDUtilities;
  using KeyboardDesigner.BL.Language;
  using KeyboardDesigner.UI.Forms;

  /// <summary>
  /// user control to prompt for keyboard capability
  /// </summary>
  internal partial class CapabilitySelectPanel : BaseCustomDialog
  {
    #region Private members

    /// <summary>
    /// Filled when the field is initialised, before the constructor body runs. The constructor may
    /// filter it, and ValidateInput disposes it and sets it to null.
    /// </summary>
    private KeyboardEntryCollection allModals = KeyboardEntryCollection.GetAllModals();
    /// <summary>
    /// Set when a variant is chosen, and set back to null if that entry's capability file fails to
    /// load. On successful validation it is replaced by its clone.
    /// </summary>
    private KeyboardEntry selModalEntry = null;

    /// <summary>
    /// Each change handler resets its own level and all lower levels to empty, so a stale lower
    /// choice never survives a new upper choice.
    /// </summary>
    private string selScaleType = string.Empty;
    private string selVersion = string.Empty;
    private string keyboardType = string.Empty;
    private string selVariant = string.Empty;

    #endregion 

    #region Public properties

    /// <summary>
    /// gets the selected capability
    /// </summary>
    internal KeyboardEntry SelModalEntry
    {
      get { return this.selModalEntry; }
    }

    #endregion

    #region Constructors

    /// <summary>
    /// initializes a new instance of CapabilitySelectPanel class
    /// </summary>
    /// <param name="cap">capability to restrict the selection</param>
    public CapabilitySelectPanel(Capability cap)
    {
      this.InitializeComponent();
      LanguageManager.LanguageChanged += this.LanguageManager_LanguageChanged;
      // Unsubscribed when the panel is disposed; DisposeDialog does not dispose it.
      this.Disposed += (sender, e) => LanguageManager.LanguageChanged -= this.LanguageManager_LanguageChanged;
      // Translates the freshly built controls once into the current language.
      this.LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));

      // A null capability means no filtering: every entry stays selectable.
      if (cap != null)
      {
        // remove unsuitable capabilities from the list
        List<KeyboardEntry> toRemove = new List<KeyboardEntry>();
        // Removals are gathered in a separate list and applied after this loop, so the collection
        // is not changed while it is being enumerated.
        foreach (KeyboardEntry entry in this.allModals)
        {
          // Each entry's file is loaded synchronously here, so construction time grows with the
          // number of entries.
          LoadResult<Capability> result = Capability.LoadFromXml(entry.FileName);
          if (result.Success)
          {
            // An entry is kept only when both KeyboardType and AutoLayout match the given
            // capability.
            if (result.ReturnObject.KeyboardType != cap.KeyboardType || result.ReturnObject.AutoLayout != cap.AutoLayout)
            {
              toRemove.Add(entry);
            }
          }
          else
          {
            // Entries whose capability file cannot be loaded are dropped too.
            toRemove.Add(entry);
          }
        }

        foreach (KeyboardEntry entry in toRemove)
        {
          this.allModals.Remove(entry);
        }
      }

      // Only the first level is filled here; the other combos stay empty, and those disabled in
      // the designer stay disabled, until choices cascade down.
      this.PopulateScaleTypes();
    }

    #endregion

    #region Private event handlers

    private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
    {
      LanguageManager.TranslateUserControl(this);
    }

    private void PopulateScaleTypes()
    {
      this.comboScaleType.Items.Clear();
      this.comboVersion.Items.Clear();
      this.comboKeyboardType.Items.Clear();
      this.comboVariant.Items.Clear();

      List<string> allSeries = this.allModals.GetAllScaleTypes();
      foreach (string serieName in allSeries)
      {
        // The translated "SERIES" word is appended for display.
        // comboScaleType_SelectedIndexChanged strips it again: "X" becomes "X Series", and
        // Replace(" Series", "") gives back "X".
        this.comboScaleType.Items.Add(serieName + " " + LanguageManager.GetScreenText("SERIES"));
      }
    }

    private void PopulateVersions(string series)
    {
      this.comboVersion.Items.Clear();
      this.comboKeyboardType.Items.Clear();
      this.comboVariant.Items.Clear();

      // The lookup reads the selScaleType field, which comboScaleType_SelectedIndexChanged sets
      // before calling this method.
      List<string> allVersions = this.allModals.GetVersions(this.selScaleType);
      foreach (string versionName in allVersions)
      {
        this.comboVersion.Items.Add(versionName);
      }

      // Setting SelectedIndex raises comboVersion_SelectedIndexChanged. If versions, types and
      // variants each have one item, the whole chain fills in without further clicks.
      if (this.comboVersion.Items.Count == 1)
      {
        this.comboVersion.SelectedIndex = 0;
      }
    }

    private void PopulateTypes(string series, string version)
    {
      this.comboKeyboardType.Items.Clear();
      this.comboVariant.Items.Clear();

      List<string> allTypes = this.allModals.GetTypes(this.selScaleType, version);
      foreach (string typeName in allTypes)
      {
        this.comboKeyboardType.Items.Add(typeName);
      }

      if (this.comboKeyboardType.Items.Count == 1)
      {
        this.comboKeyboardType.SelectedIndex = 0;
      }
    }

    private void PopulateVariants(string series, string version, string type)
    {
      this.comboVariant.Items.Clear();

      List<string> allVariants = this.allModals.GetVariants(this.selScaleType, version, type);
      foreach (string variantName in allVariants)
      {
        this.comboVariant.Items.Add(variantName);
      }

      if (this.comboVariant.Items.Count == 1)
      {
        this.comboVariant.SelectedIndex = 0;
      }
    }

    private void comboScaleType_SelectedIndexChanged(object sender, EventArgs e)
    {
      // All four levels are cleared, because a new scale type makes every lower choice invalid.
      this.selScaleType = this.selVersion = this.keyboardType = this.selVariant = string.Empty;
      this.comboVersion.Enabled = true;
      this.comboVariant.Enabled = false;
      this.comboKeyboardType.Enabled = false;
      this.picPreview.Image = null;

      // When no item is selected, only the reset above takes effect.
      if (this.comboScaleType.SelectedIndex > -1)
      {
        this.selScaleType = this.comboScaleType.Text.Replace(" " + LanguageManager.GetScreenText("SERIES"), string.Empty);
        // The handler already runs on the UI thread, so Invoke runs PopulateVersions synchronously
        // before returning.
        this.comboVersion.Invoke(
            new OneParameterInvoker<string>(this.PopulateVersions),
            new object[] { this.selScaleType });
      }
    }

    private void comboVersion_SelectedIndexChanged(object sender, EventArgs e)
    {
      // The scale type is kept; only this level and the ones below it are reset.
      this.selVersion = this.keyboardType = this.selVariant = string.Empty;
      this.picPreview.Image = null;
      this.comboKeyboardType.Enabled = true;

      if (this.comboVersion.SelectedIndex > -1)
      {
        this.selVersion = this.comboVersion.Text;
        this.comboKeyboardType.Invoke(
          new TwoParameterInvoker<string, string>(this.PopulateTypes),
          new object[] { this.selScaleType, this.selVersion });
      }
    }

    private void comboKeyboardType_SelectedIndexChanged(object sender, EventArgs e)
    {
      this.keyboardType = this.selVariant = string.Empty;
      this.picPreview.Image = null;
      this.comboVariant.Enabled = true;

      if (this.comboKeyboardType.SelectedIndex > -1)
      {
        this.keyboardType = this.comboKeyboardType.Text;
        this.comboVariant.Invoke(
          new ThreeParameterInvoker<string, string, string>(this.PopulateVariants),
          new object[] { this.selScaleType, this.selVersion, this.keyboardType });
      }
    }

    private void comboVariant_SelectedIndexChanged(object sender, EventArgs e)
    {
      this.selVariant = string.Empty;

      // Resolves an entry only when every upper level is chosen and the cached scale type and
      // keyboard type strings are non-empty.
      if (this.comboScaleType.SelectedIndex > -1 && this.comboVersion.SelectedIndex > -1 &&
          this.selScaleType.Length > 0 && this.comboKeyboardType.SelectedIndex > -1 &&
          this.keyboardType.Length > 0)
      {
        this.selVariant = this.comboVariant.Text;
        this.selModalEntry = this.allModals.GetEntry(
        this.selScaleType, this.selVersion, this.keyboardType, this.selVariant);

        // The file is loaded through the delegate's asynchronous BeginInvoke. The delegate itself
        // is passed as the state so that CapabilityLoadComplete can call EndInvoke on it.
        var del = new OneParameterInvoker<string, LoadResult<Capability>>(Capability.LoadFromXml);
        del.BeginInvoke(this.selModalEntry.FileName, this.CapabilityLoadComplete, del);
      }
    }

    private void CapabilityLoadComplete(IAsyncResult iar)
    {
      // The callback arrives on a worker thread, so it re-enters itself on the UI thread before
      // touching controls.
      if (this.InvokeRequired)
      {
        this.Invoke(new OneParameterInvoker<IAsyncResult>(this.CapabilityLoadComplete), new object[] { iar });
        return;
      }

      var del = (OneParameterInvoker<string, LoadResult<Capability>>)iar.AsyncState;
      // EndInvoke returns the LoadResult produced by Capability.LoadFromXml.
      LoadResult<Capability> result = del.EndInvoke(iar);
      // On failure the entry is cleared, so ValidateInput later reports an invalid capability
      // file.
      if (!result.Success)
      {
        KDLogger.WriteEntry(result.Message + "(" + result.InnerException.Message + ")");
        KDLogger.ShowMessageBox(result.Message, result.InnerException.Message);
        this.selModalEntry = null;
        return;
      }

      this.picPreview.Image = Utils.LoadScaleImage(result.ReturnObject);
    }

    #endregion

    #region Overridden methods

    /// <inheritdoc/>
    public override LoadResult<string> ValidateInput()
    {
      // Levels are checked in cascade order, and focus goes to the first one missing. The variant
      // check reads selVariant rather than the combo text.
      if (this.comboScaleType.Text.Length < 1)
      {
        this.comboScaleType.Focus();
        return new LoadResult<string>(false, "SELECT SCALE TYPE", string.Empty);
      }

      if (this.comboVersion.Text.Length < 1)
      {
        this.comboVersion.Focus();
        return new LoadResult<string>(false, "SELECT VERSION", string.Empty);
      }

      if (this.comboKeyboardType.Text.Length < 1)
      {
        this.comboKeyboardType.Focus();
        return new LoadResult<string>(false, "SELECT KEYBOARD TYPE", string.Empty);
      }

      if (this.selVariant.Length < 1)
      {
        this.comboVariant.Focus();
        return new LoadResult<string>(false, "SELECT VARIANT", string.Empty);
      }

      // Still null if the capability load failed, even though all four combos show a value.
      if (this.selModalEntry == null)
      {
        return new LoadResult<string>(false, "INVALID CAPABILITY FILE", string.Empty);
      }

      // The entry is replaced by its clone before the collection is disposed and set to null, so
      // SelModalEntry still returns an entry afterwards.
      this.selModalEntry = this.selModalEntry.Clone() as KeyboardEntry;
      this.allModals.Dispose();
      this.allModals = null;
      return new LoadResult<string>(true, string.Empty);
    }

    /// <inheritdoc/>
    public override void DisposeDialog(bool disposing)
    {
    }

    /// <inheritdoc/>
    public override Control GetDialog()
    {
      return this;
    }

    /// <inheritdoc/>
    public override Control GetDefaultControl()
    {
      // The scale type combo comes first in the cascade, so it gets the initial focus.
      return this.comboScaleType;
    }

    /// <inheritdoc/>
    public override LoadResult<string> OnCancel()
    {
      // Cancel always succeeds and leaves the selection untouched.
      return new LoadResult<string>(true, string.Empty);
    }

    /// <inheritdoc/>
    protected override void OnShown(CustomDialog host)
    {
    }

    #endregion
  }
}
