/*
 * Collects the definition of a new stationery label in a modal dialog: name, roll width, height,
 * gap, left and right margins, a continuous flag and an optional tracing image. Each input box's
 * Validating handler parses its text into a matching field, converting inches to internal units
 * when the measurement type is imperial. A failing value is flagged through the ErrorProvider and
 * focus stays on the box. The margin and roll-width handlers share LabelWidthValid, which derives
 * the read-only label width from all three values. When the dialog closes with OK, the collected
 * fields are handed to LabelStationery.AddLabel.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.Globalization;
using System.Resources;
using System.Data;
using System.IO;
using System.Reflection;
using LabelDesigner.UI;


namespace LabelDesigner.UI
{
	/// <summary>
	/// Each numeric field below is written by a Validating handler, which only runs when focus
	/// leaves its box. A field therefore keeps its initializer value until the user has visited
	/// that box.
	/// </summary>
	public class DefineLabelForm : System.Windows.Forms.Form
	{
		private System.Windows.Forms.CheckBox receiptCheckBox;
		private System.Windows.Forms.Button cancelButton;
		private System.Windows.Forms.Button doneButton;
		private System.Windows.Forms.TextBox labelNameTextBox;
		private System.Windows.Forms.Label nameLabel;
		private System.Windows.Forms.Label widthLabel;
		private System.Windows.Forms.Label rollWidthlabel;
		private System.Windows.Forms.Label heightLabel;
		private System.Windows.Forms.Label gapLabel;
		private System.Windows.Forms.TextBox widthTextBox;
		private System.Windows.Forms.TextBox rollWidthTextBox;
		private System.Windows.Forms.TextBox gapTextBox;
		private System.Windows.Forms.TextBox heightTextBox;
		private System.Windows.Forms.GroupBox marginGroupBox;
		private System.Windows.Forms.Label rightMarginlabel;
		private System.Windows.Forms.Label leftMarginlabel;
		private System.Windows.Forms.TextBox rightMarginTextBox;
		private System.Windows.Forms.TextBox leftMarignTextBox;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.ErrorProvider errorProvider1;
		/// <summary>
		/// Supplies localized strings, the measurement type, unit conversion, the stationery
		/// collection and the data and image folder paths used throughout the form.
		/// </summary>
		private ApplicationData m_ApplicationData;
        string name = "";
		/// <summary>
		/// Roll width, label width and height start at 1, the lowest value the roll-width and
		/// height checks accept.
		/// </summary>
		float rollWidth = 1;
		float labelWidth = 1;
		float height = 1;
		
		/// <summary>
		/// The margins and gap have no initializer, so they start at 0 and the continuous flag
		/// starts false.
		/// </summary>
		float leftMargin;
		float rightMargin;
		float gap;
		/// <summary>
		/// Written both by the checkbox handler and by name validation, so it follows the checkbox
		/// whichever of them ran last.
		/// </summary>
		bool continuous;
        private Button tracingImageButton;
        private TextBox tracingImageTextBox;
        private Label tracingImageLabel;
        private Button removeTracingImageButton;
        private ToolTip stationeryToolTip;
        private IContainer components;


		/// <summary>
		/// InitializeComponent must run first because it creates the controls whose captions are
		/// replaced here with localized text.
		/// </summary>
		public DefineLabelForm(ApplicationData data)
		{
			m_ApplicationData = data;
			InitializeComponent();
			this.Text = m_ApplicationData.LanguageResource.GetString("Define Stationery Label");
			receiptCheckBox.Text = m_ApplicationData.LanguageResource.GetString("Continuous");
			cancelButton.Text = m_ApplicationData.LanguageResource.GetString("&Cancel");
			doneButton.Text = m_ApplicationData.LanguageResource.GetString("&Done");
			nameLabel.Text = m_ApplicationData.LanguageResource.GetString("Stationery Name");
			widthLabel.Text = m_ApplicationData.LanguageResource.GetString("Label Width");
			leftMarginlabel.Text = m_ApplicationData.LanguageResource.GetString("Left");
			rightMarginlabel.Text = m_ApplicationData.LanguageResource.GetString("Right");
			marginGroupBox.Text = m_ApplicationData.LanguageResource.GetString("Margin");
			rollWidthlabel.Text = m_ApplicationData.LanguageResource.GetString("Roll Width");
			heightLabel.Text = m_ApplicationData.LanguageResource.GetString("Height");
			gapLabel.Text = m_ApplicationData.LanguageResource.GetString("Gap");
		    tracingImageLabel.Text = m_ApplicationData.LanguageResource.GetString("Tracing Image");

			// label1 to label6 are the unit captions beside the six numeric boxes. Any measurement
			// type other than "imperial" is shown as millimetres.
			if (m_ApplicationData.MeasurementType == "imperial")
			{
				label1.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
				label2.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
				label3.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
				label4.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
				label5.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
				label6.Text = m_ApplicationData.LanguageResource.GetString("Inch.");
			}
			else
			{
				label1.Text = m_ApplicationData.LanguageResource.GetString("mm");
				label2.Text = m_ApplicationData.LanguageResource.GetString("mm");
				label3.Text = m_ApplicationData.LanguageResource.GetString("mm");
				label4.Text = m_ApplicationData.LanguageResource.GetString("mm");
				label5.Text = m_ApplicationData.LanguageResource.GetString("mm");
				label6.Text = m_ApplicationData.LanguageResource.GetString("mm");
			}

		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Disposes the container that owns the ErrorProvider and ToolTip, which were created
			// with it in InitializeComponent.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.receiptCheckBox = new System.Windows.Forms.CheckBox();
            this.cancelButton = new System.Windows.Forms.Button();
            this.doneButton = new System.Windows.Forms.Button();
            this.labelNameTextBox = new System.Windows.Forms.TextBox();
            this.nameLabel = new System.Windows.Forms.Label();
            this.widthLabel = new System.Windows.Forms.Label();
            this.rollWidthlabel = new System.Windows.Forms.Label();
            this.heightLabel = new System.Windows.Forms.Label();
            this.gapLabel = new System.Windows.Forms.Label();
            this.widthTextBox = new System.Windows.Forms.TextBox();
            this.rollWidthTextBox = new System.Windows.Forms.TextBox();
            this.gapTextBox = new System.Windows.Forms.TextBox();
            this.heightTextBox = new System.Windows.Forms.TextBox();
            this.marginGroupBox = new System.Windows.Forms.GroupBox();
            this.label6 = new System.Windows.Forms.Label();
            this.rightMarginTextBox = new System.Windows.Forms.TextBox();
            this.leftMarignTextBox = new System.Windows.Forms.TextBox();
            this.rightMarginlabel = new System.Windows.Forms.Label();
            this.leftMarginlabel = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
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
            // receiptCheckBox
            // 
            this.receiptCheckBox.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.receiptCheckBox.AutoEllipsis = true;
            this.receiptCheckBox.Location = new System.Drawing.Point(16, 202);
            this.receiptCheckBox.Name = "receiptCheckBox";
            this.receiptCheckBox.Size = new System.Drawing.Size(136, 24);
            this.receiptCheckBox.TabIndex = 7;
            this.receiptCheckBox.Text = "Continuous";
            this.receiptCheckBox.CheckedChanged += new System.EventHandler(this.receiptCheckBox_CheckedChanged);
            // 
            // cancelButton
            // 
            this.cancelButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.cancelButton.AutoEllipsis = true;
            this.cancelButton.CausesValidation = false;
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(320, 202);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(75, 23);
            this.cancelButton.TabIndex = 9;
            this.cancelButton.Text = "&Cancel";
            this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
            // 
            // doneButton
            // 
            this.doneButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.doneButton.AutoEllipsis = true;
            this.doneButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.doneButton.Location = new System.Drawing.Point(216, 202);
            this.doneButton.Name = "doneButton";
            this.doneButton.Size = new System.Drawing.Size(75, 23);
            this.doneButton.TabIndex = 8;
            this.doneButton.Text = "&Done";
            this.doneButton.Click += new System.EventHandler(this.doneButton_Click);
            // 
            // labelNameTextBox
            // 
            this.labelNameTextBox.Location = new System.Drawing.Point(112, 8);
            this.labelNameTextBox.Name = "labelNameTextBox";
            this.labelNameTextBox.Size = new System.Drawing.Size(272, 20);
            this.labelNameTextBox.TabIndex = 0;
            this.labelNameTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.labelNameTextBox_Validating);
            // 
            // nameLabel
            // 
            this.nameLabel.AutoEllipsis = true;
            this.nameLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.nameLabel.Location = new System.Drawing.Point(16, 9);
            this.nameLabel.Name = "nameLabel";
            this.nameLabel.Size = new System.Drawing.Size(90, 19);
            this.nameLabel.TabIndex = 9;
            this.nameLabel.Text = "Stationery Name";
            this.nameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // widthLabel
            // 
            this.widthLabel.AutoEllipsis = true;
            this.widthLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.widthLabel.Location = new System.Drawing.Point(16, 72);
            this.widthLabel.Name = "widthLabel";
            this.widthLabel.Size = new System.Drawing.Size(90, 13);
            this.widthLabel.TabIndex = 11;
            this.widthLabel.Text = "Label Width";
            this.widthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // rollWidthlabel
            // 
            this.rollWidthlabel.AutoEllipsis = true;
            this.rollWidthlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.rollWidthlabel.Location = new System.Drawing.Point(16, 40);
            this.rollWidthlabel.Name = "rollWidthlabel";
            this.rollWidthlabel.Size = new System.Drawing.Size(90, 13);
            this.rollWidthlabel.TabIndex = 12;
            this.rollWidthlabel.Text = "Roll Width";
            this.rollWidthlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // heightLabel
            // 
            this.heightLabel.AutoEllipsis = true;
            this.heightLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.heightLabel.Location = new System.Drawing.Point(224, 40);
            this.heightLabel.Name = "heightLabel";
            this.heightLabel.Size = new System.Drawing.Size(67, 20);
            this.heightLabel.TabIndex = 13;
            this.heightLabel.Text = "Height";
            this.heightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // gapLabel
            // 
            this.gapLabel.AutoEllipsis = true;
            this.gapLabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.gapLabel.Location = new System.Drawing.Point(224, 72);
            this.gapLabel.Name = "gapLabel";
            this.gapLabel.Size = new System.Drawing.Size(67, 13);
            this.gapLabel.TabIndex = 14;
            this.gapLabel.Text = "Gap";
            this.gapLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // widthTextBox
            // 
            this.widthTextBox.Enabled = false;
            this.widthTextBox.Location = new System.Drawing.Point(112, 72);
            this.widthTextBox.Name = "widthTextBox";
            this.widthTextBox.Size = new System.Drawing.Size(40, 20);
            this.widthTextBox.TabIndex = 10;
            this.widthTextBox.Text = "1.0";
            // 
            // rollWidthTextBox
            // 
            this.rollWidthTextBox.Location = new System.Drawing.Point(112, 40);
            this.rollWidthTextBox.Name = "rollWidthTextBox";
            this.rollWidthTextBox.Size = new System.Drawing.Size(40, 20);
            this.rollWidthTextBox.TabIndex = 1;
            this.rollWidthTextBox.Text = "1.0";
            this.rollWidthTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.rollWidthTextBox_Validating);
            // 
            // gapTextBox
            // 
            this.gapTextBox.Location = new System.Drawing.Point(293, 72);
            this.gapTextBox.Name = "gapTextBox";
            this.gapTextBox.Size = new System.Drawing.Size(40, 20);
            this.gapTextBox.TabIndex = 3;
            this.gapTextBox.Text = "0.0";
            this.gapTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.gapTextBox_Validating);
            // 
            // heightTextBox
            // 
            this.heightTextBox.Location = new System.Drawing.Point(293, 40);
            this.heightTextBox.Name = "heightTextBox";
            this.heightTextBox.Size = new System.Drawing.Size(40, 20);
            this.heightTextBox.TabIndex = 2;
            this.heightTextBox.Text = "1.0";
            this.heightTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.heightTextBox_Validating);
            // 
            // marginGroupBox
            // 
            this.marginGroupBox.Controls.Add(this.label6);
            this.marginGroupBox.Controls.Add(this.rightMarginTextBox);
            this.marginGroupBox.Controls.Add(this.leftMarignTextBox);
            this.marginGroupBox.Controls.Add(this.rightMarginlabel);
            this.marginGroupBox.Controls.Add(this.leftMarginlabel);
            this.marginGroupBox.Controls.Add(this.label2);
            this.marginGroupBox.Location = new System.Drawing.Point(8, 98);
            this.marginGroupBox.Name = "marginGroupBox";
            this.marginGroupBox.Size = new System.Drawing.Size(387, 56);
            this.marginGroupBox.TabIndex = 4;
            this.marginGroupBox.TabStop = false;
            this.marginGroupBox.Text = "Margin";
            // 
            // label6
            // 
            this.label6.AutoEllipsis = true;
            this.label6.Location = new System.Drawing.Point(331, 24);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(45, 13);
            this.label6.TabIndex = 23;
            this.label6.Text = "mm ";
            this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // rightMarginTextBox
            // 
            this.rightMarginTextBox.Location = new System.Drawing.Point(285, 24);
            this.rightMarginTextBox.Name = "rightMarginTextBox";
            this.rightMarginTextBox.Size = new System.Drawing.Size(40, 20);
            this.rightMarginTextBox.TabIndex = 5;
            this.rightMarginTextBox.Text = "0.0";
            this.rightMarginTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.rightMarginTextBox_Validating);
            // 
            // leftMarignTextBox
            // 
            this.leftMarignTextBox.Location = new System.Drawing.Point(104, 24);
            this.leftMarignTextBox.Name = "leftMarignTextBox";
            this.leftMarignTextBox.Size = new System.Drawing.Size(40, 20);
            this.leftMarignTextBox.TabIndex = 4;
            this.leftMarignTextBox.Text = "0.0";
            this.leftMarignTextBox.Validating += new System.ComponentModel.CancelEventHandler(this.leftMarignTextBox_Validating);
            // 
            // rightMarginlabel
            // 
            this.rightMarginlabel.AutoEllipsis = true;
            this.rightMarginlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.rightMarginlabel.Location = new System.Drawing.Point(216, 24);
            this.rightMarginlabel.Name = "rightMarginlabel";
            this.rightMarginlabel.Size = new System.Drawing.Size(67, 13);
            this.rightMarginlabel.TabIndex = 20;
            this.rightMarginlabel.Text = "Right";
            this.rightMarginlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // leftMarginlabel
            // 
            this.leftMarginlabel.AutoEllipsis = true;
            this.leftMarginlabel.BackColor = System.Drawing.SystemColors.ControlLight;
            this.leftMarginlabel.Location = new System.Drawing.Point(8, 24);
            this.leftMarginlabel.Name = "leftMarginlabel";
            this.leftMarginlabel.Size = new System.Drawing.Size(90, 13);
            this.leftMarginlabel.TabIndex = 19;
            this.leftMarginlabel.Text = "Left";
            this.leftMarginlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label2
            // 
            this.label2.AutoEllipsis = true;
            this.label2.Location = new System.Drawing.Point(150, 24);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(45, 13);
            this.label2.TabIndex = 21;
            this.label2.Text = "mm ";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label1
            // 
            this.label1.AutoEllipsis = true;
            this.label1.Location = new System.Drawing.Point(158, 72);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 20;
            this.label1.Text = "mm ";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label3
            // 
            this.label3.AutoEllipsis = true;
            this.label3.Location = new System.Drawing.Point(339, 72);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(45, 13);
            this.label3.TabIndex = 22;
            this.label3.Text = "mm ";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label4
            // 
            this.label4.AutoEllipsis = true;
            this.label4.Location = new System.Drawing.Point(339, 40);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(45, 13);
            this.label4.TabIndex = 23;
            this.label4.Text = "mm ";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label5
            // 
            this.label5.AutoEllipsis = true;
            this.label5.Location = new System.Drawing.Point(158, 40);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(45, 13);
            this.label5.TabIndex = 24;
            this.label5.Text = "mm ";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // errorProvider1
            // 
            this.errorProvider1.ContainerControl = this;
            this.errorProvider1.DataMember = "";
            // 
            // tracingImageButton
            // 
            this.tracingImageButton.Location = new System.Drawing.Point(339, 159);
            this.tracingImageButton.Name = "tracingImageButton";
            this.tracingImageButton.Size = new System.Drawing.Size(24, 20);
            this.tracingImageButton.TabIndex = 6;
            this.tracingImageButton.Text = "...";
            this.stationeryToolTip.SetToolTip(this.tracingImageButton, "Browse Tracing Image");
            this.tracingImageButton.UseVisualStyleBackColor = true;
            this.tracingImageButton.Click += new System.EventHandler(this.tracingImageButton_Click);
            // 
            // tracingImageTextBox
            // 
            this.tracingImageTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.tracingImageTextBox.Enabled = false;
            this.tracingImageTextBox.Location = new System.Drawing.Point(109, 160);
            this.tracingImageTextBox.Name = "tracingImageTextBox";
            this.tracingImageTextBox.Size = new System.Drawing.Size(224, 20);
            this.tracingImageTextBox.TabIndex = 11;
            this.tracingImageTextBox.TextChanged += new System.EventHandler(this.tracingImageTextBox_TextChanged);
            // 
            // tracingImageLabel
            // 
            this.tracingImageLabel.AutoEllipsis = true;
            this.tracingImageLabel.Location = new System.Drawing.Point(15, 162);
            this.tracingImageLabel.Name = "tracingImageLabel";
            this.tracingImageLabel.Size = new System.Drawing.Size(75, 13);
            this.tracingImageLabel.TabIndex = 31;
            this.tracingImageLabel.Text = "Tracing Image";
            this.tracingImageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // removeTracingImageButton
            // 
            this.removeTracingImageButton.Enabled = false;
            this.removeTracingImageButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.removeTracingImageButton.ForeColor = System.Drawing.Color.Maroon;
            this.removeTracingImageButton.Location = new System.Drawing.Point(367, 158);
            this.removeTracingImageButton.Name = "removeTracingImageButton";
            this.removeTracingImageButton.Size = new System.Drawing.Size(27, 20);
            this.removeTracingImageButton.TabIndex = 39;
            this.removeTracingImageButton.Text = "X";
            this.stationeryToolTip.SetToolTip(this.removeTracingImageButton, "Remove Tracing Image");
            this.removeTracingImageButton.UseVisualStyleBackColor = true;
            this.removeTracingImageButton.Click += new System.EventHandler(this.removeTracingImageButton_Click);
            // 
            // DefineLabelForm
            // 
            this.AcceptButton = this.doneButton;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.cancelButton;
            this.ClientSize = new System.Drawing.Size(404, 239);
            this.Controls.Add(this.removeTracingImageButton);
            this.Controls.Add(this.tracingImageButton);
            this.Controls.Add(this.tracingImageTextBox);
            this.Controls.Add(this.tracingImageLabel);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.marginGroupBox);
            this.Controls.Add(this.gapTextBox);
            this.Controls.Add(this.heightTextBox);
            this.Controls.Add(this.rollWidthTextBox);
            this.Controls.Add(this.widthTextBox);
            this.Controls.Add(this.gapLabel);
            this.Controls.Add(this.heightLabel);
            this.Controls.Add(this.rollWidthlabel);
            this.Controls.Add(this.widthLabel);
            this.Controls.Add(this.nameLabel);
            this.Controls.Add(this.labelNameTextBox);
            this.Controls.Add(this.cancelButton);
            this.Controls.Add(this.doneButton);
            this.Controls.Add(this.receiptCheckBox);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(410, 266);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(410, 266);
            this.Name = "DefineLabelForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Define Stationery Label";
            this.Closing += new System.ComponentModel.CancelEventHandler(this.DefineLabel_Closing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.DefineLabelForm_KeyDown);
            this.marginGroupBox.ResumeLayout(false);
            this.marginGroupBox.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}
		#endregion

		private void cancelButton_Click(object sender, System.EventArgs e)
		{
			// Both buttons already carry a DialogResult, so this assignment only repeats what the
			// button does. Setting it on a modal form closes the form.
			DialogResult = DialogResult.Cancel;
		}

		private void doneButton_Click(object sender, System.EventArgs e)
		{
			DialogResult = DialogResult.OK;
		}

		/// <summary>
		/// Commits the new label while the form closes. Any exception thrown by AddLabel is
		/// reported in a message box, but e.Cancel is never set, so the form closes even when
		/// adding fails.
		/// </summary>
		private void DefineLabel_Closing(object sender, System.ComponentModel.CancelEventArgs e)
		{
			try
			{
				// Running the body through a delegate and DynamicInvoke means any exception
				// arrives wrapped in a TargetInvocationException. Each catch in this class relies
				// on that wrapping.
				MethodInvoker formClosing = delegate
					{
						// Only an OK close commits. Cancel, Alt+C and Escape all leave the
						// stationery collection unchanged.
						if (DialogResult == DialogResult.OK)
							m_ApplicationData.LabelStationery.AddLabel(name, rollWidth, height, leftMargin, rightMargin, gap, tracingImageTextBox.Text, continuous);
					};

                formClosing.DynamicInvoke();
			}
			catch (TargetInvocationException ex)
			{
                // Shows the inner exception's own message, for example the reason AddLabel
                // rejected the definition.
                CustomMessageBox.Show(ex.InnerException.Message, m_ApplicationData.LanguageResource.GetString("Label Designer"),
                                MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
		}


		/// <summary>
		/// Parses the height with the invariant culture, so "1.5" is read with a dot separator
		/// whatever the user's locale. The minimum of 1 is checked after any inch conversion, so it
		/// applies in internal units. Text that is not a number, including empty text, makes
		/// float.Parse throw, and the catch reports "Number required".
		/// </summary>
		private void heightTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			// Skips validation once the dialog is being cancelled, so an invalid entry cannot
			// block closing.
			if (DialogResult == DialogResult.Cancel) return;

			try
			{
				MethodInvoker heightValidating = delegate
					{
						if (m_ApplicationData.MeasurementType == "imperial")
							height = m_ApplicationData.InchesToUnits(float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture));
						else
							height = float.Parse(heightTextBox.Text, CultureInfo.InvariantCulture);

						if (height < 1.0F)
						{
							errorProvider1.SetError(heightTextBox, m_ApplicationData.LanguageResource.GetString("Value should be greater than or equal to 1"));
							e.Cancel = true;
						}
						else
						{
							errorProvider1.SetError(heightTextBox, "");
						}
					};

                heightValidating.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				// Selects the whole entry so the user can type over it directly.
				heightTextBox.Select(0, heightTextBox.Text.Length);
				errorProvider1.SetError(heightTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;
			}
		}

		/// <summary>
		/// The gap may be zero but not negative. For example, "-2" parses to -2, which fails the
		/// check and keeps focus in the box.
		/// </summary>
		private void gapTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{

			if (DialogResult == DialogResult.Cancel) return;

			try
			{
				MethodInvoker gapValidating = delegate
					{
						if (m_ApplicationData.MeasurementType == "imperial")
							gap = m_ApplicationData.InchesToUnits(float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture));
						else
							gap = float.Parse(gapTextBox.Text, CultureInfo.InvariantCulture);

						if (gap < 0.0F)
						{
							errorProvider1.SetError(gapTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
							e.Cancel = true;
						}
						else
							errorProvider1.SetError(gapTextBox, "");
					};

                gapValidating.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				gapTextBox.Select(0, gapTextBox.Text.Length);
				errorProvider1.SetError(gapTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;
			}

		}

		/// <summary>
		/// The resulting label width is checked before the sign of the margin, so a value that
		/// breaks both rules reports the width message. Example in mm: roll 50, right 10, left "45"
		/// gives 50 - 55 = -5, and the entry is rejected.
		/// </summary>
		private void leftMarignTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			if (DialogResult == DialogResult.Cancel) return;

			try
			{
				MethodInvoker leftMarginValidating = delegate
					{
						if (m_ApplicationData.MeasurementType == "imperial")
							leftMargin = m_ApplicationData.InchesToUnits(float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture));
						else
							leftMargin = float.Parse(leftMarignTextBox.Text, CultureInfo.InvariantCulture);

						// LabelWidthValid also refreshes the displayed label width as a side
						// effect, even when the check fails.
						if (!LabelWidthValid())
						{
							errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Sum of the margins greater than width"));
							e.Cancel = true;

						}
						else
						{
							if (leftMargin < 0.0F)
							{
								errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
								e.Cancel = true;
							}
							else
								errorProvider1.SetError(leftMarignTextBox, "");
						}
					};

                leftMarginValidating.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				leftMarignTextBox.Select(0, leftMarignTextBox.Text.Length);
				errorProvider1.SetError(leftMarignTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;
			}
		}

		/// <summary>
		/// The name must be non-empty and accepted by LabelStationery.ValidName. The rejection
		/// message says the name is not unique.
		/// </summary>
		private void labelNameTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			if (DialogResult == DialogResult.Cancel) return;

			if (labelNameTextBox.Text.Length > 0)
			{
				if (m_ApplicationData.LabelStationery.ValidName(labelNameTextBox.Text))
				{
					name = labelNameTextBox.Text;
					// Also captures the checkbox here, so the flag is current even if its
					// CheckedChanged event did not run.
					continuous =  receiptCheckBox.Checked;
					errorProvider1.SetError(labelNameTextBox, "");
				}
				else
				{
					e.Cancel = true;
					labelNameTextBox.Select(0, labelNameTextBox.Text.Length);
					errorProvider1.SetError(labelNameTextBox, m_ApplicationData.LanguageResource.GetString("No name not unique"));
				}
			}
			else
			{
				e.Cancel = true;
				errorProvider1.SetError(labelNameTextBox, m_ApplicationData.LanguageResource.GetString("No name defined"));
			}
		}

		/// <summary>
		/// Same two-stage check as the margins: the roll must leave a positive label width after
		/// both margins, and then be at least 1. Example in mm: margins 5 and 5 with roll "8" give
		/// a width of -2 and are rejected, while roll "20" gives 10 and passes.
		/// </summary>
		private void rollWidthTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			if (DialogResult == DialogResult.Cancel) return;

			try
			{
				MethodInvoker rollWidthValidating = delegate
					{
						if (m_ApplicationData.MeasurementType == "imperial")
							rollWidth = m_ApplicationData.InchesToUnits(float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture));
						else
							rollWidth = float.Parse(rollWidthTextBox.Text, CultureInfo.InvariantCulture);

						if (!LabelWidthValid())
						{
							errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Positive number greater than the sum of the margins required"));
							e.Cancel = true;
						}
						else
						{
							if (rollWidth < 1.0F)
							{
								errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Value should be greater than or equal to 1"));
								e.Cancel = true;
							}
							else
							{
								errorProvider1.SetError(rollWidthTextBox, "");
							}
						}
					};

                rollWidthValidating.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				rollWidthTextBox.Select(0, rollWidthTextBox.Text.Length);
				errorProvider1.SetError(rollWidthTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
				e.Cancel = true;
				
			}
		}

		/// <summary>
		/// Mirrors the left-margin handler using the right-margin box and field.
		/// </summary>
		private void rightMarginTextBox_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			if (DialogResult == DialogResult.Cancel) return;

			try
			{
				MethodInvoker rightMarginValidating = delegate
					{
						if (m_ApplicationData.MeasurementType == "imperial")
							rightMargin = m_ApplicationData.InchesToUnits(float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture));
						else
							rightMargin = float.Parse(rightMarginTextBox.Text, CultureInfo.InvariantCulture);

						if (!LabelWidthValid())
						{
							errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Sum of the margins greater than width"));
							e.Cancel = true;

						}
						else
						{
							if (rightMargin < 0.0F)
							{
								errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Positive number required"));
								e.Cancel = true;
							}
							else
								errorProvider1.SetError(rightMarginTextBox, "");
						}
					};

                rightMarginValidating.DynamicInvoke();
			}
			catch (TargetInvocationException)
			{
				rightMarginTextBox.Select(0, rightMarginTextBox.Text.Length);
				// Here e.Cancel is set before the error text, the reverse of the other handlers.
				// Both end in the same state.
				e.Cancel = true;
				errorProvider1.SetError(rightMarginTextBox, m_ApplicationData.LanguageResource.GetString("Number required"));
			}
		}
		
		/// <summary>
		/// Computes label width as roll width minus both margins, using the most recently parsed
		/// field values. Example in mm: roll 100, left 5, right 5 gives 90, shown as "90", and the
		/// method returns true. In imperial mode the difference is converted back to inches before
		/// it is displayed and compared with zero. Only the sign matters for the test.
		/// </summary>
		private bool LabelWidthValid()
		{
			if (m_ApplicationData.MeasurementType == "imperial") 
				labelWidth = Convert.ToSingle(m_ApplicationData.UnitsToInches(rollWidth - (leftMargin + rightMargin)));
			else
				labelWidth = rollWidth - (leftMargin + rightMargin);

			// The width box is disabled, so this display is the only way the derived width reaches
			// the user.
			widthTextBox.Text = labelWidth.ToString(CultureInfo.InvariantCulture);
			return (labelWidth > 0F);
		}

		private void receiptCheckBox_CheckedChanged(object sender, System.EventArgs e)
		{
			// Keeps the flag current for AddLabel, which reads the field rather than the checkbox.
			continuous = receiptCheckBox.Checked;
		}

        /// <summary>
        /// Lets the user pick an image file, copies it into the application's images folder if
        /// needed, and records only its bare file name. An exception from the dialog or the copy is
        /// caught and shown in a message box.
        /// </summary>
        private void tracingImageButton_Click(object sender, EventArgs e)
        {
            try
            {
                MethodInvoker tracingImageButtonClick = delegate
                {
                    string tracingImageFilename = "", tracingImageFullFilename = "";
                    // Show OpenFileDialog
                    OpenFileDialog dialog = new OpenFileDialog();
                    dialog.Title = m_ApplicationData.LanguageResource.GetString("Select label tracing image");

                    dialog.Filter = "Tracing images All Files(*.*)|*.*|Bitmap Files(*.bmp)|*.bmp|JPeg Files(*.jpeg)|*.jpeg|Gif Files(*.gif)|*.gif";
                    // The dialog starts in the folder where images are kept, which is also where
                    // the copy goes.
                    dialog.InitialDirectory = m_ApplicationData.DataPath + m_ApplicationData.ImagesDir;

                    // Pre-fills the dialog with the file name already recorded, if any.
                    dialog.FileName = tracingImageTextBox.Text;

                    dialog.Multiselect = false;

                    if (dialog.ShowDialog(ParentForm) == DialogResult.OK)
                    {
                        // Save file name.
                        tracingImageFullFilename = dialog.FileName;
                        // Keeps the text after the last backslash. Example: "C:\pics\a.bmp" gives
                        // "a.bmp". If there is no backslash, LastIndexOf returns -1 and the whole
                        // string is kept.
                        tracingImageFilename = tracingImageFullFilename.Substring(tracingImageFullFilename.LastIndexOf("\\", StringComparison.Ordinal) + 1);

                        if (tracingImageFilename.Length > 0)
                        {
                            // Copy over to the images folder. Only if file is not in this folder already.
                            if (!tracingImageFullFilename.ToUpperInvariant().StartsWith((m_ApplicationData.DataPath + m_ApplicationData.ImagesDir).ToUpperInvariant(), StringComparison.Ordinal))
                            {
                                // The third argument allows overwriting, so an image of the same
                                // name already in the images folder is replaced. A file already
                                // under that folder, by a case-insensitive path-prefix test, is
                                // not copied.
                                File.Copy(tracingImageFullFilename, m_ApplicationData.DataPath + m_ApplicationData.ImagesDir + "\\" + tracingImageFilename, true);
                            }
                        }
                        // Only the bare name is stored, and it is what AddLabel receives. The
                        // image is expected to be found in the images folder.
                        tracingImageTextBox.Text = tracingImageFilename;
                    }
                };

                tracingImageButtonClick.DynamicInvoke();
            }
            catch (TargetInvocationException ex)
            {
                // The exception message is itself used as a resource key, so the shown text
                // depends on what the language resource returns for it.
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString(ex.InnerException.Message), m_ApplicationData.LanguageResource.GetString("Tracing Image Error"),
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
        }

        private void removeTracingImageButton_Click(object sender, EventArgs e)
        {
            // Clearing the text raises TextChanged, which disables this button again.
            tracingImageTextBox.Text = "";
        }

        private void tracingImageTextBox_TextChanged(object sender, EventArgs e)
        {
            // The remove button is usable only while a tracing image name is present, including
            // right after one has been chosen.
            if (!string.IsNullOrEmpty(tracingImageTextBox.Text))
            {
                removeTracingImageButton.Enabled = true;
            }
            else
            {
                removeTracingImageButton.Enabled = false;
            }
        }

        // The form's key down event handler.
        private void DefineLabelForm_KeyDown(object sender, KeyEventArgs e)
        {
            // If alt + cancel button go back
            if (ModifierKeys == Keys.Alt && e.KeyCode.Equals(Keys.C))
                cancelButton_Click(this, EventArgs.Empty);
        }
    }
}
