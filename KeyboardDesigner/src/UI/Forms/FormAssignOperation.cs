/*
 * Holds two dialogs built wholly in code. FormAssignOperation lists a "no operation" entry and the
 * operations the capability allows, two reference boxes, the key text and, when the capability
 * uses media, a media id; after the dialog closes the caller reads GetOperation, Description,
 * MediaID and MediaFilename. GetOperation builds a new OperationData from the controls on each
 * call, and Description falls back to the names its references resolve to. FormMediaSelector lists
 * the files of the images folder and sets Filename and MediaID as it closes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.UI.Forms
{
    /// <summary>
    /// Assigns an operation to a key: one of the operations the capability allows, its two
    /// references and the key text (and media, when the capability uses media).
    /// </summary>
    internal class FormAssignOperation : Form
    {
        private readonly OperationData _original;
        /// <summary>
        /// DropDownList means SelectedItem is always one of the OperationItem entries added below.
        /// </summary>
        private readonly ComboBox comboOperation = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 300 };
        private readonly NumericUpDown numericReference1 = new NumericUpDown { Maximum = 999999, Width = 120 };
        private readonly NumericUpDown numericReference2 = new NumericUpDown { Maximum = 999999, Width = 120 };
        private readonly TextBox textDescription = new TextBox { Width = 300 };
        private readonly TextBox textMedia = new TextBox { Width = 300 };

        public FormAssignOperation(IKeyboard keyboard, OperationData operation, string text, string mediaId, string backgroundImage)
        {
            _original = operation;
            // The dialog never changes MediaFilename; it returns the background image given here.
            MediaFilename = backgroundImage;
            Text = LanguageManager.GetScreenText("ASSIGN OPERATION");
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MinimizeBox = MaximizeBox = false;
            StartPosition = FormStartPosition.CenterParent;
            AutoSize = true;
            AutoSizeMode = AutoSizeMode.GrowAndShrink;

            // Index 0 is the no-operation entry, the fallback selection.
            comboOperation.Items.Add(new OperationItem(null));
            if (keyboard != null && keyboard.Capability != null && keyboard.Capability.OperationsAllowed != null)
            {
                foreach (OperationDetails details in keyboard.Capability.OperationsAllowed)
                {
                    int index = comboOperation.Items.Add(new OperationItem(details));
                    // If several allowed operations share the ID, the last one stays selected.
                    if (operation != null && details.OperationID == operation.OperationID)
                        comboOperation.SelectedIndex = index;
                }
            }
            // A null operation, or one the capability does not allow, selects no operation.
            if (comboOperation.SelectedIndex < 0)
                comboOperation.SelectedIndex = 0;
            if (operation != null)
            {
                // Reference IDs are clamped to 0..999999 and a missing reference shows 0; an ID of
                // 1234567 shows 999999.
                numericReference1.Value = Math.Max(0, Math.Min(numericReference1.Maximum, operation.Reference1 == null ? 0 : operation.Reference1.ID));
                numericReference2.Value = Math.Max(0, Math.Min(numericReference2.Maximum, operation.Reference2 == null ? 0 : operation.Reference2.ID));
            }
            textDescription.Text = text;
            textMedia.Text = mediaId;

            TableLayoutPanel table = new TableLayoutPanel { ColumnCount = 2, AutoSize = true, Padding = new Padding(10), Dock = DockStyle.Fill };
            AddRow(table, "OPERATION", comboOperation);
            AddRow(table, "REFERENCE 1", numericReference1);
            AddRow(table, "REFERENCE 2", numericReference2);
            AddRow(table, "DESCRIPTION", textDescription);
            // Without media the row is not shown, yet MediaID still returns the mediaId passed in.
            if (keyboard != null && keyboard.Capability != null && keyboard.Capability.UsesMedia)
                AddRow(table, "MEDIA ID", textMedia);
            Button ok = new Button { Text = LanguageManager.GetScreenText("OK"), DialogResult = DialogResult.OK };
            Button cancel = new Button { Text = LanguageManager.GetScreenText("CANCEL"), DialogResult = DialogResult.Cancel };
            FlowLayoutPanel buttons = new FlowLayoutPanel { AutoSize = true, FlowDirection = FlowDirection.RightToLeft, Dock = DockStyle.Fill };
            buttons.Controls.Add(cancel);
            buttons.Controls.Add(ok);
            // The buttons go on the row after the last AddRow, spanning both columns.
            table.Controls.Add(buttons, 0, table.RowCount);
            table.SetColumnSpan(buttons, 2);
            Controls.Add(table);
            AcceptButton = ok;
            CancelButton = cancel;
        }

        private static void AddRow(TableLayoutPanel table, string label, Control control)
        {
            table.Controls.Add(new Label { Text = LanguageManager.GetScreenText(label), AutoSize = true, Anchor = AnchorStyles.Left }, 0, table.RowCount);
            table.Controls.Add(control, 1, table.RowCount);
            // Rows are counted here, so each AddRow puts its label and control on a new row.
            table.RowCount++;
        }

        /// <summary>The key's text: as typed or, left blank, the name of the product or department its references find (the
        /// designer gives this text to the product in the assignment pane and to its other keys, so a blank one cleared its name).</summary>
        public string Description { get { return textDescription.Text.Length > 0 ? textDescription.Text : ReferencedName(GetOperation(false)); } }

        private static string ReferencedName(OperationData data)
        {
            if (data == OperationData.Empty)
                return string.Empty;
            OperationData.SetItemDescription(data.Reference1, ReferenceType.Reference1, data);
            OperationData.SetItemDescription(data.Reference2, ReferenceType.Reference2, data);
            // Reference2's name wins when it is not empty, otherwise Reference1's, otherwise empty
            // text.
            return string.IsNullOrEmpty(data.Reference2.TableItemName) ? data.Reference1.TableItemName ?? string.Empty : data.Reference2.TableItemName;
        }

        public string MediaID { get { return textMedia.Text; } }

        public string MediaFilename { get; private set; }

        /// <summary>The operation chosen, with its references; with original, the operation the dialog opened with.</summary>
        public OperationData GetOperation(bool original)
        {
            // Returns the object passed to the constructor, which can be null.
            if (original)
                return _original;
            OperationDetails details = ((OperationItem)comboOperation.SelectedItem).Details;
            // No operation chosen gives OperationData.Empty rather than null.
            if (details == null)
                return OperationData.Empty;
            OperationData data = new OperationData(details.OperationID);
            data.Reference1 = new TableItem(TypedValue(numericReference1));
            data.Reference2 = new TableItem(TypedValue(numericReference2));
            return data;
        }

        /// <summary>The box's value as typed, within its range: under Mono a NumericUpDown's Value takes no edit from the
        /// first keystroke after its text was set (a reference of one digit stayed 0), so its text is read.</summary>
        private static long TypedValue(NumericUpDown box)
        {
            decimal typed;
            // "42" gives 42, "1500000" is clamped to 999999, "12.7" truncates to 12 and unparsable
            // text falls back to Value.
            return (long)(decimal.TryParse(box.Text, out typed) ? Math.Max(box.Minimum, Math.Min(box.Maximum, typed)) : box.Value);
        }

        private class OperationItem
        {
            public OperationItem(OperationDetails details) { Details = details; }
            public OperationDetails Details { get; private set; }
            public override string ToString()
            {
                // The list shows each operation in its by-operation-ID form.
                return Details == null ? LanguageManager.GetScreenText("NO OPERATION") : Details.ToString(SortType.ByOperationID, 0);
            }
        }
    }

    /// <summary>
    /// Picks a media image for a menu: the images in the designer's Images folder, the file name
    /// without extension serving as media id.
    /// </summary>
    internal class FormMediaSelector : Form
    {
        private readonly ListBox listMedia = new ListBox { Dock = DockStyle.Fill };

        public FormMediaSelector()
        {
            string folder = BL.KDUtilities.Utils.GetPath(BL.KDUtilities.PathDir.IMAGES);
            // Every file in that folder is listed, whatever its type; subfolders are not searched.
            string[] files = System.IO.Directory.GetFiles(folder);
            // With no files the constructor throws, so the caller has to catch
            // ApplicationException.
            if (files.Length < 1)
                throw new ApplicationException(LanguageManager.GetScreenText("NO MEDIA AVAILABLE"));
            Text = LanguageManager.GetScreenText("SELECT MEDIA");
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(360, 300);
            foreach (string file in files)
                listMedia.Items.Add(System.IO.Path.GetFileName(file));
            // Preselecting the first file keeps SelectedItem non-null when the form closes.
            listMedia.SelectedIndex = 0;
            Button ok = new Button { Text = LanguageManager.GetScreenText("OK"), DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
            Controls.Add(listMedia);
            Controls.Add(ok);
            AcceptButton = ok;
            // These are set on every close, whatever the DialogResult.
            FormClosing += (s, e) =>
            {
                Filename = System.IO.Path.Combine(folder, (string)listMedia.SelectedItem);
                MediaID = System.IO.Path.GetFileNameWithoutExtension(Filename);
            };
        }

        public string Filename { get; private set; }

        public string MediaID { get; private set; }
    }
}
