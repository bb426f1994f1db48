/*
 * Dialog that shows the machine's locking code and lets the user type or load an activation code,
 * which it hands to the native WriteLicenseFile. Callers set LockCode, FeatureCode and ErrorString
 * before the form loads, because the Load handler reads them once. The Load handler also fills
 * every label through LanguageResource. Activate writes the license and closes the form; the
 * browse button reads an .act file into the activation box. The Try button closes with
 * DialogResult.OK and no license write.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;
using System.Text;
using LabelDesigner;

namespace LabelDesigner.SupportClasses
{
	internal class FormActivateLicense : System.Windows.Forms.Form
	{
        private System.Windows.Forms.Label labelDetail;
        private System.Windows.Forms.Button buttonQuit;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Button buttonRegister;
        private System.Windows.Forms.Label labelInfo;
        private System.Windows.Forms.Label labelLockingCode;
        private System.Windows.Forms.TextBox textBoxLockingCode;
        private System.Windows.Forms.TextBox textBoxActivationCode;
        private System.Windows.Forms.Label labelActivationCode;
        private  System.Windows.Forms.Label labelErrorstr;
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.ComponentModel.Container components;
        private System.Windows.Forms.Button buttonBrowse;
        private OpenFileDialog openFileDialog;
        private LabelDesigner.ApplicationData m_ApplicationData;
		private string m_ErrorString = "";
		private string m_FeatureCode = "";
		/// <summary>
		/// Public field read at load time and passed by reference to the native call, which may
		/// change it.
		/// </summary>
		public string LockCode = "";

		/// <summary>
		/// The data object must provide LanguageResource and MBOption, since the handlers use both.
		/// </summary>
		public FormActivateLicense(ApplicationData data)
		{
			m_ApplicationData = data;
   
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Managed components are disposed only on an explicit Dispose, not during
			// finalization.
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
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormActivateLicense));
            this.labelDetail = new System.Windows.Forms.Label();
            this.buttonQuit = new System.Windows.Forms.Button();
            this.panel1 = new System.Windows.Forms.Panel();
            this.buttonBrowse = new System.Windows.Forms.Button();
            this.textBoxActivationCode = new System.Windows.Forms.TextBox();
            this.labelActivationCode = new System.Windows.Forms.Label();
            this.textBoxLockingCode = new System.Windows.Forms.TextBox();
            this.labelLockingCode = new System.Windows.Forms.Label();
            this.labelInfo = new System.Windows.Forms.Label();
            this.buttonRegister = new System.Windows.Forms.Button();
            this.labelErrorstr = new System.Windows.Forms.Label();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.openFileDialog = new System.Windows.Forms.OpenFileDialog();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // labelDetail
            // 
            this.labelDetail.Location = new System.Drawing.Point(10, 51);
            this.labelDetail.Name = "labelDetail";
            this.labelDetail.Size = new System.Drawing.Size(417, 48);
            this.labelDetail.TabIndex = 0;
            this.labelDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // buttonQuit
            // 
            this.buttonQuit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.buttonQuit.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.buttonQuit.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.buttonQuit.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonQuit.Location = new System.Drawing.Point(430, 64);
            this.buttonQuit.Name = "buttonQuit";
            this.buttonQuit.Size = new System.Drawing.Size(93, 23);
            this.buttonQuit.TabIndex = 0;
            // 
            // panel1
            // 
            this.panel1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panel1.Controls.Add(this.buttonBrowse);
            this.panel1.Controls.Add(this.textBoxActivationCode);
            this.panel1.Controls.Add(this.labelActivationCode);
            this.panel1.Controls.Add(this.textBoxLockingCode);
            this.panel1.Controls.Add(this.labelLockingCode);
            this.panel1.Controls.Add(this.labelInfo);
            this.panel1.Controls.Add(this.buttonRegister);
            this.panel1.Location = new System.Drawing.Point(8, 106);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(515, 166);
            this.panel1.TabIndex = 2;
            // 
            // buttonBrowse
            // 
            this.buttonBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.buttonBrowse.Location = new System.Drawing.Point(388, 138);
            this.buttonBrowse.Name = "buttonBrowse";
            this.buttonBrowse.Size = new System.Drawing.Size(23, 20);
            this.buttonBrowse.TabIndex = 1;
            this.buttonBrowse.Text = "...";
            this.buttonBrowse.Click += new System.EventHandler(this.buttonBrowse_Click);
            // 
            // textBoxActivationCode
            // 
            this.textBoxActivationCode.BackColor = System.Drawing.Color.White;
            this.textBoxActivationCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.textBoxActivationCode.Location = new System.Drawing.Point(6, 138);
            this.textBoxActivationCode.Name = "textBoxActivationCode";
            this.textBoxActivationCode.Size = new System.Drawing.Size(378, 20);
            this.textBoxActivationCode.TabIndex = 7;
            // 
            // labelActivationCode
            // 
            this.labelActivationCode.Location = new System.Drawing.Point(5, 118);
            this.labelActivationCode.Name = "labelActivationCode";
            this.labelActivationCode.Size = new System.Drawing.Size(258, 17);
            this.labelActivationCode.TabIndex = 6;
            // 
            // textBoxLockingCode
            // 
            this.textBoxLockingCode.BackColor = System.Drawing.SystemColors.Control;
            this.textBoxLockingCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.textBoxLockingCode.Enabled = false;
            this.textBoxLockingCode.Location = new System.Drawing.Point(6, 94);
            this.textBoxLockingCode.Name = "textBoxLockingCode";
            this.textBoxLockingCode.Size = new System.Drawing.Size(258, 20);
            this.textBoxLockingCode.TabIndex = 5;
            // 
            // labelLockingCode
            // 
            this.labelLockingCode.Location = new System.Drawing.Point(5, 74);
            this.labelLockingCode.Name = "labelLockingCode";
            this.labelLockingCode.Size = new System.Drawing.Size(258, 17);
            this.labelLockingCode.TabIndex = 4;
            // 
            // labelInfo
            // 
            this.labelInfo.Location = new System.Drawing.Point(5, 7);
            this.labelInfo.Name = "labelInfo";
            this.labelInfo.Size = new System.Drawing.Size(502, 63);
            this.labelInfo.TabIndex = 3;
            this.labelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // buttonRegister
            // 
            this.buttonRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.buttonRegister.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonRegister.Location = new System.Drawing.Point(415, 138);
            this.buttonRegister.Name = "buttonRegister";
            this.buttonRegister.Size = new System.Drawing.Size(93, 20);
            this.buttonRegister.TabIndex = 2;
            this.buttonRegister.Click += new System.EventHandler(this.buttonRegister_Click);
            // 
            // labelErrorstr
            // 
            this.labelErrorstr.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelErrorstr.Location = new System.Drawing.Point(10, 6);
            this.labelErrorstr.Name = "labelErrorstr";
            this.labelErrorstr.Size = new System.Drawing.Size(329, 43);
            this.labelErrorstr.TabIndex = 3;
            this.labelErrorstr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // pictureBox1
            // 
            this.pictureBox1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.pictureBox1.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox1.Image")));
            this.pictureBox1.Location = new System.Drawing.Point(344, 6);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(185, 44);
            this.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox1.TabIndex = 4;
            this.pictureBox1.TabStop = false;
            // 
            // openFileDialog
            // 
            this.openFileDialog.Filter = "Activation File|*.act";
            // 
            // FormActivateLicense
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(531, 279);
            this.Controls.Add(this.labelErrorstr);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.buttonQuit);
            this.Controls.Add(this.labelDetail);
            this.Controls.Add(this.pictureBox1);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormActivateLicense";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.TopMost = true;
            this.Load += new System.EventHandler(this.FormActivateLicense_Load);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.ResumeLayout(false);

		}
		#endregion
		/// <summary>
		/// Runs once when the form first loads, so ErrorString, FeatureCode and LockCode set after
		/// that are not shown.
		/// </summary>
		private void FormActivateLicense_Load(object sender, System.EventArgs e)
		{
			this.Text = "Label Designer Activation";
			labelErrorstr.Text = ErrorString;
			labelDetail.Text=m_ApplicationData.LanguageResource.GetString("To ensure continued operation it is essential that you "+
				"activate your software with Gardevan Telbevio by returning your software registration form as soon as possible.");
			buttonQuit.Text=m_ApplicationData.LanguageResource.GetString("Try");
			labelInfo.Text=m_ApplicationData.LanguageResource.GetString("Enter the activation code you received in the box below "+
				"then click Activate or just click Try to continue without activating your software.");
			labelLockingCode.Text=m_ApplicationData.LanguageResource.GetString("Locking Code");
			labelActivationCode.Text=m_ApplicationData.LanguageResource.GetString("Activation Code");
			buttonRegister.Text=m_ApplicationData.LanguageResource.GetString("Activate");
			try
			{
				new MethodInvoker(delegate
					{
						// Adds a leading "0" when the dash is missing or sits at index 0 or 1:
						// "5-AB" becomes "05-AB", "AB" becomes "0AB", while "12-AB" is kept as is.
						// The change is written back into LockCode itself.
						if (LockCode.IndexOf("-", StringComparison.Ordinal) < 2)
						{
							LockCode = "0" + LockCode;
						}
						// The box shows FeatureCode followed by LockCode, but only LockCode is
						// passed to the native call.
						textBoxLockingCode.Text = FeatureCode+LockCode;
					}).DynamicInvoke();
			}
			catch(System.Reflection.TargetInvocationException ex)
			{
				CustomMessageBox.Show(ex.InnerException.Message.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand, 
					MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
			}
		}

		private void buttonRegister_Click(object sender, System.EventArgs e)
		{
			int Result=0;
			string ReturnString="";
			string ActivationCode="";
			// The application name is fixed and the version is sent empty.
			string AppName="Label Designer";
			string Version="";

            try
			{
				new MethodInvoker(delegate
					{
						// The locking box is disabled in the designer, so in practice only the
						// activation code can be missing here.
						if(!string.IsNullOrEmpty(textBoxActivationCode.Text) && !string.IsNullOrEmpty(textBoxLockingCode.Text))
						{
							ActivationCode=textBoxActivationCode.Text;
							// All arguments go by reference; on failure ReturnString is used as
							// the text after "Failed to write to".
							Result=(int)NativeMethods.WriteLicenseFile(ref ActivationCode,ref AppName,ref Version,ref LockCode,ref ReturnString);
							// A result of zero is treated as success; any other value shows the
							// error message.
							if(Result==0)
								CustomMessageBox.Show("Activation Code written to file","OK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
									MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
							else
								CustomMessageBox.Show("Failed to write to "+ReturnString,"Error", MessageBoxButtons.OK, MessageBoxIcon.Hand, 
									MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
							// The form closes after both success and failure, but not when the
							// activation code is missing.
							this.Close();
						}
						else
						{
							CustomMessageBox.Show("Activation code is required","Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, 
								MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
						}

					}).DynamicInvoke();
			}
			catch(System.Reflection.TargetInvocationException ex)
			{
				CustomMessageBox.Show(ex.InnerException.Message.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand, 
					MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
			}

		}

		private void buttonBrowse_Click(object sender, EventArgs e)
		{
			string FileName="";
			// Browsing starts in the application's startup folder.
			openFileDialog.InitialDirectory=Application.StartupPath;
			openFileDialog.Title="Select Activation File";
			openFileDialog.ShowDialog();
			// FileName is taken whether or not the user confirmed the dialog; an empty name makes
			// the read fail, which readACTFile reports before returning null.
			FileName=openFileDialog.FileName;
			textBoxActivationCode.Text=readACTFile(FileName);
		}

		/// <summary>
		/// Returns the whole file text as is, including any trailing newline. It returns null for
		/// an empty file or after a read error, which is shown in a message box.
		/// </summary>
		private string readACTFile(string fileName)
		{
			string functionReturnValue=null;
			try
			{
				new MethodInvoker(delegate
					{
						StreamReader reader=new StreamReader(fileName);
						string contents=reader.ReadToEnd();
						reader.Close();
						if(!string.IsNullOrEmpty(contents))
						{
							functionReturnValue=contents;
						}
					}).DynamicInvoke();
			}
			catch(System.Reflection.TargetInvocationException ex)
			{
				CustomMessageBox.Show(ex.InnerException.Message.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand, 
					MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);	
			}
			return functionReturnValue;
		}

		/// <summary>
		/// Shown in labelErrorstr when the form loads.
		/// </summary>
		public string ErrorString
		{
			set{m_ErrorString=value;}
			get{return m_ErrorString;}
		}
		/// <summary>
		/// Prefix shown before LockCode in the locking-code box.
		/// </summary>
		public string FeatureCode
		{
			set{m_FeatureCode=value;}
			get{return m_FeatureCode;}
		}
	}
}
