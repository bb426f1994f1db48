/*
 * Builds the panel content of a dialog that asks for a menu name, an optional menu image, and a
 * message category and message picked from lookup tables. The caller sets the properties first,
 * and OnShown then fills both combo boxes and copies the stored name and image into the text
 * boxes. The category list is filled before the message list, because the message table is looked
 * up by the category id. Selection handlers write the chosen ids back into MessageCategoryId and
 * MessageId as the user changes them. ValidateInput accepts the dialog only with a non-blank name,
 * which it copies into MenuName.
 */
namespace KeyboardDesigner.UI.Prompts
{
	using KeyboardDesigner.BL;
	using KeyboardDesigner.BL.KDUtilities;
	using KeyboardDesigner.BL.Language;
	using KeyboardDesigner.UI.Forms;
	using System;
	using System.Collections.Generic;
	using System.ComponentModel;
	using System.Drawing;
	using System.Linq;
	using System.Windows.Forms;

	internal class CreateMenu : BaseCustomDialog
	{
		#region Private Members

		/// <summary>
		/// Starts at 0, the id of the "undefined" entry that populateMessage always adds, so an
		/// unset id selects that entry.
		/// </summary>
		private int _messageId;
		/// <summary>
		/// Decides whether buttonBrowse_Click opens the media selector or a plain file picker.
		/// </summary>
		private readonly Boolean usesMedia;
		private readonly Boolean messages;

		#endregion

		#region Properties

		/// <summary>
		/// A name set before the dialog is shown is copied into the name box by OnShown, and
		/// ValidateInput overwrites it with the box's text.
		/// </summary>
		public string MenuName
		{
			get { return _menuName; }
			set { _menuName = value; }
		}

		/// <summary>
		/// Written only on the media selector path; buttonClear_Click leaves it unchanged.
		/// </summary>
		public string MediaID
		{
			get { return _mediaId; }
			set { _mediaId = value; }
		}

		public string MenuImage
		{
			get { return _menuImage; }
			set
			{
				// A null value is stored but leaves the text box showing its previous name.
				if (value != null)
				{
					// The box shows the form returned by Utils.FilterFileName, while the field
					// below keeps the value as given.
					this.textImage.Text = Utils.FilterFileName(value);
				}

				_menuImage = value;
			}
		}

		/// <summary>
		/// Write-only; hides or shows the label and the panel holding the image box and both
		/// buttons together.
		/// </summary>
		public bool MenuImageInputVisible
		{
			set { this.panelMenuImage.Visible = this.labelMenuImage.Visible = value; }
		}

		/// <summary>
		/// Names the message table that populateMessage reads and is rewritten whenever the
		/// category selection changes.
		/// </summary>
		public int MessageCategoryId
		{
			get { return _messageCategoryId; }
			set { _messageCategoryId = value; }
		}

		public int MessageId
		{
			get { return _messageId; }
			set { _messageId = value; }
		}

		#endregion

		#region Ctor

		/// <summary>
		/// The constructor subscribes to the static LanguageManager.LanguageChanged event, and
		/// Dispose removes that handler again.
		/// </summary>
		public CreateMenu(Boolean UsesMedia, bool messages)
		{
			this.InitializeComponent();

			this.usesMedia = UsesMedia;
			this.messages = messages;

			// The lists are only hidden; OnShown still fills them and sets both ids.
			if (!messages)
			{
				labelMessageCategory.Visible = false;
				comboBoxMessageCategory.Visible = false;
				labelMessage.Visible = false;
				comboBoxMessage.Visible = false;
			}

			LanguageManager.LanguageChanged += this.LanguageManager_LanguageChanged;
			// Run once now so the controls are translated before the first language change.
			this.LanguageManager_LanguageChanged(this, new LanguageChangedEventArgs(LanguageManager.CurrentLanguage));
		}

		#endregion

		#region Events

