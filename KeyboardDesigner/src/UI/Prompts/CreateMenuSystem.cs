/*
 * A dialog page that collects a menu name, a numeric ID and an optional image file. The Browse
 * button picks a file and stores its full path, while the disabled text box shows only the
 * filtered file name; the Clear button resets both. ValidateInput checks the name first, then the
 * ID through KeyboardManager.ValidateReference, and only on success fills the values that MenuName
 * and ID return. Tooltips and control text are translated at construction and again on each
 * language change.
 */
using System;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.UI.Prompts
{
    internal partial class CreateMenuSystem : BaseCustomDialog
    {
        #region Member Variables
        /// <summary>
        /// Starts empty rather than null, so MenuImage reads as an empty string when no image was
        /// chosen; Clear returns it to this state.
        /// </summary>
        private string _menuImage = string.Empty;
        private string _menuName;
        private int _id;

        #endregion

        #region Properties
        /// <summary>
        /// Stays null until ValidateInput succeeds; ID likewise stays 0 until then.
        /// </summary>
        public string MenuName
        {
            get { return _menuName; }
        }

        public int ID
        {
            get { return _id; }
        }

        public string MenuImage
        {
            get { return _menuImage; }
            set
            {
                // A null value leaves the text box showing its previous text but is still stored.
                if (value != null)
                {
                    textImage.Text = Utils.FilterFileName(value);
                }
                _menuImage = value;
            }
        }

        public bool MenuImageInputVisible
        {
            // Hides or shows the label and the image row together.
            set { panelMenuImage.Visible = labelMenuImage.Visible = value; }
        }
        #endregion

        #region Construction / Destruction
        /// <summary>
        /// Replaced by the constructor argument; it labels the ID row and prefixes every ID error
        /// message.
        /// </summary>
        private readonly string _idString = "ID";

        public CreateMenuSystem(string idString)
        {
            InitializeComponent();
            _idString = idString;
            labelReference.Text = _idString;
            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
            // Called once directly so the current language applies without waiting for a change
            // event.
            LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));
        }

        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            LanguageManager.TranslateUserControl(this);
            toolTip1.SetToolTip(buttonBrowse, LanguageManager.GetScreenText("BROWSE"));
            toolTip1.SetToolTip(buttonClear, LanguageManager.GetScreenText("CLEAR"));
        }
        #endregion
        #region Event Handlers
        private void textID_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Only 0-9 allowed as numeric input for this level
            if(e.KeyChar < '0' || e.KeyChar > '9')
            {
                // Backspace must pass or the user could not delete digits; every other non-digit
                // is marked handled and never reaches the box.
                if (e.KeyChar != (char) 8) // 8 = bkspace
                {
                    e.Handled = true;
                }
            }
        }

        private void buttonBrowse_Click(object sender, EventArgs e)
        {
            // When the result is not successful the current image is kept.
            LoadResult<string> result = Utils.GetFileName(KDGlobal.ImageFileFilter);
            if (result.Success)
            {
                MenuImage = result.ReturnObject;
            }
        }

        private void buttonClear_Click(object sender, EventArgs e)
        {
            // Sets the field directly instead of through MenuImage, since the setter ignores
            // nothing but null.
            textImage.Text = string.Empty;
            _menuImage = string.Empty;
        }

        #endregion
        #region BaseCustomDialog
        public override void DisposeDialog(bool disposing)
        {
        }

        public override Control GetDialog()
        {
            return this;
        }

        /// <summary>
        /// Checks run in order and the first failure focuses its box. Example: a name of "  " trims
        /// to length 0 and fails before the ID is looked at.
        /// </summary>
        public override LoadResult<string> ValidateInput()
        {
            if (textName.Text.Trim().Length < 1)
            {
                textName.Focus();
                return new LoadResult<string>(false, "NAME CAN NOT BE BLANK", string.Empty);
            }
            LoadResult<int> idResult = KeyboardManager.ValidateReference(textID.Text);
            if (!idResult.Success)
            {
                textID.Focus();
                if (idResult.InnerException != null)
                {
                    // The inner exception's message becomes the detail text of the result.
                    return new LoadResult<string>(false, _idString + " " + idResult.Message, idResult.InnerException.Message);
                }
                return new LoadResult<string>(false, _idString + " " + idResult.Message, string.Empty);
            }
            // Parsing only after ValidateReference succeeded; the name is stored untrimmed.
            _id = int.Parse(textID.Text, KDGlobal.FormatProvider);
            _menuName = textName.Text;
            return new LoadResult<string>(true, string.Empty);
        }

        public override Control GetDefaultControl()
        {
            return this.textName;
        }

        public override LoadResult<string> OnCancel()
        {
            return new LoadResult<string>(true, string.Empty);
        }


        protected override void OnShown(Forms.CustomDialog host)
        {
           
        }

        #endregion
    }
}
