/*
 * Hosts the keyboard designer window. The constructors subscribe to static key-operation and
 * table-reload events, load table files, set the interface language and a configuration, and then
 * either build a new design from a capability file or open an existing design file. When tables
 * reload, each open keyboard's keys that need a first reference get their operation text reapplied
 * on the form's thread, with the document's change handlers detached meanwhile, and the assignment
 * tree is rebuilt. Operation changes refresh which references the assignment pane offers, using
 * IsReferenceFree to test whether any key of the current keyboard still uses a reference.
 */
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.Forms;
using KeyboardDesigner.UI.KeyboardUI;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using KeyboardDesigner.UI;
using WeifenLuo.WinFormsUI.Docking;

namespace KeyboardDesigner
{
    public partial class FormKeyboardDesigner : DockContent
    {
        #region Public Events

        public event EventHandler DesignSaved;

        #endregion Public Events

        #region Private Fields

        private readonly Dictionary<string, CustomizableToolStrip> _toolBars = new Dictionary<string, CustomizableToolStrip>();
        /// <summary>
        /// Edit data is held per open document, so each document keeps its own copy/paste state.
        /// </summary>
        private readonly Dictionary<KeyboardDocument, EditData> copyPasteData = new Dictionary<KeyboardDocument, EditData>();
        /// <summary>
        /// These handlers are kept in fields so the same delegate instances can be detached and
        /// reattached around the bulk text refresh in Tables_TablesReloaded; -= only removes a
        /// delegate equal to one that was added.
        /// </summary>
        private EventHandler<ObjectPropertyChangedEventArgs> propChangeHandler;
        private EventHandler<ObjectPropertyChangedEventArgs> afterPropChangeHandler;
        private UI.Controls.ToolStripManager _toolStripManager;
        /// <summary>
        /// Created at field initialisation, so it exists before the constructor body runs;
        /// Tables_TablesReloaded still checks it for null and disposal before use.
        /// </summary>
        private DockAssignmentPane dockAssignment = new DockAssignmentPane();
        private DockTreeView treeMenu = new DockTreeView();
        private List<string> autoFitProperties;
        private KeyboardKey _toolSelectedKey;
        private KDConfiguration _currentConfiguration;
        private static readonly object newSyncLockObj = new object();
        private readonly CustomPreviewDialog openDialog = new CustomPreviewDialog();
        private bool m_zoomFitFlag;
        /// <summary>
        /// Static, so it is shared by every designer instance; while it is true,
        /// KeyboardKey_OperationChanged returns without touching the assignment pane.
        /// </summary>
        private static bool m_createOpenKeyboard;
        private bool handlerAttached;
        private IKeyboard m_lastKeyboard;
        private IContainer components;
        private ContextMenuStrip contextMenuEdit;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditCut;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditCopy;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditPaste;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditClearStyle;
        private System.Windows.Forms.MenuStrip menuMain;
        private System.Windows.Forms.ToolStripMenuItem toolFile;
        private System.Windows.Forms.ToolStripMenuItem toolFileClose;
        private System.Windows.Forms.ToolStripSeparator toolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem toolEdit;
        private System.Windows.Forms.ToolStripMenuItem toolHelp;
        private System.Windows.Forms.ToolStripSeparator toolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem toolFilePrint;
        private ToolStripSeparator toolStripMenuItem4;
        private System.Windows.Forms.ToolStripMenuItem toolView;
        private ToolStripSeparator toolStripMenuItem3;
        private System.Windows.Forms.ToolStripMenuItem toolFileCloaseAll;
        private ToolTip toolTip;
        private CustomizableToolStrip toolMain;
        private ToolStripButton toolMainNew;
        private ToolStripButton toolMainSave;
        private ToolStripButton toolMainOpen;
        private ToolStripSeparator toolStripSeparator1;
        private ToolStripButton toolMainUndo;
        private ToolStripButton toolMainRedo;
        private ToolStripSeparator toolStripSeparator3;
        private ToolStripButton toolMainPrint;
        private ToolStripButton toolMainZoomFit;
        private ToolStripButton toolMainZoomIn;
        private ToolStripButton toolMainZoomOut;
        private ToolStripSeparator toolStripSeparator5;
        private ToolStripButton toolMainAutoSizeText;
        private ContextMenuStrip contextToolbars;
        private CustomizableToolStrip toolAppearance;
        private ToolStripControlDropDownButton toolAppearanceFillColor;
        private ToolStripControlDropDownButton toolAppearanceFillGradientColor;
        private ToolStripEnumDropDownButton toolAppearanceFillGradientStyle;
        private System.Windows.Forms.ToolStripMenuItem noneToolStripMenuItem;
        private ToolStripEnumDropDownButton toolAppearanceBackImageLayout;
        private System.Windows.Forms.ToolStripMenuItem centerToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem noneToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem leftToolStripMenuItem;
        private ToolStripButton toolAppearanceBackgroundImage;
        private CustomizableToolStrip toolBorder;
        private ToolStripEnumDropDownButton toolBorderStyle;
        private ToolStripNumericCombo toolBorderPadding;
        private ToolStripNumericCombo toolBorderCornerRadius;
        private ToolStripNumericCombo toolBorderWidth;
        private ToolStripSeparator toolStripSeparator8;
        private System.Windows.Forms.ToolStripMenuItem toolViewToolbars;
        private ToolStripSeparator toolStripMenuItem5;
        private System.Windows.Forms.ToolStripMenuItem toolTools;
        private System.Windows.Forms.ToolStripMenuItem toolToolsLanguages;
        private ToolStripSeparator contextMenuEditMenuOperationSeperator;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditGroupKeys;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditUnGroupKey;
        private StatusStrip toolStatus;
        private ToolStripStatusLabel toolStatusInfoMessage;
        private ToolStripProgressBar toolStatusProgress;
        private ToolStripZoomSelector toolZoomCombo;
        private ContextMenuStrip contextMenuKeyboard;
        private System.Windows.Forms.ToolStripMenuItem contextMenuKeyboardAddKey;
        private System.Windows.Forms.ToolStripMenuItem contextMenuKeyboardRemoveKey;
        private ToolStripControlDropDownButton toolBorderColor;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom25;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom50;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom75;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom100;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom10;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom150;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoom200;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem500;
        private ToolStripButton toolMainCut;
        private ToolStripButton toolMainCopy;
        private ToolStripButton toolMainPaste;
        private ToolStripSeparator toolStripSeparator10;
        private System.Windows.Forms.ToolStripMenuItem toolViewDimensionInches;
        private System.Windows.Forms.ToolStripMenuItem toolViewDimensionMillimeter;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditPasteSpecial;
        private KeyboardDesigner.UI.Controls.ColorSelector borderColorSelector;
        private KeyboardDesigner.UI.Controls.ColorSelector fillColorSelector;
        private KeyboardDesigner.UI.Controls.ColorSelector gradientColorSelector;
        private KeyboardDesigner.UI.Controls.ColorSelector textColorSelector;
        private System.Windows.Forms.ToolStripMenuItem toolFileSave;
        private System.Windows.Forms.ToolStripMenuItem toolFileSaveAs;
        private System.Windows.Forms.ToolStripMenuItem toolEditCut;
        private System.Windows.Forms.ToolStripMenuItem toolEditUndo;
        private System.Windows.Forms.ToolStripMenuItem toolEditRedo;
        private System.Windows.Forms.ToolStripMenuItem toolFileNew;
        private System.Windows.Forms.ToolStripMenuItem toolFileSaveAll;
        private System.Windows.Forms.ToolStripMenuItem toolEditCopy;
        private System.Windows.Forms.ToolStripMenuItem toolEditPaste;
        private System.Windows.Forms.ToolStripMenuItem toolEditPasteSpecial;
        private AlignmentSelector toolFormatTextAlignSelector;
        private System.Windows.Forms.ToolStripMenuItem toolViewZoomTo;
        private System.Windows.Forms.ToolStripMenuItem toolViewDimension;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditUnAssign;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditDelete;
        private ContextMenuStrip contextMenuTree;
        private System.Windows.Forms.ToolStripMenuItem contextMenuTreeUnAssign;
        private System.Windows.Forms.ToolStripMenuItem contextMenuTreeDelete;
        private System.Windows.Forms.ToolStripMenuItem toolFileOpen;
        private ToolStripStatusLabel toolStatusVersion;
        private TableLayoutPanel layoutPanelMain;
        private ToolStripButton toolShowKeyDecoration;
        private System.Windows.Forms.ToolStripMenuItem toolViewShowKeyDecoration;
        private System.Windows.Forms.ToolStripMenuItem contextMenuTreeRename;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditMenuOperation;
        private ToolStripSeparator toolStripSeparator11;
        private CustomizabelToolStripPanel panelStrips;
        private UI.KeyboardUI.KeyboardTabControl tabKeyboard;
        private UI.Controls.CustomizableToolStrip toolFormatting;
        private UI.Controls.ToolStripFontSelector toolFormatTextFontFace;
        private ToolStripButton toolFormatTextFontSizePlus;
        private ToolStripButton toolFormatTextFontSizeMinus;
        private ToolStripNumericCombo toolFormatTextFontSize;
        private ToolStripButton toolFormatTextBold;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator4;
        private ToolStripButton toolFormatTextItalic;
        private ToolStripButton toolFormatTextUnderline;
        private ToolStripButton toolFormatTextStrikeOut;
        private ToolStripSeparator toolStripSeparator9;
        private ToolStripControlDropDownButton toolFormatTextAlign;
        private ToolStripSeparator toolStripSeparator12;
        private ToolStripControlDropDownButton toolFormatTextColor;
        private System.Windows.Forms.ToolStripMenuItem helpToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditUnAssignOperation;
        private System.Windows.Forms.ToolStripMenuItem contextMenuEditAssignOperation;
        private ToolStripSeparator toolStripSeparator2;
        private System.Windows.Forms.ToolStripMenuItem contextMenuTreeEdit;

