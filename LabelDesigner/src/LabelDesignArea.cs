using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Collections;
using System.ComponentModel;

using WeifenLuo.WinFormsUI.Docking;
using LabelDesigner.UI;

namespace LabelDesigner 
{
	/// <summary>
	/// Visual customization additions and various option selecttions for printing, and creation / editing as well as viewing and printing
	/// of bar code labels.
	/// </summary>
	[System.Runtime.InteropServices.ComVisibleAttribute(false)]
	public class LabelDesignArea : DockContent
	{
		/// <summary>
		/// Each public event wraps a private one. Events from the label area are raised again
		/// through the On methods, with this design area as the sender.
		/// </summary>
		private event EventHandler<FieldSelectedEventArgs> fieldChanged;

		public event EventHandler<FieldSelectedEventArgs> FieldChanged
		{
			add
			{
				fieldChanged += value;
			}
			remove
			{
				fieldChanged -= value;
			}
		}

		private event EventHandler<MouseEventArgs> pointerMoved;

		public event EventHandler<MouseEventArgs> PointerMoved
		{
			add
			{
				pointerMoved += value;
			}
			remove
			{
				pointerMoved -= value;
			}
		}

		private event EventHandler pointerDown;

		public event EventHandler PointerDown
		{
			add
			{
				pointerDown += value;
			}
			remove
			{
				pointerDown -= value;
			}
		}

		private event EventHandler fieldDragDrop;

		public event EventHandler FieldDragDrop
		{
			add
			{
				fieldDragDrop += value;
			}
			remove
			{
				fieldDragDrop -= value;
			}
		}

		private UI.Ruler     horizontalRule;     // Horizontal ruler component
		private UI.Ruler     verticalRule;       // Vertical ruler component
		private UI.LabelArea labelArea;          // Label area component
		private int          leftMargin;		 // Left margin of the design area
		
		private float         angleOfLabel;       // Angle the Label is being printed at
		private UI.FeedDirection verticalFeedDirection;
		private UI.FeedDirection horizontalFeedDirection;

        private System.ComponentModel.Container components = null;
        private ApplicationData m_ApplicationData;

        /// <summary>
        /// Must run before LabelDesign is set to a non-null design, because that setter writes to
        /// m_ApplicationData. The rulers and the label area share the same data object.
        /// </summary>
        public void SetApplicationData(ApplicationData data)
        {
            this.m_ApplicationData = data;
            horizontalRule.SetApplicationData(this.m_ApplicationData);
            verticalRule.SetApplicationData(this.m_ApplicationData);
            labelArea.SetApplicationData(this.m_ApplicationData);
        }

		/// <summary>
		/// Initialize a new instance of the the custom label design area panel
		/// </summary>
		public LabelDesignArea()
		{
			// The child controls are created here, so this must run before their events are
			// subscribed.
			InitializeComponent();

			//setup the design area panel for mouse and graphic controls
			this.Resize		+= new EventHandler(this.Resize_Control);
			labelArea.FieldChanged += new EventHandler<FieldSelectedEventArgs>(this.labelArea_FieldChanged);
			labelArea.PointerMoved += new EventHandler<MouseEventArgs>(this.labelArea_PointerMoved);
			labelArea.PointerDown += new EventHandler(this.labelArea_PointerDown);
			labelArea.FieldDragDrop += new EventHandler(this.labelArea_FieldDragDrop);

			// A resize repaints the whole area, and Paint runs the layout again through
			// Resize_Control.
			this.ResizeRedraw = true;
		}

		protected override void Dispose( bool disposing )
		{
			if (disposing)
			{
				if( components != null )
					components.Dispose();
			}
			base.Dispose(disposing);
		}

