using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace LabelDesigner
{
    /// <summary>
    /// Screen object used to represent fields.
    /// </summary>
    [Serializable]
    public class ScreenObject
    {
        /// <summary>
        /// Define minimum width of a field.
        /// </summary>
        private const float minWidth = 0.5f;       // 0.5 mm is lowest value

        /// <summary>
        /// Define minimum height of a field.
        /// </summary>
        private const float minHeight = 0.1f;

        /// <summary>
        /// Track whether a field is the first selected field.
        /// </summary>
        private bool firstSelected;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea2;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea3;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea4;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea5;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea6;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea7;

        /// <summary>
        /// Keep track of mouse over hot spot for resizing.
        /// </summary>
        private RectangleF resizeTestArea8;

        /// <summary>
        /// Set to true when mouse is within field on screen.
        /// </summary>
        private bool mouseWithIn;

        /// <summary>
        /// Set to 1 when the field is selected.
        /// </summary>
        private int mouseInBoundary;

        /// <summary>
        /// Size of resize area square.
        /// </summary>
        private int handleSize = 20;

        /// <summary>
        /// Z-Order value.
        /// </summary>
        private int zOrder;

        /// <summary>
        /// Allow overlaps to be stored.
        /// </summary>
        private static bool overlapAllowed = true;

        /// <summary>
        /// Holds the overlapping fields.
        /// </summary>
        private Hashtable intersections = new Hashtable();

        /// <summary>
        /// Identifies field by name.
        /// </summary>
        private string fieldName = "";

        /// <summary>
        /// Identifies field by name on the screen.
        /// </summary>
        private string screenName = "";

        /// <summary>
        /// A value to copy into the label.
        /// </summary>
        private int m_copyNumber;

        /// <summary>
        /// Establish the location of the object as a rectangle on the display.
        /// </summary>
        private RectangleF location;

        /// <summary>
        /// Indicates whether to show the angle marker.
        /// </summary>
        private bool showMark = true;

        /// <summary>
        /// Defines the field status.
        /// </summary>
        private FieldStatus m_Status;

        /// <summary>
        /// Defines the angle of the field, 0 to 359.
        /// </summary>
        private float m_Angle;

        /// <summary>
        /// Background color.
        /// </summary>
        private Color backColor = Color.LightSteelBlue;

        /// <summary>
        /// Foreground color
        /// </summary>
        private Color foreColor = Color.FromArgb(0x59,0x63,0x66,0xFF);

        /// <summary>
        /// Border color
        /// </summary>
        private Color borderColor = Color.Black;

        /// <summary>
        /// Color used to show selected screen object.
        /// </summary>
        private Color selectColor = Color.Blue;

        /// <summary>
        /// Status text.
        /// </summary>
        private string statusText = "";

        /// <summary>
        /// Tool tip text.
        /// </summary>
        private string toolTipText = "";

        /// <summary>
        /// Line is a line field.
        /// </summary>
        private bool lineType;

        /// <summary>
        /// Override the field type in the display, default = false
        /// </summary>
        private bool overrideFieldName;

        /// <summary>
        /// The text on the screen or in the field.
        /// </summary>
        private string screenText = "";

        /// <summary>
        /// Current label location.
        /// </summary>
        private RectangleF labelLocation = RectangleF.Empty;

        /// <summary>
        /// Identifies access to the application level data.
        /// </summary>
        [NonSerialized]
        private ApplicationData m_ApplicationData;

        /// <summary>
        /// Log program events and errors.
        /// </summary>
        [NonSerialized]
        private TraceLog traceLog = new TraceLog("ScreenObject");

        /// <summary>
        /// Screen object overlap status indicator.
        /// </summary>
        public FieldStatus Status
        {
            get { return m_Status; }
            set { m_Status = value; }
        }

        /// <summary>
        /// Screen object name.
        /// </summary>
        public string ScreenName
        {
            get { return screenName; }
            set 
            {
                if (value != screenName && !string.IsNullOrEmpty(value))
                {
                    screenName = value;
                }
            }
        }

        /// <summary>
        /// Generate a screen object from the supplied data.
        /// </summary>
        /// <param name="data">Application resources.</param>
        public ScreenObject(ApplicationData data)
        {
            m_ApplicationData = data;

            location = new RectangleF(0, 0, 1, 1);

           
            // initialize the LCD locations of the resize hot spot
            resizeTestArea = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(handleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(handleSize));   // height

            resizeTestArea2 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea3 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea4 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea5 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea6 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea7 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea8 = new RectangleF(
                40,                     // x
                40,                     // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height
        }

        /// <summary>
        /// Generate a screen object at the supplied position and size.
        /// </summary>
        /// <param name="positionX">X position.</param>
        /// <param name="positionY">Y position.</param>
        /// <param name="width">Width of the object.</param>
        /// <param name="height">Height of the object.</param>
        /// <param name="data">Application resources.</param>
        public ScreenObject(int positionX, int positionY, int width, int height, ApplicationData data)
            : this(data)
        {
            location = new RectangleF(positionX, positionY, width, height);

            // initialize the locations of the resize hot spots around the object
            resizeTestArea = new RectangleF(
                positionX + width,                  // x
                positionY + height,                 // y
                m_ApplicationData.PixelsToUnitsXF(handleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(handleSize));   // height

            resizeTestArea2 = new RectangleF(
                positionX + width / 2,              // x
                positionY + height,                 // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea3 = new RectangleF(
                positionX,                          // x
                positionY + height,                 // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea4 = new RectangleF(
                positionX,                          // x
                positionY + height / 2,             // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea5 = new RectangleF(
                positionX,                          // x
                positionY,                          // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea6 = new RectangleF(
                positionX + width / 2,              // x
                positionY,                          // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea7 = new RectangleF(
                positionX + width,                  // x
                positionY,                          // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height

            resizeTestArea8 = new RectangleF(
                positionX + width,                  // x
                positionY + height / 2,             // y
                m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize),    // width
                m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize));   // height
        }

        /// <summary>
        /// Clear the overlapping fields when the object is released.
        /// </summary>
        ~ScreenObject()
        {
            intersections.Clear();
        }

        /// <summary>
        /// Paint a screen object.
        /// </summary>
        public void Paint(Graphics graphic)
        {
            // exit if there is nothing to paint
            if (graphic == null)
            {
                return;
            }

            // Paint assumes every ScreenObject is really a LabelField; on any other runtime type
            // this cast throws InvalidCastException before anything is drawn.
            LabelField field = (LabelField)this;
            SolidBrush brush = new SolidBrush(Color.Black);
            Pen pen = new Pen(brush, 3);            // black color 3 pixels wide
            Pen pen2 = new Pen(brush, 1);           // black color 1 pixel wide
            PointF start;
            PointF stop;

            // set the color for the screen based upon type of field
            switch (field.FieldType)
            {
                // FieldType is compared as a string code, so each case must match the exact text,
                // not a number; any code not listed falls to the default LightSteelBlue fill.
                case "251":     // fixed constant data text
                    brush.Color = Color.Gainsboro;
                    break;
                case "402":     // logo
                    brush.Color = Color.Salmon;
                    break;
                case "403":     // bitmap logo
                    brush.Color = Color.DarkSalmon;
                    break;
                case "287":     // scanned barcode data
                    brush.Color = Color.MistyRose;
                    break;
                case "301":     // temporary prompt barcode
                    brush.Color = Color.MistyRose;
                    break;
                default:
                    brush.Color = Color.LightSteelBlue;
                    break;
            }

            // Clip out region to show boundary
            Region saveClip = null;
            GraphicsPath clipArea = null;
            
            // Line fields are drawn as a single 1 pixel stroke from (X, Y) to (X + Width, Y +
            // Height), so Width and Height act as signed offsets to the end point, not as a box
            // size.
            if (lineType)
            {
                start = PointF.Empty;
                stop = PointF.Empty;

                // get PointF for the start of the line
                start = new PointF(mmToPixelH(location.X), mmToPixelV(location.Y));

                // get points for the end of the line
                stop = new PointF(
                    mmToPixelH(location.X + Width),
                    mmToPixelV(location.Y + location.Height));

                // The clip and handle work below only happens for a selected line; an unselected
                // line is drawn straight through with no clip.
                if (Selected)
                {
                    clipArea = new GraphicsPath();

                    // if running in touch mode then set handleSize to be 25 pixels
                    // to make it easier to select the line
                    if (m_ApplicationData.TouchMode == true)
                    {
                        // Paint writes HandleSize back into the shared application data, and
                        // WithinResize and SetLocation read that value later, so the hit size of
                        // every field's handles follows whichever line was last painted while
                        // selected.
                        m_ApplicationData.HandleSize = 25;

                        // left hand point
                        clipArea.AddRectangle(new RectangleF(
                            mmToPixelH(location.X) - (m_ApplicationData.HandleSize / 2f),
                            mmToPixelV(location.Y) - (m_ApplicationData.HandleSize / 2f),
                            m_ApplicationData.HandleSize,
                            m_ApplicationData.HandleSize));

                        // right hand point
                        clipArea.AddRectangle(new RectangleF(
                            mmToPixelH(location.X) + mmToPixelH(location.Width) - (m_ApplicationData.HandleSize / 2f),
                            mmToPixelV(location.Y) + mmToPixelV(location.Height) - (m_ApplicationData.HandleSize / 2f),
                            m_ApplicationData.HandleSize,
                            m_ApplicationData.HandleSize));
                    }
                    else
                    {
                        // Outside touch mode the handles shrink to 5 pixel circles, which also
                        // shrinks the resize hit areas computed from HandleSize.
                        m_ApplicationData.HandleSize = 5;

                        // left hand point
                        clipArea.AddEllipse(
                            mmToPixelH(location.X) - (m_ApplicationData.HandleSize / 2f),
                            mmToPixelV(location.Y) - (m_ApplicationData.HandleSize / 2f),
                            m_ApplicationData.HandleSize,
                            m_ApplicationData.HandleSize);

                        // right hand point
                        clipArea.AddEllipse(
                            mmToPixelH(location.X) + mmToPixelH(location.Width) - (m_ApplicationData.HandleSize / 2f),
                            mmToPixelV(location.Y) + mmToPixelV(location.Height) - (m_ApplicationData.HandleSize / 2f),
                            m_ApplicationData.HandleSize,
                            m_ApplicationData.HandleSize);
                    }

                    // The current clip is saved before the handle areas are excluded, so it can be
                    // put back once the line is drawn; otherwise everything painted after this
                    // would also be cut around the handles.
                    saveClip = graphic.Clip;
                    // Exclude leaves holes where the end handles sit, so the line stops short of
                    // each handle instead of being drawn across it.
                    graphic.SetClip(clipArea, CombineMode.Exclude);
                }

                // draw the line to draw
                graphic.SmoothingMode = SmoothingMode.HighQuality;
                // The Y values are rounded to two decimal places before drawing, so tiny floating
                // point noise from the unit conversion does not shift a horizontal line between
                // pixel rows.
                graphic.DrawLine(pen2, start.X, (float)Math.Round(start.Y, 2), stop.X, (float)Math.Round(stop.Y, 2));

                // clear out the hot spots
                if (saveClip != null)
                {
                    // The saved clip is restored only when one was saved, which happens only for a
                    // selected line.
                    graphic.SetClip(saveClip, CombineMode.Replace);
                    if (clipArea != null)
                    {
                        clipArea.Dispose();
                    }
                }
            }
            else
            {
                // draw the rectangle to use
                graphic.FillRectangle(
                    brush,

                    // X position
                    mmToPixelH(location.X),

                    // Y position
                    mmToPixelV(location.Y),

                    // Width
                    mmToPixelH(location.Width),

                    // Height
                    mmToPixelV(location.Height));
            }

            // set the color of the colored rectangle if it is selected
            if (firstSelected == true)
            {
                // For the first selected field a rectangle gets a red frame and a line gets red
                // end rails, so it can be told apart from the other fields in a multiple
                // selection.
                if (LineType == false)
                {
                    brush.Color = Color.Red;
                    pen = new Pen(brush, 3);            // red color 3 pixels wide

                    // draw a rectangle around the area to be altered when we click
                    // add 1 for the margins to be about a pixel wide in to make it
                    // easy to see the outline of the field with the critical field
                    // highlight in use
                    graphic.DrawRectangle(
                        pen,

                        // X position
                        mmToPixelH(location.X) + 1,

                        // Y position
                        mmToPixelV(location.Y) + 1,

                        // Width
                        mmToPixelH(location.Width) - 2,

                        // Height
                        mmToPixelV(location.Height) - 2);
                }
                else
                {
                    // draw an arrowhead on the end of the line to be altered when we click
                
                    // create a wide pen for the arrow head
                    Pen arrowPen = new Pen(Brushes.Black, 15);

                    // arrow head end
                    GraphicsPath linePath = new GraphicsPath();
                    linePath.AddLine(
                        mmToPixelH(location.X),
                        mmToPixelV(location.Y),
                        mmToPixelH(location.X + location.Width),
                        mmToPixelV(location.Y + location.Height));

                    // change the pen properties
                    arrowPen.Brush = new SolidBrush(Color.Red);
                    // The compound array splits the 15 pixel pen into two strips, 0 to 0.1 and 0.9
                    // to 1 of its width, so the line gets two thin red rails about 1.5 pixels wide
                    // with a gap between them.
                    arrowPen.CompoundArray = new float[] { 0, 0.1F, 0.9F, 1 };

                    // new path to draw the arrow head end
                    GraphicsPath arrowPath = new GraphicsPath();
                    // The cap path is a very short vertical stroke; it is used as the start cap
                    // and copied to the end cap, so both ends of the line get the same mark.
                    arrowPath.AddLine(new PointF(0, 0), new PointF(0, 0.1F));
                    arrowPen.CustomStartCap =
                        new System.Drawing.Drawing2D.CustomLineCap(null, arrowPath);

                    // assume both ends are the same
                    arrowPen.CustomEndCap = arrowPen.CustomStartCap;

                    // draw the line
                    graphic.DrawPath(arrowPen, linePath);

                    // cleanup
                    arrowPen = null;
                    linePath = null;
                    arrowPath = null;
                }
            }

            // set the color of the foreground rectangle if the mouse is hovering over it
            if (mouseInBoundary == 1 && firstSelected == false)
            {
                pen.Width = 1;
                brush.Color = Color.Black;
                pen = new Pen(brush, 3);        // black color 3 pixels wide
            }

            // draw the rectangle on the screen
            if (LineType == false)
            {
                // The black outline is drawn after the fill and the red frame, so it always sits
                // on top at the exact field edge.
                graphic.DrawRectangle(
                    Pens.Black,

                    // X position
                    mmToPixelH(location.X),

                    // Y position
                    mmToPixelV(location.Y),

                    // Width
                    mmToPixelH(location.Width),

                    // Height
                    mmToPixelV(location.Height));
            }

            // The status text is rebuilt on every paint; a status flag that has been cleared stops
            // showing in the tooltip the next time the field is painted.
            statusText = "";
            // Status is treated as a set of bit flags, so both limit markings can appear on the
            // same field.
            if ((m_Status & FieldStatus.CopyCountExceeded) > 0)
            {
                // copy count exceeded status
                graphic.DrawLine(
                    Pens.Red,

                    // X1
                    mmToPixelH(location.X),

                    // Y1
                    mmToPixelV(location.Y),

                    // X2
                    mmToPixelH(location.X) + mmToPixelH(location.Width),

                    // Y2
                    mmToPixelV(location.Y) + mmToPixelV(location.Height));

                  statusText = m_ApplicationData.LanguageResource.GetString("Exceeded copy count");
            }

            // A label field count overrun draws both diagonals as a red cross; since the top left
            // to bottom right diagonal is shared with the copy count mark, the two states look
            // alike when both are set.
            if ((m_Status & FieldStatus.ExceededLabelFieldCount) > 0)
            {
                graphic.DrawLine(
                    Pens.Red,

                    // X1
                    mmToPixelH(location.X),

                    // Y1
                    mmToPixelV(location.Y) + mmToPixelV(location.Height),

                    // X2
                    mmToPixelH(location.X) + mmToPixelH(location.Width),

                    // Y2
                    mmToPixelV(location.Y));

                graphic.DrawLine(
                    Pens.Red,

                    // X1
                    mmToPixelH(location.X),

                    // Y1
                    mmToPixelV(location.Y),

                    // X2
                    mmToPixelH(location.X) + mmToPixelH(location.Width),

                    // Y2
                    mmToPixelV(location.Y) + mmToPixelV(location.Height));

                // This is assigned after the copy count message, so when both flags are set only
                // the label field count message appears in the status text.
                statusText = m_ApplicationData.LanguageResource.GetString("Exceeded label field count");
            }

            // add an arrow head in a corner of the field to represent the rotation
            if (!LineType)
            {
                // A small coral triangle, about 10 pixels on a side, is placed in the corner that
                // stands for the field's rotation: 0 to 89 or exactly 360 bottom left, 90 to 179
                // bottom right, 180 to 269 top right, 270 to 359 top left.
                PointF[] points = new PointF[4];
                // 360 is accepted alongside 0 so that a full turn shows the same corner as no
                // rotation.
                if ((Angle >= 0 && Angle < 90) || (Angle == 360))
                {
                    // located in bottom left corner
                    points[0] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                    // The first and last points are the same, which closes the triangle; the other
                    // two lie 9 pixels away from the corner along each edge.
                    points[1] = new PointF(mmToPixelH(location.X) + 10, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                    points[2] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 10);
                    points[3] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                }
                else if (Angle >= 90 && Angle < 180)
                {
                    // located in bottom right corner
                    points[0] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                    points[1] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 10);
                    points[2] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 10, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                    points[3] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) + mmToPixelV(location.Height) - 1);
                }
                else if (Angle >= 180 && Angle < 270)
                {
                    // upper right corner
                    points[0] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) - 1);
                    points[1] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 10, mmToPixelV(location.Y) - 1);
                    points[2] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) + 10);
                    points[3] = new PointF(mmToPixelH(location.X) + mmToPixelH(location.Width) - 1, mmToPixelV(location.Y) - 1);
                }
                else if (Angle >= 270 && Angle < 360)
                {
                    // upper left corner
                    points[0] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + 1);
                    points[1] = new PointF(mmToPixelH(location.X) + 10, mmToPixelV(location.Y) + 1);
                    points[2] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + 10);
                    points[3] = new PointF(mmToPixelH(location.X) + 1, mmToPixelV(location.Y) + 1);
                }
                // The graphics state is saved so the clip set for the triangle can be undone by
                // Restore; without it later drawing on this Graphics would stay confined to this
                // field.
                GraphicsState gState = graphic.Save();

                RectangleF r = new RectangleF(
                    mmToPixelH(location.X),
                    mmToPixelV(location.Y),
                    mmToPixelH(location.Width),
                    mmToPixelV(location.Height));

                // The clip keeps the triangle inside the field, which matters for fields smaller
                // than the 10 pixel triangle.
                graphic.Clip = new Region(r);
                graphic.FillPolygon(Brushes.Coral, points);
                graphic.Restore(gState);
            }

            //show overlap rectangles in top of those objects that are overlapping this one
            if (intersections.Count > 0)
            {
                foreach (LabelField key in intersections.Keys)
                {
                    lineIntersect lineInter = (lineIntersect)intersections[key];

                    bool tempLineType = lineInter.lineType;
                    RectangleF intersect = lineInter.intersect;
                    RectangleF rect = lineInter.rect;

                    if (intersect.IsEmpty == false)
                    {
                        SolidBrush redBrush = new SolidBrush(Color.Red);

                        // OverlapAllowed is static and shared by all fields; when overlaps are not
                        // allowed the overlap area is filled solid red, otherwise only an outline
                        // or a clipped line is drawn.
                        if (!OverlapAllowed)
                        {
                            graphic.FillRectangle(redBrush, mmToPixelH(intersect.X), mmToPixelV(intersect.Y), mmToPixelH(intersect.Width), mmToPixelV(intersect.Height));
                        }
                        else
                        {
                            Pen redPen = new Pen(redBrush, 1);
                            // When both fields are lines, the stored intersect is turned into a
                            // widened 1 pixel path and used as the clip, so only the part of the
                            // line that runs along the other line turns red.
                            if (key.LineType == true && tempLineType != false)
                            {
                                GraphicsPath path = new GraphicsPath();

                                path.AddLine(
                                    mmToPixelH(intersect.X),
                                    mmToPixelV(intersect.Y),
                                    mmToPixelH(intersect.X + intersect.Width),
                                    mmToPixelV(intersect.Y + intersect.Height)
                                    );

                                path.Widen(new Pen(Color.Black, 1));
                                graphic.SetClip(path, CombineMode.Replace);

                                graphic.DrawLine(
                                    redPen,
                                    mmToPixelH(rect.X),
                                    mmToPixelV(rect.Y),
                                    mmToPixelH(rect.X + rect.Width),
                                    mmToPixelV(rect.Y + rect.Height)
                                    );

                                // A new Region with no arguments is unbounded, so this removes the
                                // clip for the drawing that follows rather than saving and
                                // restoring the earlier one.
                                graphic.SetClip(new Region(), CombineMode.Replace);

                                path = null;
                            }
                            else if (key.LineType == true || tempLineType != false)
                            {
                                graphic.SetClip(new RectangleF(mmToPixelH(intersect.X), mmToPixelV(intersect.Y), mmToPixelH(intersect.Width), mmToPixelV(intersect.Height)), CombineMode.Replace);

                                graphic.DrawLine(
                                    redPen,
                                    mmToPixelH(rect.X),
                                    mmToPixelV(rect.Y),
                                    mmToPixelH(rect.X + rect.Width),
                                    mmToPixelV(rect.Y + rect.Height)
                                    );

                                graphic.SetClip(new Region(), CombineMode.Replace);
                            }
                            else
                            {
                                // Two rectangles overlapping are marked with a thin red outline of
                                // the shared area.
                                graphic.DrawRectangle(redPen, mmToPixelH(intersect.X), mmToPixelV(intersect.Y), mmToPixelH(intersect.Width), mmToPixelV(intersect.Height));
                            }
                        }
                    }
                }
            }

            if (LineType == false)
            {
                // Field text and tooltip text are only produced for rectangles with a screen name;
                // for lines and unnamed fields toolTipText keeps whatever it last held.
                if (!string.IsNullOrEmpty(screenName))
                {
                    SolidBrush blackBrush = new SolidBrush(Color.Black);
                    Font boldFont = new Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold);
                    RectangleF textArea = new RectangleF(mmToPixelH(location.X), mmToPixelV(location.Y), mmToPixelV(location.Width), mmToPixelV(location.Height));
                    string fieldText;

                    // The tooltip is the display text, a space, the copy number in invariant
                    // culture, a blank line and then any status text, so the copy number never
                    // gets locale-dependent digit grouping.
                    toolTipText = GetTableFieldDisplayText(this.screenText) + " " + CopyNumber.ToString(CultureInfo.InvariantCulture) + "\n\n";
                    toolTipText += statusText;

                    fieldText = toolTipText;
                    // DrawString with a rectangle wraps the text inside the field box and clips
                    // nothing beyond it, so long text can spill below a short field.
                    graphic.DrawString(fieldText, boldFont, blackBrush, textArea);
                }
            }
        }

        /// <summary>
        /// Get the text to display on the field to be dispalyed.
        /// </summary>
        /// <param name="text">The input text.</param>
        /// <returns>The display text.</returns>
        private string GetTableFieldDisplayText(string text)
        {
            LabelField field = null;
            string displayText;

            // The language resource lookup gives the starting value; if no rule below matches,
            // this translated text is what is returned.
            displayText = m_ApplicationData.LanguageResource.GetString(text);

            try
            {
                field = (LabelField)this;

                // Fixed constant text fields (code 251) take their text from a DESC attribute;
                // every other field type looks up a description in a table named by a DSR
                // attribute.
                if (field.FieldType != "251")
                {
                    // get description field DSR entries
                    foreach (FieldAttributes fa in field.Attributes.Items.Values)
                    {
                        // Every DSR attribute with a table name and a value is tried in turn and
                        // each hit overwrites the previous one, so when several match the last one
                        // in the collection's order wins.
                        if (fa.FileName == "DSR" && fa.TableName != "" && fa.Value != "")
                        {
                            try
                            {
                                Hashtable hash = (Hashtable)this.m_ApplicationData.Tables[fa.TableName];
                                // The table must exist and contain the attribute value as a key;
                                // otherwise displayText is left as it was.
                                if (hash != null && hash.ContainsKey(fa.Value))
                                {
                                    displayText = (string)hash[fa.Value];
                                }
                            }
                            catch (Exception ex)
                            {
                                this.traceLog.WriteError(ex.ToString());
                            }
                        }
                    }
                }
                else
                {
                    // get description field DESC entries
                    foreach (FieldAttributes fa in field.Attributes.Items.Values)
                    {
                        // The first DESC attribute with a value wins and the loop stops, unlike
                        // the DSR branch where later matches overwrite earlier ones.
                        if (fa.FileName == "DESC" && fa.Value != "")
                        {
                            displayText = fa.Value;
                            break;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                this.traceLog.WriteError(ex.ToString());
                // On any failure the untranslated input text is returned, not the partly resolved
                // value.
                displayText = text;
            }

            return displayText;
        }

        /// <summary>
        /// Determine whether the point of interest is within the area of this screen object.
        /// </summary>
        /// <param name="positionX">Position of interest.</param>
        /// <param name="positionY">Direction of interest.</param>
        /// <returns>True if the point is within the area, otherwise false.</returns>
        public bool Within(float positionX, float positionY)
        {
            RectangleF rect = this.location;

            // check if the mouse is still over screen screen object
            if (LineType == false)
            {
                // RectangleF.Contains includes the left and top edges but not the right and bottom
                // ones, so a point exactly on the right edge counts as outside.
                if (rect.Contains(positionX, positionY))
                {
                    this.mouseWithIn = true;
                }
                else
                {
                    this.mouseWithIn = false;
                }
            }
            else
            {
                // A line has no area, so it is tested against its outline drawn with a 2 unit pen,
                // giving about 1 unit of tolerance on each side of the line.
                GraphicsPath lineRect = new GraphicsPath();
                lineRect.AddLine(rect.X, rect.Y, rect.X + rect.Width, rect.Y + rect.Height);

                Pen pen = new Pen(Brushes.Black, 2);

                if (lineRect.IsOutlineVisible(positionX, positionY, pen))
                {
                    this.mouseWithIn = true;
                }
                else
                {
                    this.mouseWithIn = false;
                }

                // The temporary path holds a native GDI+ handle and is disposed here rather than
                // left for the finalizer.
                lineRect.Dispose();
            }

            return this.mouseWithIn;
        }

        /// <summary>
        /// Determine whether the point of interest is within the area of this screen object to resize it.
        /// </summary>
        /// <param name="positionX">Position of interest.</param>
        /// <param name="positionY">Direction of interest.</param>
        /// <returns>True if the point is within the area, otherwise false.</returns>
        public bool WithinResize(float positionX, float positionY)
        {
            // set the dynamic size of the resize hot spot
            resizeTestArea.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea2.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea2.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea3.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea3.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea4.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea4.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea5.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea5.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea6.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea6.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea7.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea7.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            resizeTestArea8.Width = m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
            resizeTestArea8.Height = m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);

            // check if the mouse is over the resize hot spot
            if (!location.Contains(positionX, positionY))
            {
                if (resizeTestArea.Contains(positionX, positionY) ||
                    resizeTestArea2.Contains(positionX, positionY) ||
                    resizeTestArea3.Contains(positionX, positionY) ||
                    resizeTestArea4.Contains(positionX, positionY) ||
                    resizeTestArea5.Contains(positionX, positionY) ||
                    resizeTestArea6.Contains(positionX, positionY) ||
                    resizeTestArea7.Contains(positionX, positionY) ||
                    resizeTestArea8.Contains(positionX, positionY))
                {
                    // mouse is within the resize area
                    // but only if the object is also selected
                    if (mouseInBoundary == 1)
                    {
                        // The handles are checked in order 1 to 8, so when two handles overlap on
                        // a small field the lower numbered one is reported.
                        if (resizeTestArea.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea1";
                        }
                        else if (resizeTestArea2.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea2";
                        }
                        else if (resizeTestArea3.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea3";
                        }
                        else if (resizeTestArea4.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea4";
                        }
                        else if (resizeTestArea5.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea5";
                        }
                        else if (resizeTestArea6.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea6";
                        }
                        else if (resizeTestArea7.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea7";
                        }
                        else if (resizeTestArea8.Contains(positionX, positionY))
                        {
                            m_ApplicationData.ResizeTextAreaName = "resizeArea8";
                        }

                        return true;
                    }
                }
            }

            // Reached on every miss, so a stale handle name from an earlier hit never survives.
            m_ApplicationData.ResizeTextAreaName = "";

            return false;
        }

        /// <summary>
        /// Determine whether or not to fields overlap.
        /// </summary>
        /// <param name="field">Current object</param>
        /// <param name="field1">Test object</param>
        /// <param name="rect">Intersection area if any</param>
        /// <param name="graphic">Graphics object.</param>
        /// <returns>True if they overlap, otherwise false.</returns>
        public bool Overlaps(Object field, Object field1, RectangleF rect, Graphics graphic)
        {
            bool status = false;

            LabelField firstField = (LabelField)field;
            LabelField secondField = (LabelField)field1;

            lineIntersect lIntersect = new lineIntersect();
            // lIntersect is a struct, so the copy stored in the hashtable is separate from this
            // local; later changes to the local do not reach the stored entry.
            lIntersect.lineType = new bool();
            lIntersect.intersect = new RectangleF();
            lIntersect.rect = new RectangleF();


            //check all,as a line type fields may actually have a width and height
            if (this.LineType == true && firstField.LineType == false)
            {
                lIntersect.lineType = secondField.LineType;
                lIntersect.rect = new RectangleF(this.location.X, this.location.Y, this.location.Width, this.location.Height);

                // The test uses a Region so the widened line can be intersected with a rectangle;
                // plain RectangleF.IntersectsWith cannot test a sloped line.
                Region r = new Region(rect);

                GraphicsPath p = new GraphicsPath();

                p.AddLine(
                    this.location.X,
                    this.location.Y,
                    this.location.X + this.location.Width,
                    this.location.Y + this.location.Height
                    );

               p.Widen(new Pen(Color.Black,1));

                r.Intersect(p);

                // IsEmpty needs a Graphics to resolve the region against, which is why a Graphics
                // is passed in even though nothing is drawn.
                if (r.IsEmpty(graphic) == false)
                {                    
                    // A field already in the table is removed and added again with new data, so
                    // the table never holds two entries for one field and the stored area stays
                    // current.
                    if (intersections.ContainsKey(field) == false)
                    {
                        lIntersect.intersect = rect;
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                    else
                    {
                        intersections.Remove(field);
                        lIntersect.intersect = rect;
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                }
                else
                {
                    // When the fields no longer overlap the entry is dropped; removing a key that
                    // is not present does nothing.
                    intersections.Remove(field);
                    if (intersections.Count == 0)
                    {
                        // Clearing the local intersect here has no effect on the table, since only
                        // the removed entry referred to this field.
                        lIntersect.intersect.X = 0;
                        lIntersect.intersect.Y = 0;
                        lIntersect.intersect.Width = 0;
                        lIntersect.intersect.Height = 0;
                        status = false;
                    }
                }

                r = null;
                p = null;
            }
            else if (firstField.LineType == true && secondField.LineType == false)
            {
                RectangleF fieldRectangle = firstField.FindLocation();

                lIntersect.lineType = secondField.LineType;
                lIntersect.rect = fieldRectangle;

                Region r = new Region(this.location);

                GraphicsPath p = new GraphicsPath();

                p.AddLine(
                    fieldRectangle.X,
                    fieldRectangle.Y,
                    fieldRectangle.X + fieldRectangle.Width,
                    fieldRectangle.Y + fieldRectangle.Height
                    );

                p.Widen(new Pen(Color.Black, 1));

                r.Intersect(p);

                if (r.IsEmpty(graphic) == false)
                {
                    if (intersections.ContainsKey(field) == false)
                    {
                        // The overlap area stored is this whole field's rectangle, not the exact
                        // crossing, so Paint clips the other field's line to this rectangle.
                        lIntersect.intersect = location;
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                    else
                    {
                        intersections.Remove(field);
                        lIntersect.intersect = location;
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                }
                else
                {
                    intersections.Remove(field);
                    if (intersections.Count == 0)
                    {
                        lIntersect.intersect.X = 0;
                        lIntersect.intersect.Y = 0;
                        lIntersect.intersect.Width = 0;
                        lIntersect.intersect.Height = 0;
                        status = false;
                    }
                }
                r = null;
                p = null;
            }
            else if (firstField.LineType == true && secondField.LineType == true)
            {
                RectangleF firstFieldRectangle = firstField.FindLocation();
                RectangleF secondFieldRectangle = secondField.FindLocation();

                lIntersect.lineType = secondField.lineType;
                lIntersect.rect = firstFieldRectangle;

                GraphicsPath p1 = new GraphicsPath();

                p1.AddLine(
                    secondFieldRectangle.X,
                    secondFieldRectangle.Y,
                    secondFieldRectangle.X + secondFieldRectangle.Width,
                    secondFieldRectangle.Y + secondFieldRectangle.Height
                    );

                p1.Widen(new Pen(Color.Black, 0.1f));

                Region r1 = new Region(p1);

                GraphicsPath p2 = new GraphicsPath();

                p2.AddLine(
                    firstFieldRectangle.X,
                    firstFieldRectangle.Y,
                    firstFieldRectangle.X + firstFieldRectangle.Width,
                    firstFieldRectangle.Y + firstFieldRectangle.Height
                    );

                p2.Widen(new Pen(Color.Black, 0.1f));
                
                r1.Intersect(p2);

                if (r1.IsEmpty(graphic) == false)
                {
                    if (intersections.ContainsKey(field) == false)
                    {
                        // The stored area is the other line's full location, which Paint turns
                        // back into a widened path to clip the red marking to that line.
                        lIntersect.intersect = secondField.FindLocation();
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                    else
                    {
                        intersections.Remove(field);
                        lIntersect.intersect = secondField.FindLocation();
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                }
                else
                {
                    intersections.Remove(field);
                    if (intersections.Count == 0)
                    {
                        lIntersect.intersect.X = 0;
                        lIntersect.intersect.Y = 0;
                        lIntersect.intersect.Width = 0;
                        lIntersect.intersect.Height = 0;
                        status = false;
                    }
                }
                r1 = null;
                p1 = null;
                p2 = null;
            }

            else
            {
                lIntersect.lineType = false;
                lIntersect.rect = rect;

                if (this.location.IntersectsWith(rect))
                {
                    if (intersections.ContainsKey(field) == false)
                    {
                        // RectangleF.Intersect returns the shared part, for example (0,0,10,10)
                        // and (5,5,10,10) give (5,5,5,5).
                        lIntersect.intersect = RectangleF.Intersect(this.location, rect);
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                    else
                    {
                        intersections.Remove(field);
                        lIntersect.intersect = RectangleF.Intersect(this.location, rect);
                        intersections.Add(field, lIntersect);
                        status = true;
                    }
                }
                else
                {
                    intersections.Remove(field);
                    if (intersections.Count == 0)
                    {
                        lIntersect.intersect.X = 0;
                        lIntersect.intersect.Y = 0;
                        lIntersect.intersect.Width = 0;
                        lIntersect.intersect.Height = 0;
                        status = false;
                    }
                }
            }

            firstField = null;
            secondField = null;

            return status;
        }


        /// <summary>
        /// Clears collection of overlapping fields for this field.
        /// </summary>
        public void ClearOverlaps()
        {
            if (intersections != null)
            {
                intersections.Clear();
            }
        }

        /// <summary>
        /// Return the screen location.
        /// </summary>
        /// <returns>Rectangle</returns>
        public RectangleF FindLocation()
        {
            return this.location;
        }

        /// <summary>
        /// Resize the screen location.
        /// </summary>
        /// <param name="rect">Rectangle</param>
        public void SetLocation(RectangleF rect)
        {
            // assign screen co-ordinates for display
            location = rect;

            // assign label co-ordinates to present the reversed Y-Aspect
            //
            // X - remains unchanged
            // Y - Reverse to be the height less the Y value selected
            // Width and Height - remain unchanged
            this.labelLocation.X = rect.X;
            // The label origin is at the bottom, so Y is the label height less the field's bottom
            // edge; with a label 100 high, a field at Y 10 with height 20 gets a label Y of 70.
            this.labelLocation.Y = this.m_ApplicationData.LabelSize.Height - (rect.Y + rect.Height);
            this.labelLocation.Width = rect.Width;
            this.labelLocation.Height = rect.Height;

            // add in the hot spots for resizing
            if (lineType == false)
            {
                // rectangle objects
                resizeTestArea.X = location.X + location.Width;
                // Middle handles are shifted back by half a handle so they are centred on the edge
                // midpoint; the size is cast to float first so an odd pixel size is not truncated
                // when halved.
                resizeTestArea2.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                // Left and top handles are moved out by a full handle size so they lie entirely
                // outside the body, which WithinResize requires for a hit.
                resizeTestArea3.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                resizeTestArea4.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                resizeTestArea6.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                resizeTestArea7.X = location.X + location.Width;
                resizeTestArea8.X = location.X + location.Width;
                resizeTestArea.Y = location.Y + location.Height;
                resizeTestArea2.Y = location.Y + location.Height;
                resizeTestArea3.Y = location.Y + location.Height;
                resizeTestArea4.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
                resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                resizeTestArea6.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                resizeTestArea7.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                resizeTestArea8.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
            }
            else
            {
                // line objects
                resizeTestArea.X = location.X + location.Width - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                resizeTestArea.Y = location.Y + location.Height - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));

                resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));
            }

            // perform limit checks if not a line
            if (LineType == false)
            {
                // check minimum values for width and height
                if (location.Width < minWidth)
                {
                    location.Width = minWidth;
                }

                if (location.Height < minHeight)
                {
                    location.Height = minHeight;
                }
            }
        }

        /// <summary>
        /// Convert millimeters horizontal to screen position.
        /// </summary>
        /// <param name="mm"></param>
        /// <returns></returns>
        private float mmToPixelH(float mm)
        {
            return m_ApplicationData.UnitsToPixelXF(mm);
        }

        /// <summary>
        /// Convert millimeters vertical to screen position.
        /// </summary>
        /// <param name="mm"></param>
        /// <returns></returns>
        private float mmToPixelV(float mm)
        {
            return m_ApplicationData.UnitsToPixelYF(mm);
        }

        /// <summary>
        /// Gets or sets the width of the screen object.
        /// </summary>
        public float Width
        {
            get
            {
                return location.Width;
            }
            set
            {
                // The new width is stored first so the handle positions below use it.
                location.Width = value;

                // update hot spots correctly
                if (LineType == false)
                {
                    // rectangle objects
                    resizeTestArea.X = location.X + location.Width;
                    resizeTestArea2.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea3.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea4.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea6.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea7.X = location.X + location.Width;
                    resizeTestArea8.X = location.X + location.Width;
                }
                else
                {
                    // line objects
                    resizeTestArea.X = location.X + location.Width - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                    resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                }

                // perform limit checks
                if (LineType == false)
                {
                    // check minimum values for width and height
                    if (location.Width < minWidth)
                    {
                        location.Width = minWidth;
                    }

                    // Height is clamped here too, even though only the width changed, so setting
                    // either size restores both minimums.
                    if (location.Height < minHeight)
                    {
                        location.Height = minHeight;
                    }
                }
            }
        }

        /// <summary>
        /// Gets the overlap count
        /// </summary>
        public float OverlapCount
        {
            // The count is returned as a float, though it is always a whole number of overlapping
            // fields.
            get
            {
                return intersections.Count;
            }
        }

        /// <summary>
        /// Gets or sets the height of the screen object.
        /// </summary>
        public float Height
        {
            get
            {
                return location.Height;
            }
            set
            {
                // The new height is stored first so the handle positions below use it; only
                // handles whose Y depends on height are moved.
                location.Height = value;

                // update hot spots correctly
                if (LineType == false)
                {
                    // rectangle objects
                    resizeTestArea.Y = location.Y + location.Height;
                    resizeTestArea2.Y = location.Y + location.Height;
                    resizeTestArea3.Y = location.Y + location.Height;
                    resizeTestArea4.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea6.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea7.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea8.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
                }
                else
                {
                    // line objects
                    resizeTestArea.Y = location.Y + location.Height - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));
                    resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));
                }

                // perform limit checks
                if (LineType == false)
                {
                    // check minimum values for width and height
                    if (location.Width < minWidth)
                    {
                        location.Width = minWidth;
                    }

                    if (location.Height < minHeight)
                    {
                        location.Height = minHeight;
                    }
                }
            }
        }

        /// <summary>
        /// Combines the screen name and location into a new string for debugging.
        /// </summary>
        /// <returns>The formatted string.</returns>
        public override string ToString()
        {
            // The text includes both the screen rectangle and the bottom-origin label rectangle;
            // the label rectangle only changes through SetLocation.
            string rstring = this.fieldName + "\n";
            rstring = rstring + "Screen location " + location + "\n";
            rstring = rstring + "Label  location " + labelLocation + "\n";
            return rstring;
        }

        /// <summary>
        /// Gets or sets the X position of the screen object.
        /// </summary>
        public float PositionX
        {
            get
            {
                return this.location.X;
            }
            set
            {
                // The value passes through double and back to float, which leaves it unchanged.
                float position = (float)((double)value);
                // Moving X keeps the width, so the field shifts rather than stretches, and the
                // handles' X values move with it.
                this.location.X = position;

                // move vertical resize hot spot across with the rectangle
                if (LineType == false)
                {
                    // rectangle objects
                    resizeTestArea.X = location.X + location.Width;
                    resizeTestArea2.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea3.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea4.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(m_ApplicationData.HandleSize);
                    resizeTestArea6.X = location.X + (location.Width / 2) - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea7.X = location.X + location.Width;
                    resizeTestArea8.X = location.X + location.Width;
                }
                else
                {
                    // line objects
                    resizeTestArea.X = location.X + location.Width - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                    resizeTestArea5.X = location.X - m_ApplicationData.PixelsToUnitsXF(((float)m_ApplicationData.HandleSize / 2));
                }
            }
        }

        /// <summary>
        /// Gets or sets the Y position of the screen object.
        /// </summary>
        public float PositionY
        {
            get
            {
                return this.location.Y;
            }
            set
            {
                // Moving Y keeps the height; labelLocation is not updated here, only in
                // SetLocation.
                float position = (float)((double)value);
                this.location.Y = position;

                // move vertical resize hot spot across with the rectangle
                if (LineType == false)
                {
                    // rectangle objects
                    resizeTestArea.Y = location.Y + location.Height;
                    resizeTestArea2.Y = location.Y + location.Height;
                    resizeTestArea3.Y = location.Y + location.Height;
                    resizeTestArea4.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
                    resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea6.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea7.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(m_ApplicationData.HandleSize);
                    resizeTestArea8.Y = location.Y + (location.Height / 2) - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize) / 2);
                }
                else
                {
                    // line objects
                    resizeTestArea.Y = location.Y + location.Height - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));
                    resizeTestArea5.Y = location.Y - m_ApplicationData.PixelsToUnitsYF(((float)m_ApplicationData.HandleSize / 2));
                }
            }
        }

        /// <summary>
        /// Gets or sets the X ending position of the screen object.
        /// </summary>
        public float PositionX2
        {
            // The end X is X plus Width, so for a line it is the X of the end point.
            get
            {
                return this.location.X + this.location.Width;
            }
            set
            {
                float position = (float)((double)value);
                // Setting the end point changes only the width; X stays, and the resize handles
                // are not moved until another setter or SetLocation runs.
                this.location.Width = position - this.location.X;

                // perform limit checks if not a line
                if (LineType == false)
                {
                    // check minimum value for width
                    if (location.Width < minWidth)
                    {
                        location.Width = minWidth;
                    }
                }
            }
        }

        /// <summary>
        /// Gets or sets the Y ending position of the screen object.
        /// </summary>
        public float PositionY2
        {
            get
            {
                return location.Y + this.location.Height;
            }
            set
            {
                float position = (float)((double)value);
                // Setting the end point changes only the height; an end above Y gives a negative
                // height, which is clamped to 0.1 units for rectangles and kept for lines.
                this.location.Height = position - this.location.Y;

                // perform limit checks if not a line
                if (LineType == false)
                {
                    // check minimum value for height
                    if (location.Height < minHeight)
                    {
                        location.Height = minHeight;
                    }
                }
            }
        }

        /// <summary>
        /// Gets the orientation angle of the screen object.
        /// </summary>
        public float Orientation
        {
            // Read-only view of Angle; only derived classes can change it through the protected
            // setter.
            get
            {
                return Angle;
            }
        }

        /// <summary>
        /// Gets or sets the angle of the screen object.
        /// </summary>
        protected float Angle
        {
            // No range is enforced; Paint only places the rotation triangle for values from 0 to
            // 360.
            get { return m_Angle; }
            set { m_Angle = value; }
        }

        /// <summary>
        /// Gets or sets whether to show the angle mark on the screen.
        /// </summary>
        public bool ShowOrientation
        {
            get
            {
                return showMark;
            }
            set
            {
                // The value is only stored; Paint draws the rotation triangle for every rectangle
                // regardless of it.
                if (value != showMark)
                {
                    showMark = value;
                }
            }
        }

        /// <summary>
        /// Gets or sets the background color to use.
        /// </summary>
        public Color BackColor
        {
            get
            {
                return backColor;
            }
            set
            {
                if (value != backColor)
                {
                    backColor = value;
                }
            }
        }

        /// <summary>
        /// Gets or sets the foreground color to use.
        /// </summary>
        public Color ForeColor
        {
            get
            {
                return foreColor;
            }
            set
            {
                if (value != foreColor)
                {
                    foreColor = value;
                }
            }
        }

        /// <summary>
        /// Gets or sets the border color to use.
        /// </summary>
        public Color BorderColor
        {
            get
            {
                return borderColor;
            }
            set
            {
                if (value != borderColor)
                {
                    borderColor = value;
                }
            }
        }

        /// <summary>
        /// Gets or sets the highlight color to use.
        /// </summary>
        public Color SelectColor
        {
            get
            {
                return selectColor;
            }
            set
            {
                if (value != selectColor)
                {
                    selectColor = value;
                }
            }
        }

        /// <summary>
        /// Gets or sets the Copy Number value.
        /// </summary>
        public int CopyNumber
        {
            get
            {
                return m_copyNumber;
            }
            set
            {
                m_copyNumber = value;
            }
        }

        /// <summary>
        /// Gets the Tooltip text for this object.
        /// </summary>
        public string ToolTipText
        {
            get { return toolTipText; }
        }

        /// <summary>
        /// Gets or sets overlap Allowed.
        /// </summary>
        public static bool OverlapAllowed
        {
            // Static, so changing it changes how overlaps are drawn for every field at once.
            get { return overlapAllowed; }
            set { overlapAllowed = value; }
        }

        /// <summary>
        /// Gets or sets screen object as being selected.
        /// </summary>
        public bool Selected
        {
            // Selection is kept as 1 or 0 in mouseInBoundary, and both Paint and WithinResize
            // compare against 1.
            get
            {
                return mouseInBoundary == 1;
            }
            set
            {
                if (value == true)
                {
                    // selected
                    mouseInBoundary = 1;
                }
                else
                {
                    mouseInBoundary = 0;
                }
            }
        }

        /// <summary>
        /// Gets or sets whether a field is the first selected in a set.
        /// </summary>
        public bool FirstSelected
        {
            get
            {
                return firstSelected;
            }
            set
            {
                // Paint uses this to draw the red marking; it is independent of Selected, so a
                // field can be first selected without being selected.
                firstSelected = value;
            }
        }

        /// <summary>
        /// Gets or sets whether a field as a line or not.
        /// </summary>
        public bool LineType
        {
            get
            {
                return lineType;
            }
            set
            {
                // Changing the type does not move the resize handles; rectangle and line handle
                // positions are only recomputed on the next position or size change.
                lineType = value;
            }
        }

        /// <summary>
        /// Gets or sets the override field name to use.
        /// </summary>
        public bool OverrideFieldName
        {
            get
            {
                return overrideFieldName;
            }
            set
            {
                overrideFieldName = value;
            }
        }

        /// <summary>
        /// Gets or sets screen text.
        /// </summary>
        public string ScreenText
        {
            get
            {
                return screenText;
            }
            set
            {
                screenText = value;
            }
        }

        /// <summary>
        /// Gets or sets the Z order value.
        /// </summary>
        public int ZOrder
        {
            // Only stored here; nothing in this class orders fields by it.
            get { return zOrder; }
            set { zOrder = value; }
        }

        /// <summary>
        /// The intersection of intersecting rectangles.
        /// </summary>
        private struct lineIntersect
        {
            /// <summary>
            /// Defines whether its a line or not in object to test
            /// </summary>
            public bool lineType;

            /// <summary>
            /// Defines the intersection region.
            /// </summary>
            public RectangleF intersect;

            /// <summary>
            /// The source rect.
            /// </summary>
            public RectangleF rect;
        }
    }
}