        #endregion Private Fields

        #region Internal Constructors

        /// <summary>
        /// The static events are subscribed first and the tables reloaded after, so any
        /// TablesReloaded raised by that call already reaches Tables_TablesReloaded. Both public
        /// constructors chain here with a null configuration, so they always end up with a dummy,
        /// edit-only configuration built from the language name.
        /// </summary>
        internal FormKeyboardDesigner(string languageName, KDConfiguration configuration, string featureCode)
        {
            // These are static events, so for as long as the handlers stay subscribed the form
            // remains reachable from the static side.
            KeyboardKey.OperationChanged += KeyboardKey_OperationChanged;
            Tables.TablesReloaded += Tables_TablesReloaded;
            Tables.ReLoadTableFiles();
            KDLogger.InitializeLogger();
            // Feature code and language are logged only when the process name does not end with
            // keyboarddesignerwrapper, compared case-insensitively; the location and OS lines
            // below are logged in either case.
            if (!Process.GetCurrentProcess().ProcessName.EndsWith("keyboarddesignerwrapper", StringComparison.OrdinalIgnoreCase))
            {
                KDLogger.WriteEntry("Initiating application launch with following parameters ");
                KDLogger.WriteEntry("FeatureCode :" + featureCode);
                KDLogger.WriteEntry("Language :" + languageName);

            }
            KDLogger.WriteEntry("Location: " + Utils.GetPath(PathDir.BASE));
            KDLogger.WriteEntry(Utils.OSName() + " v" + Utils.OSVersion());

            _currentConfiguration = configuration;
            // Neither load is awaited: LoadAsync is started, and the font-name lookup runs through
            // the delegate's BeginInvoke with no callback, its result discarded and its completion
            // never waited for.
            ScaleOperation.LoadAsync();
            new MethodInvoker(() => { Utils.GetFontNames(); }).BeginInvoke(null, null);

            InitializeComponent();
            // Activation and reparenting both run the same handler.
            Activated += formKeyboardDesigner_Activated;
            ParentChanged += formKeyboardDesigner_Activated;
            KDLogger.WriteEntry("Loading Languages");
            // English is applied first as a base and the requested language then replaces it. If
            // the requested name is missing, English is looked up again and set without being
            // reloaded; if that is missing too, only a log entry is written. When GetTranslations
            // fails, no language is set here.
            LoadResult<LanguageManager> result = LanguageManager.GetTranslations();
            if (result.Success)
            {
                LanguageTranslation furtherInformation = LanguageManager.LoadLanguageTranslation(result.ReturnObject.LookUp("English", StringComparison.CurrentCultureIgnoreCase)).ReturnObject;

                if (furtherInformation != null)
                {
                    LanguageManager.SetLanguage(furtherInformation);
                }

                // LookUp ignores case under the current culture, so a languageName of "german"
                // matches an entry named "German".
                LanguageTranslation translation = result.ReturnObject.LookUp(languageName, StringComparison.CurrentCultureIgnoreCase);

                if (translation != null)
                {
                    LanguageManager.LoadLanguageTranslation(translation);
                    LanguageManager.SetLanguage(translation);
                }
                else
                {
                    translation = result.ReturnObject.LookUp("English", StringComparison.CurrentCultureIgnoreCase);
                    if (translation != null)
                    {
                        LanguageManager.SetLanguage(translation);
                    }
                    else
                    {
                        KDLogger.WriteEntry("Language not found \"English\". Default loaded.");
                    }
                }
            }

            // Always taken from the public constructors, which pass null; the dummy configuration
            // carries the requested language and EditOnly set to true.
            if (_currentConfiguration == null)
            {
                _currentConfiguration = KDConfiguration.CreateDummyConfiguration(languageName);
                _currentConfiguration.Language = languageName;
                _currentConfiguration.EditOnly = true;
            }
            
            // DoInit runs last, after the language and configuration have been settled.
            DoInit();
        }

