using System;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// Custom control for choosing a file in a property box
    /// </summary>
    internal partial class FileBrowseSelector : UserControl
    {
        private string _fileName = string.Empty;
        private string _filterString = LanguageManager.GetScreenText("ALL FILES") + @"|*.*||";

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="fileName">The current file name</param>
        /// <param name="filterString">A filter string describing the file type to open</param>
        public FileBrowseSelector(string fileName, string filterString)
        {
            InitializeComponent();

            _fileName = fileName;
            _filterString = filterString;
            // Translate only after InitializeComponent has created the buttons, so their designer
            // captions get replaced.
            LanguageManager.TranslateUserControl(this);

            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
        }

        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            // A null language leaves the current captions as they are.
            if (e.Language != null)
            {
                LanguageManager.TranslateUserControl(this);
            }
        }

        /// <summary>
        /// Event that fires when the user makes a file name change
        /// </summary>
        public event EventHandler FileNameChanged;

        /// <summary>
        /// The filter string to be used in the open file dialog
        /// </summary>
        public string FilterString
        {
            get
            {
                return _filterString;
            }
            set
            {
                _filterString = value;
            }
        }

        private void buttonClear_Click(object sender, EventArgs e)
        {
            _fileName = string.Empty;
            // Clearing raises FileNameChanged every time, even when the name was already empty.
            if (FileNameChanged != null)
            {
                FileNameChanged(this, new EventArgs());
            }
        }

        private void buttonBrowse_Click(object sender, EventArgs e)
        {
            LoadResult<string> dlgResult = Utils.GetFileName(FilterString);
            if (dlgResult.Success)
            {
                _fileName = dlgResult.ReturnObject;
            }
            // Raised even when the dialog did not succeed; _fileName then keeps its previous
            // value, so handlers must read FileName rather than assume it changed.
            if (FileNameChanged != null)
            {
                FileNameChanged(this, new EventArgs());
            }
        }

        /// <summary>
        /// The current file name this control is displaying
        /// </summary>
        public string FileName
        {
            get
            {
                return _fileName;
            }
            set
            {
                // Null is stored as an empty string, the same value Clear sets.
                _fileName = value ?? string.Empty;
            }
        }
    }
}
