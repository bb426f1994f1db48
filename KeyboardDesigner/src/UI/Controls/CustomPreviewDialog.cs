/*
 * Hosts an OpenFileDialog and renders a preview of the chosen keyboard file into a single label.
 * ShowDialog gives this control to a DummyForm, shows that form to the owner, hides it with
 * SetWindowPos and opens the file dialog with it as owner. OnFileNameChanged loads a .kbd file
 * into selKeyboard and draws a 229x255 bitmap: the keyboard image in the top 229x229 square, with
 * name and reference text below it. OnFolderNameChanged and the end of ShowDialog clear the label
 * and dispose its image.
 */
using SetWindowPosFlags = DormeTo.Utilities.SetWindowPosFlags;
using NativeMethods = DormeTo.Utilities.NativeMethods;
using DormeTo.Utilities.Controls.Renderer;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Filters;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using KeyboardDesigner.UI.KeyboardUI;
using KeyboardDesigner.UI.Renderer;

namespace KeyboardDesigner.UI.Controls
{
	internal class CustomPreviewDialog : UserControl
	{
		public delegate void PathChangedHandler(CustomPreviewDialog sender, string filePath);

		/// <summary>
		/// Hides a window without moving, resizing or activating it, and without reordering its
		/// owner.
		/// </summary>
		private const SetWindowPosFlags UFLAGSHIDE = SetWindowPosFlags.SWP_NOSIZE | SetWindowPosFlags.SWP_NOMOVE | SetWindowPosFlags.SWP_NOACTIVATE | SetWindowPosFlags.SWP_HIDEWINDOW | SetWindowPosFlags.SWP_NOOWNERZORDER;

		private IContainer components;

		private OpenFileDialog openDialog;

		/// <summary>
		/// Keyboard loaded for the current preview. This control owns it and disposes it through
		/// DisposeSelKeyboard before loading another.
		/// </summary>
		private IKeyboard selKeyboard;

		private Label lblPreview;

		public event CustomPreviewDialog.PathChangedHandler FileNameChanged;

		public event CustomPreviewDialog.PathChangedHandler FolderNameChanged;

		public event EventHandler ClosingDialog;

		public OpenFileDialog OpenDialog
		{
			get
			{
				return this.openDialog;
			}
		}

		internal IKeyboard SelectedKeyboard
		{
			get
			{
				return this.selKeyboard;
			}
			set
			{
				this.selKeyboard = value;
			}
		}

		public CustomPreviewDialog()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// The field is reset to null after disposal, so calling this again does nothing.
		/// </summary>
		private void DisposeSelKeyboard()
		{
			if (this.selKeyboard == null)
			{
				return;
			}
			this.selKeyboard.Dispose();
			this.selKeyboard = null;
		}