        #region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.horizontalFeedDirection = new UI.FeedDirection();
			this.verticalFeedDirection = new UI.FeedDirection();
			this.verticalRule = new UI.Ruler();
			this.horizontalRule = new UI.Ruler();
			this.labelArea = new UI.LabelArea();
			this.SuspendLayout();
			// 
			// horizontalFeedDirection
			// 
			this.horizontalFeedDirection.Direction = LabelFeedDirection.Down;
			this.horizontalFeedDirection.Location = new System.Drawing.Point(199, 364);
			this.horizontalFeedDirection.Name = "horizontalFeedDirection";
			this.horizontalFeedDirection.Size = new System.Drawing.Size(150, 23);
			this.horizontalFeedDirection.TabIndex = 0;
			this.horizontalFeedDirection.VerticalControl = false;
			this.horizontalFeedDirection.Visible = false;
			// 
			// verticalFeedDirection
			// 
			this.verticalFeedDirection.Direction = LabelFeedDirection.Down;
			this.verticalFeedDirection.Location = new System.Drawing.Point(563, 168);
			this.verticalFeedDirection.Name = "verticalFeedDirection";
			this.verticalFeedDirection.Size = new System.Drawing.Size(26, 51);
			this.verticalFeedDirection.TabIndex = 1;
			this.verticalFeedDirection.VerticalControl = true;
			// 
			// verticalRule
			// 
			this.verticalRule.LabelSize = new System.Drawing.SizeF(0F, 0F);
			this.verticalRule.Location = new System.Drawing.Point(12, 52);
			this.verticalRule.Name = "verticalRule";
			this.verticalRule.RuleLocation = new System.Drawing.Point(0, 0);
			this.verticalRule.Size = new System.Drawing.Size(30, 85);
			this.verticalRule.TabIndex = 2;
			this.verticalRule.Vertical = true;
			this.verticalRule.Zoom = 1F;
			// 
			// horizontalRule
			// 
			this.horizontalRule.LabelSize = new System.Drawing.SizeF(0F, 0F);
			this.horizontalRule.Location = new System.Drawing.Point(23, 4);
			this.horizontalRule.Name = "horizontalRule";
			this.horizontalRule.RuleLocation = new System.Drawing.Point(0, 0);
			this.horizontalRule.Size = new System.Drawing.Size(117, 27);
			this.horizontalRule.TabIndex = 3;
			this.horizontalRule.Vertical = false;
			this.horizontalRule.Zoom = 1F;
			// 
			// labelArea
			// 
			this.labelArea.AllowDrop = true;
			this.labelArea.AngelValue = 0F;
			this.labelArea.AutoScroll = true;
			this.labelArea.BackColor = System.Drawing.Color.White;
			this.labelArea.LabelDesign = null;
			this.labelArea.Location = new System.Drawing.Point(176, 14);
			this.labelArea.Name = "labelArea";
			this.labelArea.Size = new System.Drawing.Size(384, 344);
			this.labelArea.Zoom = 100F;
			this.labelArea.SnapToGrid = false;
			this.labelArea.TabIndex = 4;
			this.labelArea.LocationChanged += new System.EventHandler(labelArea_LocationChanged);
			// 
			// LabelDesignArea
			// 
			this.AllowEndUserDocking = false;
			this.ClientSize = new System.Drawing.Size(586, 362);
			this.ControlBox = false;
			this.Controls.Add(this.horizontalFeedDirection);
			this.Controls.Add(this.verticalFeedDirection);
			this.Controls.Add(this.verticalRule);
			this.Controls.Add(this.horizontalRule);
			this.Controls.Add(this.labelArea);
			this.DoubleBuffered = true;
			this.Name = "LabelDesignArea";
			this.ShowInTaskbar = false;
			this.Load += new System.EventHandler(this.LabelDesignArea_Load);
			this.Paint += new System.Windows.Forms.PaintEventHandler(this.LabelDesignArea_Paint);
            this.ResumeLayout(false);

		}

