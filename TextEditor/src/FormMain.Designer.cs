namespace TextEditor
{
    partial class FormMain
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormMain));
            this.toolstrip_Main = new System.Windows.Forms.ToolStrip();
            this.boldButton = new System.Windows.Forms.ToolStripButton();
            this.italicButton = new System.Windows.Forms.ToolStripButton();
            this.underlineButton = new System.Windows.Forms.ToolStripButton();
            this.strikeoutButton = new System.Windows.Forms.ToolStripButton();
            this.inverseButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.copyButton = new System.Windows.Forms.ToolStripButton();
            this.pasteButton = new System.Windows.Forms.ToolStripButton();
            this.cutButton = new System.Windows.Forms.ToolStripButton();
            this.undoButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.leftJustifyButton = new System.Windows.Forms.ToolStripButton();
            this.CentreJustifyButton = new System.Windows.Forms.ToolStripButton();
            this.labelFontName = new System.Windows.Forms.ToolStripLabel();
            this.toolStripComboFontName = new System.Windows.Forms.ToolStripComboBox();
            this.labelPointSize = new System.Windows.Forms.ToolStripLabel();
            this.toolStripComboFontSize = new System.Windows.Forms.ToolStripComboBox();
            this.toolStripSeparator3 = new System.Windows.Forms.ToolStripSeparator();
            this.buttonZoomIn = new System.Windows.Forms.ToolStripButton();
            this.buttonZoomOut = new System.Windows.Forms.ToolStripButton();
            this.buttonZoomReset = new System.Windows.Forms.ToolStripButton();
            this.buttonCropField = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton_RTF = new System.Windows.Forms.ToolStripButton();
            this.fontDialog1 = new System.Windows.Forms.FontDialog();
            this.gardevanCustomRTF = new TextEditor.Objects.GardevanCustomRTFControl();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnQuit = new System.Windows.Forms.Button();
            this.treeView_SubCodes = new System.Windows.Forms.TreeView();
            this.toolStripButtonRaw = new System.Windows.Forms.ToolStripButton();
            this.toolstrip_Main.SuspendLayout();
            this.SuspendLayout();
            // 
            // toolstrip_Main
            // 
            this.toolstrip_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.toolstrip_Main.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.boldButton,
            this.italicButton,
            this.underlineButton,
            this.strikeoutButton,
            this.inverseButton,
            this.toolStripSeparator1,
            this.copyButton,
            this.pasteButton,
            this.cutButton,
            this.undoButton,
            this.toolStripSeparator2,
            this.leftJustifyButton,
            this.CentreJustifyButton,
            this.labelFontName,
            this.toolStripComboFontName,
            this.labelPointSize,
            this.toolStripComboFontSize,
            this.toolStripSeparator3,
            this.buttonZoomIn,
            this.buttonZoomOut,
            this.buttonZoomReset,
            this.buttonCropField,
            this.toolStripButtonRaw,
            this.toolStripButton_RTF});
            this.toolstrip_Main.Location = new System.Drawing.Point(0, 0);
            this.toolstrip_Main.Name = "toolstrip_Main";
            this.toolstrip_Main.Size = new System.Drawing.Size(907, 25);
            this.toolstrip_Main.Stretch = true;
            this.toolstrip_Main.TabIndex = 0;
            this.toolstrip_Main.Text = "toolStrip1";
            // 
            // boldButton
            // 
            this.boldButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.boldButton.Image = global::TextEditor.Properties.Resources.CharacterBold;
            this.boldButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.boldButton.Name = "boldButton";
            this.boldButton.Size = new System.Drawing.Size(23, 22);
            this.boldButton.Text = "Bold";
            this.boldButton.Click += new System.EventHandler(this.boldButton_Click);
            // 
            // italicButton
            // 
            this.italicButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.italicButton.Image = global::TextEditor.Properties.Resources.CharacterItalic;
            this.italicButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.italicButton.Name = "italicButton";
            this.italicButton.Size = new System.Drawing.Size(23, 22);
            this.italicButton.Text = "Italic";
            this.italicButton.Click += new System.EventHandler(this.italicButton_Click);
            // 
            // underlineButton
            // 
            this.underlineButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.underlineButton.Image = global::TextEditor.Properties.Resources.CharacterUnderline;
            this.underlineButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.underlineButton.Name = "underlineButton";
            this.underlineButton.Size = new System.Drawing.Size(23, 22);
            this.underlineButton.Text = "Underline";
            this.underlineButton.Click += new System.EventHandler(this.underlineButton_Click);
            // 
            // strikeoutButton
            // 
            this.strikeoutButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.strikeoutButton.Image = global::TextEditor.Properties.Resources.text_strikethrough_icon;
            this.strikeoutButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.strikeoutButton.Name = "strikeoutButton";
            this.strikeoutButton.Size = new System.Drawing.Size(23, 22);
            this.strikeoutButton.Text = "Strike Out";
            this.strikeoutButton.Click += new System.EventHandler(this.strikeoutButton_Click);
            // 
            // inverseButton
            // 
            this.inverseButton.CheckOnClick = true;
            this.inverseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.inverseButton.Image = global::TextEditor.Properties.Resources.Actions_object_inverse_icon;
            this.inverseButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.inverseButton.Name = "inverseButton";
            this.inverseButton.Size = new System.Drawing.Size(23, 22);
            this.inverseButton.Text = "Inverse";
            this.inverseButton.Click += new System.EventHandler(this.inverseButton_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // copyButton
            // 
            this.copyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.copyButton.Image = global::TextEditor.Properties.Resources.Copy;
            this.copyButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.copyButton.Name = "copyButton";
            this.copyButton.Size = new System.Drawing.Size(23, 22);
            this.copyButton.Text = "Copy";
            this.copyButton.Click += new System.EventHandler(this.copyButton_Click);
            // 
            // pasteButton
            // 
            this.pasteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.pasteButton.Image = global::TextEditor.Properties.Resources.Paste;
            this.pasteButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.pasteButton.Name = "pasteButton";
            this.pasteButton.Size = new System.Drawing.Size(23, 22);
            this.pasteButton.Text = "Paste";
            this.pasteButton.Click += new System.EventHandler(this.pasteButton_Click);
            // 
            // cutButton
            // 
            this.cutButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.cutButton.Image = global::TextEditor.Properties.Resources.Cut;
            this.cutButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.cutButton.Name = "cutButton";
            this.cutButton.Size = new System.Drawing.Size(23, 22);
            this.cutButton.Text = "Cut";
            this.cutButton.Click += new System.EventHandler(this.cutButton_Click);
            // 
            // undoButton
            // 
            this.undoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.undoButton.Image = global::TextEditor.Properties.Resources.undo;
            this.undoButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.undoButton.Name = "undoButton";
            this.undoButton.Size = new System.Drawing.Size(23, 22);
            this.undoButton.Text = "Undo";
            this.undoButton.Click += new System.EventHandler(this.undoButton_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(6, 25);
            // 
            // leftJustifyButton
            // 
            this.leftJustifyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.leftJustifyButton.Image = global::TextEditor.Properties.Resources.text_align_left;
            this.leftJustifyButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.leftJustifyButton.Name = "leftJustifyButton";
            this.leftJustifyButton.Size = new System.Drawing.Size(23, 22);
            this.leftJustifyButton.Text = "Align Left";
            this.leftJustifyButton.Click += new System.EventHandler(this.leftJustifyButton_Click);
            // 
            // CentreJustifyButton
            // 
            this.CentreJustifyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.CentreJustifyButton.Image = global::TextEditor.Properties.Resources.text_align_center;
            this.CentreJustifyButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.CentreJustifyButton.Name = "CentreJustifyButton";
            this.CentreJustifyButton.Size = new System.Drawing.Size(23, 22);
            this.CentreJustifyButton.Text = "Align Centre";
            this.CentreJustifyButton.Click += new System.EventHandler(this.CentreJustifyButton_Click);
            // 
            // labelFontName
            // 
            this.labelFontName.Name = "labelFontName";
            this.labelFontName.Size = new System.Drawing.Size(31, 22);
            this.labelFontName.Text = "Font";
            // 
            // toolStripComboFontName
            // 
            this.toolStripComboFontName.DropDownHeight = 150;
            this.toolStripComboFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.toolStripComboFontName.IntegralHeight = false;
            this.toolStripComboFontName.MaxDropDownItems = 10;
            this.toolStripComboFontName.Name = "toolStripComboFontName";
            this.toolStripComboFontName.Size = new System.Drawing.Size(150, 25);
            // 
            // labelPointSize
            // 
            this.labelPointSize.Name = "labelPointSize";
            this.labelPointSize.Size = new System.Drawing.Size(27, 22);
            this.labelPointSize.Text = "Size";
            // 
            // toolStripComboFontSize
            // 
            this.toolStripComboFontSize.AutoSize = false;
            this.toolStripComboFontSize.DropDownHeight = 150;
            this.toolStripComboFontSize.DropDownWidth = 10;
            this.toolStripComboFontSize.IntegralHeight = false;
            this.toolStripComboFontSize.MaxDropDownItems = 10;
            this.toolStripComboFontSize.Name = "toolStripComboFontSize";
            this.toolStripComboFontSize.Size = new System.Drawing.Size(50, 23);
            // 
            // toolStripSeparator3
            // 
            this.toolStripSeparator3.Name = "toolStripSeparator3";
            this.toolStripSeparator3.Size = new System.Drawing.Size(6, 25);
            // 
            // buttonZoomIn
            // 
            this.buttonZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.buttonZoomIn.Image = global::TextEditor.Properties.Resources.zoom_in;
            this.buttonZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.buttonZoomIn.Name = "buttonZoomIn";
            this.buttonZoomIn.Size = new System.Drawing.Size(23, 22);
            this.buttonZoomIn.Text = "Zoom In";
            this.buttonZoomIn.Click += new System.EventHandler(this.buttonZoomIn_Click);
            // 
            // buttonZoomOut
            // 
            this.buttonZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.buttonZoomOut.Image = global::TextEditor.Properties.Resources.zoom_out;
            this.buttonZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.buttonZoomOut.Name = "buttonZoomOut";
            this.buttonZoomOut.Size = new System.Drawing.Size(23, 22);
            this.buttonZoomOut.Text = "Zoom Out";
            this.buttonZoomOut.ToolTipText = "Zoom Out";
            this.buttonZoomOut.Click += new System.EventHandler(this.buttonZoomOut_Click);
            // 
            // buttonZoomReset
            // 
            this.buttonZoomReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.buttonZoomReset.Image = global::TextEditor.Properties.Resources.zoom;
            this.buttonZoomReset.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.buttonZoomReset.Name = "buttonZoomReset";
            this.buttonZoomReset.Size = new System.Drawing.Size(23, 22);
            this.buttonZoomReset.Text = "Zoom Reset";
            this.buttonZoomReset.Click += new System.EventHandler(this.buttonZoomReset_Click);
            // 
            // buttonCropField
            // 
            this.buttonCropField.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.buttonCropField.Image = global::TextEditor.Properties.Resources.page;
            this.buttonCropField.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.buttonCropField.Name = "buttonCropField";
            this.buttonCropField.Size = new System.Drawing.Size(23, 22);
            this.buttonCropField.Text = "Constrain to field size";
            this.buttonCropField.Click += new System.EventHandler(this.buttonCropField_Click);
            // 
            // toolStripButton_RTF
            // 
            this.toolStripButton_RTF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.toolStripButton_RTF.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton_RTF.Image")));
            this.toolStripButton_RTF.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton_RTF.Name = "toolStripButton_RTF";
            this.toolStripButton_RTF.Size = new System.Drawing.Size(30, 22);
            this.toolStripButton_RTF.Text = "RTF";
            this.toolStripButton_RTF.Click += new System.EventHandler(this.toolStripButton_RTF_Click_1);
            // 
            // gardevanCustomRTF
            // 
            this.gardevanCustomRTF.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.gardevanCustomRTF.GardevanBorder = false;
            this.gardevanCustomRTF.BackColor = System.Drawing.Color.White;
            this.gardevanCustomRTF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.gardevanCustomRTF.Font = new System.Drawing.Font("DejaVu Sans", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.gardevanCustomRTF.HideSelection = false;
            this.gardevanCustomRTF.IsLoading = false;
            this.gardevanCustomRTF.IsUndo = false;
            this.gardevanCustomRTF.LastRTF = null;
            this.gardevanCustomRTF.LastText = ((System.Collections.Generic.Stack<string>)(resources.GetObject("gardevanCustomRTF.LastText")));
            this.gardevanCustomRTF.Location = new System.Drawing.Point(12, 37);
            this.gardevanCustomRTF.Name = "gardevanCustomRTF";
            this.gardevanCustomRTF.ScaleObject = null;
            this.gardevanCustomRTF.Size = new System.Drawing.Size(624, 403);
            this.gardevanCustomRTF.TabIndex = 0;
            this.gardevanCustomRTF.Text = "";
            this.gardevanCustomRTF.TextChanged += new System.EventHandler(this.gardevanCustomRTF_TextChanged);
            this.gardevanCustomRTF.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gardevanCustomRTF_KeyDown);
            this.gardevanCustomRTF.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.gardevanCustomRTF_KeyPress);
            // 
            // btnSave
            // 
            this.btnSave.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.btnSave.Location = new System.Drawing.Point(739, 447);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 2;
            this.btnSave.Text = "OK";
            this.btnSave.UseVisualStyleBackColor = true;
            // 
            // btnQuit
            // 
            this.btnQuit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnQuit.Location = new System.Drawing.Point(820, 446);
            this.btnQuit.Name = "btnQuit";
            this.btnQuit.Size = new System.Drawing.Size(75, 23);
            this.btnQuit.TabIndex = 3;
            this.btnQuit.Text = "Cancel";
            this.btnQuit.UseVisualStyleBackColor = true;
            // 
            // treeView_SubCodes
            // 
            this.treeView_SubCodes.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.treeView_SubCodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.treeView_SubCodes.Location = new System.Drawing.Point(642, 37);
            this.treeView_SubCodes.Name = "treeView_SubCodes";
            this.treeView_SubCodes.Size = new System.Drawing.Size(253, 403);
            this.treeView_SubCodes.TabIndex = 4;
            this.treeView_SubCodes.ItemDrag += new System.Windows.Forms.ItemDragEventHandler(this.treeView_SubCodes_ItemDrag);
            this.treeView_SubCodes.NodeMouseDoubleClick += new System.Windows.Forms.TreeNodeMouseClickEventHandler(this.treeView_SubCodes_NodeMouseDoubleClick);
            // 
            // toolStripButtonRaw
            // 
            this.toolStripButtonRaw.CheckOnClick = true;
            this.toolStripButtonRaw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.toolStripButtonRaw.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButtonRaw.Image")));
            this.toolStripButtonRaw.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButtonRaw.Name = "toolStripButtonRaw";
            this.toolStripButtonRaw.Size = new System.Drawing.Size(36, 22);
            this.toolStripButtonRaw.Text = "RAW";
            this.toolStripButtonRaw.Click += new System.EventHandler(this.toolStripButtonRaw_Click);
            // 
            // FormMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;            
            this.ClientSize = new System.Drawing.Size(907, 482);
            this.Controls.Add(this.treeView_SubCodes);
            this.Controls.Add(this.btnQuit);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.gardevanCustomRTF);
            this.Controls.Add(this.toolstrip_Main);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));            
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Text Editor";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.FormMain_FormClosing);
            this.Load += new System.EventHandler(this.FormMain_Load);
            this.toolstrip_Main.ResumeLayout(false);
            this.toolstrip_Main.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private Objects.GardevanCustomRTFControl gardevanCustomRTF;
        private System.Windows.Forms.ToolStripButton boldButton;
        private System.Windows.Forms.ToolStripButton italicButton;
        private System.Windows.Forms.ToolStripButton underlineButton;
        private System.Windows.Forms.ToolStripButton strikeoutButton;
        private System.Windows.Forms.ToolStripButton inverseButton;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripButton copyButton;
        private System.Windows.Forms.ToolStripButton pasteButton;
        private System.Windows.Forms.ToolStripButton cutButton;
        private System.Windows.Forms.ToolStripButton undoButton;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
        private System.Windows.Forms.ToolStripButton leftJustifyButton;
        private System.Windows.Forms.ToolStripButton CentreJustifyButton;
        private System.Windows.Forms.ToolStrip toolstrip_Main;
        private System.Windows.Forms.FontDialog fontDialog1;
        private System.Windows.Forms.ToolStripComboBox toolStripComboFontName;
        private System.Windows.Forms.ToolStripLabel labelFontName;
        private System.Windows.Forms.ToolStripLabel labelPointSize;
        private System.Windows.Forms.ToolStripComboBox toolStripComboFontSize;
        private System.Windows.Forms.ToolStripButton buttonZoomIn;
        private System.Windows.Forms.ToolStripButton buttonZoomOut;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator3;
        private System.Windows.Forms.ToolStripButton buttonZoomReset;
        private System.Windows.Forms.ToolStripButton buttonCropField;
        private System.Windows.Forms.ToolStripButton toolStripButton_RTF;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnQuit;
        private System.Windows.Forms.TreeView treeView_SubCodes;
        private System.Windows.Forms.ToolStripButton toolStripButtonRaw;
    }
}
