/*
 * Form that is shown without taking focus and asks Windows to draw a drop shadow around it.
 */
#region

using System;
using System.Windows.Forms;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    internal class ShadowForm : Form
    {
        #region consts

        private const int CS_DROPSHADOW = 0x00020000;

        #endregion

        #region interface

        protected override bool ShowWithoutActivation
        {
            get { return true; }
        }

        protected override CreateParams CreateParams
        {
            get
            {
                // add the drop shadow flag for automatically drawing
                // a drop shadow around the form
                CreateParams cp = base.CreateParams;
                // The shadow style is added only on NT versions above 5.0: 5.0 gets none, 5.1 and
                // 6.x or later get it, and other platforms never do.
                if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                {
                    if ((Environment.OSVersion.Version.Major > 5) ||
                        ((Environment.OSVersion.Version.Major == 5) && (Environment.OSVersion.Version.Minor > 0)))
                    {
                        cp.ClassStyle |= CS_DROPSHADOW;
                    }
                }
                return cp;
            }
        }

        #endregion
    }
}
