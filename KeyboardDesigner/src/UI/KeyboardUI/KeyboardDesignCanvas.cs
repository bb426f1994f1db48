/*
 * A scrollable Windows Forms canvas that paints a keyboard document centred at its zoom and turns
 * clicks, arrow keys and drag-drop into key selection and outgoing events. Geometry runs through
 * GetOffset, which caches the centred, scroll-shifted origin in offSetRect until a scroll, wheel,
 * padding, resize or zoom change clears it; keys map to the screen as (key + margin) × zoom +
 * origin, and GetKeyUnderPoint inverts that. A mouse down selects keys and fills draggedKeys,
 * further movement starts DoDragDrop, and drops raise events for subscribers to apply. An overlaid
 * text box edits key text, and thread-pool workers time a hover tooltip.
 */
using DormeTo.Utilities.Controls.Renderer;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.Renderer;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Threading;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.KeyboardUI
{
    /// <summary>
    /// This class encapsulates the behaviors of the keyboard design canvas
    /// It processes the drag drop events and modifies the design document
    /// This class Should not contain code that rely on any 
    /// form (screen) or control (monitor). These types of client 
    /// responsics is shifted to canvas client (i.e. the form).
    /// </summary>
    internal class KeyboardDesignCanvas : DoubleBufferedControl
    {
        #region Public Events

        /// <summary>
        /// KeysSelected carries the first selected key, or null when the selection is cleared or
        /// ends up empty. KeyDragDropped, SubMenuDropped and OperationDropped fire only for drops
        /// that land on a key. KeyEdited fires only when committed text differs from the key's
        /// text. The canvas flips Selected flags itself but applies no move, copy, text or
        /// operation to keys; subscribers do that.
        /// </summary>
        public event EventHandler<KeySelectEventArgs> KeysSelected;
        public event EventHandler<KeyDragEventArgs> KeyDragDropped;
        public event EventHandler<KDKeyEventArgs> KeyEdited;
        public event EventHandler<ItemDragEventArgs<KeyboardDocument>> SubMenuDropped;
        public event EventHandler<ItemDragEventArgs<OperationData>> OperationDropped;

        #endregion Public Events

        #region Constructor & Deconstructor

        /// <summary>
        /// Initializes a new instance of the <see cref="KeyboardDesignCanvas" /> class.
        /// </summary>
        /// <param name="keyboard">The design document.</param>
        public KeyboardDesignCanvas(IKeyboard keyboard)
        {
            // The zoom handler run below depends on _sizeControl existing, so the label is created
            // and added before it is called.
            Location = new Point(0, 0);
            Scroll += new ScrollEventHandler(KeyboardDesignCanvas_Scroll);
            Resize += new EventHandler(KeyboardDesignCanvas_Resize);
            // A transparent zero-size label acts as a scroll-extent marker: once the zoom handler
            // moves it to the keyboard's bottom-right corner, AutoScroll counts it as content and
            // the scrollable area grows to cover the whole zoomed keyboard.
            _sizeControl = new Label();
            _sizeControl.BackColor = Color.Transparent;
            _sizeControl.Size = new Size(0, 0);
            Controls.Add(_sizeControl);

            _keyboard = keyboard;

            // The ZoomChanged subscription is made against the document KeyboardDesign returns at
            // this moment. With no document, zoom changes go unobserved and only resizes
            // reposition the view.
            if (KeyboardDesign != null)
            {
                KeyboardDesign.ZoomChanged += new EventHandler(_keyboardDesign_ZoomChanged);
            }

            // Without TabStop the control cannot take focus, and OnPreviewKeyDown would not
            // receive the arrow keys that drive Navigate.
            TabStop = true; // make the control focusable
            // Runs the zoom handler once so the size label, scroll range and scroll position match
            // the initial zoom before the first paint; it returns at once when there is no
            // document.
            _keyboardDesign_ZoomChanged(this, EventArgs.Empty);
            offSetRect = null;

            // tbEdit is the in-place key text editor. Its Tag holds the key being edited and null
            // means no edit is active, which every commit path checks first; losing focus commits
            // exactly like Enter.
            tbEdit = new TextBox();
            tbEdit.Visible = false;
            tbEdit.Multiline = true;
            tbEdit.Leave += new EventHandler(tbEdit_Leave);
            tbEdit.KeyPress += new KeyPressEventHandler(tbEdit_KeyPress);
            tbEdit.BorderStyle = BorderStyle.FixedSingle;
            Controls.Add(tbEdit);

            // These delays apply to the ToolTip itself; ShowToolTip adds its own 200 ms wait on a
            // worker thread before a first tooltip appears.
            m_toolTip = new ToolTip();
            m_toolTip.InitialDelay = 100;
            m_toolTip.ReshowDelay = 100;
        }

        #endregion Constructor & Deconstructor

        #region Protected Methods & Event Handling

        /// <summary>
        /// A resize changes the client width and height that GetOffset centres against, so the full
        /// zoom handler reruns to move the size label and re-centre the scroll position. The
        /// handler detaches this subscription while it works.
        /// </summary>
        private void KeyboardDesignCanvas_Resize(object sender, EventArgs e)
        {
            _keyboardDesign_ZoomChanged(this, EventArgs.Empty);
        }

        /// <summary>
        /// The handler reads the scrollbars' own values rather than the event arguments, so any
        /// caller that raises Scroll (SetEditBox does) gets the same effect: the cached origin is
        /// dropped and CenterPosition is re-synced as positive scroll offsets.
        /// </summary>
        private void KeyboardDesignCanvas_Scroll(object sender, ScrollEventArgs e)
        {
            if (KeyboardDesign != null)
            {
                offSetRect = null;
                KeyboardDesign.CenterPosition = new Point(HorizontalScroll.Value, VerticalScroll.Value);
            }
        }

        /// <summary>
        /// Esc discards the edit and Enter commits it; every other character falls through to the
        /// text box as ordinary typing. For example, a key whose text is "A" edited to "AB" raises
        /// KeyEdited with "AB", while leaving "A" unchanged just closes the box with no event.
        /// </summary>
        private void tbEdit_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (tbEdit.Tag == null)
            {
                return;
            }
            if (e.KeyChar == (char)27) // escape
            {
                tbEdit.Tag = null;
                tbEdit.Visible = false;
                return;
            }
            if (e.KeyChar == '\r')
            {
                // Tag is cast with as, so a Tag that is not a KeyboardKey closes the box without
                // raising KeyEdited.
                KeyboardKey editedKey = tbEdit.Tag as KeyboardKey;
                if (editedKey != null)
                {
                    if (!tbEdit.Text.Equals(editedKey.Text))
                    {
                        if (KeyEdited != null)
                        {
                            KeyEdited(this, new KDKeyEventArgs(editedKey, tbEdit.Text));
                        }
                    }
                }
                // Hiding and clearing Tag after the event means a Leave raised while the box hides
                // finds Tag null and does not commit a second time.
                tbEdit.Visible = false;
                tbEdit.Tag = null;
                return;
            }
        }

        /// <summary>
        /// Commits a pending edit by replaying Enter, the same route tbEdit_Leave and CloseEditBox
        /// take, so all three share one commit rule.
        /// </summary>
        public void ExitEdit()
        {
            if (tbEdit.Tag == null)
            {
                return;
            }

            tbEdit_KeyPress(tbEdit, new KeyPressEventArgs('\r'));
        }

        private void tbEdit_Leave(object sender, EventArgs e)
        {
            if (tbEdit.Tag == null)
            {
                return;
            }

            tbEdit_KeyPress(tbEdit, new KeyPressEventArgs('\r'));
        }

        /// <summary>
        /// Clears the cached origin so the next GetOffset recomputes it; other layout changes do
        /// the same.
        /// </summary>
        protected override void OnPaddingChanged(EventArgs e)
        {
            base.OnPaddingChanged(e);
            offSetRect = null;
        }

        /// <summary>
        /// The scroll values are read before base.OnMouseWheel performs the wheel scroll, and the
        /// cached origin is cleared so the next paint or hit test recomputes it.
        /// </summary>
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (KeyboardDesign != null)
            {
                offSetRect = null;
                KeyboardDesign.CenterPosition = new Point(HorizontalScroll.Value, VerticalScroll.Value);
            }
            base.OnMouseWheel(e);
        }

        /// <summary>
        /// The ZoomChanged handler is removed by delegate equality, which matches a newly built
        /// delegate for the same method and target. The Hide call is wrapped so an exception from
        /// it does not stop the tooltip and base disposal that follow.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && KeyboardDesign != null)
            {
                KeyboardDesign.ZoomChanged -= new EventHandler(_keyboardDesign_ZoomChanged);
            }

            KeyDragDropped = null;
            KeysSelected = null;
            KeyEdited = null;

            try
            {
                m_toolTip.Hide(this);
            }
            catch
            { }

            m_toolTip.Dispose();

            base.Dispose(disposing);
        }

        #endregion Protected Methods & Event Handling

        #region Event Handler

        /// <summary>
        /// Re-lays out the scroll area after a zoom, resize or ResetViewport call. Painting is
        /// suspended and Resize detached so that scrollbars appearing or disappearing mid-update
        /// neither flicker nor re-enter this method.
        /// </summary>
        private void _keyboardDesign_ZoomChanged(object sender, EventArgs e)
        {
            if (KeyboardDesign == null)
            {
                return;
            }
            SuspandPaint();
            Resize -= new EventHandler(KeyboardDesignCanvas_Resize);
            offSetRect = null;
            // GetOffset runs after the cache is cleared, so keyboardBounds reflects the current
            // zoom and control size.
            Rectangle keyboardBounds = this.GetOffset();
            // AutoScrollPosition reads back negative offsets in Windows Forms, which is why
            // Math.Abs is applied further down before the value is reused.
            Point position = this.AutoScrollPosition;
            int? newHorizontalScrollPosition = null;
            int? newVerticalScrollPosition = null;
            // These ranges are captured before the size label moves, so they describe the scroll
            // extent as it was before the zoom change; a hidden scrollbar leaves its value null.
            if (HorizontalScroll.Visible)
            {
                newHorizontalScrollPosition = HorizontalScroll.Maximum - HorizontalScroll.LargeChange;
            }
            if (VerticalScroll.Visible)
            {
                newVerticalScrollPosition = VerticalScroll.Maximum - VerticalScroll.LargeChange;
            }
            _sizeControl.Location = new Point(keyboardBounds.Left + keyboardBounds.Width, keyboardBounds.Top + keyboardBounds.Height);

            // With no scrollbar before the change, the view starts centred in the new range, e.g.
            // a range of 300 gives position 150.
            if (newHorizontalScrollPosition == null)
            {
                newHorizontalScrollPosition = (HorizontalScroll.Maximum - HorizontalScroll.LargeChange) / 2;
            }
            else
            {
                // With a scrollbar before the change, the position moves by half the growth of the
                // range so the same spot stays centred. Example: old range 400 scrolled to 100,
                // new range 600, growth 200, new position 100 + 100 = 200; a shrink to 300 gives
                // 100 − 50 = 50.
                var invPosition = Math.Abs(position.X);
                var max = HorizontalScroll.Maximum - HorizontalScroll.LargeChange;
                var value = max - newHorizontalScrollPosition;
                var center = value / 2;
                newHorizontalScrollPosition = invPosition + center;
            }

            if (newVerticalScrollPosition == null)
            {
                newVerticalScrollPosition = (VerticalScroll.Maximum - VerticalScroll.LargeChange) / 2;
            }
            else
            {
                var invPosition = Math.Abs(position.Y);
                var max = VerticalScroll.Maximum - VerticalScroll.LargeChange;
                var value = max - newVerticalScrollPosition;
                var center = value / 2;
                newVerticalScrollPosition = invPosition + center;
            }
            // The AutoScrollPosition setter takes positive offsets, the opposite sign of its
            // getter.
            AutoScrollPosition = new Point(newHorizontalScrollPosition.Value, newVerticalScrollPosition.Value);

            Resize += new EventHandler(KeyboardDesignCanvas_Resize);
            // The origin is cleared again because setting AutoScrollPosition moves the content
            // after the GetOffset call above.
            offSetRect = null;
            ResumePaint();
        }

        #endregion Event Handler

        #region Public Operations

        /// <summary>
        /// Looks the key up through the document's string indexer and defers to the key overload,
        /// which returns when the lookup yields null.
        /// </summary>
        public void RefreshKey(string keyPosition)
        {
            if (KeyboardDesign == null)
            {
                return;
            }
            RefreshKey(KeyboardDesign[keyPosition]);
        }

        /// <summary>
        /// Refreshes the key.
        /// </summary>
        /// <param name="key">The key.</param>
        public void RefreshKey(KeyboardKey key)
        {
            if (key == null)
            {
                return;
            }

            // The key path is mapped to client coordinates exactly as it is painted, so the
            // invalidated rectangle matches the pixels on screen.
            GraphicsPath keyPath = GetScaledKeyPath(key);
            Rectangle refreshSpace = Rectangle.Round(keyPath.GetBounds());
            int pad = (int)(9 * KeyboardDesign.CurrentZoom);  // selection highlight width is 7.5 screen pixels, so pad a little more
            // Growing the rectangle by pad on every side, e.g. pad 18 at zoom 2, turns a 100×50
            // key box into 136×86.
            refreshSpace.Offset(-pad, -pad);
            refreshSpace.Width += pad * 2;
            refreshSpace.Height += pad * 2;
            Invalidate(refreshSpace);
            // DoEvents pumps queued messages, so the invalidated area repaints before this method
            // returns instead of after the current input handler finishes.
            Application.DoEvents();
            keyPath.Dispose();
        }

        #endregion Public Operations

        /// <summary>
        /// Cached client-space rectangle of the zoomed keyboard; null means stale. GetOffset fills
        /// it, and scroll, wheel, padding, zoom, resize and ResetViewport clear it.
        /// RaiseKeyDragDropEvent reads its Value directly and relies on an earlier GetOffset call
        /// having filled it.
        /// </summary>
        private Rectangle? offSetRect;

        [NonSerialized]
        private Label _sizeControl;

        /// <summary>
        /// Gets the keyboard design.
        /// </summary>
        /// <value>The keyboard design.</value>
        public KeyboardDocument KeyboardDesign
        {
            get
            {
                // Each read asks the keyboard for the document to render, which can be null; most
                // members check for null before using it.
                return _keyboard.GetKeyboardToRender();
            }
        }

        public IKeyboard GetIKeyboard()
        {
            return _keyboard;
        }

        /// <summary>
        /// lastSel is the anchor for Shift range selection and the starting key for arrow
        /// navigation; curSel is the key pressed on the last mouse down and is cleared once a drag
        /// begins.
        /// </summary>
        private KeyboardKey lastSel = null;
        private KeyboardKey curSel = null;
        /// <summary>
        /// start is the mouse-down point in client coordinates; drag previews and drop offsets are
        /// measured from it.
        /// </summary>
        private Point start;
        private bool mayDragStart = false;
        /// <summary>
        /// mayDragStart is set when mouse down lands on a key and cleared on any move without the
        /// left button.
        /// </summary>
        private bool dragAboutStart = false; //true when drag movement exceeds the dragdelta value
        /// <summary>
        /// draggedKey is non-null only while this canvas's own DoDragDrop is running, which lets
        /// OnDragDrop tell drags started here from drags started elsewhere.
        /// </summary>
        private KeyboardKey draggedKey = null;
        /// <summary>
        /// Offset added to the screen cursor position to place the drag preview window.
        /// </summary>
        private Point dragOffset = new Point(0, 0);
        /// <summary>
        /// Selected keys captured on mouse down, keyed by Position; this dictionary is the drag
        /// payload, and a duplicate Position would make Add throw.
        /// </summary>
        private Dictionary<int, KeyboardKey> draggedKeys = new Dictionary<int, KeyboardKey>();
        DragPreviewer dragPreviewer = null;
        private KeyboardKey dragHighLightKey = null;
        private Font dragFont = new Font("Arial", 8, FontStyle.Bold);

        protected readonly TextBox tbEdit;

        private readonly IKeyboard _keyboard;

        #region form designer stuff.

        /// <summary>
        /// ToolTip displayed when the mouse hovers over a key on the 
        /// keyboard canvas
        /// </summary>
        private ToolTip m_toolTip;

        #endregion form designer stuff - end

        #region Event raising

        /// <summary>
        ///  Raises the KeysSelected event for the given key, or null when the selection is cleared
        /// </summary>
        /// <param name="key"></param>
        private void KeySelectHelper(KeyboardKey key)
        {
            if (KeysSelected != null)
            {
                KeysSelected(this, new KeySelectEventArgs(key));
            }
        }

        #endregion Event raising

        #region Protected overrides to OnMouseDown, Up and Move

        /// <summary>
        /// Serializes the thread-pool tooltip workers so only one waits and shows at a time.
        /// </summary>
        private object syncObj = new object();

        protected override void OnMouseDown(MouseEventArgs e)
        {
            try
            {
                // Taking focus on click lets arrow keys and Esc reach this control afterwards.
                Focus();

                start = e.Location;
                curSel = GetKeyUnderPoint(e.Location);
                // A drag may only begin from a press on a key; OnMouseMove checks this flag.
                mayDragStart = (curSel != null);

                if (curSel == null)
                {
                    // we clicked on canvas. Deselct all keys, unless control is pressed

                    if ((ModifierKeys & Keys.Control) != Keys.Control)
                    {
                        ClearSelection();
                        KeySelectHelper(null);
                    }
                }
                else
                {
                    // Seeds the Shift anchor on the first key click so a first Shift-click selects
                    // just that key.
                    if (lastSel == null)
                    {
                        lastSel = curSel;
                    }

                    // Process range selection via shift
                    if ((ModifierKeys & Keys.Shift) == Keys.Shift)
                    {
                        ClearSelection();
                        List<KeyboardKey> keys = FindKeysByBoundryKeys(curSel, lastSel);
                        foreach (KeyboardKey kiter in keys)
                        {
                            kiter.Selected = true;
                        }
                    }

                    // use bit mask to check ctrl
                    else if ((ModifierKeys & Keys.Control) == Keys.Control)
                    {
                        curSel.Selected = !curSel.Selected;
                    }

                    else
                    {
                        // A plain click on an already selected key keeps the rest of the
                        // selection, so a multi-key group can be dragged together; clicking an
                        // unselected key replaces the selection.
                        if (!curSel.Selected)
                        {
                            ClearSelection();
                        }
                        curSel.Selected = true;
                        lastSel = curSel;
                    }

                    if (KeyboardDesign.SelectedKeys.Count > 0)
                    {
                        KeySelectHelper(KeyboardDesign.GetSelectedKeyAt(0));
                    }
                    else
                    {
                        KeySelectHelper(null);
                    }

                    // The drag payload is rebuilt from the selection on every key press, even if
                    // no drag follows.
                    this.draggedKeys.Clear();
                    foreach (KeyboardKey item in KeyboardDesign.SelectedKeys)
                    {
                        draggedKeys.Add(item.Position, item);
                    }
                    RefreshKey(curSel);

                    try
                    {
                        // The preview image is built while the mouse is still down, so it is ready
                        // as soon as a drag begins; a NullReferenceException here only skips the
                        // preview.
                        Bitmap dragImage = PrepareKeyDagDropImage(curSel, start);
                        if (dragImage != null)
                        {
                            dragPreviewer = DragPreviewer.SetupDragPreviewer(dragImage);
                            dragImage.Dispose();
                        }
                    }
                    catch (NullReferenceException)
                    { }
                }
            }
            catch (KDException kex)
            {
                // Each caught type is rewrapped with the class and method name for context; the
                // finally block still raises the base MouseDown event.
                throw new KDException(GetType().Name + "::OnMouseDown", kex);
            }
            catch (NullReferenceException nrex)
            {
                throw new KDException(GetType().Name + "::OnMouseDown", nrex);
            }
            catch (ArgumentException argEx)
            {
                throw new KDException(GetType().Name + "::OnMouseDown", argEx);
            }
            finally
            {
                base.OnMouseDown(e);
            }
        }

        /// <summary>
        /// a bitmap image with current selection used to display drag preview
        /// </summary>
        private Bitmap PrepareKeyDagDropImage(KeyboardKey key, Point curLocation)
        {
            // The image covers the union of all selected keys, or the given key alone when nothing
            // is selected, scaled by the zoom with a 15-unit border each side; it returns null for
            // a null key.
            if (key == null)
            {
                return null;
            }
            KeyboardDocument keyboard = key.ParentKeyboard;
            Rectangle rectClippedKey = key.CurrentBounds;
            if (KeyboardDesign.SelectedKeys.Count > 0)
            {
                rectClippedKey = CalculateBoundary(KeyboardDesign.SelectedKeys);
            }

            // Example: a 200×60 boundary at zoom 1.5 gives a 300+45 by 90+45 image, i.e. 345×135
            // pixels.
            Bitmap image = new Bitmap((int)(rectClippedKey.Width * keyboard.CurrentZoom) + (int)(30 * keyboard.CurrentZoom), (int)(rectClippedKey.Height * keyboard.CurrentZoom) + (int)(30 * keyboard.CurrentZoom), System.Drawing.Imaging.PixelFormat.Format32bppArgb);

            using (Graphics graphics = Graphics.FromImage(image))
            {
                RenderEngine.SetGraphicQuality(graphics);
                Matrix keyboardScale = new Matrix();
                keyboardScale.Scale(keyboard.CurrentZoom, keyboard.CurrentZoom);
                // Matrix calls prepend, so points are shifted first and then scaled: the
                // boundary's left edge lands at 15 × zoom pixels, inside the border.
                keyboardScale.Translate(-(rectClippedKey.Left - 15), -(rectClippedKey.Top - 15));
                RectangleF bounds = GetOffset();
                this.dragOffset = new Point();
                if (keyboard.Template != null)
                {
                    // dragOffset is the distance from the cursor to the image's top-left corner on
                    // the canvas: key left plus margin and outline, scaled by zoom, plus the
                    // canvas origin, minus the border, minus the mouse-down point. Without a
                    // template it stays (0,0).
                    this.dragOffset.X = (int)((rectClippedKey.Left + Geometry.UnitToPixels(keyboard.Template.Margin.Left + keyboard.Template.OutlineThickness, keyboard.OverlayUnit)) * keyboard.CurrentZoom) - curLocation.X + (int)bounds.Left - (int)(15 * keyboard.CurrentZoom);
                    this.dragOffset.Y = (int)((rectClippedKey.Top + Geometry.UnitToPixels(keyboard.Template.Margin.Top + keyboard.Template.OutlineThickness, keyboard.OverlayUnit)) * keyboard.CurrentZoom) - curLocation.Y + (int)bounds.Top - (int)(15 * keyboard.CurrentZoom);
                }

                graphics.Transform = keyboardScale;
                // Only selected keys are drawn, and the boundary above is measured from the same
                // set.
                foreach (KeyboardKey item in KeyboardDesign.SelectedKeys)
                {
                    KeyboardRenderer.DrawKey(graphics, item, false, true);
                }

                keyboardScale.Dispose();
            }
            return image;
        }

        /// <summary>
        /// Returns a new path owned by the caller, who must dispose it. A null key yields a
        /// one-pixel diagonal line so callers always get a path with usable bounds.
        /// </summary>
        private GraphicsPath GetScaledKeyPath(KeyboardKey key)
        {
            if (key == null)
            {
                GraphicsPath path = new GraphicsPath();
                path.AddLine(0, 0, 1, 1);
                return path;
            }

            RectangleF bounds = GetOffset();
            // The key's own path is cloned so the transform below does not change the path hit
            // testing uses.
            GraphicsPath keyPath = (GraphicsPath)key.GetKeyPath().Clone();

            // Because Matrix calls prepend, the transform applies the margin shift first, then the
            // zoom, then the canvas origin: screen = (key + margin) × zoom + origin. Example: zoom
            // 2, origin (100,50), margin 10, key point (30,20) maps to (180,110).
            Matrix keyMovement = new Matrix();
            keyMovement.Translate(bounds.X, bounds.Y);
            keyMovement.Scale(KeyboardDesign.CurrentZoom, KeyboardDesign.CurrentZoom);
            KeyboardOverlayUnit unit = KeyboardDesign.OverlayUnit;

            float hMargin = 0;
            float vMargin = 0;
            if (KeyboardDesign.Template != null)
            {
                Padding padding = KeyboardDesign.Template.Margin;
                hMargin = Geometry.UnitToPixels(padding.Left + KeyboardDesign.Template.OutlineThickness, unit);
                vMargin = Geometry.UnitToPixels(KeyboardDesign.Template.Margin.Top + KeyboardDesign.Template.OutlineThickness, unit);
            }
            keyMovement.Translate(hMargin, vMargin);
            keyPath.Transform(keyMovement);
            keyMovement.Dispose();

            return keyPath;
        }

        /// <summary>
        /// Mouse Move, when left button and click, start a drag drop operation
        /// </summary>
        /// <param name="e"></param>
        protected override void OnMouseMove(MouseEventArgs e)
        {
            // With the left button down, the first move beyond two pixels arms the drag and the
            // next move starts it; any other button state cancels a pending drag and updates the
            // hover tooltip.
            try
            {
                if (e.Button == MouseButtons.Left)
                {
                    ShowToolTip(null);
                    if ((curSel != null) && ((mayDragStart)))
                    {
                        if (!dragAboutStart)
                        {
                            if ((Math.Abs(start.X - e.Location.X) > 2) || (Math.Abs(start.Y - e.Location.Y) > 2))
                            {
                                dragAboutStart = true;  //start dragging
                            }
                        }
                        else
                        {
                            // curSel is cleared before DoDragDrop so moves after the drag cannot
                            // start a second one. draggedKey marks the drag as local for
                            // OnDragDrop.
                            draggedKey = curSel;
                            curSel = null;
                            dragAboutStart = false;
                            // DoDragDrop blocks until the drop or cancel finishes, so draggedKey
                            // is reset only after the drop handlers have run.
                            this.DoDragDrop(draggedKeys, DragDropEffects.All);
                            this.draggedKey = null;
                        }
                        return;
                    }
                }
                else
                {
                    this.mayDragStart = false;
                    if (e.Button == MouseButtons.None)
                    {
                        // Hovering with no button asks for the tooltip of the key under the
                        // cursor, or hides it over empty canvas.
                        this.ShowToolTip(this.GetKeyUnderPoint(new Point(e.X, e.Y)));
                    }
                    else
                    {
                        this.ShowToolTip(null);
                    }

                }
            }
            catch (ArgumentException argEx)
            {
                throw new KDException(GetType().Name + "::OnMouseMove", argEx);
            }
            catch (NullReferenceException nrex)
            {
                throw new KDException(GetType().Name + "::OnMouseMove", nrex);
            }
            catch (KDException kdex)
            {
                throw new KDException(GetType().Name + "::OnMouseMove", kdex);
            }
            finally
            {
                base.OnMouseMove(e);
            }
        }

        /// <summary>
        /// Marshals itself onto the UI thread first. A null key hides the tooltip and forgets the
        /// last key. A key with an operation ID above 0 queues a worker that shows its tooltip; any
        /// other key hides it. While a worker is pending, waiting makes every call return at once.
        /// </summary>
        private void ShowToolTip(KeyboardKey key)
        {
            if (InvokeRequired)
            {
                Invoke(new MethodInvoker(() => { ShowToolTip(key); }));
                return;
            }
            if (waiting)
                return;
            if (key == null)
            {
                lastKey = 0;
                m_toolTip.Hide(this);
                toolTipVisible = false;
                return;
            }
            if (key.Operation != null && key.Operation.OperationID > 0)
            {
                // The worker waits 200 ms only when no tooltip is showing yet, so moving between
                // keys updates an open tooltip without a fresh delay.
                ThreadPool.QueueUserWorkItem(new WaitCallback((param0) =>
                {
                    waiting = true;
                    var lockWasTaken = false;

                    try
                    {
                        Monitor.Enter(syncObj, ref lockWasTaken);
                        try
                        {
                            if (!toolTipVisible)
                            {
                                Thread.Sleep(200);
                            }
                            // The key is looked up again at the current cursor position, because
                            // the mouse may have moved during the wait.
                            Invoke(new MethodInvoker(() =>
                            {
                                var pos = PointToClient(Cursor.Position);
                                var currentKey = GetKeyUnderPoint(pos);

                                // lastKey holds the hash code of the key last shown, so hovering
                                // over the same key does not reshow its tooltip.
                                if (currentKey != null && (lastKey != currentKey.GetHashCode()) && currentKey.Operation != null && currentKey.Operation.OperationID > 0)
                                {
                                    // Moving the point down by two thirds of the cursor height
                                    // keeps the tooltip below the cursor.
                                    pos.Offset(1, (int)(Cursor.Current.Size.Height / 1.5D) + 1);
                                    var operation = (ScaleOperation.LoadOperation()).ReturnObject;
                                    var tooltip = currentKey.Operation.ToToolTipText();
                                    m_toolTip.Show(tooltip, this, pos);
                                    toolTipVisible = true;
                                    // Each show resets the countdown to 20 ticks of 100 ms, about
                                    // two seconds, and a single hider worker is started only if
                                    // none is running.
                                    hideCounter = 20;
                                    if (!hiderRunning)
                                    {
                                        hiderRunning = true;
                                        ThreadPool.QueueUserWorkItem(new WaitCallback((_) =>
                                        {
                                            // The hider exits early when the tooltip has already
                                            // been hidden; after the countdown it hides the
                                            // tooltip only if the cursor is outside the control,
                                            // so a tooltip over the canvas stays up.
                                            while (hideCounter > 0)
                                            {
                                                if (!toolTipVisible)
                                                    break;
                                                Thread.Sleep(100);
                                                hideCounter--;
                                            }
                                            hiderRunning = false;
                                            if (toolTipVisible)
                                            {
                                                try
                                                {
                                                    Invoke(new MethodInvoker(() =>
                                                    {
                                                        var mousePos = PointToClient(Cursor.Position);
                                                        if (mousePos.X < 0 || mousePos.Y < 0 || mousePos.X > Width || mousePos.Y > Height)
                                                            ShowToolTip(null);
                                                    }));
                                                }
                                                catch (InvalidOperationException e)
                                                {
                                                    KDLogger.WriteException(e);
                                                }
                                            }
                                        }));
                                    }
                                    lastKey = currentKey.GetHashCode();
                                }
                                // waiting is cleared on the UI thread inside the marshalled
                                // delegate, the point at which the next ShowToolTip call is
                                // accepted again.
                                waiting = false;
                            }));
                        }
                        catch { }
                    }
                    finally
                    {
                        if (lockWasTaken)
                        {
                            Monitor.Exit(syncObj);
                        }
                    }
                }));
                return;
            }
            ShowToolTip(null);
        }

        #endregion Protected overrides to OnMouseDown, Up and Move

        #region public overrides. OnKeyDown, OnQueryContinueDrag, OnDragEnter, OnDragOver, OnDragDrop, OnDragLeave

        /// <summary>
        /// Tooltip state shared between the UI thread and pool workers: hideCounter counts 100 ms
        /// ticks, lastKey is a key hash with 0 meaning none, waiting blocks new requests,
        /// toolTipVisible tracks the shown state, hiderRunning keeps a single hider.
        /// </summary>
        private int hideCounter = 20;
        private int lastKey = 0;
        private bool waiting = false;
        private bool toolTipVisible = false;
        private bool hiderRunning = false;
        private WaitCallback m_NavigationCallback;

        /// <summary>
        /// Arrow navigation runs on the UI thread with the key data as its argument. The
        /// callback delegate is cached so that one instance is reused for every key press.
        /// </summary>
        protected override void OnPreviewKeyDown(PreviewKeyDownEventArgs e)
        {
            base.OnPreviewKeyDown(e);

            if (m_NavigationCallback == null)
            {
                m_NavigationCallback = new WaitCallback(this.Navigate);
            }

            // The delegate is called directly, so Navigate runs synchronously here. KeyData
            // includes modifiers, so Shift+Left matches no case in Navigate and does nothing.
            m_NavigationCallback(e.KeyData);
        }

        private void Navigate(object keyData)
        {
            Keys key = (Keys)keyData;
            if (KeyboardDesign == null)
            {
                return;
            }
            KeyLayout layout = KeyboardDesign.KeyboardKeyLayout;
            int totalPositions = 0;
            int totalRows = 0;
            int totalColumns = 0;

            // Fixed and configurable layouts give rows times columns; self-service asks the key
            // manager for a grid that fits the key count. A zero product falls back to the key
            // count, e.g. a 4×5 layout gives 20 positions.
            switch (KeyboardDesign.AutoLayout)
            {
                case KeyboardLayoutType.Fixed:
                case KeyboardLayoutType.Configurable:
                    totalRows = layout.Rows;
                    totalColumns = layout.Columns;
                    totalPositions = totalRows * totalColumns;
                    break;

                case KeyboardLayoutType.SelfService:
                    RowCol colCalc = KeyboardManager.GetLayout(KeyboardDesign.KeyCount);
                    totalRows = colCalc.Row;
                    totalColumns = colCalc.Col;
                    totalPositions = totalRows * totalColumns;
                    break;
            }

            if (totalPositions == 0)
            {
                totalPositions = KeyboardDesign.KeyCount;
            }

            int curPos = -1;

            // Positions run 1..totalPositions and wrap. With 20 positions in 5 columns: Right from
            // 20 gives 0, Left from 1 gives 20, Up from 7 gives 2, Up from 3 gives 20 − (5 − 3) =
            // 18, Down from 18 gives 23 % 20 = 3, and Down from 15 gives 0, turned into 20.
            switch (key)
            {
                case Keys.Left:
                    if (lastSel == null)
                    {
                        curPos = totalPositions;
                    }
                    else
                    {
                        curPos = lastSel.Position - 1;
                        if (curPos < 1)
                        {
                            curPos = totalPositions;
                        }
                    }
                    break;

                case Keys.Right:
                    if (lastSel == null)
                    {
                        curPos = 0;
                    }
                    else
                    {
                        curPos = lastSel.Position + 1;
                        if (curPos > totalPositions)
                        {
                            curPos = 0;
                        }
                    }
                    break;

                case Keys.Up:
                    if (lastSel == null)
                    {
                        curPos = totalPositions;
                    }
                    else
                    {
                        // Up and Down move only when the layout is set; otherwise curPos stays −1
                        // and nothing is selected.
                        if (layout.Set)
                        {
                            curPos = (lastSel.Position - totalColumns) % totalPositions;
                            if (curPos < 1)
                            {
                                curPos = totalPositions - (totalColumns - lastSel.Position);
                            }
                        }
                    }
                    break;

                case Keys.Down:
                    if (lastSel == null)
                    {
                        curPos = 0;
                    }
                    else
                    {
                        if (layout.Set)
                        {
                            curPos = (lastSel.Position + totalColumns) % totalPositions;
                            if (curPos == 0)
                            {
                                curPos = totalPositions;
                            }
                        }
                    }
                    break;
            }

            // With fewer than two keys there is nowhere to move, so the computed position is
            // ignored.
            if (KeyboardDesign.KeyCount < 2)
            {
                return;
            }

            if (curPos > -1)
            {
                KeyboardKey curKey = null;
                // Missing positions are skipped in the direction of travel and wrapped. Example
                // with 20 positions and 5 columns: Down to an empty 3 tries 8, and Right to an
                // empty 0 tries 1.
                while (curKey == null)
                {
                    curKey = KeyboardDesign.LookUp(curPos.ToString("0", KDGlobal.FormatProvider), StringComparison.Ordinal);
                    if (curKey == null)
                    {
                        switch (key)
                        {
                            case Keys.Left:
                                curPos--;
                                break;

                            case Keys.Up:
                                curPos -= totalColumns;
                                break;

                            case Keys.Right:
                                curPos++;
                                break;

                            case Keys.Down:
                                curPos += totalColumns;
                                break;
                        }

                        if (curPos < 1)
                        {
                            curPos += totalPositions;
                        }

                        if (curPos > totalPositions)
                        {
                            curPos %= totalPositions;
                        }
                    }
                }

                lastSel = curKey;
                // Landing on an invisible key replays the same arrow from it, so navigation
                // continues past hidden keys.
                if (!lastSel.Visible)
                {
                    this.OnPreviewKeyDown(new PreviewKeyDownEventArgs(key));
                    return;
                }
                if (lastSel != null)
                {
                    // Arrow navigation always leaves exactly one key selected and makes it the new
                    // anchor.
                    ClearSelection();
                    lastSel.Selected = true;
                    KeySelectHelper(lastSel);
                }
            }
        }

        protected override void OnQueryContinueDrag(QueryContinueDragEventArgs qcdevent)
        {
            // Esc cancels the drag, resets both drag flags and hides the preview, marshalled onto
            // the UI thread.
            if (qcdevent.EscapePressed)
            {
                qcdevent.Action = System.Windows.Forms.DragAction.Cancel;
                this.Invoke(new MethodInvoker(() =>
                {
                    dragAboutStart = false;
                    mayDragStart = false;
                    dragPreviewer.Hide();
                    dragPreviewer = null;
                }));
            }
            base.OnQueryContinueDrag(qcdevent);
        }

        protected override void OnDragEnter(DragEventArgs drgevent)
        {
            try
            {
                // Every payload requires Move among the allowed effects; without it the drop is
                // refused.
                if ((drgevent.AllowedEffect & DragDropEffects.Move) != DragDropEffects.Move)
                {
                    drgevent.Effect = DragDropEffects.None;
                    return;
                }

                // Three payloads are accepted: a dictionary of keys from a canvas, a keyboard
                // document and a tree item. Any other payload returns without setting an effect.
                if (drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>)))
                {
                    // DragEventArgs.KeyState is a bit set with 1 for the left button and 8 for
                    // Ctrl, so 9 is a left-button drag with only Ctrl held, which copies; any
                    // other combination moves.
                    drgevent.Effect = (drgevent.KeyState == 9) ? DragDropEffects.Copy : DragDropEffects.Move;
                    // draggedKey is null when the keys came from another canvas, in which case no
                    // image is built and any existing previewer is kept.
                    Bitmap dragImage = this.PrepareKeyDagDropImage(this.draggedKey, start);
                    if (dragImage != null)
                    {
                        dragPreviewer = DragPreviewer.SetupDragPreviewer(dragImage);
                        dragImage.Dispose();
                    }
                    // i.e., drag from the work area.
                }
                else if (drgevent.Data.GetDataPresent(typeof(KeyboardDocument)))
                {
                    drgevent.Effect = (drgevent.KeyState == 9) ? DragDropEffects.Copy : DragDropEffects.Move;
                    var keyboardDoc = (KeyboardDocument)drgevent.Data.GetData(typeof(KeyboardDocument));
                    // A previewer tagged with the same document is reused on re-entry; any other
                    // previewer is dropped and a 256×256 thumbnail of the document is rendered
                    // with a zero offset.
                    if (dragPreviewer != null)
                    {
                        if (dragPreviewer.Tag != null)
                        {
                            if (!dragPreviewer.Tag.Equals(keyboardDoc))
                            {
                                dragPreviewer.Tag = null;
                                dragPreviewer = null;
                            }
                        }
                        else
                        {
                            dragPreviewer = null;
                        }
                    }
                    if (dragPreviewer == null)
                    {
                        this.dragOffset = new Point(0, 0);
                        Bitmap dragImage = KeyboardRenderer.DrawToBitmap(keyboardDoc, 256, 256, true);
                        dragPreviewer = DragPreviewer.SetupDragPreviewer(dragImage);
                        dragImage.Dispose();
                        dragPreviewer.Tag = keyboardDoc;
                    }
                }
                else if (drgevent.Data.GetDataPresent(typeof(TreeItem)))
                {
                    drgevent.Effect = DragDropEffects.Move;
                    // Tree items show a text image offset 13 pixels right and 2 down from the
                    // cursor.
                    this.dragOffset = new Point(13, 2);
                    var item = (TreeItem)drgevent.Data.GetData(typeof(TreeItem));
                    Bitmap dragImage = DrawTableItemToBitmap(item);
                    dragPreviewer = DragPreviewer.SetupDragPreviewer(dragImage);
                    dragImage.Dispose();
                    dragPreviewer.Tag = item;
                }
                else
                {
                    return;
                }

                if (dragPreviewer != null)
                {
                    dragPreviewer.Location = new Point(drgevent.X + this.dragOffset.X, drgevent.Y + this.dragOffset.Y);
                    dragPreviewer.Show();
                }
            }
            finally
            {
                base.OnDragEnter(drgevent);
            }
        }

        private Bitmap DrawTableItemToBitmap(TreeItem item)
        {
            if (item == null)
            {
                return null;
            }
            // The bitmap is sized to the text as measured in the bold Arial font, so the drawn
            // string fits exactly.
            Size txSize = TextRenderer.MeasureText(item.Text, dragFont);
            Bitmap bitMap = new Bitmap(txSize.Width, txSize.Height);
            using (Graphics graphics = Graphics.FromImage(bitMap))
            {
                graphics.DrawString(item.Text, new Font("Arial", 8, FontStyle.Bold), Brushes.Black, 0, 0);
            }
            return bitMap;
        }

        protected override void OnDragOver(DragEventArgs drgevent)
        {
            try
            {
                if ((drgevent.AllowedEffect & DragDropEffects.Move) != DragDropEffects.Move)
                {
                    drgevent.Effect = DragDropEffects.None;
                    return;
                }

                // Drag coordinates arrive in screen space and are converted to client space before
                // the hit test.
                var keyUnderPoint = GetKeyUnderPoint(this.PointToClient(new Point(drgevent.X, drgevent.Y)));
                if ((drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>))) || (drgevent.Data.GetDataPresent(typeof(KeyboardDocument))))
                {
                    // Both branches leave dragHighLightKey equal to the key under the cursor; the
                    // Equals test only skips a repeated assignment.
                    if (dragHighLightKey != null)
                    {
                        if (!dragHighLightKey.Equals(keyUnderPoint))
                        {
                            dragHighLightKey = keyUnderPoint;
                        }
                    }
                    else
                    {
                        dragHighLightKey = keyUnderPoint;
                    }
                    drgevent.Effect = (drgevent.KeyState == 9) ? DragDropEffects.Copy : DragDropEffects.Move;
                }
                else if (drgevent.Data.GetDataPresent(typeof(TreeItem)))
                {
                    // A tree item over a disabled key is refused; over empty canvas it still shows
                    // Move, but OnDragDrop only acts on a key.
                    if (keyUnderPoint != null && keyUnderPoint.Enabled == false)
                    {
                        drgevent.Effect = DragDropEffects.None;
                    }
                    else
                    {
                        drgevent.Effect = DragDropEffects.Move;
                    }
                }
                else
                {
                    return;
                }

                if (dragPreviewer != null)
                {
                    dragPreviewer.Location = new Point(drgevent.X + this.dragOffset.X, drgevent.Y + this.dragOffset.Y);
                    if (!dragPreviewer.Visible)
                    {
                        dragPreviewer.Show();
                    }
                }
            }
            finally
            {
                base.OnDragOver(drgevent);
            }
        }

        protected override void OnDragLeave(EventArgs e)
        {
            // The preview is hidden but kept, so OnDragEnter can reuse a document preview if the
            // same drag comes back.
            if (dragPreviewer != null)
            {
                dragPreviewer.Hide();
            }
            base.OnDragLeave(e);
        }

        /// <summary>
        /// Reports where the dragged key's top-left should land, relative to the canvas origin: the
        /// click's offset inside the clicked key plus the mouse movement. Example: zoom 2, origin
        /// (100,50), key at (30,20) drawn at (160,90), start (170,95), drop (250,135) gives (10,5)
        /// + (80,40) = (90,45).
        /// </summary>
        private void RaiseKeyDragDropEvent(Dictionary<int, KeyboardKey> source, KDDragAction action, Point dropLocation)
        {
            Point keyOffsetFromMouseLocation;
            keyOffsetFromMouseLocation = new Point();
            // GetKeyUnderPoint calls GetOffset, which fills offSetRect before its Value is read on
            // the next line.
            KeyboardKey selectedItem = this.GetKeyUnderPoint(start);
            var keyPoint = new Point(start.X - (int)(selectedItem.CurrentBounds.X * KeyboardDesign.CurrentZoom + offSetRect.Value.X), start.Y - (int)(selectedItem.CurrentBounds.Y * KeyboardDesign.CurrentZoom + offSetRect.Value.Y));
            keyOffsetFromMouseLocation.X = keyPoint.X;
            keyOffsetFromMouseLocation.Y = keyPoint.Y;
            keyOffsetFromMouseLocation.X += dropLocation.X - start.X;
            keyOffsetFromMouseLocation.Y += dropLocation.Y - start.Y;
            if (this.KeyDragDropped != null)
            {
                this.KeyDragDropped(this, new KeyDragEventArgs(source, action, keyOffsetFromMouseLocation, offSetRect.Value.Location));
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.KeyChar == (char)27)
            {
                ClearSelection();
                KeySelectHelper(null);
            }
        }

        protected override void OnDragDrop(DragEventArgs drgevent)
        {
            try
            {
                if (dragPreviewer != null)
                {
                    // The previewer is released first, so every exit below, including refused
                    // drops, leaves no preview behind.
                    dragPreviewer.Tag = null;
                    dragPreviewer.Hide();
                }
                dragPreviewer = null;

                KDDragAction action;
                // Only Copy and Move become actions; any other effect ends the drop with nothing
                // raised.
                switch (drgevent.Effect)
                {
                    case DragDropEffects.Copy:
                        action = KDDragAction.COPY;
                        break;

                    case DragDropEffects.Move:
                        action = KDDragAction.MOVE;
                        break;

                    default:
                        return;
                }

                var keyUnderPoint = GetKeyUnderPoint(PointToClient(new Point(drgevent.X, drgevent.Y)));
                // Every payload needs a key under the cursor; drops on empty canvas are ignored.
                if (keyUnderPoint != null)
                {
                    if (drgevent.Data.GetDataPresent(typeof(Dictionary<int, KeyboardKey>)))
                    {
                        // Key drops are reported only when the drag started from this canvas,
                        // since draggedKey is set only by this control's own DoDragDrop.
                        if (draggedKey != null)
                        {
                            RaiseKeyDragDropEvent(draggedKeys, action, PointToClient(new Point(drgevent.X, drgevent.Y)));
                        }
                        draggedKey = null;
                    }
                    else if (drgevent.Data.GetDataPresent(typeof(KeyboardDocument)))
                    {
                        if (SubMenuDropped != null)
                        {
                            SubMenuDropped(this, new ItemDragEventArgs<KeyboardDocument>((KeyboardDocument)drgevent.Data.GetData(typeof(KeyboardDocument)), keyUnderPoint));
                        }
                    }
                    else if ((drgevent.Data.GetDataPresent(typeof(TreeItem))) && (keyUnderPoint.Enabled))
                    {
                        if (OperationDropped != null)
                        {
                            TreeItem item = (TreeItem)drgevent.Data.GetData(typeof(TreeItem));
                            // The reference item's exact runtime type is compared, so derived
                            // types match neither branch and opData stays null.
                            Type type = item.ReferenceItem.GetType();

                            //If operation is being dropped
                            OperationData opData = null;
                            if (type == typeof(OperationDetails))
                            {
                                var op = item.ReferenceItem as OperationDetails;
                                opData = new OperationData(op.OperationID);
                            }
                            else if (typeof(TableItem) == type)
                            {
                                var ti = item.ReferenceItem as TableItem;
                                opData = new OperationData(item.OperationID);

                                //add department, plu number to a scale table operations
                                if (item.OperationID == 300)
                                {
                                    opData.Reference1 = new TableItem(ti.Department);
                                    opData.Reference2 = new TableItem(ti.ScalePluNumber);
                                }
                                else
                                    opData.Reference1 = new TableItem(ti.ID);
                            }
                            // The item is marked consumed for this keyboard before subscribers
                            // receive the drop.
                            item.SetIsConsumed(GetIKeyboard(), true);
                            OperationDropped(this, new ItemDragEventArgs<OperationData>(opData, keyUnderPoint));
                        }
                    }
                }
            }
            finally
            {
                base.OnDragDrop(drgevent);
            }
        }

        #endregion public overrides. OnKeyDown, OnQueryContinueDrag, OnDragEnter, OnDragOver, OnDragDrop, OnDragLeave

        #region Private Operations

        /// <summary>
        /// Clears the selection.
        /// </summary>
        private void ClearSelection()
        {
            // Every key is deselected by index and the whole control is invalidated, since the
            // previously selected keys can lie anywhere.
            for (int i = 0; i < KeyboardDesign.Count; i++)
            {
                KeyboardDesign[i].Selected = false;
            }
            Invalidate();
        }

        /// <summary>
        /// Subtracting the canvas origin is the first of three steps that undo the paint mapping;
        /// the margin and the zoom are removed next.
        /// </summary>
        private PointF AdjustScrollbarOffset(PointF point)
        {
            PointF bounds = GetOffset().Location;
            point.X -= bounds.X;
            point.Y -= bounds.Y;
            return point;
        }

        /// <summary>
        /// Removes the template's margin and outline thickness, both converted from overlay units
        /// to pixels and scaled by the zoom; without a template the point is unchanged.
        /// </summary>
        private static PointF AdjustKeyboardMargin(KeyboardDocument keyboard, PointF point)
        {
            KeyboardOverlayUnit unit = keyboard.OverlayUnit;
            if (keyboard.Template != null)
            {
                float hMargin, vMargin;
                Padding padding = keyboard.Template.Margin;
                hMargin = Geometry.UnitToPixels(padding.Left, unit);
                vMargin = Geometry.UnitToPixels(keyboard.Template.Margin.Top, unit);
                point.X -= hMargin * keyboard.CurrentZoom;
                point.Y -= vMargin * keyboard.CurrentZoom;

                float dotDash = Geometry.UnitToPixels(keyboard.Template.OutlineThickness, unit);
                point.X -= dotDash * keyboard.CurrentZoom;
                point.Y -= dotDash * keyboard.CurrentZoom;
            }
            return point;
        }

        /// <summary>
        /// The zoom is a divisor here, so it must be non-zero.
        /// </summary>
        private static PointF AdjustKeyboardZoom(KeyboardDocument keyboard, PointF point)
        {
            point.X /= keyboard.CurrentZoom;
            point.Y /= keyboard.CurrentZoom;
            return point;
        }

        /// <summary>
        /// Takes client coordinates, undoes (key + margin) × zoom + origin, and tests each visible
        /// key's own path. Example: zoom 2, origin (100,50), margin 10, client point (180,110)
        /// becomes (30,20). Overlapping keys resolve to the lowest index.
        /// </summary>
        public KeyboardKey GetKeyUnderPoint(PointF location)
        {
            try
            {
                if (KeyboardDesign == null)
                {
                    return null;
                }

                location = AdjustScrollbarOffset(location);
                location = AdjustKeyboardMargin(KeyboardDesign, location);
                location = AdjustKeyboardZoom(KeyboardDesign, location);

                for (int i = 0; i < KeyboardDesign.Count; i++)
                {
                    var currentKey = KeyboardDesign[i];
                    if (currentKey.Visible && currentKey.GetKeyPath().IsVisible(location))
                    {
                        return currentKey;
                    }
                }
            }
            catch (NullReferenceException nrex)
            {
                throw new KDException("DesignDocument::GetKeyUnderPoint", nrex);
            }

            return null;
        }

        /// <summary>
        /// Builds a rectangle between the facing edges of the two keys, widened by half a key, so
        /// that intersecting it selects both keys and everything between them.
        /// </summary>
        public static List<KeyboardKey> FindKeysByBoundryKeys(KeyboardKey k1, KeyboardKey k2)
        {
            // Example: keys at (0,0,50,50) and (100,0,50,50) give left 50, top 50, right 100,
            // bottom 0, then 25, 25, 125, 25 after the half-key widening, a zero-height strip at y
            // 25 that intersects both keys. The same key twice gives a zero-size point at its
            // centre.
            int left = (k1.CurrentBounds.Right >= k2.CurrentBounds.Right) ? k2.CurrentBounds.Right : k1.CurrentBounds.Right;
            int top = (k1.CurrentBounds.Bottom >= k2.CurrentBounds.Bottom) ? k2.CurrentBounds.Bottom : k1.CurrentBounds.Bottom;
            int right = (k1.CurrentBounds.Left <= k2.CurrentBounds.Left) ? k2.CurrentBounds.Left : k1.CurrentBounds.Left;
            int bottom = (k1.CurrentBounds.Top <= k2.CurrentBounds.Top) ? k2.CurrentBounds.Top : k1.CurrentBounds.Top;
            left -= k1.CurrentBounds.Width / 2;
            top -= k1.CurrentBounds.Height / 2;
            right += k2.CurrentBounds.Width / 2;
            bottom += k2.CurrentBounds.Height / 2;
            Rectangle keyBounds = Rectangle.FromLTRB(left, top, right, bottom);

            return FindKeysByRectangle(k1.ParentKeyboard, keyBounds);
        }

        /// <summary>
        /// Returns the union of the keys' current bounds. In this class it is called only after the
        /// selected count has been checked above zero.
        /// </summary>
        public static Rectangle CalculateBoundary(IEnumerable<KeyboardKey> keys)
        {
            int minX = 10000;
            int minY = 10000;
            int maxX = 0;
            int maxY = 0;
            foreach (KeyboardKey key in keys)
            {
                if (minX > key.CurrentBounds.Left)
                {
                    minX = key.CurrentBounds.Left;
                }
                if (minY > key.CurrentBounds.Top)
                {
                    minY = key.CurrentBounds.Top;
                }
                if (maxX < key.CurrentBounds.Right)
                {
                    maxX = key.CurrentBounds.Right;
                }
                if (maxY < key.CurrentBounds.Bottom)
                {
                    maxY = key.CurrentBounds.Bottom;
                }
            }
            return Rectangle.FromLTRB(minX, minY, maxX, maxY);
        }

        /// <summary>
        /// Only visible keys are collected, in the keyboard's enumeration order; the integer bounds
        /// of each key are compared as floats.
        /// </summary>
        private static List<KeyboardKey> FindKeysByRectangle(AbstractCollection<KeyboardKey> keyboard, RectangleF selection)
        {
            var keys = new List<KeyboardKey>();
            foreach (KeyboardKey kiter in keyboard)
            {
                if ((kiter.Visible) && (selection.IntersectsWith(kiter.CurrentBounds)))
                {
                    keys.Add(kiter);
                }
            }
            return keys;
        }

        #endregion Private Operations

        /// <summary>
        /// Commits the edit through the Leave handler, which does nothing when no key is being
        /// edited.
        /// </summary>
        public void CloseEditBox()
        {
            if (tbEdit.Visible)
            {
                this.tbEdit_Leave(tbEdit, EventArgs.Empty);
            }
        }

        /// <summary>
        /// Positions the text box over the key with the same mapping used for painting, (bounds +
        /// margin) × zoom + origin, then shows and focuses it. A null key leaves the box as it was.
        /// </summary>
        public void SetEditBox(KeyboardKey key)
        {
            if (key != null)
            {
                KeyboardDocument keyboard = key.ParentKeyboard;
                RectangleF offset = GetOffset();
                RectangleF adjustedKeyRect = key.CurrentBounds;
                adjustedKeyRect.Location = new PointF(adjustedKeyRect.Left * keyboard.CurrentZoom, adjustedKeyRect.Top * keyboard.CurrentZoom);
                adjustedKeyRect.Width = adjustedKeyRect.Width * keyboard.CurrentZoom;
                adjustedKeyRect.Height = adjustedKeyRect.Height * keyboard.CurrentZoom;
                adjustedKeyRect.Offset(offset.X, offset.Y);
                if (keyboard.Template != null)
                {
                    Padding margin = keyboard.Template.Margin;
                    adjustedKeyRect.Offset(Geometry.UnitToPixels(margin.Left + keyboard.Template.OutlineThickness, keyboard.OverlayUnit) * keyboard.CurrentZoom, Geometry.UnitToPixels(keyboard.Template.Margin.Top + keyboard.Template.OutlineThickness, keyboard.OverlayUnit) * keyboard.CurrentZoom); ;
                }
                tbEdit.Text = key.Text;
                tbEdit.Tag = key;
                tbEdit.Bounds = Rectangle.Round(adjustedKeyRect);
                // The font is scaled with the zoom so the text matches the painted key, e.g. 10 pt
                // at zoom 1.5 gives 15 pt.
                tbEdit.Font = new Font(key.Font.Name, key.Font.Size * keyboard.CurrentZoom, key.Font.Style);
                tbEdit.Visible = true;
                // Raising Scroll reruns the scroll handler, which clears the cached origin and
                // re-syncs CenterPosition; the event's own values are not read there.
                OnScroll(new ScrollEventArgs(ScrollEventType.SmallIncrement, 123));
                tbEdit.Focus();
            }
        }

        /// <summary>
        /// Drops the cached origin and reruns the zoom layout, which re-centres the scroll position
        /// over the current range.
        /// </summary>
        public void ResetViewport()
        {
            offSetRect = null;
            _keyboardDesign_ZoomChanged(_keyboard, EventArgs.Empty);
        }

        /// <summary>
        /// The whole keyboard is drawn at the cached origin and zoom on every paint. A KDException
        /// is logged and swallowed, and base.OnPaint runs only when there is no document.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            if (KeyboardDesign == null)
            {
                base.OnPaint(e);
                return;
            }
            try
            {
                Rectangle offset = GetOffset();
                KeyboardRenderer.DrawKeyboard(e.Graphics, KeyboardDesign, KeyboardDesign.CurrentZoom, offset.Left, offset.Top, true, true);
            }
            catch (KDException kdex)
            {
                KDLogger.WriteEntry("Error in method : " + kdex.SourceTraceString);
            }
        }

        /// <summary>
        /// Only the clip rectangle is filled with BackColor; base background painting is skipped.
        /// </summary>
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            using (SolidBrush brush = new SolidBrush(BackColor))
                e.Graphics.FillRectangle(brush, e.ClipRectangle);
        }

        /// <summary>
        /// Centres the zoomed keyboard on an axis where it is smaller than the control, then adds
        /// the negative scroll offset. Example: width 800, zoomed width 600, scrolled 0 gives offX
        /// 100; a 1000-wide keyboard scrolled 150 gives offX −150.
        /// </summary>
        private Rectangle GetOffset()
        {
            if (KeyboardDesign == null)
            {
                return Rectangle.Empty;
            }
            if (offSetRect != null)
            {
                return offSetRect.Value;
            }

            // The zoomed size comes from the key manager and is truncated to whole pixels for both
            // centring and the cached rectangle.
            SizeF size = KeyboardManager.GetKeyboardZoomedSize(KeyboardDesign);
            int offX = 0, offY = 0;
            if (size.Width < Width)
            {
                offX = (Width - (int)size.Width) / 2;
            }
            if (size.Height < Height)
            {
                offY = (Height - (int)size.Height) / 2;
            }
            offX += AutoScrollPosition.X;
            offY += AutoScrollPosition.Y;

            offSetRect = new Rectangle(offX, offY, (int)size.Width, (int)size.Height);
            return offSetRect.Value;
        }
    }
}
