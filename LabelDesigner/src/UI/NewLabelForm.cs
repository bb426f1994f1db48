/*
 * Dialog that gathers a label name, scale file, printer file and label stationery for a new label
 * design. On load it lists the scale files. Choosing a scale lists the printer files whose scale
 * attribute matches that scale's scale_name. Choosing a printer lists only the stationery whose
 * roll width is below the printer's CW value. These cascades run through the SelectedIndexChanged
 * handlers. The second constructor and the StationeryError flag in the shared ApplicationData
 * reopen the dialog with name, scale and printer fixed. Closing with OK checks the name and the
 * printer before the dialog may close.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;
using System.Text;
using System.Xml;
using System.Globalization;
using System.Reflection;
using LabelDesigner.UI;

namespace LabelDesigner.UI
{
	public class NewLabelForm : Form
	{
        private Label scalelabel;
        private Label label2;
        private Label label3;
        private Label label1;
        private Button doneButton;
        private ComboBox scaleComboBox;
        private ComboBox printerComboBox;
        private ComboBox stationeryComboBox;
        private TextBox labelNameTextBox;
        private Button defineLabelButton;
        private Button cancelButton;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// These XPath fields are reused for every printer file scanned, so they hold only the last
        /// file's state.
        /// </summary>
        private System.Xml.XPath.XPathNavigator nav;
        private System.Xml.XPath.XPathExpression expr;
        private System.Xml.XPath.XPathNodeIterator iterator;
        private ErrorProvider errorProvider1;
        /// <summary>
        /// Last chosen stationery name and its roll width divided by 100; LoadStationery uses them
        /// to reselect that stationery after refilling the list.
        /// </summary>
        private string tempPrevSName = "";
        private float tempPrevRW = 0;
        private ApplicationData m_ApplicationData;
        private TraceLog traceLog = new TraceLog("NewLabelForm");

		/// <summary>
		/// The localized texts overwrite the defaults that InitializeComponent sets.
		/// </summary>
		public NewLabelForm(ApplicationData data)
		{
            m_ApplicationData = data;
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

            cancelButton.Text = m_ApplicationData.LanguageResource.GetString("&Cancel");
            doneButton.Text = m_ApplicationData.LanguageResource.GetString("&Done");
            scalelabel.Text = m_ApplicationData.LanguageResource.GetString("Scale file");
            label2.Text = m_ApplicationData.LanguageResource.GetString("Printer file");
            label3.Text = m_ApplicationData.LanguageResource.GetString("Label Stationery");
            label1.Text = m_ApplicationData.LanguageResource.GetString("Label name");
            defineLabelButton.Text = m_ApplicationData.LanguageResource.GetString("&New Stationery");
            this.Text = m_ApplicationData.LanguageResource.GetString("New Label Design");
		}
        /// <summary>
        /// Reopen mode: the values are shown, written to the shared data and locked, and
        /// StationeryError makes NewLabel_Load apply them again after it refills the scale list.
        /// </summary>
        public NewLabelForm(string labelName, string scaleFile, string printerFile, ApplicationData data)
            : this(data)
		{
            labelNameTextBox.Text = labelName;
            m_ApplicationData.LabelName = labelName;
            scaleComboBox.Text = scaleFile;
            m_ApplicationData.ScaleFileName = scaleFile;
            printerComboBox.Text = printerFile;
            m_ApplicationData.PrinterFileName = printerFile;
            labelNameTextBox.Enabled = false;
            scaleComboBox.Enabled = false;
            printerComboBox.Enabled = false;
            m_ApplicationData.StationeryError = true;
        }

        /// <summary>
        /// Returns the displayed stationery text, which is empty when nothing is selected.
        /// </summary>
        public string RetrieveStationeryName()
        {
            return stationeryComboBox.Text;
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.scalelabel = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.scaleComboBox = new System.Windows.Forms.ComboBox();
            this.printerComboBox = new System.Windows.Forms.ComboBox();
            this.stationeryComboBox = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.labelNameTextBox = new System.Windows.Forms.TextBox();
            this.defineLabelButton = new System.Windows.Forms.Button();
            this.doneButton = new System.Windows.Forms.Button();
            this.cancelButton = new System.Windows.Forms.Button();
            this.errorProvider1 = new System.Windows.Forms.ErrorProvider(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).BeginInit();
            this.SuspendLayout();
            // 
            // scalelabel
            // 
            this.scalelabel.AutoEllipsis = true;
            this.scalelabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.scalelabel.Location = new System.Drawing.Point(8, 48);
            this.scalelabel.Name = "scalelabel";
            this.scalelabel.Size = new System.Drawing.Size(106, 20);
            this.scalelabel.TabIndex = 0;
            this.scalelabel.Text = "Scale file";
            this.scalelabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label2
            // 
            this.label2.AutoEllipsis = true;
            this.label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.label2.Location = new System.Drawing.Point(8, 80);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(106, 20);
            this.label2.TabIndex = 0;
            this.label2.Text = "Printer file";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label3
            // 
            this.label3.AutoEllipsis = true;
            this.label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.label3.Location = new System.Drawing.Point(8, 112);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(106, 20);
            this.label3.TabIndex = 0;
            this.label3.Text = "Label Stationery";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.label3.UseMnemonic = false;
            // 
            // scaleComboBox
            // 
            this.scaleComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.scaleComboBox.Location = new System.Drawing.Point(120, 48);
            this.scaleComboBox.Name = "scaleComboBox";
            this.scaleComboBox.Size = new System.Drawing.Size(216, 21);
            this.scaleComboBox.Sorted = true;
            this.scaleComboBox.TabIndex = 1;
            this.scaleComboBox.SelectedIndexChanged += new System.EventHandler(this.scaleComboBox_SelectedIndexChanged);
            // 
            // printerComboBox
            // 
            this.printerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.printerComboBox.Location = new System.Drawing.Point(120, 80);
            this.printerComboBox.Name = "printerComboBox";
            this.printerComboBox.Size = new System.Drawing.Size(216, 21);
            this.printerComboBox.Sorted = true;
            this.printerComboBox.TabIndex = 2;
            this.printerComboBox.SelectedIndexChanged += new System.EventHandler(this.printerComboBox_SelectedIndexChanged);
            // 
            // stationeryComboBox
            // 
            this.stationeryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.stationeryComboBox.Location = new System.Drawing.Point(120, 112);
            this.stationeryComboBox.Name = "stationeryComboBox";
            this.stationeryComboBox.Size = new System.Drawing.Size(216, 21);
            this.stationeryComboBox.Sorted = true;
            this.stationeryComboBox.TabIndex = 3;
            this.stationeryComboBox.SelectedIndexChanged += new System.EventHandler(this.stationeryComboBox_SelectedIndexChanged);
            // 
            // label1
            // 
            this.label1.AutoEllipsis = true;
            this.label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.label1.Location = new System.Drawing.Point(8, 16);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(106, 20);
            this.label1.TabIndex = 0;
            this.label1.Text = "Label name";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // labelNameTextBox
            // 
            this.labelNameTextBox.Location = new System.Drawing.Point(120, 16);
            this.labelNameTextBox.Name = "labelNameTextBox";
            this.labelNameTextBox.Size = new System.Drawing.Size(216, 20);
            this.labelNameTextBox.TabIndex = 0;
            // 
            // defineLabelButton
            // 
            this.defineLabelButton.AutoEllipsis = true;
            this.defineLabelButton.Location = new System.Drawing.Point(8, 152);
            this.defineLabelButton.Name = "defineLabelButton";
            this.defineLabelButton.Size = new System.Drawing.Size(128, 23);
            this.defineLabelButton.TabIndex = 4;
            this.defineLabelButton.Text = "&New Stationery";
            this.defineLabelButton.Click += new System.EventHandler(this.defineLabelButton_Click);
            // 
            // doneButton
            // 
            this.doneButton.AutoEllipsis = true;
            this.doneButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.doneButton.Location = new System.Drawing.Point(168, 152);
            this.doneButton.Name = "doneButton";
            this.doneButton.Size = new System.Drawing.Size(75, 23);
            this.doneButton.TabIndex = 5;
            this.doneButton.Text = "&Done";
            this.doneButton.Click += new System.EventHandler(this.doneButton_Click);
            // 
            // cancelButton
            // 
            this.cancelButton.AutoEllipsis = true;
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(264, 152);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(75, 23);
            this.cancelButton.TabIndex = 6;
            this.cancelButton.Text = "&Cancel";
            // 
            // errorProvider1
            // 
            this.errorProvider1.ContainerControl = this;
            // 
            // NewLabelForm
            // 
            this.AcceptButton = this.doneButton;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.cancelButton;
            this.ClientSize = new System.Drawing.Size(352, 186);
            this.Controls.Add(this.cancelButton);
            this.Controls.Add(this.doneButton);
            this.Controls.Add(this.defineLabelButton);
            this.Controls.Add(this.labelNameTextBox);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.scalelabel);
            this.Controls.Add(this.stationeryComboBox);
            this.Controls.Add(this.printerComboBox);
            this.Controls.Add(this.scaleComboBox);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.MaximizeBox = false;
            this.Name = "NewLabelForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "New Label Design";
            this.Load += new System.EventHandler(this.NewLabel_Load);
            this.Closing += new System.ComponentModel.CancelEventHandler(this.NewLabelForm_Closing);
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}

		/// <summary>
		/// The stationery dialog is modal, owned by ParentForm, and TopMost only in touch mode;
		/// afterwards the list is reloaded so that new stationery appears if it fits the printer.
		/// </summary>
		private void defineLabelButton_Click(object sender, System.EventArgs e)
		{
            DefineLabelForm defineLabel = new DefineLabelForm(m_ApplicationData);
            if (m_ApplicationData.TouchMode)
            {
                defineLabel.TopMost = true;
            }
            else
            {
                defineLabel.TopMost = false;
            }
            defineLabel.ShowDialog(ParentForm);
            LoadStationery();
		}

		/// <summary>
		/// Selecting the first scale fires scaleComboBox_SelectedIndexChanged, which fills the
		/// printers, and that in turn fires LoadStationery.
		/// </summary>
		private void NewLabel_Load(object sender, System.EventArgs e)
		{
            string sclFile = "";
            string[] sclFiles = System.IO.Directory.GetFiles(m_ApplicationData.DataPath + m_ApplicationData.ScaleCapDir, "*.xml");
            scaleComboBox.Items.Clear();
            foreach (string s in sclFiles)
            {
                // Keeps the file name after the last backslash and drops the four-character
                // ".xml": "...\\Std.xml" becomes "Std".
                sclFile = s.Substring(s.LastIndexOf("\\", StringComparison.Ordinal) + 1);
                sclFile = sclFile.Substring(0, sclFile.Length - 4);
                scaleComboBox.Items.Add(sclFile);
            }
            if (scaleComboBox.Items.Count > 0)
                scaleComboBox.SelectedIndex = 0;
            // Setting Text on a DropDownList selects the matching item if one exists, which
            // restores the stored scale and printer over the default first selection.
            if (m_ApplicationData.StationeryError)
            {
                labelNameTextBox.Text = m_ApplicationData.LabelName;
                scaleComboBox.Text = m_ApplicationData.ScaleFileName;
                printerComboBox.Text = m_ApplicationData.PrinterFileName;
                labelNameTextBox.Enabled = false;
            }
            else
            {
                labelNameTextBox.Enabled = true;
            }
            // New Stationery is enabled only in standalone mode.
            if (m_ApplicationData.TempStandalone)
                defineLabelButton.Enabled = true;
            else defineLabelButton.Enabled = false;
		}
        /// <summary>
        /// Lists the stationery whose ROLL_WIDTH/100 is strictly less than the printer's CW/100;
        /// with CW 1000, a roll of 800 is listed, while 1000 and 1200 are not. If CW is missing,
        /// tempCW stays 0 and nothing is listed.
        /// </summary>
        private void LoadStationery()
        {
            // The body runs through DynamicInvoke, so its exceptions arrive wrapped in
            // TargetInvocationException and are handled below.
            MethodInvoker d = null;
            try
            {
                if (d == null)
                    d = delegate
                    {
                        stationeryComboBox.Items.Clear();
                        XmlDocument xmlDoc2 = new XmlDocument();
                        using (XmlTextReader xmlRReader0 =
                            new XmlTextReader(m_ApplicationData.DataPath + m_ApplicationData.PrinterCapDir + "\\" + printerComboBox.Text +
                                              ".xml"))
                        {
                            xmlRReader0.XmlResolver = null;
                            xmlDoc2.Load(xmlRReader0);
                        }
                        XmlNode node = xmlDoc2.SelectSingleNode("PRINTER/CW");
                        float tempCW = 0;
                        if (node != null)
                            tempCW = float.Parse(node.InnerText, CultureInfo.InvariantCulture)/100;
                        XmlDocument xmlDoc = new XmlDocument();
                        string sFile;
                        // The stationery file is the current LabelStationery's file if one is set,
                        // otherwise Stationery.xml in the stationery folder.
                        if (m_ApplicationData.LabelStationery != null)
                            sFile = m_ApplicationData.LabelStationery.FileName;
                        else
                            sFile = m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + "\\Stationery.xml";

                        using (XmlTextReader xmlRReader = new XmlTextReader(sFile))
                        {
                            xmlRReader.XmlResolver = null;
                            xmlDoc.Load(xmlRReader);
                        }
                        XmlNode stationeryNode = xmlDoc.SelectSingleNode("LABELS");
                        float tempRW = 0;
                        foreach (XmlNode n in stationeryNode)
                        {
                            // Entries without ROLL_WIDTH are skipped; the name is read from the
                            // parent element's name attribute.
                            XmlNode rwNode = n.SelectSingleNode("ROLL_WIDTH");
                            if (rwNode == null)
                                continue;
                            tempRW = float.Parse(rwNode.InnerText, CultureInfo.InvariantCulture)/100;
                            if (tempCW > tempRW)
                            {
                                stationeryComboBox.Items.Add(rwNode.ParentNode.Attributes["name"].Value);
                            }
                        }
                        // The previous stationery is reselected only while the printer's CW still
                        // exceeds its roll width; otherwise the first item is selected.
                        if (stationeryComboBox.Items.Count > 0)
                        {
                            if (string.IsNullOrEmpty(tempPrevSName))
                            {
                                stationeryComboBox.SelectedIndex = 0;
                            }
                            else
                            {
                                if (tempCW > tempPrevRW)
                                {
                                    stationeryComboBox.SelectedItem = tempPrevSName;
                                }
                                else
                                    stationeryComboBox.SelectedIndex = 0;
                            }

                        }
                    };
                d.DynamicInvoke();
            }
            catch (TargetInvocationException ex)
            {
                // Only an inner exception whose type is named XmlProcessingException is rethrown;
                // any other is shown in a message box.
                if (ex.InnerException.GetType().Name.Equals("XmlProcessingException"))
                    throw ex.InnerException;
                CustomMessageBox.Show(null, ex.InnerException.Message,
                                          m_ApplicationData.LanguageResource.GetString("Load Stationery Error"),
                                          MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1,
                                          m_ApplicationData.MBOption);
            }
        }

		/// <summary>
		/// Every close attempt clears StationeryError; with OK, an empty name or printer marks its
		/// label with an error and cancels the close.
		/// </summary>
		private void NewLabelForm_Closing(object sender, System.ComponentModel.CancelEventArgs e)
		{
            m_ApplicationData.StationeryError = false;
			if(this.DialogResult == DialogResult.OK && String.IsNullOrEmpty(labelNameTextBox.Text))
			{
				errorProvider1.SetError(label1, m_ApplicationData.LanguageResource.GetString("Name required"));
				e.Cancel = true;
				return;
			}
            if (this.DialogResult == DialogResult.OK && String.IsNullOrEmpty(printerComboBox.Text))
            {
                errorProvider1.SetError(label2, m_ApplicationData.LanguageResource.GetString("Printer required"));
                e.Cancel = true;
                return;
            }
			e.Cancel = false;
			// Only the name error is cleared here.
			errorProvider1.SetError(label1, "");
			
			// The name check runs for any DialogResult; control characters are skipped, only
			// printable invalid path characters are tested, and the error text lists the whole
			// set.
			char[] invalidNameChars = Path.GetInvalidPathChars();
			StringBuilder myInvalidChars = new StringBuilder();
			myInvalidChars.Append(invalidNameChars);
			char c;
			string temp = myInvalidChars.ToString();
			for(int i=0; i < myInvalidChars.Length; i++)
			{
				c = temp[i];
				if(!Char.IsControl(c))
				{
					if(labelNameTextBox.Text.Contains(c.ToString()))
					{
                        CustomMessageBox.Show(this, m_ApplicationData.LanguageResource.GetString("Invalid characters in cannot be used as filename"), m_ApplicationData.LanguageResource.GetString("Error"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
						errorProvider1.SetError(label1, m_ApplicationData.LanguageResource.GetString("Invalid characters ") + myInvalidChars.ToString() + " " + m_ApplicationData.LanguageResource.GetString("cannot be used in filename"));
						e.Cancel = true;
						return;
					}
				}
			}
		}

		private void doneButton_Click(object sender, System.EventArgs e)
		{

        }

        /// <summary>
        /// Wraps a value as an XPath string literal: "std" becomes 'std', "O'Hara" becomes
        /// "O'Hara", and a'b"c becomes concat('a',"'",'b"c'); null is treated as empty.
        /// </summary>
        private static string ToXPathLiteral(string value)
        {
            if (value == null)
                value = "";
            if (!value.Contains("'"))
                return "'" + value + "'";
            if (!value.Contains("\""))
                return "\"" + value + "\"";
            return "concat('" + value.Replace("'", "',\"'\",'") + "')";
        }

        /// <summary>
        /// Stores the chosen name and its ROLL_WIDTH/100 for reselection in LoadStationery; with no
        /// matching node, the previous width is kept.
        /// </summary>
        private void stationeryComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            tempPrevSName = stationeryComboBox.Text;
            XmlDocument xmlDoc2 = new XmlDocument();
            string sFile = m_ApplicationData.LabelStationery != null
                ? m_ApplicationData.LabelStationery.FileName
                : m_ApplicationData.DataPath + m_ApplicationData.StationeryDir + "\\stationery.xml";
            using (XmlTextReader xmlRReader = new XmlTextReader(sFile))
            {
                xmlRReader.XmlResolver = null;
                xmlDoc2.Load(xmlRReader);
            }
            XmlNode node = xmlDoc2.SelectSingleNode("LABELS/STATIONERY[@name=" + ToXPathLiteral(stationeryComboBox.Text) + "]/ROLL_WIDTH");
            if (node != null)
                tempPrevRW = float.Parse(node.InnerText, CultureInfo.InvariantCulture) / 100;
        }

        /// <summary>
        /// Reads the scale file root's scale_name attribute (empty if absent) and lists each
        /// printer file whose root PRINTER has an equal scale attribute.
        /// </summary>
        private void scaleComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            MethodInvoker d = null;
            try
            {
                if (d == null)
                    d = delegate
                    {
                        XmlDocument xmlDoc = new XmlDocument();
                        using (XmlTextReader xmlRReader = new XmlTextReader(m_ApplicationData.DataPath + m_ApplicationData.ScaleCapDir + "\\" + ScaleFile + ".xml"))
                        {
                            xmlRReader.XmlResolver = null;
                            xmlDoc.Load(xmlRReader);
                        }
                        XmlElement root = xmlDoc.DocumentElement;
                        string scaleName = root.GetAttribute("scale_name", "");
                        printerComboBox.Items.Clear();
                        if (scaleName != null)
                        {
                            string[] files = System.IO.Directory.GetFiles(m_ApplicationData.DataPath + m_ApplicationData.PrinterCapDir, "*.xml");
                            string filename = "";
                            foreach (string t in files)
                            {
                                System.Xml.XPath.XPathDocument xPathDoc = new System.Xml.XPath.XPathDocument(t);
                                nav = xPathDoc.CreateNavigator();
                                if (String.IsNullOrEmpty(scaleName))
                                {
                                    // An empty scale_name leaves the delegate on the first printer
                                    // file, so the cleared printer list stays empty and nothing is
                                    // selected.
                                    return;
                                }
                                expr = nav.Compile("/PRINTER[@scale=" + ToXPathLiteral(scaleName) + "]");
                                iterator = nav.Select(expr);
                                if (iterator.Count > 0)
                                {
                                    filename = t.Substring(t.LastIndexOf("\\", StringComparison.Ordinal) + 1);
                                    filename = filename.Substring(0, filename.Length - 4);
                                    printerComboBox.Items.Add(filename);
                                }
                            }
                            // Selecting the first printer fires
                            // printerComboBox_SelectedIndexChanged, which loads the stationery.
                            if (printerComboBox.Items.Count > 0)
                                printerComboBox.SelectedIndex = 0;
                        }
                    };
                d.DynamicInvoke();
            }
            catch (TargetInvocationException ex)
            {
                // The error is logged with its stack trace and shown; the printer list keeps
                // whatever was filled before the failure.
                traceLog.WriteError(ex.InnerException + " " + ex.InnerException.StackTrace);
                CustomMessageBox.Show(null, ex.InnerException.Message, m_ApplicationData.LanguageResource.GetString("LabelDesigner XML Error"), MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
            }
        }

		public string LabelDesignName
		{
			get
			{
				return labelNameTextBox.Text;
			}
			set
			{
				labelNameTextBox.Text = value;
			}
		}
		
		/// <summary>
		/// Returns null when no scale is selected; the scale handler uses it to build the scale
		/// file path.
		/// </summary>
		public string ScaleFile
		{
			get
			{
                return (string) scaleComboBox.SelectedItem;
			}
			set
			{
                scaleComboBox.SelectedItem = value;
			}
		}

        public string PrinterFile
        {
            get
            {
                return (string)printerComboBox.SelectedItem;
            }
            set
            {
                printerComboBox.SelectedItem = value;
            }
        }

        public string StationeryName
        {
            get
            {
                return (string)stationeryComboBox.SelectedItem;
            }
            set
            {
                stationeryComboBox.SelectedItem = value;
            }
        }

        /// <summary>
        /// Any change of printer refills the stationery list, because the fit depends on the
        /// printer's CW.
        /// </summary>
        private void printerComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            LoadStationery();
        }
    }
}
