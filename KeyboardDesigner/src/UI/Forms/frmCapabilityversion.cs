/*
 * Shows a read-only grid listing each keyboard model's scale type, version, capability file
 * version and filtered file name. The constructor builds the designer layout, fills the rows, then
 * translates the form text and relabels the four column headers through LanguageManager.
 */
using System;
using System.Windows.Forms;

using KeyboardDesigner.BL.Language;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.UI.Forms
{
    /// <summary>
    /// 
    /// </summary>
    internal partial class frmCapabilityVersion : Form
    {
        #region [ Constructros ]

        /// <summary>
        /// Initializes a new instance of the <see cref="frmCapabilityVersion"/> class.
        /// </summary>
        public frmCapabilityVersion()
        {
            InitializeComponent();

            // Runs after InitializeComponent because it fills and relabels the controls created
            // there.
            this.initProcess("CAPABILITY FILES");
        }

        #endregion [ Constructros ]

        #region [ Methods ]

        #region -- Private --

        /// <summary>
        /// Initializes the process.
        /// </summary>
        /// <param name="tiltle">The tiltle.</param>
        private void initProcess(string tiltle)
        {
            Text = tiltle;

            // Rows are added before any translation, so relabeling the headers below does not
            // affect the data.
            setDataSource();

            // After the form-wide translation, each column header is set on its own, with the
            // column looked up by its designer name.
            LanguageManager.TranslateForm(this);

            if (this.dgscalecapability != null && this.dgscalecapability.Columns != null)
            {
                // A lookup that finds no column returns null, which leaves that header as
                // designed.
                DataGridViewColumn col = this.dgscalecapability.Columns["scale"];
                if (col != null)
                {
                    col.HeaderText = LanguageManager.GetScreenText("SCALE");
                }

                col = this.dgscalecapability.Columns["version"];
                if (col != null)
                {
                    col.HeaderText = LanguageManager.GetScreenText("VERSION");
                }

                col = this.dgscalecapability.Columns["fversion"];
                if (col != null)
                {
                    col.HeaderText = LanguageManager.GetScreenText("FILE VERSION");
                }

                col = this.dgscalecapability.Columns["filename"];
                if (col != null)
                {
                    col.HeaderText = LanguageManager.GetScreenText("FILE NAME");
                }
            }
        }

        /// <summary>
        /// Sets the data source.
        /// </summary>
        private void setDataSource()
        {
            foreach (KeyboardEntry modal in KeyboardEntryCollection.GetAllModals())
            {
                // A model whose capability file fails to load is left out of the grid and no
                // message is shown.
                LoadResult<BL.Capability> capab = BL.Capability.LoadFromXml(modal.FileName);
                if (capab.Success)
                {
                    // The values follow the grid's column order: scale, version, file version,
                    // file name.
                    dgscalecapability.Rows.Add(new object[] { modal.ScaleType, modal.Version, capab.ReturnObject.FileVersion, Utils.FilterFileName(capab.ReturnObject.FileName) });
                }
            }

            if (this.dgscalecapability.DataSource != null)
            {
                this.dgscalecapability.DataSource = null;
            }
        }

        #region - Button event -
        /// <summary>
        /// Handles the Click event of the btnclose control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        private void btnclose_Click(object sender, EventArgs e)
        {
            // The form is closed in code because the button's DialogResult is None, so clicking it
            // does not close the form by itself.
            this.Close();
        }
        #endregion - Button event -

        #endregion -- Private --

        #endregion [ Methods ]
    }
}