		#endregion
		/// <summary>
		/// Resize the design area to account for horizontal and vertical rulers as well as the size of the horzontal and vertical feed direction
		/// indicators that lie at the botton and right of the avaliable design area
		/// </summary>
		private void Resize_Control(object sender, EventArgs e)
		{
			// Rulers are 37 px thick and the feed-direction strips 28 px. With Size 600 by 400 and
			// leftMargin 0, the label area sits at (37,37) and is 535 by 335.
			int sizeOfRuler	= 37;       // Offset for ruler area
			int feedSize	= 28;
			Size labelSize	= labelArea.LabelDrawingSize;

			int m = leftMargin;
			leftMargin = m;

			// Visibility is read from the horizontal ruler only, and RulersVisible always sets
			// both rulers together. Both branches place the label area the same way, so hiding the
			// rulers leaves the 37 px offset in place.
			if (horizontalRule.Visible)
			{
				// Position vertical ruler
				verticalRule.Location = new Point(leftMargin, sizeOfRuler);
				verticalRule.Height   = base.Size.Height - (feedSize + sizeOfRuler);
				verticalRule.Width    = sizeOfRuler;
				verticalRule.LabelDrawingSize(labelSize);
				verticalRule.LabelSize = labelArea.LabelSize;

				// Position horizontal ruler
				horizontalRule.Location = new Point(sizeOfRuler, 0);
				horizontalRule.Width    = base.Size.Width - (feedSize + sizeOfRuler + leftMargin);
				horizontalRule.Height   = sizeOfRuler;
				horizontalRule.LabelDrawingSize(labelSize);
				horizontalRule.LabelSize = labelArea.LabelSize;

				// Position vertical feed direction
				verticalFeedDirection.Location = new Point(base.Right - feedSize, 0);
				verticalFeedDirection.Height = base.Size.Height - (feedSize + sizeOfRuler + leftMargin);
				verticalFeedDirection.Width  = feedSize;

				// Position horizontal feed direction
				horizontalFeedDirection.Location = new Point(leftMargin, base.Bottom - feedSize);
				horizontalFeedDirection.Height = feedSize;
				horizontalFeedDirection.Width  = base.Size.Width - (feedSize + sizeOfRuler + leftMargin);

				// Position the label area
				labelArea.Location = new Point(sizeOfRuler, sizeOfRuler);
				labelArea.Height   = base.Size.Height - (feedSize + sizeOfRuler);
				labelArea.Width    = base.Size.Width - (feedSize + sizeOfRuler + leftMargin);
			}
			else
			{
				// Position the label area
				labelArea.Location = new Point(sizeOfRuler, sizeOfRuler);
				labelArea.Height   = base.Size.Height - (feedSize + sizeOfRuler);
				labelArea.Width    = base.Size.Width - (feedSize + sizeOfRuler + leftMargin);
			}
		}

		/// <summary>
		/// Selects the given fields on the label so that they become highlighted
		/// </summary>
		/// <param name="soc">The collection of fields that have been selected</param>
		public void SetFieldSelected(System.Windows.Forms.ListBox.SelectedObjectCollection soc)
		{
			labelArea.SetFieldSelected (soc);				
		}

		/// <summary>
		/// Cancel out of drawing a field (the field that is being drawn before a final settings on printing bitmap is set)
		/// </summary>
		public void CancelAdd()
		{
			labelArea.CancelAdd();
		}

		#region Send and recieve events from the child controls on the form
		#region private form events
		protected virtual void OnFieldChanged(FieldSelectedEventArgs e)
		{
			if (fieldChanged != null) 
			{
				fieldChanged(this, e);
			}
		}

		protected virtual void OnPointerMoved(MouseEventArgs e)
		{
			if (pointerMoved != null) 
			{
				pointerMoved(this, e);
			}
		}

		protected virtual void OnPointerDown()
		{
			if (pointerDown != null) {
				pointerDown(this, EventArgs.Empty);
			}
		}

