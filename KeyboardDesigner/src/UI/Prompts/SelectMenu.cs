/*
 * A dialog page that lets the user pick an unassigned sub menu of a host KeyboardMenu or create a
 * new one. The combo box is filled from GetUnassignedSubMenuList, and its selection is tracked in
 * _selectedSubMenu, which SelectedSubMenu returns and ValidateInput requires. A new sub menu can
 * come from the NEW button, which opens CreateMenu in its own dialog, or from OnShown, which swaps
 * the host's page for CreateMenu when there is nothing to choose. Both creation paths set
 * IsNewlyCreated and the selection. With a null host menu the selector row is hidden and the combo
 * stays empty.
 */
using System;
using System.Windows.Forms;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.UI.Prompts
{
    internal partial class SelectMenu : BaseCustomDialog
    {
        #region Accessors
        /// <summary>
        /// Written by the combo, by both creation paths, and nulled by DisposeDialog.
        /// </summary>
        private KeyboardDocument _selectedSubMenu; // used this way because this is used in multiple contexts, at the end of a validation, etc.
        public KeyboardDocument SelectedSubMenu
        {
            // This can be a stale reference because the menu combobox can be cleared.
            get
            {
                return _selectedSubMenu;
            }
        }
        /// <summary>
        /// May be null; see the constructor for how that hides the selector.
        /// </summary>
        private KeyboardMenu _menu; // host menu
        private bool _isNew;
        /// <summary>
        /// Kept in a field so the DialogValidated handler reads the name, image and ids from the
        /// same instance the host shows.
        /// </summary>
        private CreateMenu inputCreateMenu;

        public bool IsNewlyCreated
        {
            get { return _isNew; }
            private set { _isNew = value; }
        }

        
        #endregion
        #region Construction / Destruction
        public SelectMenu(KeyboardMenu menu)
        {
            InitializeComponent();
            _menu = menu;
            if (_menu == null)
            {
                labelMenuSelect.Visible = false;
                panelMenuSelect.Visible = false;
            }
            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
            LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));

            // Runs after translation so the list is filled once the controls exist and carry their
            // text.
            PopulateUnassigned();
        }



        private void PopulateUnassigned()
        {
            // Clearing first lets this be called again after a creation without duplicating
            // entries.
            comboMenuSelection.Items.Clear();
            if (_menu == null)
            {
                return;
            }
            comboMenuSelection.Items.AddRange(_menu.GetUnassignedSubMenuList());
        }

        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            LanguageManager.TranslateUserControl(this);
            toolTip1.SetToolTip(buttonNewMenu, LanguageManager.GetScreenText("CREATE NEW"));
        }
        #endregion

        /// <summary>
        /// Shows each KeyboardDocument by its Name; any other item keeps the default text.
        /// </summary>
        private void comboMenuSelection_Format(object sender, ListControlConvertEventArgs e)
        {
            if (e.ListItem is KeyboardDocument)
            {
                e.Value = ((KeyboardDocument)e.ListItem).Name;
            }
        }

        private void buttonNewMenu_Click(object sender, EventArgs e)
        {
            // A next reference number of -1 raises the MaxSubMenuAlreadyCreated message and
            // nothing is created.
            if(_menu != null && _menu.CalculateNextReferenceNumber() == -1)
            {
                KDLogger.RaiseError(KDGlobal.GetKDMessage(KDMessageType.MaxSubMenuAlreadyCreated), string.Empty);
                return;
            }

            var menuNew = new CreateMenu(_menu.Capability.UsesMedia, _menu.Capability.Messages);
            // The template decides whether the image row is shown and presets its image.
            if(_menu != null && _menu.Template != null)
            {
                menuNew.MenuImageInputVisible = _menu.Template.IsMenuImageDefined;
                menuNew.MenuImage = _menu.Template.MenuImage;
            }

            try
            {
                IWin32Window window = (sender as IWin32Window) ?? this; // if KeyboardManager calls us, we need to articulate our parent as _this_  and not the menu creation page
                DialogResult result = CustomDialog.ShowCustomDialog(window, menuNew, "SUB MENU DETAILS");
                // Any result other than OK only disposes the CreateMenu page.
                if (result == DialogResult.OK)
                {
                    KeyboardDocument kd = null;
                    try
                    {
                        // A name already used by another document shows an error and returns; the
                        // finally block still disposes the page.
                        if (_menu.GetKeyboardDocumentByName(menuNew.MenuName) != null)
                        {
                            MessageBox.Show(LanguageManager.GetScreenText("Please choose another name"), LanguageManager.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            return;
                        }

                        if (_menu != null)
                        {
                            kd = _menu.AddSubMenu(menuNew.MenuName);
                            kd.BackgroundImage = menuNew.MenuImage;
                            kd.MediaId = menuNew.MediaID;
                            kd.MessageCategoryId = menuNew.MessageCategoryId;
                            kd.MessageId = menuNew.MessageId;

                            // Selection and flag are set before forcing validation, so
                            // ValidateInput sees a non-null SelectedSubMenu when it runs.
                            if (this.TopLevelControl is CustomDialog)
                            {
                                _selectedSubMenu = kd;
                                IsNewlyCreated = true;
                                ((CustomDialog) this.TopLevelControl).ForcePerformValidate(); // force a response in KeyboardManager to add button, etc.
                            }
                        }
                    }
                    catch (KDException ex)
                    {
                        // A KDException from creating or filling the sub menu is reported and the
                        // combo is left unchanged.
                        KDLogger.RaiseError(ex.Message, string.Empty);
                        return;
                    }
                    if (kd != null)
                    {
                        kd.MenuImage = menuNew.MenuImage;

                        // The list is rebuilt so the new sub menu can appear; selecting it fires
                        // SelectedIndexChanged, which updates _selectedSubMenu again.
                        PopulateUnassigned();

                        if (comboMenuSelection.Items.Contains(kd))
                        {
                            comboMenuSelection.SelectedItem = kd;
                        }
                    }

                }
            }
            finally
            {
                // Runs on every path, including the early returns above.
                menuNew.Dispose();
            }
        }

        private void comboMenuSelection_SelectedIndexChanged(object sender, EventArgs e)
        {
            // A cleared combo yields a null selection, which ValidateInput then rejects.
            _selectedSubMenu = (KeyboardDocument)comboMenuSelection.SelectedItem;
        }

        #region BaseCustomDialog
        public override void DisposeDialog(bool disposing)
        {
            // Drops the references and empties the combo.
            _menu = null;
            _selectedSubMenu = null;
            comboMenuSelection.Items.Clear();
        }

        public override Control GetDialog()
        {
            return this;
        }

        public override LoadResult<string> ValidateInput()
        {
            // Example: the user never picks an entry, so SelectedSubMenu is null; validation fails
            // and focus moves to the combo.
            if (SelectedSubMenu == null)
            {
                comboMenuSelection.Focus();
                return new LoadResult<string>(false, "SELECT A SUB MENU", string.Empty);
            }
            return new LoadResult<string>(true, string.Empty);
        }

        public override Control GetDefaultControl()
        {
            return this.comboMenuSelection;
        }

        public override LoadResult<string> OnCancel()
        {
            return new LoadResult<string>(true, string.Empty);
        }

        protected override void OnShown(CustomDialog host)
        {
            if(_menu != null && comboMenuSelection.Items.Count < 1) // only when there are no choices; otherwise the combo box is populated from PopulateUnassigned()
            {
                // Only here is the page replaced; when choices exist the user picks from the combo
                // instead.
                inputCreateMenu = new CreateMenu(_menu.Capability.UsesMedia, _menu.Capability.Messages);
                // On success the created sub menu is filled, selected and flagged, the host is
                // given OK, its page cleared and the CreateMenu page disposed; e.Cancel false lets
                // validation pass.
                inputCreateMenu.DialogValidated +=
                     (sender, e) =>
                     {
                         if (_menu != null)
                         {
                             try
                             {
                                 KeyboardDocument createdMenu = _menu.AddSubMenu(inputCreateMenu.MenuName);
                                 if (createdMenu != null)
                                 {
                                     createdMenu.MenuImage = inputCreateMenu.MenuImage;
                                     createdMenu.MediaId = inputCreateMenu.MediaID;
                                     createdMenu.MessageCategoryId = inputCreateMenu.MessageCategoryId;
                                     createdMenu.MessageId = inputCreateMenu.MessageId;
                                 }
                                 _selectedSubMenu = createdMenu;
                                 IsNewlyCreated = true;
                                 host.DialogResult = DialogResult.OK;
                                 host.Dialog = null;
                                 inputCreateMenu.Dispose();
                                 e.Cancel = false;
                             }
                             catch (KDException ex)
                             {
                                 // A KDException cancels validation and hands its message back
                                 // through the event args.
                                 e.Cancel = true;
                                 e.Message = ex.Message;
                             }
                         }
                     };

                // Same template presets as the NEW button path.
                if (_menu != null && _menu.Template != null)
                {
                    inputCreateMenu.MenuImageInputVisible = _menu.Template.IsMenuImageDefined;
                    inputCreateMenu.MenuImage = _menu.Template.MenuImage;
                }

                host.Text = LanguageManager.GetScreenText("SUB MENU DETAILS");
                // The host now shows CreateMenu, and its OnShown is called with the same host.
                host.Dialog = inputCreateMenu;
                host.Dialog.OnShown(host);
            }
        }

        #endregion
    }
}