        /// <summary>
        /// Returns at once if the assignment pane has been disposed, which skips the keyboard
        /// refresh as well. Otherwise the pane's references are updated first, then the form-thread
        /// work reapplies operation text for keys needing a first reference. EditExitingKeyboard
        /// also calls this directly after loading a design.
        /// </summary>
        private void Tables_TablesReloaded(object sender, EventArgs e)
        {
            if (dockAssignment != null)
            {
                if (dockAssignment.IsDisposed)
                {
                    return;
                }

                // Invoke is synchronous, so UpdateReferences has finished before the keyboard
                // refresh below starts.
                if (dockAssignment.InvokeRequired)
                {
                    dockAssignment.Invoke(new MethodInvoker(dockAssignment.UpdateReferences));
                }
                else
                {
                    dockAssignment.UpdateReferences();
                }
            }

            // Invoke marshals the rest to the form's UI thread, because the reload event can be
            // raised from another thread. It blocks until done and will throw if the form handle
            // does not exist yet, so it is made here when a design is loaded before the form is shown.
            if (!IsHandleCreated) { CreateHandle(); }
            Invoke(new MethodInvoker(() =>
            {
                // The wait cursor covers the whole loop over every tab page and is reset at the
                // end of this delegate.
                Cursor = Cursors.WaitCursor;

                foreach (KeyboardTabPage page in tabKeyboard.Pages)
                {
                    var ikbd = GetKeyboardFromTabPage(page);
                    if (ikbd != null)
                    {
                        // The supported-operation set is fetched once per page that has a
                        // keyboard; when it is null, that page is skipped entirely, including the
                        // tree update, the handler reattach and the redraw.
                        LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();

                        ScaleOperation supportedOperations = result.ReturnObject;

                        if (supportedOperations != null)
                        {

                            // The handlers come off the currently selected document while key text
                            // is rewritten, so those changes do not run them, and are put back
                            // after this keyboard is done. If they were not attached, -= does
                            // nothing and the += below attaches them.
                            KeyboardDocument doc = GetCurrentKeyboard();

                            doc.AfterPropertyChanged -= afterPropChangeHandler;

                            doc.PropertyChanged -= propChangeHandler;

                            foreach (KeyboardDocument design in ikbd.Designs)
                            {
                                foreach (KeyboardKey key in design)
                                {
                                    // Disabled keys and keys with no operation are left alone.
                                    // Operation ID 0, SwitchMenu and ReturnMain are skipped before
                                    // any lookup, as are operations that are unknown or need no
                                    // first reference.
                                    if (key.Enabled && key.Operation != null)
                                    {
                                        switch (key.Operation.OperationID)
                                        {
                                            case 000:
                                            case OperationFormat.SwitchMenu:
                                            case OperationFormat.ReturnMain:
                                                continue;
                                        }

                                        OperationDetails operation = supportedOperations.OperationsSupported.FindOperation(key.Operation.OperationID);

                                        if (operation == null || !operation.IsReferenceRequired(ReferenceType.Reference1))
                                        {
                                            continue;
                                        }

                                        // Events are suspended on the key's own design only for
                                        // the rewrite of this one key, and resumed straight after
                                        // it.
                                        key.ParentKeyboard.SuspandEvents();

                                        key.Operation.Invalidate();

                                        // The same local is passed for all three ref parameters,
                                        // so they alias one variable: anything the callee writes
                                        // to one is seen through the others. A fresh local
                                        // starting at true is declared for every key, so nothing
                                        // carries over between keys.
                                        bool noPrompt = true;
                                        var keyText = key.Text;

                                        // Here refresh is false and the final argument is true,
                                        // whereas the five-argument overload passes false for that
                                        // final argument.
                                        ApplyOperationText(key, ref noPrompt, ref noPrompt, ref noPrompt, false, true);

                                        // Dirty is set only when the text actually changed,
                                        // compared by string value: "Apples" before and after
                                        // leaves the design as it was, while "Apples" becoming
                                        // "Pears" marks it dirty.
                                        if (keyText != key.Text)
                                        {
                                            key.ParentKeyboard.Dirty = true;
                                        }

                                        key.ParentKeyboard.ResumeEvents();
                                    }
                                }
                            }

                            // After all designs of the keyboard are processed, the operation tree
                            // is rebuilt and the operation-changed handler runs with a null
                            // sender, which refreshes the free references and skips its
                            // key-specific part.
                            UpdateOperationTree(ikbd);

                            KeyboardKey_OperationChanged(null, EventArgs.Empty);

                            doc.AfterPropertyChanged += afterPropChangeHandler;

                            doc.PropertyChanged += propChangeHandler;

                            // RefreshDesign runs once per processed keyboard page, after the
                            // handlers are back in place.
                            RefreshDesign();
                        }
                    }
                }
                Cursor = Cursors.Default;
            }));
        }