		public virtual void OnFileNameChanged(string fileName)
		{
			this.lblPreview.Text = string.Empty;
			this.lblPreview.Image = null;
			this.DisposeSelKeyboard();
			// Only names ending in .kbd, in any case, are loaded. Any other name just clears the
			// preview and raises FileNameChanged.
			if (fileName.EndsWith(".kbd", StringComparison.CurrentCultureIgnoreCase))
			{
				Cursor.Current = Cursors.WaitCursor;
				// The designer flag is true only while the load call runs.
				FormKeyboardDesigner.CreateOpenKeyboard = true;
				LoadResult<IKeyboard> loadResult = KeyboardLoader.LoadKeyoard(fileName);
				FormKeyboardDesigner.CreateOpenKeyboard = false;
				Cursor.Current = Cursors.Default;
				if (loadResult.Success)
				{
					this.selKeyboard = loadResult.ReturnObject;
					KeyboardDocument keyboardToRender = this.selKeyboard.GetKeyboardToRender();
					// With no document to render, this returns without raising FileNameChanged.
					if (keyboardToRender == null)
					{
						return;
					}
					KeyboardManager.ArrangeKeyboard(keyboardToRender);
					Image image = null;
					if (keyboardToRender.Thumbnail != null)
					{
						// The thumbnail is stretched to 229x229 whatever its aspect ratio.
						image = keyboardToRender.Thumbnail.GetThumbnailImage(229, 229, null, IntPtr.Zero);
					}
					else
					{
						try
						{
							// If the renderer throws a NullReferenceException, image stays null
							// and the text-only fallback below is used.
							image = KeyboardRenderer.DrawToBitmap(keyboardToRender, 229, 229, true);
						}
						catch (NullReferenceException)
						{
						}
					}
					if (image != null)
					{
						// 229 wide by 255 tall: the 229 square image plus 26 pixels for two text
						// lines spaced 12 apart.
						Bitmap bitmap = new Bitmap(229, 255);
						using (Graphics graphics = Graphics.FromImage(bitmap))
						{
							RenderEngine.SetGraphicQuality(graphics);
							SizeF sizeF;
							// The fit zoom is applied only to measure the zoomed size, then the
							// document's own zoom is restored. With a zoomed size of 200x100,
							// textLeft = (229-200)/2 = 14.5 and textTop = (229-100)/2+100 = 164.5,
							// just under the centred keyboard.
							float fitZoomValue = KeyboardManager.GetFitZoomValue(keyboardToRender, 229, 229);
							float currentZoom = keyboardToRender.CurrentZoom;
							keyboardToRender.CurrentZoom = fitZoomValue;
							sizeF = KeyboardManager.GetKeyboardZoomedSize(keyboardToRender);
							keyboardToRender.CurrentZoom = currentZoom;
							float textLeft = (229f - sizeF.Width) / 2f;
							float textTop = (229f - sizeF.Height) / 2f + sizeF.Height;
							Rectangle rectangle = new Rectangle(0, 0, 229, 229);
							graphics.DrawImage(image, rectangle, rectangle, GraphicsUnit.Pixel);
							image.Dispose();
							Font boldFont = new Font("Arial", 8f, FontStyle.Bold);
							Font regularFont = new Font("Arial", 8f);
							// The regular-font text starts 4 pixels after the bold label's
							// measured width.
							float width = graphics.MeasureString(keyboardToRender.NameString, boldFont).Width;
							graphics.DrawString(this.selKeyboard.NameString, boldFont, Brushes.Black, textLeft, textTop);
							StringFormat stringFormat = new StringFormat();
							stringFormat.Alignment = StringAlignment.Near;
							stringFormat.LineAlignment = StringAlignment.Far;
							stringFormat.Trimming = StringTrimming.EllipsisCharacter;
							stringFormat.FormatFlags = StringFormatFlags.NoClip;
							// KeyboardName is clipped to the space between the bold label and the
							// keyboard's right edge, 14 pixels high, and trimmed with an ellipsis.
							graphics.DrawString(this.selKeyboard.KeyboardName, regularFont, Brushes.Black, new RectangleF(textLeft + width + 4f, textTop, sizeF.Width - (width + 4f), 14f), stringFormat);
							stringFormat.Dispose();
							width = graphics.MeasureString(this.selKeyboard.ReferenceString, boldFont).Width;
							graphics.DrawString(this.selKeyboard.ReferenceString, boldFont, Brushes.Black, textLeft, textTop + 12f);
							graphics.DrawString(this.selKeyboard.ID.ToString("0", KDGlobal.FormatProvider), regularFont, Brushes.Black, textLeft + width + 4f, textTop + 12f);
							boldFont.Dispose();
							regularFont.Dispose();
						}
						this.lblPreview.Text = string.Empty;
						this.lblPreview.Image = bitmap;
					}
					else
					{
						// Without an image, the same four values are shown as two lines of text in
						// the label's bottom-left corner.
						this.lblPreview.TextAlign = ContentAlignment.BottomLeft;
						this.lblPreview.Text = string.Concat(new string[] { this.selKeyboard.NameString, " ", this.selKeyboard.KeyboardName, "\n", this.selKeyboard.ReferenceString, " ", this.selKeyboard.ID.ToString("0", KDGlobal.FormatProvider) });
					}
				}
				else
				{
					// Messages beginning "FILE DOES" leave the label empty. Other messages are
					// shown translated.
					if (!loadResult.Message.StartsWith("FILE DOES", StringComparison.CurrentCultureIgnoreCase))
					{
						this.lblPreview.Text = LanguageManager.GetScreenText(loadResult.Message);
					}
					this.lblPreview.TextAlign = ContentAlignment.MiddleCenter;
				}
			}
			// Raised after the preview is updated, whether or not the name was a .kbd file and
			// whether the load succeeded.
			if (this.FileNameChanged != null)
			{
				this.FileNameChanged(this, fileName);
			}
		}

