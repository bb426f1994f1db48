/*
 * Draws the current design's label and its fields on a scrollable canvas and turns mouse,
 * drag-and-drop and menu commands into changes of field position, selection and z-order. The
 * selection lives in the shared ApplicationData.SelectedFields list, and its first entry is the
 * reference field for aligning and sizing. Conversion between pixels and millimetres goes through
 * ApplicationData, with the label offset by LabelMargin and the scroll position. Commands that
 * move or size existing fields take a Snapshot, change the positions and call SetLocation, then
 * FieldsChanged records the move in the undo history and raises FieldChanged; a mouse drag takes
 * its snapshot at mouse-down and records it at mouse-up.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;

namespace LabelDesigner.UI
{
    /// <summary>
    /// The drawing canvas of the designer: shows the label of the current design with its fields,
    /// takes fields dropped from the field list, selects, moves and resizes fields with the
    /// mouse, and carries out the editing commands (clipboard, nudge, align, size, spacing, z-order)
    /// on the selected fields. Field positions are millimetres from the label's top left corner;
    /// the label is drawn LabelMargin pixels from the scrolled origin.
    /// </summary>
    public class LabelArea : UserControl
    {
        /// <summary>
        /// Pixel gap on every side of the label; it is added to the scroll offset in painting and
        /// hit tests and counted twice in LabelDrawingSize.
        /// </summary>
        public const int LabelMargin = 20;

        public event EventHandler<FieldSelectedEventArgs> FieldChanged;
        public event EventHandler<MouseEventArgs> PointerMoved;
        public event EventHandler PointerDown;
        public event EventHandler FieldDragDrop;

        /// <summary>
        /// Static, so every LabelArea instance shares one clipboard. It holds the selected field
        /// objects themselves, and Paste builds new fields from them.
        /// </summary>
        private static readonly List<LabelField> clipboard = new List<LabelField>();

        private ApplicationData m_ApplicationData;
        private LabelDesign labelDesign;
        private float zoom = 100f;
        private bool snapToGrid;
        /// <summary>
        /// Set only once a drag has actually moved or resized a field, so OnMouseUp records undo
        /// only for real changes; a plain click leaves it false.
        /// </summary>
        private bool fieldMoving;
        /// <summary>
        /// True only when the mouse went down on the resize handle of the single selected field.
        /// </summary>
        private bool resizing;
        private float angle;
        /// <summary>
        /// Last drag point in millimetres. It advances only by the snapped deltas that were
        /// applied, so small pointer moves that round to zero still add up.
        /// </summary>
        private PointF lastPoint;
        private Image tracingImage;
        /// <summary>
        /// Positions of the selected fields at mouse-down, handed to FieldsChanged as the undo
        /// state when the drag ends.
        /// </summary>
        private LabelField[] movedFrom;

        public LabelArea()
        {
            // Double buffering avoids flicker while the canvas is invalidated on every mouse move;
            // ResizeRedraw repaints the whole control when its size changes.
            DoubleBuffered = true;
            ResizeRedraw = true;
        }

        public void SetApplicationData(ApplicationData data)
        {
            m_ApplicationData = data;
        }

        #region Properties
        public LabelDesign LabelDesign
        {
            get { return labelDesign; }
            set
            {
                // Clearing the shared selection keeps fields of the replaced design from staying
                // selected.
                labelDesign = value;
                if (m_ApplicationData != null)
                {
                    m_ApplicationData.SelectedFields.Clear();
                }
                SetupLabelArea();
                UpdateTracingImage();
            }
        }

        public float Zoom
        {
            get { return zoom; }
            set
            {
                zoom = value;
                // Without application data only the field is updated and the scroll size is not
                // recomputed.
                if (m_ApplicationData != null)
                {
                    m_ApplicationData.Zoom = value;
                    SetupLabelArea();
                }
            }
        }

        public bool SnapToGrid
        {
            get { return snapToGrid; }
            set { snapToGrid = value; }
        }

        public bool FieldMoving
        {
            get { return fieldMoving; }
        }

        public float AngelValue
        {
            get { return angle; }
            set { angle = value; }
        }

        /// <summary>
        /// Label size in millimetres, as drawn (width and height swapped for 90 and 270 degrees).
        /// </summary>
        public SizeF LabelSize
        {
            get
            {
                if (labelDesign == null || m_ApplicationData == null)
                {
                    return SizeF.Empty;
                }
                // Taken from ApplicationData's TempLabelWidth and TempLabelHeight rather than from
                // the design; Empty means there is nothing to draw.
                return new SizeF(m_ApplicationData.TempLabelWidth, m_ApplicationData.TempLabelHeight);
            }
        }

        /// <summary>
        /// Size in pixels of the label drawing at the current zoom, margins included.
        /// </summary>
        public Size LabelDrawingSize
        {
            get
            {
                SizeF size = LabelSize;
                if (size.IsEmpty)
                {
                    return Size.Empty;
                }
                // Example: a label that converts to 400 x 300 pixels gives a 440 x 340 drawing,
                // with the 20-pixel margin on each side. The int casts drop fractional pixels.
                return new Size((int)m_ApplicationData.UnitsToPixelXF(size.Width) + 2 * LabelMargin,
                                (int)m_ApplicationData.UnitsToPixelYF(size.Height) + 2 * LabelMargin);
            }
        }

        public Point LabelAutoScrollPosition
        {
            get { return AutoScrollPosition; }
        }

        public LabelField SelectedObject
        {
            get { return RetrieveSelectedField(); }
        }
        #endregion

        #region Set up
        public void SetupLabelArea()
        {
            if (m_ApplicationData == null)
            {
                return;
            }

            if (labelDesign != null)
            {
                // Copies the current label size into ApplicationData before the scroll size is
                // computed.
                m_ApplicationData.LabelSize = LabelSize;
            }
            // AutoScrollMinSize makes the control show scroll bars whenever the client area is
            // smaller than the label drawing.
            AutoScrollMinSize = LabelDrawingSize;
            Invalidate();
        }

        public void UpdateLabelRotation(float rotation)
        {
            // Only stores the angle; the drawing size still comes from LabelSize.
            angle = rotation;
            SetupLabelArea();
        }

        public void UpdateTracingImage()
        {
            // The previous image is disposed first, so the file it was loaded from is released,
            // and no image is left over when the design has none.
            if (tracingImage != null)
            {
                tracingImage.Dispose();
                tracingImage = null;
            }

            if (labelDesign != null && m_ApplicationData != null && !string.IsNullOrEmpty(labelDesign.TracingImageFileName))
            {
                string file = labelDesign.TracingImageFileName;
                // A name that is not an existing path is looked for in the images folder under the
                // data path; if neither exists, no image is shown.
                if (!File.Exists(file))
                {
                    file = m_ApplicationData.DataPath + m_ApplicationData.ImagesDir + "\\" + file;
                }
                if (File.Exists(file))
                {
                    tracingImage = Image.FromFile(file);
                }
            }
            Invalidate();
        }

        public void GetStartingXY()
        {
            if (m_ApplicationData == null)
            {
                return;
            }
            // Field positions are kept relative to the label's top left corner, so the label
            // starts at (0, 0) of the drawing and the drawing is as big as the label.
            SizeF size = LabelSize;
            // Stores the label's pixel size and the drawing origin in ApplicationData: (0, 0) in
            // label terms and LabelMargin pixels on screen.
            m_ApplicationData.DPWidth = m_ApplicationData.UnitsToPixelXF(size.Width);
            m_ApplicationData.DPHeight = m_ApplicationData.UnitsToPixelYF(size.Height);
            m_ApplicationData.TempX = 0;
            m_ApplicationData.TempY = 0;
            m_ApplicationData.XX1 = LabelMargin;
            m_ApplicationData.YY1 = LabelMargin;
        }

        public void GetScrollBarPosition()
        {
            if (m_ApplicationData != null)
            {
                // AutoScrollPosition reads back negative offsets but is set with positive ones, so
                // the sign is flipped here and SetScrollBarPosition can restore the same position.
                m_ApplicationData.HScroll = -AutoScrollPosition.X;
                m_ApplicationData.VScroll = -AutoScrollPosition.Y;
            }
        }

        public void SetScrollBarPosition()
        {
            if (m_ApplicationData != null)
            {
                AutoScrollPosition = new Point(m_ApplicationData.HScroll, m_ApplicationData.VScroll);
            }
        }

        /// <summary>
        /// Zoom in percent that fits the label to the visible area: "width", "height" or "page" (both).
        /// </summary>
        public int CalculateZoomPercentage(string zoomType)
        {
            SizeF size = LabelSize;
            if (size.IsEmpty)
            {
                return 100;
            }

            // Pixels available inside the margins, divided by the label's pixel size, as a
            // percentage. Example: a 500-pixel-wide client leaves 460 pixels, and a label 230
            // pixels wide gives 200 percent.
            float widthZoom = (ClientSize.Width - 2 * LabelMargin) / (m_ApplicationData.UnitsToPixelXF(size.Width, false)) * 100f;
            float heightZoom = (ClientSize.Height - 2 * LabelMargin) / (m_ApplicationData.UnitsToPixelYF(size.Height, false)) * 100f;
            float result;
            // A null or unknown type falls to the page case, which takes the smaller zoom so the
            // whole label fits.
            switch ((zoomType ?? "").ToLowerInvariant())
            {
                case "width":
                    result = widthZoom;
                    break;
                case "height":
                    result = heightZoom;
                    break;
                default:
                    result = Math.Min(widthZoom, heightZoom);
                    break;
            }
            // Clamped between 10 percent and ApplicationData.MaxZoom, then truncated toward zero.
            return (int)Math.Max(10f, Math.Min(ApplicationData.MaxZoom, result));
        }
        #endregion

        #region Painting
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (labelDesign == null || m_ApplicationData == null)
            {
                return;
            }

            // Translating by the scroll position plus the margin lets DrawLabel and the fields
            // paint in label-relative pixels starting at (0, 0).
            e.Graphics.TranslateTransform(AutoScrollPosition.X + LabelMargin, AutoScrollPosition.Y + LabelMargin);
            DrawLabel(e.Graphics, true);
        }

        private void DrawLabel(Graphics g, bool showGrid)
        {
            SizeF size = LabelSize;
            RectangleF label = new RectangleF(0, 0, m_ApplicationData.UnitsToPixelXF(size.Width), m_ApplicationData.UnitsToPixelYF(size.Height));
            g.FillRectangle(Brushes.White, label);
            if (tracingImage != null)
            {
                // The tracing image is stretched to the label rectangle, beneath the grid and the
                // fields.
                g.DrawImage(tracingImage, label);
            }

            if (showGrid && m_ApplicationData.GridVisible && m_ApplicationData.GridWidth > 0)
            {
                float step = (float)m_ApplicationData.GridWidth;
                float pixelStep = m_ApplicationData.UnitsToPixelXF(step);
                // Grid dots are skipped when they would be closer than 4 pixels apart, so a fine
                // grid at low zoom draws nothing.
                if (pixelStep >= 4)
                {
                    // Loops in millimetres from 0 and converts each point, so the dots fall on the
                    // same multiples of the grid width that Snap rounds to.
                    for (float x = 0; x <= size.Width; x += step)
                    {
                        for (float y = 0; y <= size.Height; y += step)
                        {
                            g.FillRectangle(Brushes.Gray, m_ApplicationData.UnitsToPixelXF(x), m_ApplicationData.UnitsToPixelYF(y), 1, 1);
                        }
                    }
                }
            }

            g.DrawRectangle(Pens.Black, label.X, label.Y, label.Width, label.Height);
            // Fields paint in ascending ZOrder, so higher values end up on top.
            foreach (LabelField field in ZOrdered())
            {
                field.Paint(g);
            }
        }

        private List<LabelField> ZOrdered()
        {
            List<LabelField> list = new List<LabelField>();
            if (labelDesign != null)
            {
                foreach (LabelField field in labelDesign.Fields)
                {
                    list.Add(field);
                }
            }
            // Ascending ZOrder: painting goes through this list from front to back, and
            // OnMouseDown walks it backwards so the topmost field is hit first.
            list.Sort(delegate(LabelField a, LabelField b) { return a.ZOrder.CompareTo(b.ZOrder); });
            return list;
        }

        /// <summary>
        /// Picture of the label with its fields at the current zoom (the design's thumbnail).
        /// </summary>
        public Bitmap RetrieveLabelBitmap()
        {
            Size size = LabelDrawingSize;
            // Covers only the label, without margins. The extra pixel leaves room for the border
            // drawn at the label's width and height, and Math.Max keeps a valid 1 x 1 bitmap when
            // there is no label.
            Bitmap bitmap = new Bitmap(Math.Max(1, size.Width - 2 * LabelMargin + 1), Math.Max(1, size.Height - 2 * LabelMargin + 1));
            if (labelDesign != null)
            {
                ArrayList selected = RetrieveSelectedFields();
                // Selection flags are cleared so the bitmap is drawn as if nothing were selected,
                // then set back so the on-screen selection is unchanged.
                foreach (LabelField field in selected)
                {
                    field.Selected = false;
                }
                using (Graphics g = Graphics.FromImage(bitmap))
                {
                    // No transform is applied, so the label starts at the bitmap's origin, and the
                    // grid is left out.
                    DrawLabel(g, false);
                }
                foreach (LabelField field in selected)
                {
                    field.Selected = true;
                }
            }
            return bitmap;
        }
        #endregion

        #region Mouse and drag and drop
        private PointF ToUnits(Point pixel)
        {
            // Inverse of the painting transform: removes the scroll offset and the margin, then
            // converts pixels to millimetres.
            return new PointF(
                m_ApplicationData.PixelsToUnitsXF((float)(pixel.X - AutoScrollPosition.X - LabelMargin)),
                m_ApplicationData.PixelsToUnitsYF((float)(pixel.Y - AutoScrollPosition.Y - LabelMargin)));
        }

        private float Snap(float value)
        {
            if (!snapToGrid || m_ApplicationData.GridWidth <= 0)
            {
                return value;
            }
            float step = (float)m_ApplicationData.GridWidth;
            // Rounds to the nearest multiple of the grid width. Example: grid 2.5 and value 6.1
            // give Math.Round(2.44) = 2, so 5.0.
            return (float)Math.Round(value / step) * step;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            if (labelDesign == null || m_ApplicationData == null)
            {
                return;
            }

            PointF point = ToUnits(e.Location);
            lastPoint = point;
            LabelField hit = null;
            List<LabelField> fields = ZOrdered();
            // Walks from the top of the z-order down. A selected field's resize handle counts as a
            // hit even when it lies outside the field's body.
            for (int i = fields.Count - 1; i >= 0; i--)
            {
                if (fields[i].Within(point.X, point.Y) || (fields[i].Selected && fields[i].WithinResize(point.X, point.Y)))
                {
                    hit = fields[i];
                    break;
                }
            }

            // Empty space clears the selection, and Ctrl toggles the hit field. A plain click on
            // an unselected field makes it the only selection, while a plain click on a selected
            // one keeps the whole selection so it can be dragged together.
            if (hit == null)
            {
                DeselectFields();
            }
            else if ((ModifierKeys & Keys.Control) == Keys.Control)
            {
                if (hit.Selected)
                {
                    Deselect(hit);
                }
                else
                {
                    Select(hit);
                }
            }
            else if (!hit.Selected)
            {
                DeselectFields();
                Select(hit);
            }

            // Resizing needs exactly one selected field with the pointer on its handle; with
            // several fields selected, the drag moves them all instead.
            resizing = hit != null && hit.Selected && hit.WithinResize(point.X, point.Y) && m_ApplicationData.SelectedFields.Count == 1;
            fieldMoving = false;
            // Taken after the selection changes, so it covers exactly the fields a following drag
            // will move.
            movedFrom = Snapshot();
            if (PointerDown != null)
            {
                PointerDown(this, EventArgs.Empty);
            }
            OnFieldChanged();
            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            // Raised on every move before any check, so listeners can follow the pointer even with
            // no design or no button held.
            if (PointerMoved != null)
            {
                PointerMoved(this, e);
            }
            if (labelDesign == null || m_ApplicationData == null || e.Button != MouseButtons.Left || m_ApplicationData.SelectedFields.Count == 0)
            {
                return;
            }

            PointF point = ToUnits(e.Location);
            if (resizing)
            {
                LabelField field = RetrieveSelectedField();
                // The pointer sets the bottom right corner directly, snapped to the grid, while
                // the top left corner stays put.
                field.PositionX2 = Snap(point.X);
                field.PositionY2 = Snap(point.Y);
                field.SetLocation(field.FindLocation());
                fieldMoving = true;
            }
            else
            {
                // The delta is snapped rather than the position, so each field keeps its offset
                // from the grid. Example: with grid 1, a pointer 0.6 past lastPoint gives dx 1,
                // while 0.4 gives 0 and the move is skipped.
                float dx = Snap(point.X - lastPoint.X);
                float dy = Snap(point.Y - lastPoint.Y);
                if (dx == 0 && dy == 0)
                {
                    return;
                }
                // Passing false means no undo step per mouse move; the whole drag is recorded once
                // in OnMouseUp.
                MoveSelected(dx, dy, false);
                lastPoint = new PointF(lastPoint.X + dx, lastPoint.Y + dy);
                fieldMoving = true;
            }
            Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (fieldMoving)
            {
                fieldMoving = false;
                // movedFrom holds the positions from mouse-down, so one undo step covers the whole
                // drag or resize.
                FieldsChanged(movedFrom);
            }
            resizing = false;
        }

        protected override void OnDragEnter(DragEventArgs drgevent)
        {
            base.OnDragEnter(drgevent);
            // Only FieldObjects data is accepted; anything else gets the no-drop effect.
            drgevent.Effect = drgevent.Data.GetDataPresent(typeof(FieldObjects)) ? DragDropEffects.Copy : DragDropEffects.None;
        }

        protected override void OnDragDrop(DragEventArgs drgevent)
        {
            base.OnDragDrop(drgevent);
            FieldObjects data = drgevent.Data.GetData(typeof(FieldObjects)) as FieldObjects;
            if (data == null || labelDesign == null)
            {
                return;
            }

            // Drag coordinates are in screen pixels, so they are converted to client pixels before
            // ToUnits.
            PointF point = ToUnits(PointToClient(new Point(drgevent.X, drgevent.Y)));
            DeselectFields();
            // Every dropped field goes to the same snapped point, so several fields dropped
            // together start stacked, each one selected by AddField.
            foreach (LabelField field in data.Fields)
            {
                if (field == null)
                {
                    continue;
                }
                AddField(field, Snap(point.X), Snap(point.Y));
            }
            if (FieldDragDrop != null)
            {
                FieldDragDrop(this, EventArgs.Empty);
            }
            OnFieldChanged();
            Invalidate();
        }

        /// <summary>
        /// Puts a new field on the design with its top left corner at (x, y) millimetres, keeping its
        /// size, and selects it.
        /// </summary>
        private void AddField(LabelField field, float x, float y)
        {
            // Size is measured before the field is added and moved, so the new corners keep its
            // width and height.
            float width = field.PositionX2 - field.PositionX;
            float height = field.PositionY2 - field.PositionY;
            labelDesign.AddLabelDesignField(field);
            field.PositionX = x;
            field.PositionY = y;
            field.PositionX2 = x + width;
            field.PositionY2 = y + height;
            field.SetLocation(field.FindLocation());
            // Also called for new fields, so their attributes carry the drop position.
            labelDesign.UndoFieldMoveResize(field);
            Select(field);
            CheckForFieldOverlap(field);
        }
        #endregion

        #region Selection
        private void Select(LabelField field)
        {
            if (!m_ApplicationData.SelectedFields.Contains(field))
            {
                // Only a field added to an empty selection is marked FirstSelected; at that moment
                // it is entry 0 of SelectedFields, the reference for aligning and sizing.
                field.FirstSelected = m_ApplicationData.SelectedFields.Count == 0;
                m_ApplicationData.SelectedFields.Add(field);
            }
            field.Selected = true;
        }

        private void Deselect(LabelField field)
        {
            field.Selected = false;
            field.FirstSelected = false;
            // Removing entry 0 makes the next selected field the one RetrieveSelectedField
            // returns.
            m_ApplicationData.SelectedFields.Remove(field);
        }

        private void OnFieldChanged()
        {
            if (FieldChanged != null)
            {
                // Passes the reference field (null when nothing is selected) and the number of
                // selected fields.
                FieldChanged(this, new FieldSelectedEventArgs(RetrieveSelectedField(), m_ApplicationData.SelectedFields.Count));
            }
        }

        public void DeselectFields()
        {
            if (m_ApplicationData == null)
            {
                return;
            }
            // Iterates the copy from RetrieveSelectedFields because Deselect removes items from
            // the shared list.
            foreach (LabelField field in RetrieveSelectedFields())
            {
                Deselect(field);
            }
            Invalidate();
        }

        public LabelField RetrieveSelectedField()
        {
            if (m_ApplicationData == null || m_ApplicationData.SelectedFields.Count == 0)
            {
                return null;
            }
            // The first field in selection order, not the topmost one.
            return (LabelField)m_ApplicationData.SelectedFields[0];
        }

        public ArrayList RetrieveSelectedFields()
        {
            // Always a new list, so callers can change the selection while iterating it.
            return m_ApplicationData == null ? new ArrayList() : new ArrayList(m_ApplicationData.SelectedFields);
        }

        public void SelectAllFields()
        {
            if (labelDesign == null)
            {
                return;
            }
            // Select skips fields already in the list, so no duplicates are added. With an empty
            // selection, the lowest field in z-order becomes the reference.
            foreach (LabelField field in ZOrdered())
            {
                Select(field);
            }
            OnFieldChanged();
            Invalidate();
        }

        /// <summary>
        /// Selects the fields whose names are selected in the label field list.
        /// </summary>
        public void SetFieldSelected(ListBox.SelectedObjectCollection soc)
        {
            if (labelDesign == null)
            {
                return;
            }
            DeselectFields();
            foreach (LabelField field in ZOrdered())
            {
                // Rebuilds the name shown in the field list from UniqueKey: the
                // FieldType-and-underscore prefix becomes a space, ScreenName becomes ScreenText,
                // and ScreenText is then replaced by its translation. A field is selected when
                // this text equals an item's invariant string.
                string listName = field.UniqueKey.Replace(field.FieldType + "_", " ").Replace(field.ScreenName, field.ScreenText).Replace(field.ScreenText, m_ApplicationData.LanguageResource.GetString(field.ScreenText));
                foreach (object item in soc)
                {
                    if (Convert.ToString(item, CultureInfo.InvariantCulture) == listName)
                    {
                        Select(field);
                    }
                }
            }
            OnFieldChanged();
            Invalidate();
        }

        public void CancelAdd()
        {
            // Only clears the drag state; the selection and any field already added stay as they
            // are.
            fieldMoving = false;
            resizing = false;
            Invalidate();
        }

        public void CheckForFieldOverlap(LabelField field)
        {
            if (labelDesign != null)
            {
                // Recomputes the status of all fields in the design, then repaints.
                labelDesign.UpdateFieldsStatus();
            }
            Invalidate();
        }
        #endregion

        #region Editing commands
        /// <summary>
        /// Copies of the selected fields holding their present keys and positions; handed to the
        /// design's undo history, which moves the fields back to them (UndoFieldMoveResize).
        /// </summary>
        private LabelField[] Snapshot()
        {
            List<LabelField> copies = new List<LabelField>();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                // A new field of the same type holds the values, so the copy keeps the old
                // position while the live field moves on.
                LabelField copy = labelDesign.GetFieldByType(field.FieldType);
                copy.UniqueKey = field.UniqueKey;
                copy.PositionX = field.PositionX;
                copy.PositionY = field.PositionY;
                copy.PositionX2 = field.PositionX2;
                copy.PositionY2 = field.PositionY2;
                copies.Add(copy);
            }
            return copies.ToArray();
        }

        /// <summary>
        /// Writes the new positions of the selected fields into their X1/Y1/X2/Y2 attributes and
        /// reports the move, with the positions before it, to the design (undo history).
        /// </summary>
        private void FieldsChanged(LabelField[] before)
        {
            ArrayList selected = RetrieveSelectedFields();
            if (selected.Count == 0 || labelDesign == null)
            {
                return;
            }
            foreach (LabelField field in selected)
            {
                // Runs before FieldsMovedResized, so the design already holds the new positions
                // when it records the previous ones, and UpdateFieldsStatus then works with the
                // new layout.
                labelDesign.UndoFieldMoveResize(field);
            }
            labelDesign.FieldsMovedResized(before);
            labelDesign.UpdateFieldsStatus();
            m_ApplicationData.LabelChanged = true;
            OnFieldChanged();
            Invalidate();
        }

        private void MoveSelected(float dx, float dy, bool notify)
        {
            // Keyboard nudges take their own snapshot; mouse drags pass false and rely on the one
            // from mouse-down.
            LabelField[] before = notify && labelDesign != null ? Snapshot() : null;
            foreach (LabelField field in RetrieveSelectedFields())
            {
                // Width and height are read first, so the bottom right corner moves by the same
                // amount as the top left.
                float width = field.PositionX2 - field.PositionX;
                float height = field.PositionY2 - field.PositionY;
                field.PositionX += dx;
                field.PositionY += dy;
                field.PositionX2 = field.PositionX + width;
                field.PositionY2 = field.PositionY + height;
                field.SetLocation(field.FindLocation());
            }
            if (notify)
            {
                FieldsChanged(before);
            }
        }

        private float Step
        {
            // Nudges and paste offsets use one grid width, or 0.1 mm when there is no grid.
            get { return m_ApplicationData.GridWidth > 0 ? (float)m_ApplicationData.GridWidth : 0.1f; }
        }

        public void FieldMovementLeft() { MoveSelected(-Step, 0, true); }
        public void FieldMovementRight() { MoveSelected(Step, 0, true); }
        public void FieldMovementUp() { MoveSelected(0, -Step, true); }
        public void FieldMovementDown() { MoveSelected(0, Step, true); }

        public void Copy()
        {
            // Only references are stored, so changes made to these fields before Paste show up in
            // the pasted copies.
            clipboard.Clear();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                clipboard.Add(field);
            }
        }

        public void Cut()
        {
            // Copy runs before the emptiness check, so cutting with nothing selected empties the
            // clipboard.
            Copy();
            ArrayList selected = RetrieveSelectedFields();
            if (selected.Count == 0 || labelDesign == null)
            {
                return;
            }
            // Deselected first so the removed fields do not stay in the shared selection list.
            DeselectFields();
            labelDesign.RemoveFields((LabelField[])selected.ToArray(typeof(LabelField)));
            m_ApplicationData.LabelChanged = true;
            OnFieldChanged();
            Invalidate();
        }

        /// <summary>
        /// Adds a copy of each copied field (same type and attribute values) a grid step further
        /// right and down.
        /// </summary>
        public void Paste()
        {
            if (labelDesign == null || clipboard.Count == 0)
            {
                return;
            }
            DeselectFields();
            foreach (LabelField source in clipboard)
            {
                // A new field of the source's type; a type the design cannot create (null) is
                // skipped.
                LabelField copy = labelDesign.GetFieldByType(source.FieldType);
                if (copy == null)
                {
                    continue;
                }
                foreach (object item in source.Attributes.Items.Values)
                {
                    FieldAttributes attribute = (FieldAttributes)item;
                    // Values are matched by attribute file name and copied only into attributes
                    // the new field has.
                    FieldAttributes target = copy.Attributes.GetAttributeByFileName(attribute.FileName);
                    if (target != null)
                    {
                        target.Value = attribute.Value;
                    }
                }
                // The corners are copied so AddField, which measures the size from them, gives the
                // copy the source's size. Example: a source at (10, 5) to (30, 15) with a 1 mm
                // grid pastes at (11, 6) to (31, 16).
                copy.PositionX = source.PositionX;
                copy.PositionY = source.PositionY;
                copy.PositionX2 = source.PositionX2;
                copy.PositionY2 = source.PositionY2;
                // The offset is taken from the source's position, so pasting the same clipboard
                // again lands on the previous paste.
                AddField(copy, source.PositionX + Step, source.PositionY + Step);
            }
            m_ApplicationData.LabelChanged = true;
            OnFieldChanged();
            Invalidate();
        }

        public void SendToBackfields()
        {
            if (labelDesign != null)
            {
                // The design does the reordering; it gets a copy of the selected list.
                labelDesign.SwapSendToBack(RetrieveSelectedFields());
                m_ApplicationData.LabelChanged = true;
                Invalidate();
            }
        }

        public void BringToFrontFields()
        {
            if (labelDesign != null)
            {
                labelDesign.SwapBringToFront(RetrieveSelectedFields());
                m_ApplicationData.LabelChanged = true;
                Invalidate();
            }
        }

        private void ForEachOther(Action<LabelField, LabelField> action)
        {
            // The first selected field is the reference; the others are changed to match it, and
            // the reference itself never moves.
            LabelField first = RetrieveSelectedField();
            if (first == null)
            {
                return;
            }
            LabelField[] before = Snapshot();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                if (field != first)
                {
                    action(first, field);
                    field.SetLocation(field.FindLocation());
                }
            }
            FieldsChanged(before);
        }

        public void AlignFields(FieldAlignment align)
        {
            ForEachOther(delegate(LabelField first, LabelField field)
            {
                // Size is kept, so Right and Bottom put the far edge on the reference's far edge.
                // Example: reference X2 50 and field width 12 give X 38 and X2 50. Other alignment
                // values leave the position as it was.
                float width = field.PositionX2 - field.PositionX;
                float height = field.PositionY2 - field.PositionY;
                switch (align)
                {
                    case FieldAlignment.Left:
                        field.PositionX = first.PositionX;
                        break;
                    case FieldAlignment.Right:
                        field.PositionX = first.PositionX2 - width;
                        break;
                    case FieldAlignment.Top:
                        field.PositionY = first.PositionY;
                        break;
                    case FieldAlignment.Bottom:
                        field.PositionY = first.PositionY2 - height;
                        break;
                }
                field.PositionX2 = field.PositionX + width;
                field.PositionY2 = field.PositionY + height;
            });
        }

        public void SameWidth()
        {
            // Only X2 changes, so the left edge stays and the width becomes the reference width.
            ForEachOther(delegate(LabelField first, LabelField field) { field.PositionX2 = field.PositionX + (first.PositionX2 - first.PositionX); });
        }

        public void SameHeight()
        {
            ForEachOther(delegate(LabelField first, LabelField field) { field.PositionY2 = field.PositionY + (first.PositionY2 - first.PositionY); });
        }

        public void ResizeFields()
        {
            ForEachOther(delegate(LabelField first, LabelField field)
            {
                // Both far corners change, so the field keeps its top left corner and takes the
                // reference's size.
                field.PositionX2 = field.PositionX + (first.PositionX2 - first.PositionX);
                field.PositionY2 = field.PositionY + (first.PositionY2 - first.PositionY);
            });
        }

        /// <summary>
        /// Centres the selected fields across the label.
        /// </summary>
        public void HorizontalMiddle()
        {
            if (labelDesign == null)
            {
                return;
            }
            LabelField[] before = Snapshot();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                float width = field.PositionX2 - field.PositionX;
                // Uses the drawn label width. Example: a 100 mm label and a 30 mm field give X 35
                // and X2 65.
                field.PositionX = (LabelSize.Width - width) / 2;
                field.PositionX2 = field.PositionX + width;
                field.SetLocation(field.FindLocation());
            }
            FieldsChanged(before);
        }

        /// <summary>
        /// Centres the selected fields down the label.
        /// </summary>
        public void VerticalMiddle()
        {
            if (labelDesign == null)
            {
                return;
            }
            LabelField[] before = Snapshot();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                float height = field.PositionY2 - field.PositionY;
                // Same as HorizontalMiddle with the drawn label height: a 50 mm label and a 10 mm
                // field give Y 20 and Y2 30.
                field.PositionY = (LabelSize.Height - height) / 2;
                field.PositionY2 = field.PositionY + height;
                field.SetLocation(field.FindLocation());
            }
            FieldsChanged(before);
        }

        /// <summary>
        /// Lays the selected fields out left to right (or top to bottom) from the first one's
        /// position, with gap(current gap) between neighbours.
        /// </summary>
        private void Space(bool horizontal, Func<float, float> gap)
        {
            List<LabelField> fields = new List<LabelField>();
            foreach (LabelField field in RetrieveSelectedFields())
            {
                fields.Add(field);
            }
            if (fields.Count < 2)
            {
                return;
            }
            LabelField[] before = Snapshot();
            // Sorted by position, not by selection order, so the leftmost or topmost field stays
            // fixed and the rest are laid out after it.
            fields.Sort(delegate(LabelField a, LabelField b) { return horizontal ? a.PositionX.CompareTo(b.PositionX) : a.PositionY.CompareTo(b.PositionY); });

            float total = 0;
            for (int i = 1; i < fields.Count; i++)
            {
                // Sums the gaps between each field's near edge and the previous field's far edge;
                // overlapping fields give negative gaps.
                total += horizontal ? fields[i].PositionX - fields[i - 1].PositionX2 : fields[i].PositionY - fields[i - 1].PositionY2;
            }
            float average = total / (fields.Count - 1);

            for (int i = 1; i < fields.Count; i++)
            {
                LabelField previous = fields[i - 1];
                LabelField field = fields[i];
                float current = horizontal ? field.PositionX - previous.PositionX2 : field.PositionY - previous.PositionY2;
                // Results below zero are raised to 0, so no field starts before its previous
                // neighbour's far edge. Example: gaps of 2 and 6 average 4; a decrease with a Step
                // of 5 gives -1, which becomes 0.
                float newGap = Math.Max(0f, gap(float.IsNaN(average) ? current : average));
                if (horizontal)
                {
                    float width = field.PositionX2 - field.PositionX;
                    // previous already holds its new position, so each field is placed after the
                    // moved one, not after its old place.
                    field.PositionX = previous.PositionX2 + newGap;
                    field.PositionX2 = field.PositionX + width;
                }
                else
                {
                    float height = field.PositionY2 - field.PositionY;
                    field.PositionY = previous.PositionY2 + newGap;
                    field.PositionY2 = field.PositionY + height;
                }
                field.SetLocation(field.FindLocation());
            }
            FieldsChanged(before);
        }

        /// <summary>
        /// Equal keeps the average gap, Increase and Decrease change it by one Step, and Remove
        /// sets it to 0.
        /// </summary>
        public void EqualHorizontalSpacing() { Space(true, delegate(float g) { return g; }); }
        public void IncreaseHorizontalSpacing() { Space(true, delegate(float g) { return g + Step; }); }
        public void DecreaseHorizontalSpacing() { Space(true, delegate(float g) { return g - Step; }); }
        public void RemoveHorizontalSpacing() { Space(true, delegate(float g) { return 0f; }); }
        public void EqualVerticalSpacing() { Space(false, delegate(float g) { return g; }); }
        public void IncreaseVerticalSpacing() { Space(false, delegate(float g) { return g + Step; }); }
        public void DecreaseVerticalSpacing() { Space(false, delegate(float g) { return g - Step; }); }
        public void RemoveVerticalSpacing() { Space(false, delegate(float g) { return 0f; }); }
        #endregion
    }
}