		/// <summary>
		/// The tooltips are set here again after the general translation, replacing the fixed texts
		/// that InitializeComponent gives them.
		/// </summary>
		private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
		{
			LanguageManager.TranslateUserControl(this);
			this.toolTip1.SetToolTip(this.buttonBrowse, LanguageManager.GetScreenText("BROWSE"));
			this.toolTip1.SetToolTip(this.buttonClear, LanguageManager.GetScreenText("CLEAR"));
		}

		/// <summary>
		/// Both paths go through the MenuImage setter, so the image box is refreshed as well.
		/// </summary>
		private void buttonBrowse_Click(object sender, EventArgs e)
		{
			if (this.usesMedia)
			{
				try
				{
					using (var media = new FormMediaSelector())
					{
						if (media.ShowDialog(this) == DialogResult.OK)
						{
							this.MenuImage = media.Filename;
							this.MediaID = media.MediaID;
						}
					}
				}
				catch (ApplicationException ex)
				{
					// Only ApplicationException is caught and shown; any other exception from the
					// selector propagates.
					MessageBox.Show(ex.Message, "Information", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
				}
			}
			else
			{
				// A file picked here has no media id, so MediaID keeps whatever it held.
				var result = Utils.GetFileName(KDGlobal.ImageFileFilter);

				// Cancelling the picker leaves the current image untouched.
				if (result.Success) { this.MenuImage = result.ReturnObject; }
			}
		}

		/// <summary>
		/// Both values are written directly, bypassing the MenuImage setter, so
		/// Utils.FilterFileName is not applied and MediaID keeps its value.
		/// </summary>
		private void buttonClear_Click(object sender, EventArgs e)
		{
			this.textImage.Text = string.Empty;
			_menuImage = string.Empty;
		}

		#endregion

		#region BaseCustomDialog Overrides

		/// <summary>
		/// Nothing to release here; the event handler is removed in Dispose.
		/// </summary>
		public override void DisposeDialog(bool disposing)
		{
		}

		/// <summary>
		/// The control itself is the content the host dialog shows.
		/// </summary>
		public override Control GetDialog()
		{
			return this;
		}

		/// <summary>
		/// On a blank name this returns a failed result with a message key and focuses the name
		/// box, without calling OnDialogValidated.
		/// </summary>
		public override LoadResult<string> ValidateInput()
		{
			this.OnValidateDialog();

			// A name of only spaces is rejected, but an accepted name is stored untrimmed.
			if (textName.Text.Trim().Length < 1)
			{
				textName.Focus();
				return new LoadResult<string>(false, "MENU NAME CAN NOT BE BLANK", string.Empty);
			}

			this._menuName = this.textName.Text;
			return this.OnDialogValidated();
		}

		public override Control GetDefaultControl()
		{
			return this.textName;
		}

		/// <summary>
		/// Cancelling always succeeds, with an empty message.
		/// </summary>
		public override LoadResult<string> OnCancel()
		{
			return new LoadResult<string>(true, string.Empty);
		}

		protected override void OnShown(CustomDialog host)
		{
			// Categories first: selecting one can change MessageCategoryId, which populateMessage
			// reads to pick its table.
			this.populateMessageCategory();
			// If binding and selecting the category raised no selection change, the category
			// handler did not run, so this call makes sure the message list is built.
			this.populateMessage();
			this.textName.Text = this._menuName;
			// Unlike the MenuImage setter, this shows the stored value without filtering.
			this.textImage.Text = this._menuImage;
			this.textName.Focus();
		}

		#endregion

		#region Internal helper methods

		/// <summary>
		/// Id is bound as the combo box value and DisplayName as the shown text.
		/// </summary>
		private class Item
		{
			public Item(Int32 Id, String Name)
			{
				this.Id = Id;
				this.Name = Name;
				// Built once here, e.g. Id 5 and Name "Foo" give "5: Foo"; later changes to Id or
				// Name do not update it.
				this.DisplayName = Id + ": " + Name;
			}

			public Int32 Id { get; set; }

			public String Name { get; set; }

			public String DisplayName { get; private set; }
		}

		private void populateMessageCategory()
		{
			// Detached while the list is rebound, because binding a DataSource can raise
			// SelectedIndexChanged and would overwrite MessageCategoryId before the saved value is
			// looked up below.
			this.comboBoxMessageCategory.SelectedIndexChanged -= this.comboBoxMessageCategory_SelectedIndexChanged;
			var messageCategoryItems = new List<Item>();

			// With no "msgn" table the list stays empty, no item is selected and MessageCategoryId
			// keeps its value.
			var messageCategoryTable = Tables.GetTable("msgn");
			if (messageCategoryTable != null)
			{
				foreach (TableItem i in messageCategoryTable)
				{
					messageCategoryItems.Add(new Item((Int32)i.ID, i.Value));
				}
			}

			// The combo box shows the items sorted by Id, not in table order.
			var bindingList = new BindingList<Item>(messageCategoryItems.OrderBy(x => x.Id).ToList());

			this.comboBoxMessageCategory.ValueMember = "Id";
			this.comboBoxMessageCategory.DisplayMember = "DisplayName";
			this.comboBoxMessageCategory.DataSource = bindingList;
			// Reattached before selecting, so a change of selection reloads the message list for
			// the chosen category.
			this.comboBoxMessageCategory.SelectedIndexChanged += this.comboBoxMessageCategory_SelectedIndexChanged;

			// The binding list holds these same Item instances, only reordered, so assigning one
			// as SelectedItem matches by reference.
			Item selectedItem = messageCategoryItems.Where(i => i.Id == this.MessageCategoryId).FirstOrDefault();

			if (selectedItem != null)
			{
				// The category handler is attached by now, so a change of selection here also
				// updates MessageCategoryId and rebuilds the message list.
				this.comboBoxMessageCategory.SelectedItem = selectedItem;
				return;
			}

			// look for the default category
			selectedItem = messageCategoryItems.Where(i => i.Id == 34).FirstOrDefault();

			// 34 is also the initial value of _messageCategoryId, so a fresh dialog lands here
			// only when the "msgn" table has no category 34.
			if (selectedItem != null)	// default was found, use it as the selected value
			{
				this.comboBoxMessageCategory.SelectedItem = selectedItem;
				return;
			}

			if (messageCategoryItems.Count() > 0)	// just use the 1st item
			{
				// This is the first item in table order, which need not be the lowest Id shown at
				// the top.
				this.comboBoxMessageCategory.SelectedItem = messageCategoryItems[0];
			}
		}

		/// <summary>
		/// For example, with MessageId 7 and no entry 7 in "msg_34", the "undefined" entry is
		/// selected and MessageId becomes 0.
		/// </summary>
		private void populateMessage()
		{
			// Detached so rebinding cannot write MessageId before the saved id is looked up.
			this.comboBoxMessage.SelectedIndexChanged -= this.comboBoxMessage_SelectedIndexChanged;
			// Clears the old selection before the list is rebound to the new category's items.
			this.comboBoxMessage.SelectedItem = null;

			var messageItems = new List<Item>();

			// create message table list and add undefined value
			messageItems.Add(new Item(0, "undefined"));

			// Each category has its own table, e.g. category 34 reads "msg_34".
			var messagesTable = Tables.GetTable("msg_" + this.MessageCategoryId);

			if (messagesTable != null)
			{
				foreach (TableItem i in messagesTable)
				{
					messageItems.Add(new Item((Int32)i.ID, i.Value));
				}
			}

			// The "undefined" entry with Id 0 sorts ahead of any positive ids.
			var bindingList = new BindingList<Item>(messageItems.OrderBy(x => x.Id).ToList());

			this.comboBoxMessage.ValueMember = "Id";
			this.comboBoxMessage.DisplayMember = "DisplayName";
			this.comboBoxMessage.DataSource = bindingList;
			this.comboBoxMessage.SelectedIndexChanged += this.comboBoxMessage_SelectedIndexChanged;

			// If the table holds the same id more than once, the first one in table order is
			// chosen.
			var selectedItem = messageItems.Where(i => i.Id == this.MessageId).FirstOrDefault();

			if (selectedItem != null)
			{
				this.comboBoxMessage.SelectedItem = selectedItem;
				return;
			}

			// otherwise, zero out the message id
			this.comboBoxMessage.SelectedItem = messageItems[0];
			// Called by hand because the handler is what writes MessageId, and the event is
			// detached or may not fire if index 0 was already selected; this forces MessageId to
			// 0.
			this.comboBoxMessage_SelectedIndexChanged(null, null);
		}

		/// <summary>
		/// Changing the category keeps MessageId when the new table also contains that id and
		/// otherwise resets it to 0.
		/// </summary>
		private void comboBoxMessageCategory_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.MessageCategoryId = ((Item)comboBoxMessageCategory.SelectedItem).Id;
			this.populateMessage();
		}

