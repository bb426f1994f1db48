namespace KeyboardDesigner.UI.Prompts
{
  using System.ComponentModel;
  using System.Windows.Forms;

  /// <summary>
  /// designer class side of user control to prompt for keyboard capability
  /// </summary>
  internal partial class CapabilitySelectPanel : BaseCustomDialog
  {
    #region private members
    private IContainer components = null;

    private TableLayoutPanel layoutPanelOuter;
    private PictureBox picPreview;
    private TableLayoutPanel tableLayoutPanel1;
    private ComboBox comboVariant;
    private ComboBox comboKeyboardType;
    private Label label2;
    private Label lblVariant;
    private Label label4;
    private ComboBox comboScaleType;
    private ComboBox comboVersion;
    private Label label1;

    #endregion

    /// <inheritdoc/>
    protected override void Dispose(bool disposing)
    {
      if (disposing && (this.components != null))
      {
        this.components.Dispose();
      }

      base.Dispose(disposing);
    }

    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
      this.layoutPanelOuter = new TableLayoutPanel();
      this.picPreview = new PictureBox();
      this.tableLayoutPanel1 = new TableLayoutPanel();
      this.comboVariant = new ComboBox();
      this.comboKeyboardType = new ComboBox();
      this.label2 = new Label();
      this.lblVariant = new Label();
      this.label4 = new Label();
      this.comboScaleType = new ComboBox();
      this.comboVersion = new ComboBox();
      this.label1 = new Label();

      this.layoutPanelOuter.SuspendLayout();
      ((ISupportInitialize)this.picPreview).BeginInit();
      this.tableLayoutPanel1.SuspendLayout();
      this.SuspendLayout();

      // 
      // layoutPanelOuter
      // 
      this.layoutPanelOuter.AutoSize = true;
      this.layoutPanelOuter.AutoSizeMode = AutoSizeMode.GrowAndShrink;
      this.layoutPanelOuter.ColumnCount = 1;
      this.layoutPanelOuter.ColumnStyles.Add(new ColumnStyle());
      this.layoutPanelOuter.Controls.Add(this.picPreview, 0, 1);
      this.layoutPanelOuter.Controls.Add(this.tableLayoutPanel1, 0, 0);
      this.layoutPanelOuter.Dock = DockStyle.Fill;
      this.layoutPanelOuter.Location = new System.Drawing.Point(0, 0);
      this.layoutPanelOuter.Margin = new Padding(4);
      this.layoutPanelOuter.Name = "layoutPanelOuter";
      this.layoutPanelOuter.RowCount = 2;
      this.layoutPanelOuter.RowStyles.Add(new RowStyle());
      this.layoutPanelOuter.RowStyles.Add(new RowStyle());
      this.layoutPanelOuter.RowStyles.Add(new RowStyle(SizeType.Absolute, 20F));
      this.layoutPanelOuter.Size = new System.Drawing.Size(332, 331);
      this.layoutPanelOuter.TabIndex = 0;

      // 
      // picPreview
      // 
      this.picPreview.BackColor = System.Drawing.Color.White;
      this.picPreview.Dock = DockStyle.Fill;
      this.picPreview.Location = new System.Drawing.Point(0, 112);
      this.picPreview.Margin = new Padding(0, 4, 0, 0);
      this.picPreview.Name = "picPreview";
      this.picPreview.Size = new System.Drawing.Size(332, 219);
      this.picPreview.SizeMode = PictureBoxSizeMode.Zoom;
      this.picPreview.TabIndex = 1;
      this.picPreview.TabStop = false;

      // 
      // tableLayoutPanel1
      // 
      this.tableLayoutPanel1.AutoSize = true;
      this.tableLayoutPanel1.ColumnCount = 2;
      this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle());
      this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle());
      this.tableLayoutPanel1.Controls.Add(this.comboVariant, 1, 3);
      this.tableLayoutPanel1.Controls.Add(this.comboKeyboardType, 1, 2);
      this.tableLayoutPanel1.Controls.Add(this.label2, 0, 1);
      this.tableLayoutPanel1.Controls.Add(this.lblVariant, 0, 3);
      this.tableLayoutPanel1.Controls.Add(this.label4, 0, 2);
      this.tableLayoutPanel1.Controls.Add(this.comboScaleType, 1, 0);
      this.tableLayoutPanel1.Controls.Add(this.comboVersion, 1, 1);
      this.tableLayoutPanel1.Controls.Add(this.label1, 0, 0);
      this.tableLayoutPanel1.Dock = DockStyle.Fill;
      this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
      this.tableLayoutPanel1.Margin = new Padding(0);
      this.tableLayoutPanel1.Name = "tableLayoutPanel1";
      this.tableLayoutPanel1.RowCount = 4;
      this.tableLayoutPanel1.RowStyles.Add(new RowStyle());
      this.tableLayoutPanel1.RowStyles.Add(new RowStyle());
      this.tableLayoutPanel1.RowStyles.Add(new RowStyle());
      this.tableLayoutPanel1.RowStyles.Add(new RowStyle());
      this.tableLayoutPanel1.Size = new System.Drawing.Size(332, 108);
      this.tableLayoutPanel1.TabIndex = 0;

      // 
      // comboVariant
      // 
      this.comboVariant.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
      this.comboVariant.DropDownStyle = ComboBoxStyle.DropDownList;
      this.comboVariant.Enabled = false;
      this.comboVariant.FormattingEnabled = true;
      this.comboVariant.Location = new System.Drawing.Point(135, 84);
      this.comboVariant.Margin = new Padding(3, 3, 0, 3);
      this.comboVariant.Name = "comboVariant";
      this.comboVariant.Size = new System.Drawing.Size(197, 21);
      this.comboVariant.TabIndex = 7;
      this.comboVariant.SelectedIndexChanged += new System.EventHandler(this.comboVariant_SelectedIndexChanged);

      // 
      // comboKeyboardType
      // 
      this.comboKeyboardType.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
      this.comboKeyboardType.DropDownStyle = ComboBoxStyle.DropDownList;
      this.comboKeyboardType.Enabled = false;
      this.comboKeyboardType.FormattingEnabled = true;
      this.comboKeyboardType.Location = new System.Drawing.Point(135, 57);
      this.comboKeyboardType.Margin = new Padding(3, 3, 0, 3);
      this.comboKeyboardType.Name = "comboKeyboardType";
      this.comboKeyboardType.Size = new System.Drawing.Size(197, 21);
      this.comboKeyboardType.TabIndex = 5;
      this.comboKeyboardType.SelectedIndexChanged += new System.EventHandler(this.comboKeyboardType_SelectedIndexChanged);

      // 
      // label2
      // 
      this.label2.Anchor = ((AnchorStyles)((AnchorStyles.Left)));
      this.label2.AutoSize = true;
      this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label2.Location = new System.Drawing.Point(0, 35);
      this.label2.Margin = new Padding(0, 6, 3, 3);
      this.label2.Name = "label2";
      this.label2.Size = new System.Drawing.Size(105, 13);
      this.label2.TabIndex = 2;
      this.label2.Text = "SCALE VERSION";
      this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

      // 
      // lblVariant
      // 
      this.lblVariant.Anchor = ((AnchorStyles)((AnchorStyles.Left)));
      this.lblVariant.AutoSize = true;
      this.lblVariant.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.lblVariant.Location = new System.Drawing.Point(0, 89);
      this.lblVariant.Margin = new Padding(0, 6, 3, 3);
      this.lblVariant.Name = "lblVariant";
      this.lblVariant.Size = new System.Drawing.Size(61, 13);
      this.lblVariant.TabIndex = 6;
      this.lblVariant.Text = "VARIANT";
      this.lblVariant.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

      // 
      // label4
      // 
      this.label4.Anchor = ((AnchorStyles)((AnchorStyles.Left)));
      this.label4.AutoSize = true;
      this.label4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label4.Location = new System.Drawing.Point(0, 62);
      this.label4.Margin = new Padding(0, 6, 3, 3);
      this.label4.Name = "label4";
      this.label4.Size = new System.Drawing.Size(110, 13);
      this.label4.TabIndex = 4;
      this.label4.Text = "KEYBOARD TYPE";
      this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

      // 
      // comboScaleType
      // 
      this.comboScaleType.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
      this.comboScaleType.DropDownStyle = ComboBoxStyle.DropDownList;
      this.comboScaleType.FormattingEnabled = true;
      this.comboScaleType.Location = new System.Drawing.Point(135, 3);
      this.comboScaleType.Margin = new Padding(3, 3, 0, 3);
      this.comboScaleType.Name = "comboScaleType";
      this.comboScaleType.Size = new System.Drawing.Size(197, 21);
      this.comboScaleType.TabIndex = 1;
      this.comboScaleType.SelectedIndexChanged += new System.EventHandler(this.comboScaleType_SelectedIndexChanged);

      // 
      // comboVersion
      // 
      this.comboVersion.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
      this.comboVersion.DropDownStyle = ComboBoxStyle.DropDownList;
      this.comboVersion.Enabled = false;
      this.comboVersion.FormattingEnabled = true;
      this.comboVersion.Location = new System.Drawing.Point(135, 30);
      this.comboVersion.Margin = new Padding(3, 3, 0, 3);
      this.comboVersion.Name = "comboVersion";
      this.comboVersion.Size = new System.Drawing.Size(197, 21);
      this.comboVersion.TabIndex = 3;
      this.comboVersion.SelectedIndexChanged += new System.EventHandler(this.comboVersion_SelectedIndexChanged);

      // 
      // label1
      // 
      this.label1.Anchor = ((AnchorStyles)((AnchorStyles.Left)));
      this.label1.AutoSize = true;
      this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.label1.Location = new System.Drawing.Point(0, 8);
      this.label1.Margin = new Padding(0, 6, 3, 3);
      this.label1.Name = "label1";
      this.label1.Size = new System.Drawing.Size(82, 13);
      this.label1.TabIndex = 0;
      this.label1.Text = "SCALE TYPE";
      this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

      // 
      // CapabilitySelectPanel
      // 
      this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
      this.AutoScaleMode = AutoScaleMode.Font;
      this.AutoSize = true;
      this.AutoSizeMode = AutoSizeMode.GrowAndShrink;
      this.Controls.Add(this.layoutPanelOuter);
      this.Name = "SaveAsPanel";
      this.Size = new System.Drawing.Size(332, 331);

      this.layoutPanelOuter.ResumeLayout(false);
      this.layoutPanelOuter.PerformLayout();
      ((ISupportInitialize)this.picPreview).EndInit();
      this.tableLayoutPanel1.ResumeLayout(false);
      this.tableLayoutPanel1.PerformLayout();

      this.ResumeLayout(false);
      this.PerformLayout();
    }
  }
}
