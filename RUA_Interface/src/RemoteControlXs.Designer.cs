namespace RUA_Interface
{
    partial class RemoteControlXs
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
            this.components = new System.ComponentModel.Container();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.button_Service = new System.Windows.Forms.Button();
            this.pictureBox_Tactile = new System.Windows.Forms.PictureBox();
            this.pictureBox_Membrane = new System.Windows.Forms.PictureBox();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox_Tactile)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox_Membrane)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // timer1
            // 
            this.timer1.Interval = 250;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // button_Service
            // 
            this.button_Service.Location = new System.Drawing.Point(575, 296);
            this.button_Service.Name = "button_Service";
            this.button_Service.Size = new System.Drawing.Size(81, 40);
            this.button_Service.TabIndex = 1;
            this.button_Service.Text = "Service";
            this.button_Service.UseVisualStyleBackColor = true;
            this.button_Service.Visible = false;
            this.button_Service.MouseDown += new System.Windows.Forms.MouseEventHandler(this.button_Service_MouseDown);
            // 
            // pictureBox_Tactile
            // 
            this.pictureBox_Tactile.Image = global::RUA_Interface.Properties.Resources.xs2;
            this.pictureBox_Tactile.Location = new System.Drawing.Point(416, 10);
            this.pictureBox_Tactile.Name = "pictureBox_Tactile";
            this.pictureBox_Tactile.Size = new System.Drawing.Size(240, 160);
            this.pictureBox_Tactile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox_Tactile.TabIndex = 3;
            this.pictureBox_Tactile.TabStop = false;
            this.pictureBox_Tactile.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox_Tactile_MouseDown);
            this.pictureBox_Tactile.MouseUp += new System.Windows.Forms.MouseEventHandler(this.pictureBox_Tactile_MouseUp);
            // 
            // pictureBox_Membrane
            // 
            this.pictureBox_Membrane.Image = global::RUA_Interface.Properties.Resources.xs1;
            this.pictureBox_Membrane.Location = new System.Drawing.Point(33, 176);
            this.pictureBox_Membrane.Name = "pictureBox_Membrane";
            this.pictureBox_Membrane.Size = new System.Drawing.Size(600, 160);
            this.pictureBox_Membrane.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox_Membrane.TabIndex = 2;
            this.pictureBox_Membrane.TabStop = false;
            this.pictureBox_Membrane.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox_Membrane_MouseDown);
            this.pictureBox_Membrane.MouseUp += new System.Windows.Forms.MouseEventHandler(this.pictureBox_Membrane_MouseUp);
            // 
            // pictureBox1
            // 
            this.pictureBox1.Location = new System.Drawing.Point(10, 10);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(400, 160);
            this.pictureBox1.TabIndex = 0;
            this.pictureBox1.TabStop = false;
            // 
            // RemoteControlXs
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(662, 343);
            this.Controls.Add(this.pictureBox_Tactile);
            this.Controls.Add(this.button_Service);
            this.Controls.Add(this.pictureBox_Membrane);
            this.Controls.Add(this.pictureBox1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "RemoteControlXs";
            this.Text = "XS Remote Control";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.RemoteControlXS_FormClosing);
            this.Shown += new System.EventHandler(this.RemoteControlXS_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox_Tactile)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox_Membrane)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Button button_Service;
        private System.Windows.Forms.PictureBox pictureBox_Membrane;
        private System.Windows.Forms.PictureBox pictureBox_Tactile;
    }
}
