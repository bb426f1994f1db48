// Stand-in: DevExpress.Utils, LookAndFeel, Skins, Data and related shared types (only those the project calls).
// Appearance and look-and-feel objects are plain state; only colours and fonts are handed on to WinForms controls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }
    }

    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    /// <summary>Colours, font and text options of one element; Changed tells the owner to repaint.</summary>
    public class AppearanceObject
    {
        private Font font;
        private Color backColor = Color.Empty, foreColor = Color.Empty;
        public event EventHandler Changed;
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
        public Font Font { get { return font ?? Control.DefaultFont; } set { font = value; Options.UseFont = value != null; OnChanged(); } }
        public Color BackColor { get { return backColor; } set { backColor = value; Options.UseBackColor = !value.IsEmpty; OnChanged(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Options.UseForeColor = !value.IsEmpty; OnChanged(); } }
        /// <summary>
        /// BackColor2 and BorderColor turn on no Use flag in Options here, and ApplyTo never passes
        /// them to a control. In DevExpress, setting an appearance property also turns on its
        /// matching Use option.
        /// </summary>
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Image Image { get; set; }
        /// <summary>
        /// Copies only the font, colours and image here, so Options and TextOptions stay as they
        /// were; DevExpress's Assign copies the options and text options too.
        /// </summary>
        public void Assign(AppearanceObject source)
        {
            if (source == null) return;
            font = source.font; backColor = source.backColor; foreColor = source.foreColor;
            BackColor2 = source.BackColor2; BorderColor = source.BorderColor; Image = source.Image;
            OnChanged();
        }
        /// <summary>
        /// Leaves BackColor2, BorderColor, Image, Options and TextOptions untouched here, so
        /// UseFont and the other flags stay on; DevExpress's Reset restores every appearance
        /// setting to its default.
        /// </summary>
        public void Reset() { font = null; backColor = foreColor = Color.Empty; OnChanged(); }
        internal bool HasFont { get { return font != null; } }
        protected void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
        /// <summary>Hands the colours and font that were set on to a WinForms control.</summary>
        internal void ApplyTo(Control c)
        {
            if (c == null) return;
            if (font != null) c.Font = font;
            // Controls that refuse a see-through colour keep their own.
            if (!backColor.IsEmpty) { try { c.BackColor = backColor; } catch (ArgumentException) { } }
            if (!foreColor.IsEmpty) c.ForeColor = foreColor;
        }
    }
    public class SerializableAppearanceObject : AppearanceObject { }

    public class ImageCollection : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public ImageCollection() { }
        public ImageCollection(IContainer container) { container?.Add(this); }
        private ImageCollectionStreamer imageStream;
        /// <summary>The designer's images, kept in the form's resources; they join the list when set.</summary>
        public ImageCollectionStreamer ImageStream { get { return imageStream; } set { imageStream = value; if (value?.Images != null) list.Images.AddRange(value.Images); } }
        public ImageList.ImageCollection Images { get { return list.Images; } }
        public Size ImageSize { get { return list.ImageSize; } set { list.ImageSize = value; } }
        public Color TransparentColor { get { return list.TransparentColor; } set { list.TransparentColor = value; } }
        private readonly ImageList list = new ImageList();
        public void AddImage(Image image) { list.Images.Add(image); }
        public void AddImage(Image image, string name) { list.Images.Add(name, image); }
        public Image this[int index] { get { return list.Images[index]; } }
    }
    [Serializable]
    public class ImageCollectionStreamer { public Image[] Images; }

    public class KeyShortcut
    {
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
        public static readonly KeyShortcut Empty = new KeyShortcut(Keys.None);
        public override string ToString() { return Key == Keys.None ? "" : new KeysConverter().ConvertToString(Key); }
    }

    public class ToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool LeftIndent { get; set; }
    }
    public class ToolTipTitleItem : ToolTipItem { }

    public class SuperToolTip
    {
        public List<ToolTipItem> Items { get; } = new List<ToolTipItem>();
        public override string ToString() { var parts = new List<string>(); foreach (var i in Items) if (!string.IsNullOrEmpty(i.Text)) parts.Add(i.Text); return string.Join(Environment.NewLine, parts); }
    }

    public class ToolTipControlInfo
    {
        public object Object { get; set; }
        public string Text { get; set; }
        public string Title { get; set; }
        public SuperToolTip SuperTip { get; set; }
    }

    public class ToolTipControllerShowEventArgs : EventArgs
    {
        public string ToolTip { get; set; }
        public string Title { get; set; }
        public SuperToolTip SuperTip { get; set; }
    }

    /// <summary>Tool-tip controller built on a WinForms ToolTip: ShowHint shows the text (or super tip) at the mouse on the active form.</summary>
    public class ToolTipController : Component
    {
        private readonly ToolTip tip = new ToolTip();
        private Control lastControl;
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
        public void ShowHint(ToolTipControlInfo info) { ShowHint(!string.IsNullOrEmpty(info?.Text) ? info.Text : info?.SuperTip?.ToString(), info?.Title, Control.MousePosition); }
        public void ShowHint(ToolTipControllerShowEventArgs args, Point screenPoint)
        {
            ShowHint(!string.IsNullOrEmpty(args?.ToolTip) ? args.ToolTip : args?.SuperTip?.ToString(), args?.Title, screenPoint);
        }
        /// <summary>
        /// Anchors the hint to the active form at a fixed offset from the point, and shows nothing
        /// when no form is active; DevExpress shows the hint in its own window.
        /// </summary>
        private void ShowHint(string text, string title, Point screenPoint)
        {
            Form form = Form.ActiveForm;
            if (form == null || string.IsNullOrEmpty(text)) return;
            lastControl = form;
            tip.ToolTipTitle = title ?? "";
            tip.Show(text, form, form.PointToClient(new Point(screenPoint.X + 12, screenPoint.Y + 16)), 5000);
        }
        public void HideHint() { if (lastControl != null) tip.Hide(lastControl); }
        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }
}

namespace DevExpress.Utils.Drawing
{
    public class ObjectPainter { }
    public class BorderPainter : ObjectPainter { }
    public class EmptyBorderPainter : BorderPainter { }
    public enum ProgressAnimationMode { Default, Cycle, PingPong }

}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    /// <summary>Look and feel settings: plain state (the stand-in draws with the WinForms look).</summary>
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        /// <summary>
        /// Setting Style or SkinName raises no StyleChanged here and repaints nothing; in
        /// DevExpress, a change of style raises StyleChanged.
        /// </summary>
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public string SkinName { get; set; } = "";
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
        public event EventHandler StyleChanged;
        internal void RaiseStyleChanged() { StyleChanged?.Invoke(this, EventArgs.Empty); }
    }

    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel { get { return UserLookAndFeel.Default; } }
    }
}

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        public static bool AllowFormSkins { get; private set; }
        /// <summary>
        /// Only sets the flag here; DevExpress also paints the title bars and borders of forms with
        /// the skin.
        /// </summary>
        public static void EnableFormSkins() { AllowFormSkins = true; }
        public static void DisableFormSkins() { AllowFormSkins = false; }
    }
}

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }

    public class RowDeletedEventArgs : EventArgs
    {
        public RowDeletedEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }
    public delegate void RowDeletedEventHandler(object sender, RowDeletedEventArgs e);
}