		protected virtual void OnFieldDragDrop()
		{
			if (fieldDragDrop != null) {
				fieldDragDrop(this, EventArgs.Empty);
			}
		}
		#endregion
		#region Events from label design area
		// Label area field selected event
		private void labelArea_FieldChanged(object sender, FieldSelectedEventArgs e)
		{
			// Raised again with this design area as the sender, so subscribers never see the label
			// area.
			OnFieldChanged(e);
		}

		private void labelArea_PointerMoved(object sender, MouseEventArgs e)
		{
			OnPointerMoved(e);
		}


		public void UpdateLabelRotation(float rotation)
		{
			this.labelArea.UpdateLabelRotation(rotation);
		}

		private void labelArea_PointerDown(object sender, System.EventArgs e)
		{
			OnPointerDown();
		}
		private void labelArea_FieldDragDrop(object sender, System.EventArgs e)
		{
			OnFieldDragDrop();
		}

		public void UpdateLabelDesignArea()
		{
			labelArea.Invalidate ();
		}
		public void UpdateLabelArea()
		{
			labelArea.SetupLabelArea();
		}
		#endregion
		#region Deselect Fields
		public void DeselectFields()
		{
			labelArea.DeselectFields();
		}
		#endregion
		#region Retrieve Selected Fields
		public LabelField RetrieveSelectedField()
		{
			return labelArea.RetrieveSelectedField();
		}
		public ArrayList RetrieveSelectedFields()
		{
			return labelArea.RetrieveSelectedFields();
		}
		#endregion
		#region Field Manipulation
		public void Cut()
		{
			labelArea.Cut();
		}
		public void Copy()
		{
			labelArea.Copy();
		}
		public void Paste()
		{
			labelArea.Paste();
		}
		public void SelectAllFields()
		{
			labelArea.SelectAllFields();
		}
		public void FieldMovementLeft()
		{
			labelArea.FieldMovementLeft();
		}
		public void FieldMovementRight()
		{
			labelArea.FieldMovementRight();
		}
		public void FieldMovementUp()
		{
			labelArea.FieldMovementUp();
		}
		public void FieldMovementDown()
		{
			labelArea.FieldMovementDown();
		}
		public void SendToBackfields()
		{
			labelArea.SendToBackfields();
		}
		public void BringToFrontFields()
		{
			labelArea.BringToFrontFields();
		}
		public void ResizeFields()
		{
			labelArea.ResizeFields();
		}
		public void SameWidth()
		{
			labelArea.SameWidth();
		}
		public void SameHeight() 
		{
			labelArea.SameHeight();
		}
		public void HorizontalMiddle() 
		{
			labelArea.HorizontalMiddle();
		}
		public void VerticalMiddle() 
		{
			labelArea.VerticalMiddle();
		}
		public void EqualHorizontalSpacing() 
		{
			labelArea.EqualHorizontalSpacing();
		}
		public void IncreaseHorizontalSpacing() 
		{
			labelArea.IncreaseHorizontalSpacing();
		}
		public void DecreaseHorizontalSpacing() 
		{
			labelArea.DecreaseHorizontalSpacing();
		}
		public void RemoveHorizontalSpacing() 
		{
			labelArea.RemoveHorizontalSpacing();
		}
		public void EqualVerticalSpacing() 
		{
			labelArea.EqualVerticalSpacing();
		}
		public void IncreaseVerticalSpacing() 
		{
			labelArea.IncreaseVerticalSpacing();
		}
		public void DecreaseVerticalSpacing() 
		{
			labelArea.DecreaseVerticalSpacing();
		}
		public void RemoveVerticalSpacing() 
		{
			labelArea.RemoveVerticalSpacing();
		}
		public void AlignFields(FieldAlignment align)
		{
			labelArea.AlignFields(align);
		}


		/// <summary>
		/// Checks to see that the field does not overlap another field in the field array so that the result of the overlap will not cause the print field to fail
		/// </summary>
		/// <param name="field">The field to check against the existing field in the field list for overlap</param>
		public void CheckForFieldOverlap(LabelField field)
		{
			labelArea.CheckForFieldOverlap(field);
		}
		#endregion
		#endregion

