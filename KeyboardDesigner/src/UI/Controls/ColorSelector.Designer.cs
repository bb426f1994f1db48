#region

using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.UI.Ribbon;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    internal partial class ColorSelector
    {
        private IContainer components;
        private TableLayoutPanel tableLayoutPanel1;
        private RibbonButton buttonMore;
        private Panel panelHolder;

        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new TableLayoutPanel();
            this.buttonMore = new RibbonButton();
            this.panelHolder = new Panel();
            this.tableLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.AutoSize = true;
            this.tableLayoutPanel1.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.buttonMore, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.panelHolder, 0, 0);
            this.tableLayoutPanel1.Dock = DockStyle.Fill;
            this.tableLayoutPanel1.Location = new Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Absolute, 30F));
            this.tableLayoutPanel1.Size = new Size(205, 250);
            this.tableLayoutPanel1.TabIndex = 1;
            // 
            // buttonMore
            // 
            this.buttonMore.BackColor = Color.Transparent;
            this.buttonMore.BaseColor = SystemColors.Control;
            this.buttonMore.BaseDownColor = SystemColors.ControlDarkDark;
            this.buttonMore.BaseHighlightColor = SystemColors.ControlLightLight;
            this.buttonMore.CornerRadius = 3;
            this.buttonMore.DialogResult = DialogResult.None;
            this.buttonMore.Dock = DockStyle.Fill;
            this.buttonMore.Image = null;
            this.buttonMore.Location = new Point(2, 222);
            this.buttonMore.Margin = new Padding(2);
            this.buttonMore.Name = "buttonMore";
            this.buttonMore.RoundButton = false;
            this.buttonMore.Size = new Size(201, 26);
            this.buttonMore.TabIndex = 101;
            this.buttonMore.Text = "MORE...";
            this.buttonMore.Click += this.buttonMore_Click;
            // 
            // panelHolder
            // 
            this.panelHolder.Dock = DockStyle.Fill;
            this.panelHolder.Location = new Point(0, 0);
            this.panelHolder.Margin = new Padding(0);
            this.panelHolder.Name = "panelHolder";
            this.panelHolder.Size = new Size(205, 220);
            this.panelHolder.TabIndex = 102;
            // 
            // ColorSelector
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.BackColor = Color.Transparent;
            this.Controls.Add(this.tableLayoutPanel1);
            this.MinimumSize = new Size(150, 250);
            this.Name = "ColorSelector";
            this.Size = new Size(205, 250);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