        /// <summary>
        /// Calls from a thread other than the form's are ignored, not marshalled, and nothing
        /// happens while m_createOpenKeyboard is set. Work is done only when at least one tab page
        /// exists and the assignment pane is present. The sender is used as the changed key only
        /// when it is a KeyboardKey; Tables_TablesReloaded passes null.
        /// </summary>
        private void KeyboardKey_OperationChanged(object sender, EventArgs e)
        {
            if (InvokeRequired)
            {
                return;
            }

            if (m_createOpenKeyboard)
            {
                return;
            }

            if (tabKeyboard.PageCount > 0)
            {
                // Changes are gathered here and applied after the loop, so the tree is not altered
                // while the UsedReferences entry is being enumerated.
                List<TreeItem> itemsToAdd = new List<TreeItem>();
                List<TreeItem> obsoleteItems = new List<TreeItem>();

                if (dockAssignment != null)
                {
                    if (dockAssignment.UsedReferences.ContainsKey(GetCurrentIKeyboard()))
                    {
                        foreach (TreeItem item in dockAssignment.UsedReferences[GetCurrentIKeyboard()])
                        {
                            // The reference item's OperationID is synced from its tree item before
                            // the freeness test, because IsReferenceFree matches keys by that ID.
                            if (item.ReferenceItem != null)
                            {
                                item.ReferenceItem.OperationID = item.OperationID;
                            }

                            if (IsReferenceFree(item.ReferenceItem))
                            {
                                // A free item whose UpdateItem returns true is added back to the
                                // tree, and one whose UpdateItem returns false is removed as
                                // obsolete; items still used by some key are left unchanged.
                                if (item.UpdateItem())
                                {
                                    itemsToAdd.Add(item);
                                }
                                else
                                {
                                    obsoleteItems.Add(item);
                                }
                            }
                        }
                    }

                    itemsToAdd.ForEach(item => dockAssignment.AddToTree(item));

                    obsoleteItems.ForEach(item => dockAssignment.RemoveObsolate(item));

                    List<TreeItemHelper> references = new List<TreeItemHelper>();

                    if (dockAssignment.OtherReferences.ContainsKey(GetCurrentIKeyboard()))
                    {
                        foreach (TreeItemHelper item in dockAssignment.OtherReferences[GetCurrentIKeyboard()])
                        {
                            if (IsReferenceFree(item))
                            {
                                references.Add(item);
                            }
                        }
                    }

                    // parentKbd is the top-level keyboard: the design's Parent when it has one,
                    // otherwise the design itself. It stays null when the sender is not a key, and
                    // the free other references are then added with a null keyboard.
                    KeyboardKey key = sender as KeyboardKey;
                    IKeyboard parentKbd = null;
                    if (key != null && key.ParentKeyboard != null)
                    {
                        parentKbd = key.ParentKeyboard.Parent != null ? key.ParentKeyboard.Parent : key.ParentKeyboard;
                        string operationID = key.Operation.OperationID.ToString();
                        if (operationID != "0")
                        {
                            key.ParentKeyboard.Template.KeyStyles.LookUp(operationID, StringComparison.CurrentCulture);
                        }
                        else
                        {
                            key.ParentKeyboard.Template.KeyStyles.LookUp(key.StyleId.ToString(), StringComparison.CurrentCulture);
                        }
                    }

                    references.ForEach(item => dockAssignment.AddOtherReference(parentKbd, item));

                    // The key's operation is removed from the tree only when the key is still
                    // found by name, ignoring case, in its own design.
                    if (key != null && key.ParentKeyboard != null && key.ParentKeyboard.LookUp(key.Name, StringComparison.OrdinalIgnoreCase) != null)
                    {
                        dockAssignment.RemoveFromTree(parentKbd, key.Operation);
                    }
                }
            }
        }

