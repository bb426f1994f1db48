namespace LAC.UI
{
  internal partial class FormHost
  {
    private System.ComponentModel.IContainer components = null;

    protected override void Dispose(bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Windows Form Designer generated code

    private void InitializeComponent()
    {
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormHost));
      this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
      this.buttonCancel = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
      this.buttonFinish = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
      this.buttonNext = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
      this.buttonBack = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
      this.subHeaderRibbonButtonRundDiags = new DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton();
      this.panelContainer = new System.Windows.Forms.Panel();
      this.waitProgress = new LAC.UI.Controls.PictureProgress();
      this.lineControl1 = new DormeTo.Utilities.Controls.LineControl();
      this.flowLayoutPanel1.SuspendLayout();
      this.panelContainer.SuspendLayout();
      this.SuspendLayout();
      // 
      // flowLayoutPanel1
      // 
      this.flowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(245)))), ((int)(((byte)(241)))));
      this.flowLayoutPanel1.Controls.Add(this.buttonCancel);
      this.flowLayoutPanel1.Controls.Add(this.buttonFinish);
      this.flowLayoutPanel1.Controls.Add(this.buttonNext);
      this.flowLayoutPanel1.Controls.Add(this.buttonBack);
      this.flowLayoutPanel1.Controls.Add(this.subHeaderRibbonButtonRundDiags);
      this.flowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom;
      this.flowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft;
      this.flowLayoutPanel1.Location = new System.Drawing.Point(0, 419);
      this.flowLayoutPanel1.Margin = new System.Windows.Forms.Padding(0);
      this.flowLayoutPanel1.Name = "flowLayoutPanel1";
      this.flowLayoutPanel1.Size = new System.Drawing.Size(594, 50);
      this.flowLayoutPanel1.TabIndex = 2;
      // 
      // buttonCancel
      // 
      this.buttonCancel.BackColor = System.Drawing.Color.Transparent;
      this.buttonCancel.BaseColor = System.Drawing.SystemColors.ButtonFace;
      this.buttonCancel.BaseDownColor = System.Drawing.SystemColors.ControlDark;
      this.buttonCancel.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
      this.buttonCancel.CornerRadius = 3;
      this.buttonCancel.Location = new System.Drawing.Point(501, 13);
      this.buttonCancel.Margin = new System.Windows.Forms.Padding(9, 13, 13, 13);
      this.buttonCancel.MinimumSize = new System.Drawing.Size(80, 24);
      this.buttonCancel.Name = "buttonCancel";
      this.buttonCancel.RoundButton = false;
      this.buttonCancel.Size = new System.Drawing.Size(80, 24);
      this.buttonCancel.TabIndex = 2;
      this.buttonCancel.Text = "CANCEL";
      this.buttonCancel.UseVisualStyleBackColor = false;
      this.buttonCancel.Visible = false;
      this.buttonCancel.Click += new System.EventHandler(this.buttonCancel_Click);
      // 
      // buttonFinish
      // 
      this.buttonFinish.BackColor = System.Drawing.Color.Transparent;
      this.buttonFinish.BaseColor = System.Drawing.SystemColors.ButtonFace;
      this.buttonFinish.BaseDownColor = System.Drawing.SystemColors.ControlDark;
      this.buttonFinish.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
      this.buttonFinish.CornerRadius = 3;
      this.buttonFinish.Location = new System.Drawing.Point(409, 13);
      this.buttonFinish.Margin = new System.Windows.Forms.Padding(3, 13, 3, 13);
      this.buttonFinish.MinimumSize = new System.Drawing.Size(80, 24);
      this.buttonFinish.Name = "buttonFinish";
      this.buttonFinish.RoundButton = false;
      this.buttonFinish.Size = new System.Drawing.Size(80, 24);
      this.buttonFinish.TabIndex = 1;
      this.buttonFinish.Text = "FINISH";
      this.buttonFinish.UseVisualStyleBackColor = false;
      this.buttonFinish.Visible = false;
      this.buttonFinish.Click += new System.EventHandler(this.buttonFinish_Click);
      // 
      // buttonNext
      // 
      this.buttonNext.BackColor = System.Drawing.Color.Transparent;
      this.buttonNext.BaseColor = System.Drawing.SystemColors.ButtonFace;
      this.buttonNext.BaseDownColor = System.Drawing.SystemColors.ControlDark;
      this.buttonNext.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
      this.buttonNext.CornerRadius = 3;
      this.buttonNext.Location = new System.Drawing.Point(323, 13);
      this.buttonNext.Margin = new System.Windows.Forms.Padding(3, 13, 3, 13);
      this.buttonNext.MinimumSize = new System.Drawing.Size(80, 24);
      this.buttonNext.Name = "buttonNext";
      this.buttonNext.RoundButton = false;
      this.buttonNext.Size = new System.Drawing.Size(80, 24);
      this.buttonNext.TabIndex = 1;
      this.buttonNext.Text = "NEXT >";
      this.buttonNext.UseVisualStyleBackColor = false;
      this.buttonNext.Visible = false;
      this.buttonNext.Click += new System.EventHandler(this.buttonNext_Click);
      // 
      // buttonBack
      // 
      this.buttonBack.BackColor = System.Drawing.Color.Transparent;
      this.buttonBack.BaseColor = System.Drawing.SystemColors.ButtonFace;
      this.buttonBack.BaseDownColor = System.Drawing.SystemColors.ControlDark;
      this.buttonBack.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
      this.buttonBack.CornerRadius = 3;
      this.buttonBack.Location = new System.Drawing.Point(237, 13);
      this.buttonBack.Margin = new System.Windows.Forms.Padding(3, 13, 3, 13);
      this.buttonBack.MinimumSize = new System.Drawing.Size(80, 24);
      this.buttonBack.Name = "buttonBack";
      this.buttonBack.RoundButton = false;
      this.buttonBack.Size = new System.Drawing.Size(80, 24);
      this.buttonBack.TabIndex = 0;
      this.buttonBack.Text = "< BACK";
      this.buttonBack.UseVisualStyleBackColor = false;
      this.buttonBack.Visible = false;
      this.buttonBack.Click += new System.EventHandler(this.buttonBack_Click);
      // 
      // subHeaderRibbonButtonRundDiags
      // 
      this.subHeaderRibbonButtonRundDiags.BackColor = System.Drawing.Color.Transparent;
      this.subHeaderRibbonButtonRundDiags.BaseColor = System.Drawing.SystemColors.ButtonFace;
      this.subHeaderRibbonButtonRundDiags.BaseDownColor = System.Drawing.SystemColors.ControlDark;
      this.subHeaderRibbonButtonRundDiags.BaseHighlightColor = System.Drawing.SystemColors.ButtonHighlight;
      this.subHeaderRibbonButtonRundDiags.CornerRadius = 3;
      this.subHeaderRibbonButtonRundDiags.Location = new System.Drawing.Point(92, 13);
      this.subHeaderRibbonButtonRundDiags.Margin = new System.Windows.Forms.Padding(3, 13, 3, 13);
      this.subHeaderRibbonButtonRundDiags.MinimumSize = new System.Drawing.Size(80, 24);
      this.subHeaderRibbonButtonRundDiags.Name = "subHeaderRibbonButtonRundDiags";
      this.subHeaderRibbonButtonRundDiags.RoundButton = false;
      this.subHeaderRibbonButtonRundDiags.Size = new System.Drawing.Size(139, 24);
      this.subHeaderRibbonButtonRundDiags.TabIndex = 3;
      this.subHeaderRibbonButtonRundDiags.Text = "RUN DIAGNOSTICS";
      this.subHeaderRibbonButtonRundDiags.UseVisualStyleBackColor = false;
      this.subHeaderRibbonButtonRundDiags.Click += new System.EventHandler(this.subHeaderRibbonButtonRundDiags_Click);
      // 
      // panelContainer
      // 
      this.panelContainer.Controls.Add(this.waitProgress);
      this.panelContainer.Dock = System.Windows.Forms.DockStyle.Fill;
      this.panelContainer.Location = new System.Drawing.Point(0, 0);
      this.panelContainer.Name = "panelContainer";
      this.panelContainer.Size = new System.Drawing.Size(594, 417);
      this.panelContainer.TabIndex = 0;
      // 
      // waitProgress
      // 
      this.waitProgress.AnimImage = global::LAC.Properties.Resources.Wait;
      this.waitProgress.BackColor = System.Drawing.Color.Transparent;
      this.waitProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.waitProgress.Location = new System.Drawing.Point(197, 178);
      this.waitProgress.Message = "Please Wait ...";
      this.waitProgress.Name = "waitProgress";
      this.waitProgress.Size = new System.Drawing.Size(250, 80);
      this.waitProgress.TabIndex = 0;
      this.waitProgress.TabStop = false;
      this.waitProgress.Visible = false;
      // 
      // lineControl1
      // 
      this.lineControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
      this.lineControl1.LineStyle = DormeTo.Utilities.Controls.LineStyle.Inset;
      this.lineControl1.Location = new System.Drawing.Point(0, 417);
      this.lineControl1.Name = "lineControl1";
      this.lineControl1.Size = new System.Drawing.Size(594, 2);
      this.lineControl1.TabIndex = 1;
      this.lineControl1.TabStop = false;
      this.lineControl1.Text = "lineControl1";
      // 
      // FormHost
      // 
      this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.BackColor = System.Drawing.Color.White;
      this.ClientSize = new System.Drawing.Size(594, 469);
      this.Controls.Add(this.panelContainer);
      this.Controls.Add(this.lineControl1);
      this.Controls.Add(this.flowLayoutPanel1);
      this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
      this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
      this.MaximizeBox = false;
      this.MinimizeBox = false;
      this.Name = "FormHost";
      this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
      this.Text = "Wizard Form";
      this.flowLayoutPanel1.ResumeLayout(false);
      this.panelContainer.ResumeLayout(false);
      this.ResumeLayout(false);
    }

    #endregion

    private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
    [DormeTo.Utilities.Language.NonTranslatable]
    private System.Windows.Forms.Panel panelContainer;
    private DormeTo.Utilities.Controls.LineControl lineControl1;
    private LAC.UI.Controls.PictureProgress waitProgress;
    private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonCancel;
    private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonFinish;
    private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonBack;
    private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton buttonNext;
    private DormeTo.Utilities.Controls.Ribbon.SubHeaderRibbonButton subHeaderRibbonButtonRundDiags;
  }
}
