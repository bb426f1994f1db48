using System;
using System.Collections.Generic;
using System.Drawing;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// Unit conversions (capability units, millimetres, inches, screen pixels at 96 dpi) and the
    /// plane geometry the key outlines use.
    /// </summary>
    internal static class Geometry
    {
        private const float PixelsPerInch = 96f;
        private const float MMPerInch = 25.4f;

        public static float MMToInches(float mm) { return mm / MMPerInch; }

        public static float InchesToMM(float inches) { return inches * MMPerInch; }

        public static float MMtoPixels(float mm) { return mm / MMPerInch * PixelsPerInch; }

        public static float PixelstoMM(float pixels) { return pixels * MMPerInch / PixelsPerInch; }

        /// <summary>A value in the capability's unit (pixels, or hundredths of a millimetre) as pixels.</summary>
        public static float UnitToPixels(float value, KeyboardOverlayUnit unit)
        {
            return unit == KeyboardOverlayUnit.PIXELS ? value : MMtoPixels(value / 100f);
        }

        public static float PixelsToUnit(float pixels, KeyboardOverlayUnit unit)
        {
            return unit == KeyboardOverlayUnit.PIXELS ? pixels : PixelstoMM(pixels) * 100f;
        }

        public static float UnitToUnit(float value, KeyboardOverlayUnit source, KeyboardOverlayUnit dest)
        {
            return source == dest ? value : PixelsToUnit(UnitToPixels(value, source), dest);
        }

        /// <summary>The point at distance from start towards end.</summary>
        public static PointF PointOnLine(PointF start, PointF end, float distance)
        {
            float length = Distance(start, end);
            if (length == 0)
                return start;
            return new PointF(start.X + (end.X - start.X) * distance / length, start.Y + (end.Y - start.Y) * distance / length);
        }

        /// <summary>The radius, but no more than half the edge from p1 to p2.</summary>
        public static float GetMaxHalf(PointF p1, PointF p2, float radius)
        {
            return Math.Min(radius, Distance(p1, p2) / 2f);
        }

        /// <summary>The outer boundary (convex hull, counter-clockwise from the lowest-left point) of the points.</summary>
        public static PointF[] GetBoundryPoints(PointF[] points)
        {
            if (points.Length < 3)
                return points;
            List<PointF> sorted = new List<PointF>(points);
            sorted.Sort((a, b) => a.X != b.X ? a.X.CompareTo(b.X) : a.Y.CompareTo(b.Y));
            List<PointF> hull = new List<PointF>();
            for (int pass = 0; pass < 2; pass++)
            {
                int start = hull.Count;
                foreach (PointF p in sorted)
                {
                    while (hull.Count >= start + 2 && Cross(hull[hull.Count - 2], hull[hull.Count - 1], p) <= 0)
                        hull.RemoveAt(hull.Count - 1);
                    hull.Add(p);
                }
                hull.RemoveAt(hull.Count - 1);
                sorted.Reverse();
            }
            return hull.ToArray();
        }

        private static float Cross(PointF o, PointF a, PointF b)
        {
            return (a.X - o.X) * (b.Y - o.Y) - (a.Y - o.Y) * (b.X - o.X);
        }

        private static float Distance(PointF a, PointF b)
        {
            return (float)Math.Sqrt((b.X - a.X) * (b.X - a.X) + (b.Y - a.Y) * (b.Y - a.Y));
        }
    }
}