		private void labelArea_LocationChanged(object sender, System.EventArgs e)
		{
			// The horizontal ruler follows only the X scroll offset and the vertical ruler only
			// the Y offset, keeping the tick marks aligned with the scrolled label.
			Point labelAreaLocation = labelArea.LabelAutoScrollPosition;
			int labelLocationX = labelAreaLocation.X;
			int labelLocationY = labelArea.LabelAutoScrollPosition.Y;
			Point horLabelAreaPos = new Point (labelLocationX, 0);
			Point vertLabelAreaPos = new Point(0, labelLocationY);
			horizontalRule.RuleLocation = horLabelAreaPos;
			verticalRule.RuleLocation = vertLabelAreaPos;
		}
		public void GetScrollBarPosition()
		{
			labelArea.GetScrollBarPosition();
		}
		public void SetScrollBarPosition()
		{
			labelArea.SetScrollBarPosition();
		}
		#region Field properties
		/// <summary>
		/// Get the LabelField selected
		/// </summary>
		public LabelField SelectedObject
		{
			get
			{
				return labelArea.SelectedObject;
			}
		}
		#endregion
		#region Label Zoom
		/// <summary>
		/// Get or set the zoom factor of the label as a percentage
		/// </summary>
		public float Zoom
		{
			set 
			{
				// Values outside 10 to MaxZoom are ignored without an exception, and nothing is
				// redrawn. The label area's zoom is set first, so the rulers read the drawing size
				// at the new zoom.
				if (value >= 10f && value <= ApplicationData.MaxZoom) 
				{
					labelArea.Zoom = value;

					verticalRule.LabelDrawingSize(labelArea.LabelDrawingSize);
					horizontalRule.LabelDrawingSize(labelArea.LabelDrawingSize);
					AngleOfLabelChanged();

					verticalRule.Zoom = value;
					horizontalRule.Zoom = value;

					Invalidate();
				}
			}
			get
			{
				// Read from the vertical ruler rather than the label area. The two agree only
				// after a successful set.
				return verticalRule.Zoom;
			}
		}
		/// <summary>
		/// Create a bitmap of the label's display area
		/// </summary>
		/// <returns>The bitmap reference that contains the visual image of the label in the label display area</returns>
		public System.Drawing.Bitmap RetrieveLabelBitmap()
		{
			return labelArea.RetrieveLabelBitmap();
		}

		
		/// <summary>
		/// Calculates the zoom percentage based on the type of zoom that needs to be determined
		/// </summary>
		/// <param name="zoomType">
		/// The string that contains the zoom type used in the calculation
		/// </param>
		public int CalculateZoomPercentage(string zoomType)
		{
			return labelArea.CalculateZoomPercentage(zoomType);
		}
		#endregion
		#region Rulers
		/// <summary>
		/// Property that checks to see if the Rulers are on or not
		/// </summary>
		public bool RulersVisible
		{
			get
			{
				return horizontalRule.Visible;
			}
			set
			{
				horizontalRule.Visible = value;
				verticalRule.Visible = value;
				Invalidate();
			}
		}
		#endregion
		#region Feed Direction
		/// <summary>
		/// Get the Feed Direction and Setup the feed direction indicators for direction
		/// </summary>
		public float FeedDirection
		{
			get
			{
				// Holds the print angle in degrees. Only the setter refreshes the feed-direction
				// indicators.
				return angleOfLabel;
			}
			set
			{
				angleOfLabel = value;
				AngleOfLabelChanged();
			}
		}
		#endregion
		#region Angle Of Label Direction
		// Angle of label has changed
		//		If it changes then make sure the verical and horzontal access of the label reflect the changes
		//		and the "leading direction" of the label reflects that change so that the paper prints out in the correct
		//		direction
		public void AngleOfLabelChanged()
		{
			// The horizontal ruler is given Empty first, so its final assignment is always a
			// change from Empty, even when the label size is the same as before.
			verticalRule.LabelSize = labelArea.LabelSize;
			horizontalRule.LabelSize = SizeF.Empty;
			horizontalRule.LabelSize = labelArea.LabelSize;

			// Only exactly 0, 90, 180 and 270 update the indicators. Any other angle leaves them
			// as they were.
			if (angleOfLabel == 0)
			{
				verticalFeedDirection.Direction = LabelFeedDirection.Down;
				horizontalFeedDirection.Visible = false;

				verticalFeedDirection.Visible = true;
				verticalFeedDirection.Invalidate();
			}
			else if (angleOfLabel == 90)
			{
				horizontalFeedDirection.Direction = LabelFeedDirection.Right;
				horizontalFeedDirection.Visible = true;
				horizontalFeedDirection.Invalidate();

				verticalFeedDirection.Visible = false;
			}
			else if (angleOfLabel == 180)
			{
				verticalFeedDirection.Direction = LabelFeedDirection.Up;
				horizontalFeedDirection.Visible = false;

				verticalFeedDirection.Visible = true;
				verticalFeedDirection.Invalidate();
			}
			else if (angleOfLabel == 270)
			{
				horizontalFeedDirection.Direction = LabelFeedDirection.Left;
				horizontalFeedDirection.Visible = true;
				horizontalFeedDirection.Invalidate();

				verticalFeedDirection.Visible = false;
			}
		}

