/*
 * A dialog for editing and deleting stationery entries in an XML file of LABELS/STATIONERY
 * elements. EditLabelForm_Load reads the file into a read-only XPath snapshot (nav), fills the
 * sorted combo with entry names and selects the first one. That selection raises
 * SelectedIndexChanged, which reads the entry's values into the text boxes and the numeric fields.
 * The Validating handlers then keep those fields in step with the user's edits, using
 * LabelWidthValid to check the margins. Update and Delete reread the file into an XmlDocument,
 * change it, save it, and call EditLabelForm_Load again to refresh both the combo and nav. Each
 * handler runs its work in a delegate through DynamicInvoke and catches TargetInvocationException
 * to report failures.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Xml;
using System.Xml.XPath;
using System.Windows.Forms;
using System.Reflection;
using System.IO;
using System.Globalization;

namespace LabelDesigner.UI
{
	/// <summary>
	/// Summary description for EditLabelForm.
	/// </summary>
	public class EditLabelForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// Holds the stationery file as of the last EditLabelForm_Load. Selection queries read this
		/// snapshot, so it must be reloaded after every update or delete.
		/// </summary>
		private XPathNavigator nav;
		/// <summary>
		/// Holds the last compiled name query. Only the selection handler writes this field and the
		/// iterator field below, and the iterator holds that query's result.
		/// </summary>
		private XPathExpression expr;
		private XPathNodeIterator iterator;
		private System.Windows.Forms.ComboBox stationeryComboBox;
		private System.Windows.Forms.TextBox rollWidthTextBox;
		private System.Windows.Forms.TextBox heightTextBox;
		private System.Windows.Forms.TextBox widthTextBox;
		private System.Windows.Forms.TextBox gapTextBox;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.GroupBox marginGroupBox;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.TextBox rightMarginTextBox;
		private System.Windows.Forms.TextBox leftMarignTextBox;
		private System.Windows.Forms.Label rightMarginlabel;
		private System.Windows.Forms.Label leftMarginlabel;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label gapLabel;
		private System.Windows.Forms.Label heightLabel;
		private System.Windows.Forms.Label rollWidthlabel;
		private System.Windows.Forms.Label widthLabel;
		private System.Windows.Forms.Label nameLabel;
		private System.Windows.Forms.CheckBox receiptCheckBox;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Button cancelButton;
		private System.Windows.Forms.Button deleteButton;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.ErrorProvider errorProvider1;
		/// <summary>
		/// The stationery file path, chosen by EditLabelForm_Load. Update and Delete read from and
		/// save to this same path.
		/// </summary>
		private string fileName;
		/// <summary>
		/// These fields hold the values last parsed by the Validating handlers and feed
		/// LabelWidthValid. They start at zero, and selecting an entry sets them from the shown values.
		/// </summary>
		private float rollWidth;
		/// <summary>
		/// Written only by LabelWidthValid and the selection handler. No Validating handler parses
		/// it from text, because widthTextBox is disabled.
		/// </summary>
		private float labelWidth;
		private float height;
		private float leftMargin;
		private float rightMargin;
		private float gap;
		private Button tracingImageButton;
		private TextBox tracingImageTextBox;
		private Label tracingImageLabel;
		private Button removeTracingImageButton;
		private ToolTip stationeryToolTip;
		/// <summary>
		/// Supplies the localized strings, the measurement type, the data and image paths, the unit
		/// conversions and the message box option used throughout the form.
		/// </summary>
		private ApplicationData m_ApplicationData;
		private Button updateButton;
		/// <summary>
		/// The name of the entry as it was selected. Update uses it to find the node to replace.
		/// </summary>
		private String oldTitle = "";

		public EditLabelForm(ApplicationData data)
		{
			m_ApplicationData = data;
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
			// Each caption is fetched from LanguageResource, using the designer's English text as
			// the key.
			this.Text = m_ApplicationData.LanguageResource.GetString("Edit/Delete Stationery Label");
            this.receiptCheckBox.Text = this.m_ApplicationData.LanguageResource.GetString("Continuous");
            this.cancelButton.Text = this.m_ApplicationData.LanguageResource.GetString("&Cancel");
		    this.updateButton.Text = this.m_ApplicationData.LanguageResource.GetString("&Update");
		    this.deleteButton.Text = this.m_ApplicationData.LanguageResource.GetString("&Delete");
		    this.nameLabel.Text= m_ApplicationData.LanguageResource.GetString("Stationery Name");
		    this.widthLabel.Text = m_ApplicationData.LanguageResource.GetString("Label Width");
		    this.leftMarginlabel.Text = m_ApplicationData.LanguageResource.GetString("Left");
		    this.rightMarginlabel.Text = m_ApplicationData.LanguageResource.GetString("Right");
            this.marginGroupBox.Text = m_ApplicationData.LanguageResource.GetString("Margin");
		    this.rollWidthlabel.Text = m_ApplicationData.LanguageResource.GetString("Roll Width");
		    this.heightLabel.Text = m_ApplicationData.LanguageResource.GetString("Height");
		    this.gapLabel.Text = m_ApplicationData.LanguageResource.GetString("Gap");
			this.tracingImageLabel.Text = m_ApplicationData.LanguageResource.GetString("Tracing Image");
		    // Only the exact string "imperial" shows inch units; any other value shows mm.
		    if (m_ApplicationData.MeasurementType == "imperial")
		    {
		        // label1 to label6 are the unit suffixes beside the six numeric boxes: label
		        // width, left margin, gap, height, roll width and right margin.
		        this.label1.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
		        this.label2.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
		        this.label3.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
		        this.label4.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
                this.label5.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
                this.label6.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
            }
		    else
		    {
                this.label1.Text = m_ApplicationData.LanguageResource.GetString("mm");
                this.label2.Text = m_ApplicationData.LanguageResource.GetString("mm");
                this.label3.Text = m_ApplicationData.LanguageResource.GetString("mm");
                this.label4.Text = m_ApplicationData.LanguageResource.GetString("mm");
                this.label5.Text = m_ApplicationData.LanguageResource.GetString("mm");
                this.label6.Text = m_ApplicationData.LanguageResource.GetString("mm");
            }
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components was the container passed to errorProvider1 and stationeryToolTip, so
			// disposing it releases both.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Windows Form Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.cancelButton = new System.Windows.Forms.Button();
            this.deleteButton = new System.Windows.Forms.Button();
            this.updateButton = new System.Windows.Forms.Button();
            this.stationeryComboBox = new System.Windows.Forms.ComboBox();
            this.rollWidthTextBox = new System.Windows.Forms.TextBox();
            this.heightTextBox = new System.Windows.Forms.TextBox();
            this.widthTextBox = new System.Windows.Forms.TextBox();
            this.gapTextBox = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.marginGroupBox = new System.Windows.Forms.GroupBox();
            this.label6 = new System.Windows.Forms.Label();
            this.rightMarginTextBox = new System.Windows.Forms.TextBox();
            this.leftMarignTextBox = new System.Windows.Forms.TextBox();
            this.rightMarginlabel = new System.Windows.Forms.Label();
            this.leftMarginlabel = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.gapLabel = new System.Windows.Forms.Label();
            this.heightLabel = new System.Windows.Forms.Label();
            this.rollWidthlabel = new System.Windows.Forms.Label();
            this.widthLabel = new System.Windows.Forms.Label();
            this.nameLabel = new System.Windows.Forms.Label();
            this.receiptCheckBox = new System.Windows.Forms.CheckBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.errorProvider1 = new System.Windows.Forms.ErrorProvider(this.components);
            this.tracingImageButton = new System.Windows.Forms.Button();
            this.tracingImageTextBox = new System.Windows.Forms.TextBox();
            this.tracingImageLabel = new System.Windows.Forms.Label();
            this.removeTracingImageButton = new System.Windows.Forms.Button();
            this.stationeryToolTip = new System.Windows.Forms.ToolTip(this.components);
            this.marginGroupBox.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).BeginInit();
            this.SuspendLayout();
            // 
            // cancelButton
            // 
            this.cancelButton.AutoEllipsis = true;
            this.cancelButton.CausesValidation = false;
            this.cancelButton.Location = new System.Drawing.Point(318, 200);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(75, 23);
            this.cancelButton.TabIndex = 9;
            this.cancelButton.Text = "&Cancel";
            this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
            // 
            // deleteButton
            // 
            this.deleteButton.AutoEllipsis = true;
            this.deleteButton.Location = new System.Drawing.Point(230, 200);
            this.deleteButton.Name = "deleteButton";
            this.deleteButton.Size = new System.Drawing.Size(80, 24);
            this.deleteButton.TabIndex = 8;
            this.deleteButton.Text = "&Delete";
            this.deleteButton.Click += new System.EventHandler(this.deleteButton_Click);
            // 
            // updateButton
            // 
            this.updateButton.AutoEllipsis = true;
            this.updateButton.Location = new System.Drawing.Point(142, 200);
            this.updateButton.Name = "updateButton";
            this.updateButton.Size = new System.Drawing.Size(75, 23);
            this.updateButton.TabIndex = 7;
            this.updateButton.Text = "&Update";
            this.updateButton.Click += new System.EventHandler(this.updateButton_Click);
            // 
            // stationeryComboBox
            // 
            this.stationeryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.stationeryComboBox.Location = new System.Drawing.Point(96, 16);
            this.stationeryComboBox.Name = "stationeryComboBox";
            this.stationeryComboBox.Size = new System.Drawing.Size(263, 21);
            this.stationeryComboBox.Sorted = true;
            this.stationeryComboBox.TabIndex = 0;
            this.stationeryComboBox.SelectedIndexChanged += new System.EventHandler(this.stationeryComboBox_SelectedIndexChanged);
            // 
            // rollWidthTextBox
            // 
            this.rollWidthTextBox.Location = new System.Drawing.Point(96, 48);
            this.rollWidthTextBox.Name = "rollWidthTextBox";
            this.rollWidthTextBox.Size = new System.Drawing.Size(40, 20);
            this.rollWidthTextBox.TabIndex = 1;
            this.rollWidthTextBox.Text = "0.0";
            this.rollWidthTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.rollWidthTextBox_Validating);
            // 
            // heightTextBox
            // 
            this.heightTextBox.Location = new System.Drawing.Point(285, 48);
            this.heightTextBox.Name = "heightTextBox";
            this.heightTextBox.Size = new System.Drawing.Size(40, 20);
            this.heightTextBox.TabIndex = 2;
            this.heightTextBox.Text = "0.0";
            this.heightTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.heightTextBox_Validating);
            // 
            // widthTextBox
            // 
            this.widthTextBox.Enabled = false;
            this.widthTextBox.Location = new System.Drawing.Point(96, 80);
            this.widthTextBox.Name = "widthTextBox";
            this.widthTextBox.Size = new System.Drawing.Size(40, 20);
            this.widthTextBox.TabIndex = 3;
            this.widthTextBox.Text = "0.0";
            this.widthTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.widthTextBox_Validating);
            // 
            // gapTextBox
            // 
            this.gapTextBox.Location = new System.Drawing.Point(285, 80);
            this.gapTextBox.Name = "gapTextBox";
            this.gapTextBox.Size = new System.Drawing.Size(40, 20);
            this.gapTextBox.TabIndex = 4;
            this.gapTextBox.Text = "0.0";
            this.gapTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.gapTextBox_Validating);
            // 
            // label5
            // 
            this.label5.AutoEllipsis = true;
            this.label5.Location = new System.Drawing.Point(144, 48);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(45, 13);
            this.label5.TabIndex = 33;
            this.label5.Text = "mm ";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label1
            // 
            this.label1.AutoEllipsis = true;
            this.label1.Location = new System.Drawing.Point(144, 80);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 32;
            this.label1.Text = "mm ";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // marginGroupBox
            // 
            this.marginGroupBox.Controls.Add(this.label6);
            this.marginGroupBox.Controls.Add(this.rightMarginTextBox);
            this.marginGroupBox.Controls.Add(this.leftMarignTextBox);
            this.marginGroupBox.Controls.Add(this.rightMarginlabel);
            this.marginGroupBox.Controls.Add(this.leftMarginlabel);
            this.marginGroupBox.Controls.Add(this.label2);
            this.marginGroupBox.Location = new System.Drawing.Point(8, 106);
            this.marginGroupBox.Name = "marginGroupBox";
            this.marginGroupBox.Size = new System.Drawing.Size(384, 56);
            this.marginGroupBox.TabIndex = 5;
            this.marginGroupBox.TabStop = false;
            this.marginGroupBox.Text = "Margin";
            // 
            // label6
            // 
            this.label6.AutoEllipsis = true;
            this.label6.Location = new System.Drawing.Point(323, 25);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(45, 13);
            this.label6.TabIndex = 23;
            this.label6.Text = "mm ";
            this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // rightMarginTextBox
            // 
            this.rightMarginTextBox.Location = new System.Drawing.Point(277, 24);
            this.rightMarginTextBox.Name = "rightMarginTextBox";
            this.rightMarginTextBox.Size = new System.Drawing.Size(40, 20);
            this.rightMarginTextBox.TabIndex = 1;
            this.rightMarginTextBox.Text = "0.0";
            this.rightMarginTextBox.TextChanged += new System.EventHandler(this.rightMarginTextBox_TextChanged);
            this.rightMarginTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.rightMarginTextBox_Validating);
            // 
            // leftMarignTextBox
            // 
            this.leftMarignTextBox.Location = new System.Drawing.Point(88, 24);
            this.leftMarignTextBox.Name = "leftMarignTextBox";
            this.leftMarignTextBox.Size = new System.Drawing.Size(40, 20);
            this.leftMarignTextBox.TabIndex = 0;
            this.leftMarignTextBox.Text = "0.0";
            this.leftMarignTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.leftMarignTextBox_Validating);
            // 
            // rightMarginlabel
            // 
            this.rightMarginlabel.AutoEllipsis = true;
            this.rightMarginlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.rightMarginlabel.Location = new System.Drawing.Point(208, 25);
            this.rightMarginlabel.Name = "rightMarginlabel";
            this.rightMarginlabel.Size = new System.Drawing.Size(63, 13);
            this.rightMarginlabel.TabIndex = 20;
            this.rightMarginlabel.Text = "Right";
            this.rightMarginlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // leftMarginlabel
            // 
            this.leftMarginlabel.AutoEllipsis = true;
            this.leftMarginlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.leftMarginlabel.Location = new System.Drawing.Point(8, 25);
            this.leftMarginlabel.Name = "leftMarginlabel";
            this.leftMarginlabel.Size = new System.Drawing.Size(77, 13);
            this.leftMarginlabel.TabIndex = 19;
            this.leftMarginlabel.Text = "Left";
            this.leftMarginlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label2
            // 
            this.label2.AutoEllipsis = true;
            this.label2.Location = new System.Drawing.Point(136, 25);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(45, 13);
            this.label2.TabIndex = 21;
            this.label2.Text = "mm ";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // gapLabel
            // 
            this.gapLabel.AutoEllipsis = true;
            this.gapLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.gapLabel.Location = new System.Drawing.Point(216, 80);
            this.gapLabel.Name = "gapLabel";
            this.gapLabel.Size = new System.Drawing.Size(63, 13);
            this.gapLabel.TabIndex = 31;
            this.gapLabel.Text = "Gap";
            this.gapLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // heightLabel
            // 
            this.heightLabel.AutoEllipsis = true;
            this.heightLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.heightLabel.Location = new System.Drawing.Point(216, 48);
            this.heightLabel.Name = "heightLabel";
            this.heightLabel.Size = new System.Drawing.Size(63, 13);
            this.heightLabel.TabIndex = 30;
            this.heightLabel.Text = "Height";
            this.heightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // rollWidthlabel
            // 
            this.rollWidthlabel.AutoEllipsis = true;
            this.rollWidthlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.rollWidthlabel.Location = new System.Drawing.Point(8, 48);
            this.rollWidthlabel.Name = "rollWidthlabel";
            this.rollWidthlabel.Size = new System.Drawing.Size(85, 13);
            this.rollWidthlabel.TabIndex = 29;
            this.rollWidthlabel.Text = "Roll Width";
            this.rollWidthlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // widthLabel
            // 
            this.widthLabel.AutoEllipsis = true;
            this.widthLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.widthLabel.Location = new System.Drawing.Point(8, 80);
            this.widthLabel.Name = "widthLabel";
            this.widthLabel.Size = new System.Drawing.Size(85, 13);
            this.widthLabel.TabIndex = 28;
            this.widthLabel.Text = "Label Width";
            this.widthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // nameLabel
            // 
            this.nameLabel.AutoEllipsis = true;
            this.nameLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.nameLabel.Location = new System.Drawing.Point(8, 16);
            this.nameLabel.Name = "nameLabel";
            this.nameLabel.Size = new System.Drawing.Size(85, 13);
            this.nameLabel.TabIndex = 27;
            this.nameLabel.Text = "Stationery Name";
            this.nameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // receiptCheckBox
            // 
            this.receiptCheckBox.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.receiptCheckBox.AutoEllipsis = true;
            this.receiptCheckBox.Location = new System.Drawing.Point(16, 200);
            this.receiptCheckBox.Name = "receiptCheckBox";
            this.receiptCheckBox.Size = new System.Drawing.Size(104, 24);
            this.receiptCheckBox.TabIndex = 6;
            this.receiptCheckBox.Text = "Continuous";
            // 
            // label4
            // 
            this.label4.AutoEllipsis = true;
            this.label4.Location = new System.Drawing.Point(333, 48);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(45, 13);
            this.label4.TabIndex = 35;
            this.label4.Text = "mm ";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label3
            // 
            this.label3.AutoEllipsis = true;
            this.label3.Location = new System.Drawing.Point(333, 80);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(45, 13);
            this.label3.TabIndex = 34;
            this.label3.Text = "mm ";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // errorProvider1
            // 
            this.errorProvider1.ContainerControl = this;
            // 
            // tracingImageButton
            // 
            this.tracingImageButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tracingImageButton.ForeColor = System.Drawing.SystemColors.ControlText;
            this.tracingImageButton.Location = new System.Drawing.Point(331, 174);
            this.tracingImageButton.Name = "tracingImageButton";
            this.tracingImageButton.Size = new System.Drawing.Size(28, 20);
            this.tracingImageButton.TabIndex = 38;
            this.tracingImageButton.Text = "...";
            this.stationeryToolTip.SetToolTip(this.tracingImageButton, "Browse Tracing Image");
            this.tracingImageButton.UseVisualStyleBackColor = true;
            this.tracingImageButton.Click += new System.EventHandler(this.tracingImageButton_Click);
            // 
            // tracingImageTextBox
            // 
            this.tracingImageTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.tracingImageTextBox.Enabled = false;
            this.tracingImageTextBox.Location = new System.Drawing.Point(99, 174);
            this.tracingImageTextBox.Name = "tracingImageTextBox";
            this.tracingImageTextBox.Size = new System.Drawing.Size(226, 20);
            this.tracingImageTextBox.TabIndex = 37;
            this.tracingImageTextBox.TextChanged += new System.EventHandler(this.tracingImageTextBox_TextChanged);
            // 
            // tracingImageLabel
            // 
            this.tracingImageLabel.AutoEllipsis = true;
            this.tracingImageLabel.Location = new System.Drawing.Point(8, 176);
            this.tracingImageLabel.Name = "tracingImageLabel";
            this.tracingImageLabel.Size = new System.Drawing.Size(75, 13);
            this.tracingImageLabel.TabIndex = 36;
            this.tracingImageLabel.Text = "Tracing Image";
            this.tracingImageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // removeTracingImageButton
            // 
            this.removeTracingImageButton.Enabled = false;
            this.removeTracingImageButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.removeTracingImageButton.ForeColor = System.Drawing.Color.Maroon;
            this.removeTracingImageButton.Location = new System.Drawing.Point(365, 174);
            this.removeTracingImageButton.Name = "removeTracingImageButton";
            this.removeTracingImageButton.Size = new System.Drawing.Size(28, 20);
            this.removeTracingImageButton.TabIndex = 38;
            this.removeTracingImageButton.Text = "X";
            this.stationeryToolTip.SetToolTip(this.removeTracingImageButton, "Remove Tracing Image");
            this.removeTracingImageButton.UseVisualStyleBackColor = true;
            this.removeTracingImageButton.Click += new System.EventHandler(this.removeTracingImageButton_Click);
            // 
            // EditLabelForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(402, 239);
            this.Controls.Add(this.removeTracingImageButton);
            this.Controls.Add(this.tracingImageButton);
            this.Controls.Add(this.tracingImageTextBox);
            this.Controls.Add(this.tracingImageLabel);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.marginGroupBox);
            this.Controls.Add(this.gapLabel);
            this.Controls.Add(this.heightLabel);
            this.Controls.Add(this.rollWidthlabel);
            this.Controls.Add(this.widthLabel);
            this.Controls.Add(this.nameLabel);
            this.Controls.Add(this.receiptCheckBox);
            this.Controls.Add(this.gapTextBox);
            this.Controls.Add(this.widthTextBox);
            this.Controls.Add(this.heightTextBox);
            this.Controls.Add(this.rollWidthTextBox);
            this.Controls.Add(this.stationeryComboBox);
            this.Controls.Add(this.updateButton);
            this.Controls.Add(this.deleteButton);
            this.Controls.Add(this.cancelButton);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.Name = "EditLabelForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Edit/Delete Stationery Label";
            this.Load += new System.EventHandler(this.EditLabelForm_Load);
            this.marginGroupBox.ResumeLayout(false);
            this.marginGroupBox.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
		#endregion

		/// <summary>
		/// Builds an XPath string literal for value. XPath 1.0 has no escape character, so a value
		/// with both quote kinds is split into pieces joined by concat. Null is treated as empty.
		/// </summary>
		private static string XPathLiteral(string value)
		{
			value = value ?? string.Empty;
			// With no apostrophe the value goes inside single quotes, so Widget 4x6 becomes
			// 'Widget 4x6'.
			if (value.IndexOf('\'') < 0)
			{
				return "'" + value + "'";
			}
			// The value has an apostrophe but no double quote, so double quotes are used. For
			// example, It's becomes "It's".
			if (value.IndexOf('"') < 0)
			{
				return "\"" + value + "\"";
			}
			// For example, a'b"c becomes concat('a', "'", 'b"c').
			return "concat('" + value.Replace("'", "', \"'\", '") + "')";
		}

		/// <summary>
		/// cancelButton has CausesValidation off, so this runs even while a field is invalid. The
		/// Validating handlers also return early once DialogResult is Cancel.
		/// </summary>
		private void cancelButton_Click(object sender, System.EventArgs e)
		{
			// On a modal form, setting DialogResult closes the form with that result.
			DialogResult = DialogResult.Cancel;		
		}

		/// <summary>
		/// Removes the selected entry from the file after the user confirms, then reloads the form.
		/// </summary>
		private void deleteButton_Click(object sender, System.EventArgs e)
		{
			MethodInvoker method = null;
			// The combo text is empty only when it has no entries, and in that case the click does
			// nothing.
			if (!String.IsNullOrEmpty(stationeryComboBox.Text))
			{
				try
				{
					if (method == null)
					{
						// The work runs through DynamicInvoke, so any exception inside the
						// delegate arrives wrapped in TargetInvocationException and is unwrapped
						// by the catch below.
						method = delegate
						{
							// Nothing in the file changes unless the user answers Yes.
							DialogResult result = CustomMessageBox.Show(null, m_ApplicationData.LanguageResource.GetString("Are you sure to delete"), 
								m_ApplicationData.LanguageResource.GetString("Label Designer"), MessageBoxButtons.YesNo, 
								MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
			
							if (result == DialogResult.Yes)
							{
								XmlDocument doc = new XmlDocument();
								// The file is reread from disk into an XmlDocument because nav is
								// a read-only XPathDocument and cannot be edited.
								using (XmlTextReader reader = new XmlTextReader (fileName)) 
								{
									// With no resolver, external resources referenced by the file
									// are not fetched.
									reader.XmlResolver = null;
									doc.Load (reader);
								}
								XmlNode stationeryNodeToBeRemoved;
								XmlElement root = doc.DocumentElement;
								// Delete matches on the current combo item, while update matches
								// on oldTitle.
								stationeryNodeToBeRemoved = root.SelectSingleNode(@"/LABELS/STATIONERY[@name=" + XPathLiteral(Convert.ToString(stationeryComboBox.SelectedItem)) + @"]");
								// If no entry matches, SelectSingleNode yields null and
								// RemoveChild throws. That exception reaches the catch below, and
								// the file is not saved.
								root.RemoveChild(stationeryNodeToBeRemoved);
								doc.Save(fileName);
								// Reloads the file so the combo and the nav snapshot drop the
								// deleted entry.
								this.EditLabelForm_Load(sender, e);
							}
						};
					}

					method.DynamicInvoke();
				}
				catch (TargetInvocationException exception)
				{
					// The error title is localized, but the exception message is shown as it
					// stands.
					CustomMessageBox.Show(exception.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Delete Stationery Error"),MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
					// After any failure in delete, the dialog closes with Cancel.
					DialogResult = DialogResult.Cancel;
				}
			}
		}

		/// <summary>
		/// Rebuilds the selected entry from the form's fields and writes it back in place after the
		/// user confirms.
		/// </summary>
		private void updateButton_Click(object sender, System.EventArgs e)
		{
			MethodInvoker method = null;
			if (!String.IsNullOrEmpty(stationeryComboBox.Text))
			{
				try
				{
					if (method == null)
					{
						method= delegate 
						{
							// As with delete, the file is changed only on a Yes answer.
							DialogResult result = CustomMessageBox.Show(null, m_ApplicationData.LanguageResource.GetString("Are you sure to update"), 
								m_ApplicationData.LanguageResource.GetString("Label Designer"), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
								MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
						
							if (result == DialogResult.Yes)
							{
								// The same fresh reread with no resolver as in delete. Edits go to
								// this copy, never to nav.
								XmlDocument doc = new XmlDocument();
								using (XmlTextReader reader = new XmlTextReader (fileName)) 
								{
									reader.XmlResolver = null;
									doc.Load (reader);
								}
								XmlNode stationeryNodeToBeReplaced;
								XmlElement root = doc.DocumentElement;
								// The combo is a DropDownList, so the selected name cannot be
								// edited. oldTitle and SelectedItem name the same entry.
								stationeryNodeToBeReplaced = root.SelectSingleNode(@"/LABELS/STATIONERY[@name=" + XPathLiteral(oldTitle) + @"]");
								// A new element replaces the old one whole. Only the name and
								// continous attributes and the six child elements written here
								// survive. Any other attribute or child of the old entry is
								// dropped.
								XmlElement stationeryNode;
								stationeryNode = doc.CreateElement(@"STATIONERY");
								// The attribute name is spelled "continous" here and on read in
								// the selection handler. Both places must keep the same spelling.
								stationeryNode.SetAttribute("continous", ApplicationData.ConvertToLowerString(receiptCheckBox.Checked)); 
								// SelectedItem gives the same name as oldTitle, so the entry keeps
								// its name.
								stationeryNode.SetAttribute("name", stationeryComboBox.SelectedItem.ToString());
								// The file stores every measure in hundredths of a unit. The
								// selection handler divides by 100 on read.
								if (m_ApplicationData.MeasurementType == "imperial")
								{
									// Inch input goes through InchesToUnits, is rounded to two
									// places, then scaled. For example, 1.234 units becomes 1.23
									// and is stored as 123. The image name is escaped because it
									// is spliced into markup.
									stationeryNode.InnerXml = @"<ROLL_WIDTH>" +
										(Math.Round(m_ApplicationData.InchesToUnits(float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture)), 2)*100).ToString(CultureInfo.InvariantCulture) +
										@"</ROLL_WIDTH><LABEL_HEIGHT>" +
										(Math.Round(m_ApplicationData.InchesToUnits(float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture)), 2)*100).ToString(CultureInfo.InvariantCulture) +
										@"</LABEL_HEIGHT><MARGIN_LEFT>" +
										(Math.Round(m_ApplicationData.InchesToUnits(float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture)), 2)*100).ToString(CultureInfo.InvariantCulture) +
										@"</MARGIN_LEFT><MARGIN_RIGHT>" +
										(Math.Round(m_ApplicationData.InchesToUnits(float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture)), 2)*100).ToString(CultureInfo.InvariantCulture) +
										@"</MARGIN_RIGHT><GAP>" +
										(Math.Round(m_ApplicationData.InchesToUnits(float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture)), 2)*100).ToString(CultureInfo.InvariantCulture) +
										@"</GAP><IMAGE>" + System.Security.SecurityElement.Escape(tracingImageTextBox.Text) + @"</IMAGE>";
								}
								else
								{
									// Metric values are scaled without rounding. For example, 50.5
									// is stored as 5050.
									stationeryNode.InnerXml = @"<ROLL_WIDTH>" +
										(float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture)*100).ToString(CultureInfo.InvariantCulture) +
										@"</ROLL_WIDTH><LABEL_HEIGHT>" +
										(float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture)*100).ToString(CultureInfo.InvariantCulture) +
										@"</LABEL_HEIGHT><MARGIN_LEFT>" +
										(float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture)*100).ToString(CultureInfo.InvariantCulture) +
										@"</MARGIN_LEFT><MARGIN_RIGHT>" +
										(float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture)*100).ToString(CultureInfo.InvariantCulture) +
										@"</MARGIN_RIGHT><GAP>" +
										(float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture)*100).ToString(CultureInfo.InvariantCulture) +
										@"</GAP><IMAGE>" + System.Security.SecurityElement.Escape(tracingImageTextBox.Text) + @"</IMAGE>";
								}
								// ReplaceChild keeps the entry at its original position in the
								// file.
								root.ReplaceChild(stationeryNode, stationeryNodeToBeReplaced);
								// Save overwrites the file at fileName. A parse failure above in
								// any box throws before this point, so nothing is written.
								doc.Save(fileName);
								// The reload selects the first name alphabetically again, not
								// necessarily the entry just updated.
								this.EditLabelForm_Load(sender, e);
							}
						};
					}
					method.DynamicInvoke();
				}
				catch (TargetInvocationException exception)
				{
					// Errors are shown with the update title, and then the dialog closes with
					// Cancel.
					CustomMessageBox.Show(exception.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Update Stationery Error"),MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
					DialogResult = DialogResult.Cancel;
				}
			}
		}
		
		/// <summary>
		/// Fills the fields from the entry whose name matches the combo text. Any parse or
		/// navigation failure inside the delegate is reported under "Stationery Selection Error".
		/// </summary>
		private void stationeryComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Runs when the selection changes, including when EditLabelForm_Load sets the combo
			// text.
			MethodInvoker method = null;
			try
			{
				if (method == null)
				{
					method = delegate
					{
						// The combo text is used rather than SelectedItem. In a DropDownList the
						// two match once an item is selected.
						string stationery = stationeryComboBox.Text;
						if (string.IsNullOrEmpty(stationery))
						{
							// This happens after Items.Clear in EditLabelForm_Load, when the combo
							// has no text.
							return;
						}
						// oldTitle is set before any parsing, so a selection that fails partway
						// still becomes the target of the next update.
						oldTitle = stationery;
						// The query runs against nav, the snapshot from the last load, and not
						// against the file on disk.
						expr = nav.Compile(@"/LABELS/STATIONERY[@name=" + XPathLiteral(stationery) + @"]");
						iterator = nav.Select(expr);
						// If several entries share the name, only the first one in document order
						// fills the fields. When none matches, the fields stay as they were.
						if (iterator.MoveNext())
						{
							// A clone is moved so the iterator's current position is not
							// disturbed.
							XPathNavigator nav2 = iterator.Current.Clone();
							// A missing attribute yields an empty string, which Boolean.Parse
							// rejects with a FormatException.
							receiptCheckBox.Checked = Boolean.Parse(nav2.GetAttribute("continous", string.Empty));
							// Children are read by position, not by name. The order ROLL_WIDTH,
							// LABEL_HEIGHT, MARGIN_LEFT, MARGIN_RIGHT, GAP must match what
							// updateButton_Click writes.
							nav2.MoveToFirstChild();
							// These are locals that shadow the fields of the same name. The
							// Validating fields are set from the shown text below.
							float rollWidth = float.Parse(nav2.Value, CultureInfo.InvariantCulture)/100;
							// Each value is stored in hundredths. For example, 5050 is read back
							// as 50.5.
							nav2.MoveToNext();
							float height = float.Parse(nav2.Value, CultureInfo.InvariantCulture)/100;
							nav2.MoveToNext();
							float leftMargin = float.Parse(nav2.Value, CultureInfo.InvariantCulture)/100;
							nav2.MoveToNext();
							float rightMargin = float.Parse(nav2.Value, CultureInfo.InvariantCulture)/100;
							nav2.MoveToNext();
							float gap = float.Parse(nav2.Value, CultureInfo.InvariantCulture)/100;
							string tracingImage = string.Empty;
							// IMAGE is optional. If no sibling follows GAP, the tracing image
							// stays empty.
							if (nav2.MoveToNext())
							{
								nav2.MoveToNext();
								tracingImage = nav2.Value;
							}
							if (m_ApplicationData.MeasurementType == "imperial")
							{
								// Imperial values go through UnitsToInches and are rounded to two
								// places for display.
								rollWidthTextBox.Text = Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(rollWidth), 2), CultureInfo.InvariantCulture);
                                heightTextBox.Text = Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(height), 2), CultureInfo.InvariantCulture);
                                leftMarignTextBox.Text = Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(leftMargin), 2), CultureInfo.InvariantCulture);
                                rightMarginTextBox.Text = Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(rightMargin), 2), CultureInfo.InvariantCulture);
                                gapTextBox.Text = Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(gap), 2), CultureInfo.InvariantCulture);
                                // The label width is computed from the rounded text just shown, so
                                // it matches what the user sees. For example, 4.00 - (0.10 + 0.10)
                                // = 3.8.
                                labelWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture) - (float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture) + float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture));
								widthTextBox.Text = labelWidth.ToString(CultureInfo.InvariantCulture);
				                tracingImageTextBox.Text = tracingImage;
							}
							else
							{
								// Metric values are shown exactly as divided, with no rounding.
								rollWidthTextBox.Text = rollWidth.ToString(CultureInfo.InvariantCulture);
                                heightTextBox.Text = height.ToString(CultureInfo.InvariantCulture);
                                leftMarignTextBox.Text = leftMargin.ToString(CultureInfo.InvariantCulture);
                                rightMarginTextBox.Text = rightMargin.ToString(CultureInfo.InvariantCulture);
                                gapTextBox.Text = gap.ToString(CultureInfo.InvariantCulture);
                                labelWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture) - (float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture) + float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture));
								widthTextBox.Text = labelWidth.ToString(CultureInfo.InvariantCulture);
								tracingImageTextBox.Text = tracingImage;
							}
							// The fields are set from the shown text, so later Validating checks
							// compare against the numbers the user sees. In imperial mode they
							// hold inches.
							this.rollWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture);
							this.height = float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture);
							this.leftMargin = float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture);
							this.rightMargin = float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture);
							this.gap = float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture);
						}
					};
				}
				method.DynamicInvoke();
			}
			catch (TargetInvocationException exception)
			{
				// Selection errors only show a message. The form stays open, and its fields may be
				// partly filled.
				CustomMessageBox.Show(exception.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Stationery Selection Error"),MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
			}
		}

		/// <summary>
		/// Setting e.Cancel keeps focus in the box until the value is valid. A parse failure lands
		/// in the catch and reports "Number required".
		/// </summary>
		private void rollWidthTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			// Parses the roll width and checks it against the margins last stored in the fields.
			MethodInvoker method = null;
			// Once Cancel has been chosen, the dialog is closing and no check runs.
			if (DialogResult == DialogResult.Cancel)
			{
				return;
			}
			try
			{
				if (method == null)
				{
					method =delegate 
					{
						// A non-numeric value makes float.Parse throw. The exception arrives
						// wrapped in TargetInvocationException and is handled by the catch below.
						rollWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture);
						// The width check runs before the sign check, so a roll narrower than the
						// margins reports the margin message.
						if (!LabelWidthValid())
						{
							errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Positive number greater than the sum of the margins required"));
							e.Cancel = true;
						}
						else if (rollWidth <= 0)
						{
							errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(rollWidthTextBox, "");
						}

					};
				}

				method.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				// Selecting all the text lets the user retype the value at once.
				rollWidthTextBox.Select(0, rollWidthTextBox.Text.Length);
				errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;				
			}
		}

		/// <summary>
		/// Parses the height and requires it to be above zero.
		/// </summary>
		private void heightTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			MethodInvoker method = null;
			if (DialogResult == DialogResult.Cancel)
			{
				return;
			}
			try
			{
				if (method == null)
				{
					method = delegate 
					{
						// Only the height is parsed here, because height plays no part in the
						// width check.
						height = float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture);
						// Height must be strictly positive, while a gap of zero is accepted below.
						if (height <= 0)
						{
							errorProvider1.SetError(heightTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(heightTextBox, "");
						}
					};
				}

				method.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				heightTextBox.Select(0, heightTextBox.Text.Length);
				errorProvider1.SetError(heightTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;				
			}
		}

		/// <summary>
		/// widthTextBox is disabled and is written only by LabelWidthValid and the selection
		/// handler, so there is nothing to check here.
		/// </summary>
		private void widthTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
		}

		/// <summary>
		/// Parses the gap. Zero or more passes.
		/// </summary>
		private void gapTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			MethodInvoker method = null;
			if (DialogResult == DialogResult.Cancel)
			{
				return;
			}
			try
			{
				if (method == null)
				{
					method = delegate 
					{
						gap = float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture);
						// A gap of 0 passes this check, while -1 fails it.
						if (gap < 0)
						{
							errorProvider1.SetError(gapTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(gapTextBox, "");
						}
					};
				}

				method.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				gapTextBox.Select(0, gapTextBox.Text.Length);
				errorProvider1.SetError(gapTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;
			}
		}

		/// <summary>
		/// Parses the left margin and checks that the label width stays positive.
		/// </summary>
		private void leftMarignTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			MethodInvoker method = null;
			if (DialogResult == DialogResult.Cancel)
			{
				return;
			}
			try
			{
				if (method == null)
				{
					method =  delegate 
					{
						// The roll width is re-read here because the user may have changed it
						// without leaving that box. The other margin keeps its last validated
						// value.
						rollWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture);
						leftMargin = float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture);
						// The width is checked first. For example, roll 100 with margins 60 and 50
						// gives -10 and reports the margin message. A negative margin only widens
						// the label, so it passes this check and is caught by the sign test below.
						if (!LabelWidthValid())
						{
							errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Sum of the margins greater than width"));
							e.Cancel = true;
						}
						else if (leftMargin < 0)
						{
							errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(leftMarignTextBox, "");
						}
					};
				}
				method.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				leftMarignTextBox.Select(0, leftMarignTextBox.Text.Length);
				errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;				
			}
		}

		private void rightMarginTextBox_TextChanged(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// The mirror of the left margin check. It re-reads the roll width and keeps the left
		/// margin's last validated value.
		/// </summary>
		private void rightMarginTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			MethodInvoker method = null;
			if (DialogResult == DialogResult.Cancel)
			{
				return;
			}
			try
			{
				if (method == null)
				{
					method = delegate 
					{
						rollWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture);
						rightMargin = float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture);
						if (!LabelWidthValid())
						{
							errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Sum of the margins greater than width"));
							e.Cancel = true;
						}
						else if (rightMargin < 0)
						{
							errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(rightMarginTextBox, "");
						}
					};
				}
				method.DynamicInvoke();
			}
			catch(TargetInvocationException)
			{
				rightMarginTextBox.Select(0, rightMarginTextBox.Text.Length);
				// Here e.Cancel is set before the error text is shown, while the other handlers
				// set them in the reverse order.
				e.Cancel = true;
				errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
			}
		}
		
		/// <summary>
		/// Computes rollWidth - (leftMargin + rightMargin) and shows the result in widthTextBox as
		/// a side effect. For example, 100 - (5 + 5) gives 90. A zero or negative width is invalid.
		/// </summary>
		private bool LabelWidthValid()
		{
			labelWidth = rollWidth - (leftMargin + rightMargin);
			// The width box is refreshed on every check, even when the result is rejected.
			widthTextBox.Text = labelWidth.ToString(CultureInfo.InvariantCulture);
			if (labelWidth <= 0)
			{
				return false;
			}
			return true;
		}
		
		/// <summary>
		/// Reads the stationery file and refills the combo. It is also called after update and
		/// delete to refresh the view. Exceptions from opening or parsing the file occur outside
		/// the delegate and are not caught here.
		/// </summary>
		private void EditLabelForm_Load(object sender, System.EventArgs e)
		{
			// The file path is chosen anew on each load.
			if (m_ApplicationData.LabelStationery == null)
			{
				// With no LabelStationery, the path is built from DataPath, StationeryDir and
				// StationeryFileName.
				fileName = m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + @"\" + m_ApplicationData.StationeryFileName;
			}
			else
			{
				// When LabelStationery is set, its FileName takes precedence over the built path.
				fileName = m_ApplicationData.LabelStationery.FileName;
			}
			XPathDocument doc;
			XmlReaderSettings settings = new XmlReaderSettings();
			// DTDs are parsed, but with a null resolver no external DTD or entity is fetched.
			settings.DtdProcessing = DtdProcessing.Parse;
			settings.XmlResolver = null;
			// XPathDocument reads the whole file into memory, so the file is closed when the
			// reader is disposed.
			using (XmlReader reader = XmlReader.Create(fileName, settings))
			{
				doc = new XPathDocument(reader);
			}
			// nav is replaced on every load. This is what makes a reload after update or delete
			// refresh later selections.
			nav = doc.CreateNavigator();
			// This local iterator shadows the field of the same name. The field is not touched
			// here.
			XPathExpression stationeryExpression = nav.Compile(@"/LABELS/STATIONERY");
			XPathNodeIterator iterator = nav.Select(stationeryExpression);
			// Items is cleared before refilling so that a reload after delete or update leaves no
			// stale names.
			stationeryComboBox.Items.Clear();

			MethodInvoker method = null;
			try
			{
				if (method == null)
				{
					method = delegate
					{
						// An entry without a name attribute adds an empty string, because
						// GetAttribute returns empty for a missing attribute.
						while (iterator.MoveNext())
						{
							XPathNavigator nav2 = iterator.Current.Clone();
							stationeryComboBox.Items.Add(nav2.GetAttribute("name", string.Empty));
						}
						if (stationeryComboBox.Items.Count > 0)
						{
							// The combo is Sorted, so this picks the first name alphabetically.
							// Setting Text selects it and raises SelectedIndexChanged, which fills
							// the fields.
							stationeryComboBox.Text = stationeryComboBox.Items[0].ToString();
							// Update and Delete are enabled only while at least one entry is
							// listed.
							updateButton.Enabled = true;
							deleteButton.Enabled = true;
						}
						else
						{
							// With no entries there is nothing to update or delete.
							updateButton.Enabled = false;
							deleteButton.Enabled = false;
						}
						// Focus is given to the combo on every load, including the reloads after
						// update and delete.
						stationeryComboBox.Focus();
					};  
				}
				method.DynamicInvoke();
			}
			catch (TargetInvocationException exception)
			{
				// Only errors raised while filling the combo are shown here. Reading the file
				// happens earlier and is outside this try.
				CustomMessageBox.Show(exception.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Edit Stationery Load Error"),MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
			}
		}

		/// <summary>
		/// Lets the user choose a tracing image. Only the bare file name is stored, so the image
		/// must sit in the images directory.
		/// </summary>
		private void tracingImageButton_Click(object sender, EventArgs e)
		{
			// Opens a file chooser for the tracing image and stores the chosen image's file name
			// in tracingImageTextBox.
			MethodInvoker method = null;
			try
			{
				if (method == null)
				{
					method = delegate
					{
						// This local fileName shadows the field holding the stationery file path.
						// The field is not changed.
						string fileName = "";
						string sourceFilePath = "";
						OpenFileDialog OpenDiag = new OpenFileDialog();
						OpenDiag.Title = m_ApplicationData.LanguageResource.GetString("Select label tracing image");
						// The first filter shows all files, and it is the one selected when the
						// dialog opens.
						OpenDiag.Filter = "Tracing images All Files(*.*)|*.*|Bitmap Files(*.bmp)|*.bmp|JPeg Files(*.jpeg)|*.jpeg|Gif Files(*.gif)|*.gif";
						OpenDiag.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.ImagesDir;
						// The current image name is offered as the starting choice in the chooser.
						OpenDiag.FileName = tracingImageTextBox.Text;
						OpenDiag.Multiselect = false;
						// If the user cancels, the text box keeps its old value.
						if (OpenDiag.ShowDialog(this.ParentForm) == DialogResult.OK)
						{
							sourceFilePath = OpenDiag.FileName;
							// Takes the part after the last backslash as the file name.
							fileName = sourceFilePath.Substring(sourceFilePath.LastIndexOf(@"\", StringComparison.Ordinal) + 1);
							// Files outside DataPath + ImagesDir are copied in. The prefix test
							// ignores case, and files already inside are used in place.
							if (!String.IsNullOrEmpty(fileName) && !sourceFilePath.ToUpperInvariant().StartsWith(m_ApplicationData.DataPath.ToUpperInvariant() + m_ApplicationData.ImagesDir.ToUpperInvariant(), StringComparison.Ordinal))
							{
								// An existing file of the same name in the images directory is
								// overwritten.
								File.Copy(sourceFilePath, m_ApplicationData.DataPath + m_ApplicationData.ImagesDir + "\\" + fileName, true);
							}
							// Setting the text raises TextChanged, which enables the remove
							// button.
							tracingImageTextBox.Text = fileName;
						}
					};
				}
				// Copy failures, such as a missing source or a denied write, reach the catch
				// below.
				method.DynamicInvoke();
			}
			catch (TargetInvocationException exception)
			{
				// The exception message is passed through LanguageResource as a key before it is
				// shown.
				CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString(exception.InnerException.Message), m_ApplicationData.LanguageResource.GetString("Tracing Image Error"),MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
			}
		}
		
		/// <summary>
		/// The name is cleared only in the form. The file stays in the images directory, and the
		/// entry changes only on Update.
		/// </summary>
		private void removeTracingImageButton_Click(object sender, EventArgs e)
		{
			tracingImageTextBox.Text = "";
		}

		/// <summary>
		/// The remove button is enabled only while an image name is set.
		/// </summary>
		private void tracingImageTextBox_TextChanged(object sender, EventArgs e)
		{
			// An empty text disables the remove button, and any other text enables it.
			if (!String.IsNullOrEmpty(tracingImageTextBox.Text))
			{
				removeTracingImageButton.Enabled = true;
			}
			else
			{
				removeTracingImageButton.Enabled = false;
			}
		}
	}
}
