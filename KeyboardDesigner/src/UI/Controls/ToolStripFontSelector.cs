/*
 * Hosts a FontSelector control inside a tool strip. Its selection changes are passed on as
 * FontNameChanged events carrying the selector's current text, and font lists and the parent's
 * enabled state are passed down to it.
 */
using System;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Controls
{
	class ToolStripFontSelector : ToolStripControlHost
	{
		private FontSelector _fontSelector;

		public ToolStripFontSelector()
			: base(new FontSelector())
		{
			_fontSelector = (FontSelector)this.Control;
			_fontSelector.SelectedIndexChanged += new EventHandler(_fontSelector_SelectedIndexChanged);
		}

		/// <summary>
		/// Occurs when [font name changed].
		/// </summary>
		public event EventHandler<FontChangedEventArgs> FontNameChanged;

		private void _fontSelector_SelectedIndexChanged(object sender, EventArgs e)
		{
			// The event is raised only when there are subscribers. The font name is read from the
			// selector's Text at the moment the selection changes.
			if (FontNameChanged != null)
				FontNameChanged(this, new FontChangedEventArgs(_fontSelector.Text));
		}

		public void SetFonts(string[] fontNames)
		{
			_fontSelector.SetFonts(fontNames);
		}

		protected override void OnParentEnabledChanged(EventArgs e)
		{
			base.OnParentEnabledChanged(e);
			// Copies the parent's enabled state onto the hosted control.
			_fontSelector.Enabled = this.Parent.Enabled;
		}
	}

	class FontChangedEventArgs : EventArgs
	{
		private string _fontName;

		public FontChangedEventArgs(string fontName)
		{
			_fontName = fontName;
		}

		public string FontName
		{
			get
			{
				return _fontName;
			}
		}
	}
}
