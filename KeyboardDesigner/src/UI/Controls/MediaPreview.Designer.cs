#region

using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using KeyboardDesigner.BL.Language;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    public class MediaPreview : UserControl
    {
        #region private member

        private IContainer components;
        private Label label1;
        private PictureBox pictureBox1;
        private Label label2;

        #endregion

        #region events

        public new event EventHandler Click;

        public new event EventHandler DoubleClick;

        #endregion

        #region construction & finalization

        public MediaPreview(string meid, string filename, string desc)
        {
            InitializeComponent();
            label1.Text = "ID: " + meid;
            label2.Text = desc;
            pictureBox1.Load(filename);
        }

        #endregion

        #region protected methods

        protected virtual void OnClick(EventArgs e)
        {
            if (Click != null)
            {
                Click(this, e);
            }
        }

        protected virtual void OnDoubleClick(EventArgs e)
        {
            if (DoubleClick != null)
            {
                DoubleClick(this, e);
            }
        }

        #endregion

        #region private methods

        private void label1_Click(object sender, EventArgs e)
        {
            OnClick(EventArgs.Empty);
        }

        private void pictureBox1_Click(object sender, EventArgs e)
        {
            OnClick(EventArgs.Empty);
        }

        private void label2_Click(object sender, EventArgs e)
        {
            OnClick(EventArgs.Empty);
        }

        private void label1_DoubleClick(object sender, EventArgs e)
        {
            OnDoubleClick(EventArgs.Empty);
        }

        private void label2_DoubleClick(object sender, EventArgs e)
        {
            OnDoubleClick(EventArgs.Empty);
        }

        private void pictureBox1_DoubleClick(object sender, EventArgs e)
        {
            OnDoubleClick(EventArgs.Empty);
        }

        #endregion

        #region add /remove event handler management

#pragma warning disable 693

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

#pragma warning restore 693

        #endregion

        #region designer

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.pictureBox1 = new PictureBox();
            this.label2 = new Label();
            ((ISupportInitialize) (this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoEllipsis = true;
            this.label1.Dock = DockStyle.Top;
            this.label1.Location = new Point(0, 0);
            this.label1.Name = "label1";
            this.label1.Size = new Size(148, 15);
            this.label1.TabIndex = 0;
            this.label1.Text = "label1";
            this.label1.TextAlign = ContentAlignment.TopCenter;
            this.label1.Click += this.label1_Click;
            this.label1.DoubleClick += this.label1_DoubleClick;
            // 
            // pictureBox1
            // 
            this.pictureBox1.BackColor = Color.White;
            this.pictureBox1.Dock = DockStyle.Fill;
            this.pictureBox1.Location = new Point(0, 15);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new Size(148, 88);
            this.pictureBox1.SizeMode = PictureBoxSizeMode.Zoom;
            this.pictureBox1.TabIndex = 1;
            this.pictureBox1.TabStop = false;
            this.pictureBox1.Click += this.pictureBox1_Click;
            this.pictureBox1.DoubleClick += this.pictureBox1_DoubleClick;
            // 
            // label2
            // 
            this.label2.Dock = DockStyle.Bottom;
            this.label2.Location = new Point(0, 103);
            this.label2.Name = "label2";
            this.label2.Size = new Size(148, 15);
            this.label2.TabIndex = 2;
            this.label2.Text = "label2";
            this.label2.TextAlign = ContentAlignment.TopCenter;
            this.label2.Click += this.label2_Click;
            this.label2.DoubleClick += this.label2_DoubleClick;
            // 
            // MediaPreview
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BorderStyle = BorderStyle.FixedSingle;
            this.Controls.Add(this.pictureBox1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.label2);
            this.Name = "MediaPreview";
            this.Size = new Size(148, 118);
            ((ISupportInitialize) (this.pictureBox1)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
