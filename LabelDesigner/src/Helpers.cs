/*
 * Wraps small pieces of Windows Forms and user32 behind simple entry points. Message boxes pass
 * straight to MessageBox.Show. A splash form records the latest instance in a static field so that
 * a static Close can find it. A tool tip builds a borderless topmost form on demand. The native
 * wrappers check the platform once and return zero or false instead of calling user32 on other
 * platforms. The splash screen and the tool tip each hold one form at a time, and CreateToolTip
 * must run before Show for anything to appear.
 */
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace LabelDesigner
{
    /// <summary>
    /// Message box used by the designer; takes the shapes of MessageBox.Show.
    /// </summary>
    public static class CustomMessageBox
    {
        public static DialogResult Show(string text)
        {
            return MessageBox.Show(text);
        }

        public static DialogResult Show(string text, string caption)
        {
            return MessageBox.Show(text, caption);
        }

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons)
        {
            return MessageBox.Show(text, caption, buttons);
        }

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon)
        {
            return MessageBox.Show(text, caption, buttons, icon);
        }

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            return MessageBox.Show(text, caption, buttons, icon, defaultButton);
        }

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton, MessageBoxOptions options)
        {
            return MessageBox.Show(text, caption, buttons, icon, defaultButton, options);
        }

        /// <summary>
        /// A null owner takes the ownerless overload, so callers without a window can pass null
        /// here.
        /// </summary>
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton, MessageBoxOptions options)
        {
            return owner == null
                ? MessageBox.Show(text, caption, buttons, icon, defaultButton, options)
                : MessageBox.Show(owner, text, caption, buttons, icon, defaultButton, options);
        }
    }

    /// <summary>
    /// Start-up splash window; the last one shown is closed by the static Close.
    /// </summary>
    public class SplashScreen : Form
    {
        /// <summary>
        /// The last constructed splash; every constructor overwrites it, so Close reaches only the
        /// newest one.
        /// </summary>
        private static SplashScreen current;

        public SplashScreen()
        {
            FormBorderStyle = FormBorderStyle.None;
            StartPosition = FormStartPosition.CenterScreen;
            ShowInTaskbar = false;
            Size = new Size(300, 80);
            Controls.Add(new Label { Text = "Label Designer", Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter });
            current = this;
        }

        /// <summary>
        /// Hides the inherited Close. current is cleared before the form closes, so a second call
        /// finds null and does nothing; the cast to Form calls the base form's instance Close
        /// rather than this static method.
        /// </summary>
        public static new void Close()
        {
            if (current != null)
            {
                SplashScreen splash = current;
                current = null;
                ((Form)splash).Close();
            }
        }
    }

    /// <summary>
    /// Tool tip shown on demand at a screen position (toolbar tips in touch mode).
    /// </summary>
    public class CustomToolTip : IDisposable
    {
        private Form tipWindow;

        public string TipText { get; set; }
        public bool PopupOnDemand { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font TipFont { get; set; }

        public void CreateToolTip(IntPtr parentHandle)
        {
            // Any earlier tip window is disposed first, so repeated calls keep only one window.
            Destroy();
            tipWindow = new Form { FormBorderStyle = FormBorderStyle.None, ShowInTaskbar = false, StartPosition = FormStartPosition.Manual, TopMost = true };
            // A null TipFont falls back to Control.DefaultFont.
            Label text = new Label { Text = TipText, AutoSize = true, ForeColor = ForeColor, BackColor = BackColor, Font = TipFont ?? Control.DefaultFont };
            tipWindow.Controls.Add(text);
            tipWindow.BackColor = BackColor;
            // The window takes the label's preferred size, so the colored background covers just
            // the text.
            tipWindow.ClientSize = text.PreferredSize;
        }

        public void Show(int x, int y)
        {
            // Before CreateToolTip, or after Destroy, tipWindow is null and nothing is shown.
            if (tipWindow != null)
            {
                tipWindow.Location = new Point(x, y);
                tipWindow.Show();
            }
        }

        public void Destroy()
        {
            if (tipWindow != null)
            {
                tipWindow.Dispose();
                // Nulling the field makes later Destroy, Dispose or Show calls do nothing until a
                // new tip is created.
                tipWindow = null;
            }
        }

        public void Dispose()
        {
            Destroy();
        }
    }

    /// <summary>
    /// Angle the label is printed at (0, 90, 180 or 270 degrees).
    /// </summary>
    public class LabelRotation
    {
        public float Angle { get; set; }
    }

    /// <summary>
    /// user32 calls (taskbar hiding, desktop window). Where there is no user32 (Mono on Linux) the
    /// window calls find nothing and do nothing.
    /// </summary>
    internal static class NativeMethods
    {
        /// <summary>
        /// Read once when the type is first used; on any platform other than Win32NT, each wrapper
        /// below returns without calling user32.
        /// </summary>
        private static readonly bool hasUser32 = Environment.OSVersion.Platform == PlatformID.Win32NT;

        [DllImport("user32.dll", EntryPoint = "FindWindow", CharSet = CharSet.Unicode)]
        private static extern IntPtr FindWindowNative(string className, string windowName);

        [DllImport("user32.dll", EntryPoint = "ShowWindow")]
        private static extern bool ShowWindowNative(IntPtr hWnd, int nCmdShow);

        [DllImport("user32.dll", EntryPoint = "IsWindowVisible")]
        private static extern bool IsWindowVisibleNative(IntPtr hWnd);

        [DllImport("user32.dll", EntryPoint = "GetDesktopWindow")]
        private static extern IntPtr GetDesktopWindowNative();

        public static IntPtr FindWindow(string className, string windowName)
        {
            return hasUser32 ? FindWindowNative(className, windowName) : IntPtr.Zero;
        }

        public static bool ShowWindow(IntPtr hWnd, int nCmdShow)
        {
            // && stops at the first false, so a zero handle, such as a FindWindow result that
            // found nothing, never reaches user32 and yields false.
            return hasUser32 && hWnd != IntPtr.Zero && ShowWindowNative(hWnd, nCmdShow);
        }

        public static bool IsWindowVisible(IntPtr hWnd)
        {
            return hasUser32 && hWnd != IntPtr.Zero && IsWindowVisibleNative(hWnd);
        }

        public static IntPtr GetDesktopWindow()
        {
            return hasUser32 ? GetDesktopWindowNative() : IntPtr.Zero;
        }
    }
}
