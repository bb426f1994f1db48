// Stand-in: a minimal DockPanelSuite 3.1.1 theme. DockPanelSuite shows nothing until DockPanel.Theme is
// set and no theme package is served, so this draws plain tabs, captions and splitters with system
// colours, with plain squares as drop targets while dragging.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;

namespace DockPanelTheme
{
    public class MinimalTheme : ThemeBase
    {
        public MinimalTheme()
        {
            Skin = new DockPanelSkin();
            ColorPalette = new DockPanelColorPalette(new PaletteFactory());
            PaintingService = new Painter();
            // No image service is set, so the theme's ImageService is null in this stub, unlike
            // the library's VS2015 themes, which supply one holding the images for their caption
            // and tab buttons.
            ImageService = null;
            Extender.DockPaneCaptionFactory = new Factory();
            Extender.DockPaneStripFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.AutoHideStripFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.AutoHideWindowFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.DockWindowFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.DockPaneSplitterControlFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.WindowSplitterControlFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.DockOutlineFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.DockIndicatorFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.PaneIndicatorFactory = (Factory)Extender.DockPaneCaptionFactory;
            Extender.PanelIndicatorFactory = (Factory)Extender.DockPaneCaptionFactory;
        }

        private class PaletteFactory : IPaletteFactory
        {
            public void Initialize(DockPanelColorPalette p)
            {
                p.MainWindowActive.Background = SystemColors.AppWorkspace;
                p.TabSelectedActive.Background = SystemColors.Window;
                p.TabSelectedActive.Text = SystemColors.WindowText;
                p.TabSelectedInactive.Background = SystemColors.Control;
                p.TabSelectedInactive.Text = SystemColors.ControlText;
                p.TabUnselected.Background = SystemColors.ControlDark;
                p.TabUnselected.Text = SystemColors.ControlText;
                p.ToolWindowCaptionActive.Background = SystemColors.ActiveCaption;
                p.ToolWindowCaptionActive.Text = SystemColors.ActiveCaptionText;
                p.ToolWindowCaptionInactive.Background = SystemColors.InactiveCaption;
                p.ToolWindowCaptionInactive.Text = SystemColors.InactiveCaptionText;
                p.AutoHideStripDefault.Background = SystemColors.Control;
                p.AutoHideStripDefault.Border = SystemColors.ControlDark;
                p.AutoHideStripDefault.Text = SystemColors.ControlText;
            }
        }

        private class Painter : IPaintingService
        {
            private readonly Dictionary<Color, SolidBrush> brushes = new Dictionary<Color, SolidBrush>();
            private readonly Dictionary<KeyValuePair<Color, int>, Pen> pens = new Dictionary<KeyValuePair<Color, int>, Pen>();

            public SolidBrush GetBrush(Color color)
            {
                SolidBrush brush;
                if (!brushes.TryGetValue(color, out brush))
                    brushes[color] = brush = new SolidBrush(color);
                return brush;
            }

            public Pen GetPen(Color color, int thickness)
            {
                var key = new KeyValuePair<Color, int>(color, thickness);
                Pen pen;
                if (!pens.TryGetValue(key, out pen))
                    pens[key] = pen = new Pen(color, thickness);
                return pen;
            }

            public void CleanUp()
            {
                foreach (var b in brushes.Values) b.Dispose();
                foreach (var p in pens.Values) p.Dispose();
                brushes.Clear();
                pens.Clear();
            }
        }

        private class Factory : DockPanelExtender.IDockPaneCaptionFactory, DockPanelExtender.IDockPaneStripFactory,
            DockPanelExtender.IAutoHideStripFactory, DockPanelExtender.IAutoHideWindowFactory,
            DockPanelExtender.IDockWindowFactory, DockPanelExtender.IDockPaneSplitterControlFactory,
            DockPanelExtender.IWindowSplitterControlFactory, DockPanelExtender.IDockOutlineFactory,
            DockPanelExtender.IDockIndicatorFactory, DockPanelExtender.IPaneIndicatorFactory,
            DockPanelExtender.IPanelIndicatorFactory
        {
            public DockPaneCaptionBase CreateDockPaneCaption(DockPane pane) { return new Caption(pane); }
            public DockPaneStripBase CreateDockPaneStrip(DockPane pane) { return new Strip(pane); }
            public AutoHideStripBase CreateAutoHideStrip(DockPanel panel) { return new AutoHideStrip(panel); }
            public DockPanel.AutoHideWindowControl CreateAutoHideWindow(DockPanel panel) { return new AutoHideWindow(panel); }
            public DockWindow CreateDockWindow(DockPanel dockPanel, DockState dockState) { return new Window(dockPanel, dockState); }
            public DockPane.SplitterControlBase CreateSplitterControl(DockPane pane) { return new PaneSplitter(pane); }
            public SplitterBase CreateSplitterControl(ISplitterHost host) { return new WindowSplitter(host); }
            public DockOutlineBase CreateDockOutline() { return new Outline(); }
            public DockPanel.DockDragHandler.DockIndicator CreateDockIndicator(DockPanel.DockDragHandler handler) { return new DockPanel.DockDragHandler.DockIndicator(handler); }
            public DockPanel.IPaneIndicator CreatePaneIndicator(ThemeBase theme) { return new PaneIndicator(); }
            public DockPanel.IPanelIndicator CreatePanelIndicator(DockStyle style, ThemeBase theme) { return new PanelIndicator(style); }
        }

