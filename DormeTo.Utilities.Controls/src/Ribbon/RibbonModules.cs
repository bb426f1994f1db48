#region Namespaces

using System.Drawing.Drawing2D;
using System.Windows.Forms;

using DormeTo.Utilities.Language;
using DormeTo.Utilities.Controls.Renderer;

#endregion

namespace DormeTo.Utilities.Controls.Ribbon
{
    #region Enums

    /// <summary>
    /// Defines if the ribbon button is in normal, hover, down or disabled state
    /// </summary>
    public enum ButtonState
    {
        /// <summary>
        /// RibbonLabel always paints its tab in Hover; the other states are used by other ribbon
        /// controls.
        /// </summary>
        Normal,
        Hover,
        Down,
        Disabled
    }

    #endregion Enums
}
