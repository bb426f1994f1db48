using System;
using System.Collections.Generic;
using System.Drawing;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL
{
	[Serializable]
	internal class PositionPointCollection : AbstractCollection<PositionPoint>
	{
		/// <summary>
		/// Add a new point
		/// </summary>
		/// <param name="name"></param>
		/// <param name="x"></param>
		/// <param name="y"></param>
		public void AddPoint(string name, float x, float y)
		{
			// A point that Add rejects with KDException is dropped without notice, so callers
			// cannot tell whether it was stored.
			try
			{
				Add(new PositionPoint(name, x, y));
			}
			catch (KDException)
			{
				// Silent trap is required while search
			}
		}

        /// <summary>
        /// Convert to array of points
        /// </summary>
        /// <returns></returns>
	    public PointF[] ToPointArray()
	    {
            // Points come out in enumeration order, and an empty collection gives an empty array.
            var point = new List<PointF>();
	        foreach (var position in this)
	        {
	            point.Add(position.Point);
	        }
	        return point.ToArray();
	    }
	}
}
