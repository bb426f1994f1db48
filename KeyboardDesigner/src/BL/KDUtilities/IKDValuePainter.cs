using System.Drawing.Design;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>Paints one value of a property in its drop-down and in the property grid.</summary>
    interface IKDValuePainter
    {
        void PaintValue(PaintValueEventArgs args, object value);
    }
}