		public virtual void OnFolderNameChanged(string folderName)
		{
			this.DisposeSelKeyboard();
			// The image is detached from the label before it is disposed, so the label never holds
			// a disposed image.
			if (this.lblPreview.Image != null)
			{
				Image image = this.lblPreview.Image;
				this.lblPreview.Image = null;
				image.Dispose();
			}
			this.lblPreview.Image = null;
			this.lblPreview.Text = string.Empty;
			if (this.FolderNameChanged != null)
			{
				this.FolderNameChanged(this, folderName);
			}
		}

		public virtual void OnClosingDialog()
		{
			if (this.ClosingDialog != null)
			{
				this.ClosingDialog(this, EventArgs.Empty);
			}
		}

		public DialogResult ShowDialog(IWin32Window owner)
		{
			// Screen text is translated before the dialog appears.
			LanguageManager.TranslateUserControl(this);
			DialogResult dialogResult = DialogResult.Cancel;
			DummyForm dummyForm = new DummyForm(this);
			dummyForm.Show(owner);
			// The owned form is hidden straight after it is shown, so only the file dialog becomes
			// visible.
			NativeMethods.SetWindowPos(dummyForm.Handle, IntPtr.Zero, 0, 0, 0, 0, SetWindowPosFlags.SWP_NOSIZE | SetWindowPosFlags.SWP_NOMOVE | SetWindowPosFlags.SWP_NOACTIVATE | SetWindowPosFlags.SWP_HIDEWINDOW | SetWindowPosFlags.SWP_NOOWNERZORDER);
			dummyForm.WatchForActivate = true;
			try
			{
				// Any of the exceptions caught below leaves the result as Cancel.
				dialogResult = this.openDialog.ShowDialog(dummyForm);
			}
			catch (ExternalException)
			{
			}
			catch (ArgumentException)
			{
			}
			catch (InvalidOperationException)
			{
			}
			catch (NullReferenceException)
			{
			}
			// The preview image is released once the dialog has closed, so it does not persist
			// into the next ShowDialog call.
			if (this.lblPreview.Image != null)
			{
				Image image = this.lblPreview.Image;
				this.lblPreview.Image = null;
				image.Dispose();
			}
			this.lblPreview.Image = null;
			this.lblPreview.Text = string.Empty;
			dummyForm.Close();
			return dialogResult;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

        /// <summary>
        /// Designer layout: the label fills the control with a white background and bottom-left
        /// text.
        /// </summary>
        private void InitializeComponent()
        {
            this.openDialog = new System.Windows.Forms.OpenFileDialog();
            this.lblPreview = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // openDialog
            // 
            this.openDialog.FileName = "openFileDialog1";
            // 
            // lblPreview
            // 
            this.lblPreview.BackColor = System.Drawing.Color.White;
            this.lblPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblPreview.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lblPreview.Location = new System.Drawing.Point(0, 0);
            this.lblPreview.Margin = new System.Windows.Forms.Padding(3, 0, 4, 0);
            this.lblPreview.Name = "lblPreview";
            this.lblPreview.Size = new System.Drawing.Size(301, 331);
            this.lblPreview.TabIndex = 1;
            this.lblPreview.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
            // 
            // CustomPreviewDialog
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.lblPreview);
            this.Name = "CustomPreviewDialog";
            this.Size = new System.Drawing.Size(301, 331);
            this.ResumeLayout(false);

        }
    }
}