		/// <summary>
		/// Keeps MessageId in step with the visible message selection.
		/// </summary>
		private void comboBoxMessage_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.MessageId = ((Item)comboBoxMessage.SelectedItem).Id;
		}

		#endregion

		#region Component Designer generated code

		private string _menuName = "";
		private string _menuImage = "";
		private string _mediaId = "";
		/// <summary>
		/// The same 34 that populateMessageCategory falls back to when the saved category is not in
		/// the table.
		/// </summary>
		private int _messageCategoryId = 34;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.ToolTip toolTip1;
		private System.Windows.Forms.TableLayoutPanel tableLayoutPanel2;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label labelMenuImage;
		private System.Windows.Forms.TextBox textName;
		private System.Windows.Forms.FlowLayoutPanel panelMenuImage;
		private System.Windows.Forms.TextBox textImage;
		private KeyboardDesigner.UI.Ribbon.RibbonButton buttonBrowse;
		private KeyboardDesigner.UI.Ribbon.RibbonButton buttonClear;
		private Label labelMessage;
		private Label labelMessageCategory;
		private ComboBox comboBoxMessageCategory;
		private ComboBox comboBoxMessage;

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Unsubscribing from the static event lets the language manager stop calling a
			// disposed control.
			if (disposing)
			{
				LanguageManager.LanguageChanged -= this.LanguageManager_LanguageChanged;
			}
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
			this.buttonBrowse = new KeyboardDesigner.UI.Ribbon.RibbonButton();
			this.buttonClear = new KeyboardDesigner.UI.Ribbon.RibbonButton();
			this.tableLayoutPanel2 = new System.Windows.Forms.TableLayoutPanel();
			this.labelMessage = new System.Windows.Forms.Label();
			this.labelMessageCategory = new System.Windows.Forms.Label();
			this.label1 = new System.Windows.Forms.Label();
			this.labelMenuImage = new System.Windows.Forms.Label();
			this.textName = new System.Windows.Forms.TextBox();
			this.panelMenuImage = new System.Windows.Forms.FlowLayoutPanel();
			this.textImage = new System.Windows.Forms.TextBox();
			this.comboBoxMessageCategory = new System.Windows.Forms.ComboBox();
			this.comboBoxMessage = new System.Windows.Forms.ComboBox();
			this.tableLayoutPanel2.SuspendLayout();
			this.panelMenuImage.SuspendLayout();
			this.SuspendLayout();
			// 
			// buttonBrowse
			// 
			this.buttonBrowse.BackColor = System.Drawing.Color.Transparent;
			this.buttonBrowse.BaseColor = System.Drawing.SystemColors.Control;
			this.buttonBrowse.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
			this.buttonBrowse.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
			this.buttonBrowse.CornerRadius = 3;
			this.buttonBrowse.DialogResult = System.Windows.Forms.DialogResult.None;
			this.buttonBrowse.Image = null;
			this.buttonBrowse.Location = new System.Drawing.Point(240, 4);
			this.buttonBrowse.Margin = new System.Windows.Forms.Padding(4);
			this.buttonBrowse.MinimumSize = new System.Drawing.Size(29, 27);
			this.buttonBrowse.Name = "buttonBrowse";
			this.buttonBrowse.RoundButton = false;
			this.buttonBrowse.Size = new System.Drawing.Size(29, 27);
			this.buttonBrowse.TabIndex = 1;
			this.buttonBrowse.Text = "...";
			this.toolTip1.SetToolTip(this.buttonBrowse, "BROWSE...");
			this.buttonBrowse.Click += new System.EventHandler(this.buttonBrowse_Click);
			// 
			// buttonClear
			// 
			this.buttonClear.BackColor = System.Drawing.Color.Transparent;
			this.buttonClear.BaseColor = System.Drawing.SystemColors.Control;
			this.buttonClear.BaseDownColor = System.Drawing.SystemColors.ControlDarkDark;
			this.buttonClear.BaseHighlightColor = System.Drawing.SystemColors.ControlLightLight;
			this.buttonClear.CornerRadius = 3;
			this.buttonClear.DialogResult = System.Windows.Forms.DialogResult.None;
			this.buttonClear.Image = null;
			this.buttonClear.Location = new System.Drawing.Point(277, 4);
			this.buttonClear.Margin = new System.Windows.Forms.Padding(4);
			this.buttonClear.MinimumSize = new System.Drawing.Size(29, 27);
			this.buttonClear.Name = "buttonClear";
			this.buttonClear.RoundButton = false;
			this.buttonClear.Size = new System.Drawing.Size(29, 27);
			this.buttonClear.TabIndex = 2;
			this.buttonClear.Text = "X";
			this.toolTip1.SetToolTip(this.buttonClear, "CLEAR");
			this.buttonClear.Click += new System.EventHandler(this.buttonClear_Click);
			// 
			// tableLayoutPanel2
			// 
			this.tableLayoutPanel2.AutoSize = true;
			this.tableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.tableLayoutPanel2.ColumnCount = 2;
			this.tableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
			this.tableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
			this.tableLayoutPanel2.Controls.Add(this.labelMessage, 0, 3);
			this.tableLayoutPanel2.Controls.Add(this.labelMessageCategory, 0, 2);
			this.tableLayoutPanel2.Controls.Add(this.label1, 0, 0);
			this.tableLayoutPanel2.Controls.Add(this.labelMenuImage, 0, 1);
			this.tableLayoutPanel2.Controls.Add(this.textName, 1, 0);
			this.tableLayoutPanel2.Controls.Add(this.panelMenuImage, 1, 1);
			this.tableLayoutPanel2.Controls.Add(this.comboBoxMessageCategory, 1, 2);
			this.tableLayoutPanel2.Controls.Add(this.comboBoxMessage, 1, 3);
			this.tableLayoutPanel2.Location = new System.Drawing.Point(0, 0);
			this.tableLayoutPanel2.Margin = new System.Windows.Forms.Padding(0);
			this.tableLayoutPanel2.Name = "tableLayoutPanel2";
			this.tableLayoutPanel2.RowCount = 4;
			this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
			this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
			this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
			this.tableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
			this.tableLayoutPanel2.Size = new System.Drawing.Size(447, 128);
			this.tableLayoutPanel2.TabIndex = 0;
			// 
			// labelMessage
			// 
			this.labelMessage.AutoSize = true;
			this.labelMessage.Location = new System.Drawing.Point(4, 107);
			this.labelMessage.Margin = new System.Windows.Forms.Padding(4, 10, 4, 4);
			this.labelMessage.Name = "labelMessage";
			this.labelMessage.Size = new System.Drawing.Size(65, 17);
			this.labelMessage.TabIndex = 6;
			this.labelMessage.Text = "Message";
			// 
			// labelMessageCategory
			// 
			this.labelMessageCategory.AutoSize = true;
			this.labelMessageCategory.Location = new System.Drawing.Point(4, 76);
			this.labelMessageCategory.Margin = new System.Windows.Forms.Padding(4, 10, 4, 4);
			this.labelMessageCategory.Name = "labelMessageCategory";
			this.labelMessageCategory.Size = new System.Drawing.Size(126, 17);
			this.labelMessageCategory.TabIndex = 4;
			this.labelMessageCategory.Text = "Message Category";
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Location = new System.Drawing.Point(4, 10);
			this.label1.Margin = new System.Windows.Forms.Padding(4, 10, 4, 4);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(47, 17);
			this.label1.TabIndex = 0;
			this.label1.Text = "NAME";
			// 
			// labelMenuImage
			// 
			this.labelMenuImage.AutoSize = true;
			this.labelMenuImage.Location = new System.Drawing.Point(4, 41);
			this.labelMenuImage.Margin = new System.Windows.Forms.Padding(4, 10, 4, 4);
			this.labelMenuImage.Name = "labelMenuImage";
			this.labelMenuImage.Size = new System.Drawing.Size(95, 17);
			this.labelMenuImage.TabIndex = 2;
			this.labelMenuImage.Text = "MENU IMAGE";
			// 
			// textName
			// 
			this.textName.Dock = System.Windows.Forms.DockStyle.Fill;
			this.textName.Location = new System.Drawing.Point(138, 4);
			this.textName.Margin = new System.Windows.Forms.Padding(4);
			this.textName.Name = "textName";
			this.textName.Size = new System.Drawing.Size(305, 22);
			this.textName.TabIndex = 1;
			// 
			// panelMenuImage
			// 
			this.panelMenuImage.AutoSize = true;
			this.panelMenuImage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.panelMenuImage.Controls.Add(this.textImage);
			this.panelMenuImage.Controls.Add(this.buttonBrowse);
			this.panelMenuImage.Controls.Add(this.buttonClear);
			this.panelMenuImage.Location = new System.Drawing.Point(134, 31);
			this.panelMenuImage.Margin = new System.Windows.Forms.Padding(0);
			this.panelMenuImage.Name = "panelMenuImage";
			this.panelMenuImage.Size = new System.Drawing.Size(310, 35);
			this.panelMenuImage.TabIndex = 3;
			// 
			// textImage
			// 
			this.textImage.Enabled = false;
			this.textImage.Location = new System.Drawing.Point(4, 5);
			this.textImage.Margin = new System.Windows.Forms.Padding(4, 5, 4, 4);
			this.textImage.Name = "textImage";
			this.textImage.Size = new System.Drawing.Size(228, 22);
			this.textImage.TabIndex = 0;
			// 
			// comboBoxMessageCategory
			// 
			this.comboBoxMessageCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboBoxMessageCategory.FormattingEnabled = true;
			this.comboBoxMessageCategory.Location = new System.Drawing.Point(137, 69);
			this.comboBoxMessageCategory.Name = "comboBoxMessageCategory";
			this.comboBoxMessageCategory.Size = new System.Drawing.Size(303, 24);
			this.comboBoxMessageCategory.TabIndex = 5;
			// 
			// comboBoxMessage
			// 
			this.comboBoxMessage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboBoxMessage.FormattingEnabled = true;
			this.comboBoxMessage.Location = new System.Drawing.Point(137, 100);
			this.comboBoxMessage.Name = "comboBoxMessage";
			this.comboBoxMessage.Size = new System.Drawing.Size(303, 24);
			this.comboBoxMessage.TabIndex = 7;
			// 
			// CreateMenu
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(8F, 16F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.AutoSize = true;
			this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.Controls.Add(this.tableLayoutPanel2);
			this.Margin = new System.Windows.Forms.Padding(4);
			this.Name = "CreateMenu";
			this.Size = new System.Drawing.Size(447, 128);
			this.tableLayoutPanel2.ResumeLayout(false);
			this.tableLayoutPanel2.PerformLayout();
			this.panelMenuImage.ResumeLayout(false);
			this.panelMenuImage.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();

		}

		#endregion
	}
}
