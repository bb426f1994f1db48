using System;
using System.Collections.Generic;
using System.Drawing;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.UI.KeyboardUI
{
    /// <summary>
    /// Lays keys out, measures designs for zoom and print, fits text into keys and converts designs
    /// from one capability to another.
    /// </summary>
    internal static class KeyboardManager
    {
        /// <summary>
        /// Places the keys of a configurable or self-service layout on the grid, row by row in
        /// position order, with the key layout's sizes and gaps (capability units, drawn as
        /// pixels from the inside of the template margin and outline), and makes the overlay
        /// outline enclose the grid. Fixed layouts keep the points of the capability.
        /// </summary>
        public static void ArrangeKeyboard(KeyboardDocument keyboard)
        {
            if (keyboard == null)
                return;
            KeyLayout layout = keyboard.KeyboardKeyLayout;
            KeyboardOverlayUnit unit = keyboard.OverlayUnit;
            if (keyboard.AutoLayout != KeyboardLayoutType.Fixed && layout.Width > 0 && layout.Height > 0)
            {
                int columns = layout.Columns, rows = layout.Rows;
                if (keyboard.AutoLayout == KeyboardLayoutType.SelfService || columns < 1)
                {
                    RowCol rc = GetLayout(keyboard.KeyCount);
                    rows = rc.Row;
                    columns = rc.Col;
                }
                float width = Geometry.UnitToPixels(layout.Width, unit), height = Geometry.UnitToPixels(layout.Height, unit);
                float stepX = width + Geometry.UnitToPixels(layout.HorizontalGap, unit), stepY = height + Geometry.UnitToPixels(layout.VerticalGap, unit);
                foreach (KeyboardKey key in keyboard)
                {
                    int index = Math.Max(0, key.Position - 1);
                    float x = (index % Math.Max(1, columns)) * stepX, y = (index / Math.Max(1, columns)) * stepY;
                    key.Points.Clear();
                    key.Points.AddPoint("1", x, y);
                    key.Points.AddPoint("2", x + width, y);
                    key.Points.AddPoint("3", x + width, y + height);
                    key.Points.AddPoint("4", x, y + height);
                    key.Invalidate();
                }
                float right = columns * stepX - (columns > 0 ? stepX - width : 0), bottom = rows * stepY - (rows > 0 ? stepY - height : 0);
                keyboard.OverlayOutlinePoints.Clear();
                keyboard.OverlayOutlinePoints.AddPoint("1", 0, 0);
                keyboard.OverlayOutlinePoints.AddPoint("2", right, 0);
                keyboard.OverlayOutlinePoints.AddPoint("3", right, bottom);
                keyboard.OverlayOutlinePoints.AddPoint("4", 0, bottom);
            }
            keyboard.Invalidate();
        }

        /// <summary>Rows and columns for a self-service layout: the smallest near-square grid holding count keys.</summary>
        public static RowCol GetLayout(int count)
        {
            if (count < 1)
                return new RowCol(0, 0);
            int columns = (int)Math.Ceiling(Math.Sqrt(count));
            return new RowCol((count + columns - 1) / columns, columns);
        }

        /// <summary>The unzoomed size of the design in pixels: its outline (or the bounds of its keys) within the template margin and outline.</summary>
        private static SizeF GetKeyboardSize(KeyboardDocument keyboard)
        {
            RectangleF bounds = RectangleF.Empty;
            if (keyboard.OverlayOutlinePoints.Count > 0)
            {
                using (var path = keyboard.GetKeyboardOutline())
                    bounds = path.GetBounds();
            }
            else
            {
                foreach (KeyboardKey key in keyboard)
                    bounds = bounds.IsEmpty ? key.GetKeyPath().GetBounds() : RectangleF.Union(bounds, key.GetKeyPath().GetBounds());
            }
            KeyboardOverlayUnit unit = keyboard.OverlayUnit;
            float outline = keyboard.Template == null ? 0 : Geometry.UnitToPixels(keyboard.Template.OutlineThickness * 2, unit);
            float marginX = keyboard.Template == null ? 0 : Geometry.UnitToPixels(keyboard.Template.Margin.Left + keyboard.Template.Margin.Right, unit);
            float marginY = keyboard.Template == null ? 0 : Geometry.UnitToPixels(keyboard.Template.Margin.Top + keyboard.Template.Margin.Bottom, unit);
            return new SizeF(bounds.Right + outline + marginX, bounds.Bottom + outline + marginY);
        }

        public static Size GetKeyboardZoomedSize(KeyboardDocument keyboard)
        {
            SizeF size = GetKeyboardSize(keyboard);
            return new Size((int)Math.Ceiling(size.Width * keyboard.CurrentZoom), (int)Math.Ceiling(size.Height * keyboard.CurrentZoom));
        }

        /// <summary>The zoom (1 = 100%) at which the whole design fits width by height pixels.</summary>
        public static float GetFitZoomValue(KeyboardDocument keyboard, int width, int height)
        {
            return Math.Min(GetFitZoomWidthValue(keyboard, width), GetFitZoomHeightValue(keyboard, height));
        }

        public static float GetFitZoomWidthValue(KeyboardDocument keyboard, int width)
        {
            SizeF size = GetKeyboardSize(keyboard);
            return size.Width > 0 ? Math.Max(0.1f, width / size.Width) : 1f;
        }

        public static float GetFitZoomHeightValue(KeyboardDocument keyboard, int height)
        {
            SizeF size = GetKeyboardSize(keyboard);
            return size.Height > 0 ? Math.Max(0.1f, height / size.Height) : 1f;
        }

        /// <summary>The printed size of the design in millimetres.</summary>
        public static SizeF GetPrintWidth(KeyboardDocument keyboard)
        {
            SizeF size = GetKeyboardSize(keyboard);
            return new SizeF(Geometry.PixelstoMM(size.Width), Geometry.PixelstoMM(size.Height));
        }

        /// <summary>The largest font (at most the key's own size) in which the key's text fits inside its padding.</summary>
        public static Font AutoFitFontSize(Graphics g, KeyboardKey key)
        {
            KeyboardOverlayUnit unit = key.ParentKeyboard == null ? KeyboardOverlayUnit.PIXELS : key.ParentKeyboard.OverlayUnit;
            RectangleF bounds = key.GetKeyPath().GetBounds();
            RectangleF rect = new RectangleF(0, 0,
                bounds.Width - Geometry.UnitToPixels(key.Padding.Left + key.Padding.Right + 2 * key.BorderWidth, unit),
                bounds.Height - Geometry.UnitToPixels(key.Padding.Top + key.Padding.Bottom + 2 * key.BorderWidth, unit));
            return AutoFitFontSize(g, key.Font, rect, key.Text, true) ?? key.Font;
        }

        /// <summary>Fits the text of every key of the design into its key.</summary>
        public static void AutoFitFontSize(Graphics g, KeyboardDocument keyboard)
        {
            foreach (KeyboardKey key in keyboard)
                key.Font = AutoFitFontSize(g, key);
        }

        /// <summary>
        /// The largest size of font, from its own size down to 1 point, in which text fits the
        /// rectangle; null if none fits. With grow the search starts at KDGlobal.MaxLimitValue.
        /// </summary>
        public static Font AutoFitFontSize(Graphics g, Font font, RectangleF rect, string text, bool grow)
        {
            if (font == null || string.IsNullOrEmpty(text) || rect.Width <= 0 || rect.Height <= 0)
                return null;
            float size = grow ? KDGlobal.MaxLimitValue : font.Size;
            for (; size >= 1; size -= size > 12 ? 1f : 0.5f)
            {
                Font candidate = new Font(font.FontFamily, size, font.Style);
                SizeF measured = g.MeasureString(text, candidate, (int)rect.Width);
                if (measured.Width <= rect.Width && measured.Height <= rect.Height)
                    return candidate;
                candidate.Dispose();
            }
            return null;
        }

        /// <summary>A menu or keyboard id: a whole number within the reference limits.</summary>
        public static LoadResult<int> ValidateReference(string text)
        {
            int id;
            if (!int.TryParse(text, System.Globalization.NumberStyles.Integer, KDGlobal.FormatProvider, out id))
                return new LoadResult<int>(false, 0, "MUST BE A NUMBER");
            if (id < KDGlobal.MinReferenceLimit || id > KDGlobal.MaxReferenceLimit)
                return new LoadResult<int>(false, 0, string.Format(KDGlobal.FormatProvider, "MUST BE BETWEEN {0} AND {1}", KDGlobal.MinReferenceLimit, KDGlobal.MaxReferenceLimit));
            return new LoadResult<int>(true, id);
        }

        /// <summary>
        /// A new, unsaved design for the capability with the name, id and keys of the source: each
        /// key is copied onto the key at the same position (added where the new layout is not
        /// fixed); a menu system keeps its sub menus by name. Null if the capability's type differs.
        /// </summary>
        public static IKeyboard ConvertIKeyboard(IKeyboard source, Capability capability)
        {
            if (source == null || capability == null || source.KeyboardType != capability.KeyboardType)
                return null;
            string dynamicType = source is KeyboardMenu ? ((KeyboardMenu)source).DynamicKeyboardType : "group";
            IKeyboard target = KeyboardLoader.CreateNewKeyboard(capability.FileName, source.KeyboardName, source.ID, dynamicType);
            if (target == null)
                return null;
            KeyboardMenu targetMenu = target as KeyboardMenu;
            for (int i = 0; i < source.Designs.Count; i++)
            {
                KeyboardDocument from = source.Designs[i];
                KeyboardDocument to;
                if (targetMenu != null)
                    to = i < target.Designs.Count ? target.Designs[i] : targetMenu.AddSubMenu(from.Name);
                else if (i < target.Designs.Count)
                    to = target.Designs[i];
                else
                    break;
                to.Name = from.Name;
                to.KeyboardReference = from.KeyboardReference;
                to.Unassigned = from.Unassigned;
                to.MenuImage = from.MenuImage;
                to.MediaId = from.MediaId;
                foreach (KeyboardKey key in from)
                {
                    KeyboardKey dest = to.LookUp(key.Name);
                    if (dest == null && to.AutoLayout != KeyboardLayoutType.Fixed)
                        dest = to.AddKey(key.Position, false);
                    if (dest != null)
                        key.CopyFullData(dest);
                }
                ArrangeKeyboard(to);
            }
            target.Dirty = true;
            return target;
        }
    }
}
