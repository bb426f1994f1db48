/*
 * Shows a read-only status view of one instruction's stored response. The constructor attaches the
 * instruction to a new entity context, refreshes it, loads its batch reference, then reads and
 * deserializes the response and fills the tree list with an error section and the first record's
 * fields. InitializeComponent sets Opacity to 0, so the Shown handler can grow the height and move
 * the form before making it visible. Header rows carry a tag that the cell-style handler uses to
 * paint them. The Detail button opens the detailed viewer for the same instruction.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;
using JobManager.DB;
using Localisation;
using log4net;
using GalleNix;

namespace JobManager.User_Interface
{
    public partial class DialogInstructionViewerBasic : XtraForm
    {
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(DialogInstructionViewerDetailed));
        private INSTRUCTION instruction { get; set; }

        /// <summary>
        /// Tag value that marks root rows, which NodeCellStyle paints bold, white on steel blue.
        /// </summary>
        private const string STR_HEADER = "HEADER";

        /// <summary>
        /// Names are lower-cased before lookup, so a field called "Table_ID" matches "table_id" and
        /// is left out of the tree.
        /// </summary>
        private readonly List<string> ignoreList = new List<string> { "scale_type", "scale_phase", "table_id", "action_id", "record_error_code", "record_error_short_text", "record_error_description", "record_log_data", "scale version", "error action" };

        public DialogInstructionViewerBasic()
        {
            InitializeComponent();
        }

        public DialogInstructionViewerBasic(INSTRUCTION instruction)
            : this()
        {
            this.instruction = instruction;
            // The context lives only for this block, so the attach, refresh, batch load and
            // response read must all happen inside it.
            using (MXBCommsEntities entities = new MXBCommsEntities(Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                entities.Attach(instruction);
                // ClientWins keeps any values already changed on the instruction object and takes
                // the rest from the database.
                entities.Refresh(System.Data.Objects.RefreshMode.ClientWins, instruction);
                instruction.BATCHReference.Load();                
                byte[] responseBytes = Common.readResponse(instruction, true);
                // With no stored response the tree list stays empty, but the screen texts below
                // are still translated.
                if (responseBytes != null)
                {
                    Driver_Adapter.Response response = (Driver_Adapter.Response)GalleNix.Common.DeserializeObject(responseBytes);
                    GetResults(response);
                }
            }

            // Translates the title, the OK button and the column captions; the Detail button text
            // stays as set.
            getScreenTexts();
        }

        private void DialogInstructionViewerBasic_Shown(object sender, EventArgs e)
        {
            //Determine the max height for the page to become scrollable.
            PropertyInfo vScrollBarFunction = typeof(DevExpress.XtraTreeList.TreeList).GetProperty("IsNeededVScrollBar", BindingFlags.NonPublic | BindingFlags.Instance);
            // Reads a non-public TreeList property through reflection and grows the form 5 pixels
            // at a time until no vertical scroll bar is needed; from the initial height of 208 the
            // loop stops at 803 at the latest.
            while ((bool)vScrollBarFunction.GetValue(TreeList_ResponseStatus, null))
            {
                Height += 5;
                if (Height >= 800)
                {
                    break;
                }
            }

            if (Owner != null)
            {
                //sets the form to be popped up in the center of the parent form
                int x = ((Owner.Width / 2) - (this.Width / 2)) + Owner.Left;
                // Dividing by 2.2 instead of 2 puts the dialog a little above centre; for an owner
                // 660 high and this form 208 high, y is 300 - 104 = 196 below the owner's top.
                int y = ((int)(Owner.Height / 2.2) - (this.Height / 2)) + Owner.Top;
                Location = new Point(x, y);
            }
            else
            {
                // Uses only the width and height of the screen under the cursor to centre the
                // form.
                Screen currentScreen = Screen.FromPoint(Cursor.Position);
                int x, y;
                x = (currentScreen.Bounds.Width / 2) - (this.Width / 2);
                y = (int)(currentScreen.Bounds.Height / 2.2) - (this.Height / 2);
                Location = new Point(x, y);
            }

            // The form becomes visible only now, so the growth and move above are not seen.
            Opacity = 1;
        }

        private void TreeList_ResponseStatus_NodeCellStyle(object sender, DevExpress.XtraTreeList.GetCustomNodeCellStyleEventArgs e)
        {
            // Nodes without a tag give null here and keep the default style.
            if ((string)e.Node.Tag == STR_HEADER)
            {
                e.Appearance.Font = new Font(e.Appearance.Font.FontFamily, 12, FontStyle.Bold);
                e.Appearance.BackColor = Color.SteelBlue;
                e.Appearance.ForeColor = Color.White;
            }
        }

        private void simpleButton_Detail_Click(object sender, EventArgs e)
        {
            try
            {
                using (DialogInstructionViewerDetailed detailViewer = new DialogInstructionViewerDetailed(instruction))
                {
                    // Owned by this dialog and disposed when closed.
                    detailViewer.ShowDialog(this);
                }
            }
            catch (System.Runtime.Serialization.SerializationException)
            {
                // A SerializationException from the detailed viewer is shown as a warning rather
                // than through the general exception dialog.
                ABMessageBox.Show("The details of the instruction cannot be found", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Warning);

            }
            catch (Exception error)
            {
                m_Logger.Error(error);
                Common.Dialog_Exception.ShowDialog(this, error, false);
            }
        }

        private void GetResults(Driver_Adapter.Response response)
        {
            try
            {
                // Clearing first stops a second call from adding rows below the old ones.
                TreeList_ResponseStatus.Nodes.Clear();

                TreeList_ResponseStatus.BeginUnboundLoad();

                if (response.ResponseError != null)
                {
                    // A parent of -1 adds the node at the root; the last argument becomes its Tag.
                    TreeListNode parent_Node1 = TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Error"), response.ResponseError.ID }, -1, STR_HEADER);
                    TreeList_ResponseStatus.AppendNode(new object[] { "Message", response.ResponseError.Message }, parent_Node1);
                    TreeList_ResponseStatus.AppendNode(new object[] { "Description", response.ResponseError.Description }, parent_Node1);

                    parent_Node1.ExpandAll();
                }

                // The break at the end of the loop body means only the first record is shown.
                foreach (var record in response.Records)
                {
                    //status header
                    TreeListNode parent_Node2 = TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Status"), null }, -1, STR_HEADER);

                    foreach (var field in record.Fields)
                    {
                        if (ignoreList.Contains(field.Name.ToLowerInvariant()))
                            continue;

                        if (field.Name.ToLowerInvariant() == "record_error_summary" && field.SubFields != null)
                        {
                            // When the summary has subfields its own value is blanked, so the
                            // detail appears only in the child rows.
                            field.Value = "";
                        }

                        // Fields show FormattedName, while their subfields below show the raw
                        // Name.
                        TreeListNode parent_Node3 = TreeList_ResponseStatus.AppendNode(new object[] { field.FormattedName, field.Value }, parent_Node2);

                        if (field.SubFields != null)
                        {
                            foreach (var subField in field.SubFields)
                            {
                                if (ignoreList.Contains(subField.Name.ToLowerInvariant()))
                                    continue;

                                TreeList_ResponseStatus.AppendNode(new object[] { subField.Name, subField.Value }, parent_Node3);
                            }
                        }
                    }

                    parent_Node2.ExpandAll();

                    break;
                }

                // end unbound load
                TreeList_ResponseStatus.EndUnboundLoad();
                
            }
            catch (Exception error)
            {
                m_Logger.Error(error);
                Common.Dialog_Exception.ShowDialog(this, error, false);
            }
        }

        private void getScreenTexts()
        {
            this.Text = Translate.GetScreenText(this.Text);
            simpleButton_OK.Text = Translate.GetScreenText(simpleButton_OK.Text);

            foreach (TreeListColumn column in TreeList_ResponseStatus.Columns)
            {
                // Each caption is used as the lookup key for its translated text.
                column.Caption = Translate.GetScreenText(column.Caption);
            }

        }

    }
}
