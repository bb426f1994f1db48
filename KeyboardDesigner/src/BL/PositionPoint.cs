using System;
using System.Drawing;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL
{
	/// <summary>
	/// Summary description for PositionPoint.
	/// </summary>
	[Serializable]
	internal class PositionPoint : AbstractObject
	{
		/// <summary>
		/// X, Y and Point are read-only, so a point that has to move is replaced rather than
		/// changed.
		/// </summary>
		private PointF _point;
		
		/// <summary>
		/// Initializes a new instance of the <see cref="T:PositionPoint"/> class.
		/// </summary>
		/// <param name="name">The name.</param>
		/// <param name="x">The x.</param>
		/// <param name="y">The y.</param>
		public PositionPoint(string name, float x, float y)
		{
			// The name is what the owning collection may use to reject a duplicate through
			// KDException.
			Name = name;
			_point = new PointF(x, y);
		}

		/// <summary>
		/// Gets the X.
		/// </summary>
		/// <value>The X.</value>
		public float X
		{
			get { return _point.X; }
		}

		/// <summary>
		/// Gets the Y.
		/// </summary>
		/// <value>The Y.</value>
		public float Y
		{
			get { return _point.Y; }
		}

		/// <summary>
		/// Gets the point.
		/// </summary>
		/// <value>The point.</value>
		public PointF Point
		{
			get { return _point; }
		}
	}
}