        /// <summary>Tabs of a pane: documents on top, tool windows at the bottom, each tab as wide as its text.</summary>
        private class Strip : DockPaneStripBase
        {
            private const int TabHeight = 22, TabPadding = 8;

            public Strip(DockPane pane) : base(pane)
            {
                SetStyle(ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
                Font = SystemFonts.MenuFont;
            }

            protected override int MeasureHeight()
            {
                if (Appearance == DockPane.AppearanceStyle.ToolWindow && Tabs.Count <= 1)
                    return 0;
                return TabHeight;
            }

            private Rectangle TabRect(int index)
            {
                int x = 0;
                for (int i = 0; i < Tabs.Count; i++)
                {
                    int w = TextRenderer.MeasureText(Tabs[i].Content.DockHandler.TabText ?? "", Font).Width + 2 * TabPadding;
                    if (i == index)
                        return new Rectangle(x, 0, w, Height);
                    x += w;
                }
                return Rectangle.Empty;
            }

            /// <summary>
            /// Tabs are laid out from the left edge with no scrolling, no document list and no
            /// close button, so tabs past the strip's width are cut off; the library's own strips,
            /// unlike this stub, offer an overflow list and a close button.
            /// </summary>
            protected override void OnPaint(PaintEventArgs e)
            {
                e.Graphics.Clear(SystemColors.Control);
                for (int i = 0; i < Tabs.Count; i++)
                {
                    IDockContent content = Tabs[i].Content;
                    Rectangle r = TabRect(i);
                    bool active = content == DockPane.ActiveContent;
                    e.Graphics.FillRectangle(active ? SystemBrushes.Window : SystemBrushes.ControlLight, r);
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                    TextRenderer.DrawText(e.Graphics, content.DockHandler.TabText, Font, r, SystemColors.ControlText,
                        TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                }
            }

            protected override void OnRefreshChanges()
            {
                Invalidate();
                // Under Mono the DockPanel follows no focus (it does through Windows hooks), so a document made active
                // here (shown, or its tab clicked) became its ActiveDocument only at the next layout resume: one is made.
                DockPanel panel = DockPane.DockPanel;
                if (panel != null && DockPane.DockState == DockState.Document && DockPane.ActiveContent != null && DockPane.ActiveContent != panel.ActiveDocument)
                {
                    panel.SuspendLayout(false);
                    panel.ResumeLayout(false, false);
                }
            }
            /// <summary>
            /// Only repaints: the library's strips scroll so that the given tab comes into view,
            /// but in this stub a tab beyond the strip's width stays hidden.
            /// </summary>
            protected override void EnsureTabVisible(IDockContent content) { Invalidate(); }

            protected override int HitTest(Point point)
            {
                for (int i = 0; i < Tabs.Count; i++)
                    if (TabRect(i).Contains(point))
                        return i;
                return -1;
            }

            public override GraphicsPath GetOutline(int index)
            {
                var path = new GraphicsPath();
                path.AddRectangle(RectangleToScreen(TabRect(index)));
                return path;
            }

            protected override Rectangle GetTabBounds(Tab tab) { return TabRect(Tabs.IndexOf(tab)); }
        }

        /// <summary>Caption of a tool window pane: its text and nothing more.</summary>
        private class Caption : DockPaneCaptionBase
        {
            public Caption(DockPane pane) : base(pane)
            {
                SetStyle(ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
                Font = SystemFonts.MenuFont;
            }

            protected override int MeasureHeight() { return Font.Height + 6; }

            /// <summary>
            /// Only the caption text is painted: this stub draws no close, auto-hide or options
            /// buttons, unlike the library's captions, so those actions cannot be reached from the
            /// caption.
            /// </summary>
            protected override void OnPaint(PaintEventArgs e)
            {
                bool active = DockPane.IsActivated;
                e.Graphics.Clear(active ? SystemColors.ActiveCaption : SystemColors.InactiveCaption);
                string text = DockPane.CaptionText;
                TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle,
                    active ? SystemColors.ActiveCaptionText : SystemColors.InactiveCaptionText,
                    TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
            }

            protected override void OnRefreshChanges() { Invalidate(); }
        }

        /// <summary>Strip of auto-hidden tool windows along the panel's edges.</summary>
        private class AutoHideStrip : AutoHideStripBase
        {
            public AutoHideStrip(DockPanel panel) : base(panel) { }

            /// <summary>
            /// The strip spans the whole panel and relies on a window region to show only its
            /// edges; where regions of child windows are not kept (Mono), it stays behind the
            /// docked windows instead.
            /// </summary>
            protected override void OnLayout(LayoutEventArgs levent)
            {
                base.OnLayout(levent);
                SendToBack();
            }

            protected override int MeasureHeight() { return Font.Height + 6; }

            protected override void OnRefreshChanges() { Invalidate(); }

            private IEnumerable<KeyValuePair<Tab, Rectangle>> TabRects()
            {
                foreach (DockState state in new[] { DockState.DockTopAutoHide, DockState.DockBottomAutoHide, DockState.DockLeftAutoHide, DockState.DockRightAutoHide })
                {
                    Rectangle strip = GetTabStripRectangle(state);
                    bool vertical = state == DockState.DockLeftAutoHide || state == DockState.DockRightAutoHide;
                    int offset = 0;
                    foreach (Pane pane in GetPanes(state))
                        foreach (Tab tab in pane.AutoHideTabs)
                        {
                            int len = TextRenderer.MeasureText(tab.Content.DockHandler.TabText ?? "", Font).Width + 8;
                            yield return new KeyValuePair<Tab, Rectangle>(tab, vertical
                                ? new Rectangle(strip.X, strip.Y + offset, strip.Width, len)
                                : new Rectangle(strip.X + offset, strip.Y, len, strip.Height));
                            offset += len;
                        }
                }
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                e.Graphics.Clear(SystemColors.Control);
                foreach (var t in TabRects())
                {
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, t.Value.X, t.Value.Y, t.Value.Width - 1, t.Value.Height - 1);
                    TextRenderer.DrawText(e.Graphics, t.Key.Content.DockHandler.TabText, Font, t.Value, SystemColors.ControlText,
                        TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                }
            }

            protected override IDockContent HitTest(Point point)
            {
                foreach (var t in TabRects())
                    if (t.Value.Contains(point))
                        return t.Key.Content;
                return null;
            }

            protected override Rectangle GetTabBounds(Tab tab)
            {
                foreach (var t in TabRects())
                    if (t.Key == tab)
                        return t.Value;
                return Rectangle.Empty;
            }
        }

        private class AutoHideWindow : DockPanel.AutoHideWindowControl
        {
            public AutoHideWindow(DockPanel panel) : base(panel) { }
        }

        private class Window : DockWindow
        {
            public Window(DockPanel dockPanel, DockState dockState) : base(dockPanel, dockState) { }
        }

        private class PaneSplitter : DockPane.SplitterControlBase
        {
            public PaneSplitter(DockPane pane) : base(pane) { }
        }

        private class WindowSplitter : SplitterBase
        {
            private readonly ISplitterHost host;

            public WindowSplitter(ISplitterHost host) { this.host = host; }

            protected override int SplitterSize { get { return host.DockPanel.Theme.Measures.SplitterSize; } }

            protected override void StartDrag() { host.DockPanel.BeginDrag(host, host.DragControl.RectangleToScreen(Bounds)); }
        }

        private const int Cell = 24;

        /// <summary>A drop target square: its dock side, lit while the mouse is over it.</summary>
        private static void PaintCell(Graphics g, Rectangle r, DockStyle side, bool lit)
        {
            g.FillRectangle(lit ? SystemBrushes.Highlight : SystemBrushes.Window, r);
            g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
            Rectangle inner = Rectangle.Inflate(r, -6, -6);
            switch (side)
            {
                case DockStyle.Left: inner.Width /= 2; break;
                case DockStyle.Right: inner.X += inner.Width / 2; inner.Width -= inner.Width / 2; break;
                case DockStyle.Top: inner.Height /= 2; break;
                case DockStyle.Bottom: inner.Y += inner.Height / 2; inner.Height -= inner.Height / 2; break;
            }
            g.FillRectangle(lit ? SystemBrushes.HighlightText : SystemBrushes.ControlDark, inner);
        }

        /// <summary>The five drop targets (left, top, right, bottom, fill) shown over a pane while dragging.</summary>
        private class PaneIndicator : Control, DockPanel.IPaneIndicator
        {
            private static readonly KeyValuePair<DockStyle, Rectangle>[] Cells =
            {
                new KeyValuePair<DockStyle, Rectangle>(DockStyle.Top, new Rectangle(Cell, 0, Cell, Cell)),
                new KeyValuePair<DockStyle, Rectangle>(DockStyle.Left, new Rectangle(0, Cell, Cell, Cell)),
                new KeyValuePair<DockStyle, Rectangle>(DockStyle.Fill, new Rectangle(Cell, Cell, Cell, Cell)),
                new KeyValuePair<DockStyle, Rectangle>(DockStyle.Right, new Rectangle(2 * Cell, Cell, Cell, Cell)),
                new KeyValuePair<DockStyle, Rectangle>(DockStyle.Bottom, new Rectangle(Cell, 2 * Cell, Cell, Cell)),
            };
            private DockStyle _status = DockStyle.None;

            public PaneIndicator()
            {
                SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
                Size = new Size(3 * Cell, 3 * Cell);
                Region = new Region(DisplayingGraphicsPath);
            }

            public GraphicsPath DisplayingGraphicsPath
            {
                get
                {
                    var path = new GraphicsPath();
                    foreach (var cell in Cells)
                        path.AddRectangle(cell.Value);
                    return path;
                }
            }

            public DockStyle Status
            {
                get { return _status; }
                set { _status = value; Invalidate(); }
            }

            public DockStyle HitTest(Point pt)
            {
                if (!Visible)
                    return DockStyle.None;
                Point client = PointToClient(pt);
                foreach (var cell in Cells)
                    if (cell.Value.Contains(client))
                        return cell.Key;
                return DockStyle.None;
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                foreach (var cell in Cells)
                    PaintCell(e.Graphics, cell.Value, cell.Key, cell.Key == _status);
            }
        }

        /// <summary>The drop target at one edge of the panel, docking to that edge.</summary>
        private class PanelIndicator : Control, DockPanel.IPanelIndicator
        {
            private readonly DockStyle _side;
            private bool _lit;

            public PanelIndicator(DockStyle side)
            {
                SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
                _side = side;
                Size = new Size(Cell, Cell);
            }

            public DockStyle DockStyle { get { return _side; } }

            public DockStyle Status
            {
                get { return _lit ? _side : DockStyle.None; }
                set { _lit = value == _side; Invalidate(); }
            }

            public DockStyle HitTest(Point pt)
            {
                return Visible && ClientRectangle.Contains(PointToClient(pt)) ? _side : DockStyle.None;
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                PaintCell(e.Graphics, ClientRectangle, _side, _lit);
            }
        }

        /// <summary>Drag outline: a translucent form over the place the content would dock.</summary>
        private class Outline : DockOutlineBase
        {
            private readonly Form form = new Form
            {
                FormBorderStyle = FormBorderStyle.None, ShowInTaskbar = false, BackColor = SystemColors.Highlight,
                Opacity = 0.4, StartPosition = FormStartPosition.Manual, TopMost = true
            };

            private void ShowAt(Rectangle rect)
            {
                form.Bounds = rect;
                if (!form.Visible)
                    form.Show();
            }

            protected override void OnShow() { CalculateRegion(); }
            protected override void OnClose() { form.Hide(); }

            private void CalculateRegion()
            {
                if (SameAsOldValue)
                    return;
                if (FloatWindowBounds != Rectangle.Empty)
                    ShowAt(FloatWindowBounds);
                else if (DockTo is DockPanel)
                    ShowAt(((DockPanel)DockTo).RectangleToScreen(((DockPanel)DockTo).ClientRectangle));
                else if (DockTo is DockPane)
                    ShowAt(((DockPane)DockTo).RectangleToScreen(((DockPane)DockTo).ClientRectangle));
                else
                    form.Hide();
            }
        }
    }
}