        /// <summary>
        /// Returns true when no key in any design of the current keyboard uses the item. The first
        /// key whose operation ID matches decides the result unless that operation needs a first
        /// reference; in that case only a key with the same reference value counts as a use, and
        /// items that are not table items are never matched. A null item is not free; with no
        /// current keyboard, every item is free.
        /// </summary>
        private bool IsReferenceFree(TreeItemHelper item)
        {
            if (item == null)
            {
                return false;
            }

            IKeyboard keyboard = GetCurrentIKeyboard();

            if (keyboard == null)
            {
                return true;
            }

            // If the operation set fails to load, no key passes the condition below and the method
            // returns true.
            LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();

            ScaleOperation supportedOperations = result.ReturnObject;

            foreach (KeyboardDocument design in keyboard.Designs)
            {
                foreach (KeyboardKey key in design)
                {
                    if (key.Operation != null && key.Operation.OperationID == item.OperationID && supportedOperations != null)
                    {
                        // At the first key with a matching ID, an ID unknown to the supported set
                        // makes the item count as free, and a known operation needing no first
                        // reference makes it count as used.
                        OperationDetails operation = supportedOperations.OperationsSupported.FindOperation(item.OperationID);

                        if (operation != null)
                        {
                            if (operation.IsReferenceRequired(ReferenceType.Reference1))
                            {
                                if (!(item is TableItem tableItem))
                                {
                                    continue;
                                }

                                // Operation 300 is matched on two references. For example, a key
                                // with Reference1 ID 5 and Reference2 ID 12 marks a TableItem with
                                // Department 5 and ScalePluNumber 12 as used, while ScalePluNumber
                                // 13 stays free unless another key matches it. Other operations
                                // compare Reference1 with the item's ID only.
                                if (operation.OperationID == 300)
                                {
                                    if (key.Operation.Reference1.ID != tableItem.Department || key.Operation.Reference2.ID != tableItem.ScalePluNumber)
                                    {
                                        continue;
                                    }

                                    return false;
                                }

                                if (key.Operation.Reference1.ID != tableItem.ID)
                                {
                                    continue;
                                }

                                return false;
                            }
                            return false;
                        }

                        return true;
                    }
                }
            }
            return true;
        }