		/// <summary>
		/// Updates the tracing image that is drawn on the label design area
		/// </summary>		
		public void UpdateTracingImage()
		{
			labelArea.UpdateTracingImage();
		}

		#endregion
		#region Editing Menu Commands


		private void LabelDesignArea_Load(object sender, System.EventArgs e)
		{
		
		}

        private void LabelDesignArea_Paint(object sender, PaintEventArgs e)
        {
            // The layout is recomputed on every paint, so changes in the label's drawing size
            // reach the rulers on the next repaint.
            Resize_Control(this, e);
        }
		#endregion

        public int LeftMargin
        {
            get { return leftMargin; }
        }

        public ScreenObject SelectedObjects
        {
            get
            {
                return this.labelArea.SelectedObject;
            }
        }

		#region Label design
		/// <summary>
		///		Label design property that edits the label document that is being used.
		/// </summary>
		public LabelDesign LabelDesign
		{
			get
			{
				return this.labelArea.LabelDesign;
			}
			set
			{
				int defaultZoom  = 0;

				if (value != null)
				{
					// Need to reset the application zoom factor before labelArea object tries
					// to reset it.
					this.m_ApplicationData.Zoom	= 100f;
					this.labelArea.Zoom			= 100f;

					// The label area's zoom passes through 100 before taking the default from
					// application data.
					defaultZoom = this.m_ApplicationData.DefaultZoomValue;
					this.m_ApplicationData.Zoom = defaultZoom;
					this.labelArea.Zoom			= defaultZoom;
					verticalRule.Zoom			= defaultZoom;
					horizontalRule.Zoom			= defaultZoom;
				}

				// A null design skips the zoom reset but still reaches this point. The rulers read
				// the drawing size only after the design is assigned, so they follow the new
				// design, and the indicators are refreshed last.
				this.labelArea.LabelDesign	 = value;
				
				verticalRule.LabelDrawingSize (labelArea.LabelDrawingSize);
				horizontalRule.LabelDrawingSize (labelArea.LabelDrawingSize);

				labelArea.GetStartingXY();

				AngleOfLabelChanged ();
			}
		}
		public void GetStartingXY()
		{
			labelArea.GetStartingXY();
		}


		public bool SnapToGrid
		{
			get { return labelArea.SnapToGrid; }
			set { labelArea.SnapToGrid = value; }
		}

		public bool FieldMoving
		{
			get { return labelArea.FieldMoving; }
		}

		#endregion
	}
}
