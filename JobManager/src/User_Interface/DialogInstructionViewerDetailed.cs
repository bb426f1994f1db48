/*
 * Shows one instruction's stored driver exchange as a read-only tree. The instruction constructor
 * opens the batch's driver log stream, deserializes the stored response, meta data and sent
 * fields, and hands them to GetResults. GetResults builds header nodes with child rows and gathers
 * record log text into the log memo. Header rows carry the STR_HEADER tag: the cell-style handler
 * paints them, and the double-click handler skips them, opening only value rows in a log viewer.
 * Captions are translated last.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using DevExpress.XtraTreeList;
using DevExpress.XtraTreeList.Nodes;
using JobManager.DB;
using Driver_Adapter;
using GalleNix;
using System.Windows.Forms;
using System.ComponentModel;
using Localisation;

namespace JobManager.User_Interface
{
    /// <summary>
    /// Form that displays the response from the driver
    /// </summary>
    public partial class DialogInstructionViewerDetailed : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Tag that marks section nodes. NodeCellStyle and DoubleClick compare node tags against
        /// it, so any node appended with this tag is drawn bold on blue and is not opened on
        /// double-click.
        /// </summary>
        private const string STR_HEADER = "HEADER";

        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(DialogInstructionViewerDetailed));

        /// <summary>
        /// Default constructor
        /// </summary>
        public DialogInstructionViewerDetailed()
        {
            // Must run before GetResults, which the instruction constructor calls after chaining
            // to this one.
            InitializeComponent();
        }

        /// <summary>
        /// Displays a response with a header
        /// </summary>
        /// <param name="instruction">Instruction with response to display</param>
        public DialogInstructionViewerDetailed(INSTRUCTION instruction): this()
        {
            // The three reads run between openStream and closeStream for the same batch ID, and
            // closeStream runs even if a read or cast throws. Such an exception still leaves the
            // constructor, because only GetResults catches its own errors.
            try
            {
                // Open the Driver Log file
                Common.openStream(instruction.BATCH.ID);

                // Read response
                var response = (Response)GalleNix.Common.DeserializeObject(Common.readResponse(instruction, false));

                // Read meta
                var metaData = (List<Field>)GalleNix.Common.DeserializeObject(Common.readMeta(instruction, false));

                // Read original data sent
                var fields = (BindingList<Field>)GalleNix.Common.DeserializeObject(Common.readFields(instruction, false));

                // Display the results
                this.GetResults(response, fields, metaData);

                // Then get the translation
                this.getScreenTexts();
            }
            finally
            {
                // Close the Driver Log file
                Common.closeStream(instruction.BATCH.ID);
            }
        }

        private void TreeList_ResponseStatus_CompareNodeValues(object sender, CompareNodeValuesEventArgs e)
        {
            //We don't want to allow sorting on the top levels so get the node at level 0 and 
            //set sort result so nothing changes.
            var tree = sender as TreeList;
            // Returning 0 whenever the first node is top-level keeps the sections in insertion
            // order (Meta Data, Data Sent, Status, Response Records) despite the ascending sort
            // set after loading. This only applies while some node is focused.
            if (tree.FocusedNode != null && e.Node1.Level == 0)
            {
                e.Result = 0;
            }
        }

        private void TreeList_ResponseStatus_NodeCellStyle(object sender, GetCustomNodeCellStyleEventArgs e)
        {
            // Untagged nodes give a null tag, which never equals STR_HEADER, so they keep the
            // default appearance.
            if ((string)e.Node.Tag == STR_HEADER)
            {
                // Keeps the current font family but forces 12pt bold.
                e.Appearance.Font = new Font(e.Appearance.Font.FontFamily, 12F, FontStyle.Bold);
                e.Appearance.BackColor = Color.SteelBlue;
                e.Appearance.ForeColor = Color.White;
            }
        }

        private void TreeList_ResponseStatus_DoubleClick(object sender, EventArgs e)
        {
            // Show the clicked message
            TreeListNode node = TreeList_ResponseStatus.FocusedNode;

            // Show dialog, setting the text from the node
            if (node != null)
            {
                if ((string)node.Tag != STR_HEADER)
                {
                    using (DialogLogViewer dialog = new DialogLogViewer())
                    {
                        // Passes the Value column's raw value and the Name column's display text
                        // to the viewer.
                        dialog.ShowDialog(this, (string)node.GetValue(1), node.GetDisplayText(0));
                    }
                }
            }
        }

        private void GetResults(Response response, BindingList<Field> fields, List<Field> metaData)
        {
            try
            {
                TreeList_ResponseStatus.Nodes.Clear();
                // Nodes appended after BeginUnboundLoad are committed together at EndUnboundLoad
                // below.
                TreeList_ResponseStatus.BeginUnboundLoad();

                if (metaData != null)
                {
                    // A parent of -1 makes this a root node; the third argument is the tag.
                    var metaDataNode = TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Meta Data") }, -1, STR_HEADER);

                    foreach (var metaItem in metaData)
                    {
                        // Meta names are upper-cased invariantly, for example "job_id" becomes
                        // "JOB_ID".
                        this.TreeList_ResponseStatus.AppendNode(new object[] { metaItem.Name.ToUpperInvariant(), metaItem.Value }, metaDataNode);
                    }
                    metaDataNode.ExpandAll();
                }

                // Built even without a response. A null fields list throws in the loop and lands
                // in the catch block, leaving the tree partly filled.
                var instructionNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Data Sent") }, -1, STR_HEADER);

                foreach (var field in fields)
                {
                    this.TreeList_ResponseStatus.AppendNode(new object[] { field.Name, field.Value }, instructionNode);
                }

                // Added even when response is null, in which case it stays empty.
                var statusNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Status") }, -1, STR_HEADER);

                if (response != null)
                {
                    foreach (var responseInstruction in response.InstructionStatus.Fields)
                    {
                        this.TreeList_ResponseStatus.AppendNode(new object[] { responseInstruction.FormattedName, responseInstruction.Value }, statusNode);
                    }

                    // Exists only when a response is present, which is why its expansion also sits
                    // inside this block.
                    var responseNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Response Records") }, -1, STR_HEADER);

                    foreach (var record in response.Records)
                    {
                        var recordNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Record") }, responseNode, STR_HEADER);
                        var recordStatusNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Status") }, recordNode, STR_HEADER);

                        foreach (var recordField in record.Fields)
                        {
                            // Log fields are matched case-insensitively and go to the memo instead
                            // of the tree.
                            if (recordField.Name.ToLowerInvariant() != "record_log_data")
                            {
                                TreeListNode recordStatusSubNode = this.TreeList_ResponseStatus.AppendNode(new object[] { recordField.FormattedName, recordField.Value }, recordStatusNode);

                                foreach (var subField in recordField.SubFields)
                                {
                                    this.TreeList_ResponseStatus.AppendNode(new object[] { subField.Name, subField.Value }, recordStatusSubNode);
                                }
                            }
                            else
                            {
                                if (string.IsNullOrEmpty(this.MemoEdit_Log.Text))
                                {
                                    // The first value fills an empty memo as is, even if that
                                    // value is itself empty.
                                    this.MemoEdit_Log.Text = recordField.Value;
                                }
                                else if (!string.IsNullOrEmpty(recordField.Value))
                                {
                                    // Later non-empty values are separated by a blank line: "A"
                                    // followed by "B" gives "A", two newlines, then "B".
                                    this.MemoEdit_Log.Text += string.Format("{0}{0}{1}", Environment.NewLine, recordField.Value);
                                }
                            }
                        }

                        // The Return Data header appears only for records that carry payload
                        // fields.
                        if (record.PayloadFields.Count > 0)
                        {
                            var recordPayloadNode = this.TreeList_ResponseStatus.AppendNode(new object[] { Translate.GetScreenText("Return Data") }, recordNode, STR_HEADER);

                            foreach (var recordPayloadField in record.PayloadFields)
                            {
                                this.TreeList_ResponseStatus.AppendNode(new object[] { recordPayloadField.Name, recordPayloadField.Value }, recordPayloadNode);
                            }
                        }
                    }
                    // Meta data was expanded when it was built. These three sections are expanded
                    // only when a response exists.
                    instructionNode.ExpandAll();
                    statusNode.ExpandAll();
                    responseNode.ExpandAll();
                }

                this.TreeList_ResponseStatus.EndUnboundLoad();
                // Sorts child rows by name. Top-level sections keep their order through
                // CompareNodeValues.
                this.TreeList_ResponseStatus.Columns[0].SortIndex = 0;
                this.TreeList_ResponseStatus.Columns[0].SortOrder = SortOrder.Ascending;
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                // The error is logged and shown, and the dialog still opens with whatever nodes
                // were built before the failure.
                Common.Dialog_Exception.ShowDialog(ex, false, false);
            }
        }

        /// <summary>
        /// The instruction constructor calls this after GetResults. Section headers were already
        /// translated as they were created, so here only the form title, button text and column
        /// captions are translated.
        /// </summary>
        private void getScreenTexts()
        {
            this.Text = Translate.GetScreenText(this.Text);
            this.simpleButton_OK.Text = Translate.GetScreenText(this.simpleButton_OK.Text);

            foreach (DevExpress.XtraTreeList.Columns.TreeListColumn column in this.TreeList_ResponseStatus.Columns)
            {
                column.Caption = Translate.GetScreenText(column.Caption);
            }
        }
    }
}