        #endregion Internal Constructors

        #region Public Constructors

        /// <summary>
        /// Chains to the internal constructor with a null configuration, so the form is fully
        /// initialised before CreateNew builds the design.
        /// </summary>
        public FormKeyboardDesigner(string capabilityFileName, string designFile, string languageName, string featureCode, int id, string dynamicKeyboardType) : this(languageName, (KDConfiguration)null, featureCode)
        {
            CreateNew(capabilityFileName, designFile, languageName, id, dynamicKeyboardType);
        }

        /// <summary>
        /// Sets the language through an exact indexer lookup, loading the translation first if it
        /// is not loaded yet; there is no English fallback here. If the capability file fails to
        /// load, the error is logged and shown and no keyboard is created.
        /// </summary>
        public void CreateNew(string capabilityFileName, string designFile, string languageName, int id, string dynamicKeyboardType)
        {
            LoadResult<LanguageManager> result = LanguageManager.GetTranslations();
            if (result.Success)
            {
                LanguageTranslation translation = result.ReturnObject[languageName];

                if (translation != null)
                {
                    if (!translation.Loaded)
                    {
                        LanguageManager.LoadLanguageTranslation(translation);
                    }

                    LanguageManager.SetLanguage(translation);
                }
            }

            KDLogger.WriteEntry("Design File :" + designFile);
            LoadResult<Capability> isValid = Capability.LoadFromXml(capabilityFileName);
            if (!isValid.Success)
            {
                KDLogger.WriteEntry(LanguageManager.GetScreenText(isValid.Message));

                KDLogger.ShowMessageBox(LanguageManager.GetScreenText(isValid.Message), string.Empty);
                return;
            }

            // The keyboard is named after the design file without its extension, so layout.xml
            // gives layout; when a keyboard is returned, its FileName is then set to the full
            // designFile value.
            IKeyboard keyboard = NewKeyboard(capabilityFileName, Path.GetFileNameWithoutExtension(designFile), id, dynamicKeyboardType);

            if (keyboard != null)
            {
                keyboard.FileName = designFile;
            }
        }

        /// <summary>
        /// Opens an existing design; a missing file or a failed load leaves the form without that
        /// design.
        /// </summary>
        public FormKeyboardDesigner(string designFile, string languageName, string featureCode) : this(languageName, (KDConfiguration)null, featureCode)
        {
            KDLogger.WriteEntry("Design File :" + designFile);
            EditExitingKeyboard(designFile, languageName);
        }

        #endregion Public Constructors

        #region Public Methods

        /// <summary>
        /// Returns false without any message when the file does not exist; a load failure is logged
        /// and shown, then false is returned. On success the keyboard is loaded into the form, the
        /// table-reload refresh runs directly so keys needing a first reference get current
        /// operation text, and SaveKeyboard is called only after that, so it sees the rewritten
        /// text.
        /// </summary>
        public bool EditExitingKeyboard(string designFile, string languageName)
        {
            if (!File.Exists(designFile))
            {
                return false;
            }

            LoadResult<IKeyboard> keyboard = KeyboardLoader.LoadKeyoard(designFile);

            if (keyboard.Success)
            {
                LanguageManager.SetLanguageStatic(languageName);

                // The file name is set before LoadKeyboard, so the keyboard carries its path when
                // it is loaded into the form.
                keyboard.ReturnObject.FileName = designFile;

                LoadKeyboard(keyboard.ReturnObject);

                Tables_TablesReloaded(this, new EventArgs());

                keyboard.ReturnObject.SaveKeyboard();

                return true;
            }
            KDLogger.WriteEntry(LanguageManager.GetScreenText(keyboard.Message));

            KDLogger.ShowMessageBox(LanguageManager.GetScreenText(keyboard.Message), string.Empty);
            return false;
        }

        /// <summary>
        /// Forwards to the six-argument overload with the final argument false;
        /// Tables_TablesReloaded calls that overload directly with true.
        /// </summary>
        private void ApplyOperationText(KeyboardKey key, ref bool noPrompt, ref bool lastAnswer, ref bool promptedForFormats, bool refresh)
        {
            ApplyOperationText(key, ref noPrompt, ref lastAnswer, ref promptedForFormats, refresh, false);
        }

        #endregion Public Methods
    }
}
