/*
 * Declares Win32 entry points from kernel32 and user32, with the message constant and SetWindowPos
 * flags they take, so callers can trim the working set, send window messages and reposition
 * windows.
 */
using System;
using System.Runtime.InteropServices;

namespace DormeTo.Utilities
{
    /// <summary>
    /// Win32 calls used by the DormeTo libraries.
    /// </summary>
    public static class NativeMethods
    {
        /// <summary>
        /// An int copy for SendMessage, whose msg parameter is int; the Msg enum below repeats the
        /// value and would need a cast.
        /// </summary>
        public const int WM_SETREDRAW = 0x0B;

        public enum Msg
        {
            WM_SETREDRAW = 0x0B
        }

        [DllImport("kernel32.dll")]
        [return: MarshalAs(UnmanagedType.Bool)]
        public static extern bool SetProcessWorkingSetSize(IntPtr process, IntPtr minimumWorkingSetSize, IntPtr maximumWorkingSetSize);

        [DllImport("user32.dll")]
        public static extern IntPtr SendMessage(IntPtr hWnd, int msg, IntPtr wParam, IntPtr lParam);

        [DllImport("user32.dll")]
        [return: MarshalAs(UnmanagedType.Bool)]
        public static extern bool SetWindowPos(IntPtr hWnd, IntPtr hWndInsertAfter, int x, int y, int cx, int cy, SetWindowPosFlags flags);
    }

    /// <summary>
    /// Flags of NativeMethods.SetWindowPos.
    /// </summary>
    [Flags]
    public enum SetWindowPosFlags : uint
    {
        /// <summary>
        /// The flags are bits and combine with |, for example SWP_NOSIZE | SWP_NOMOVE gives 0x0003.
        /// </summary>
        SWP_NOSIZE = 0x0001,
        SWP_NOMOVE = 0x0002,
        SWP_NOACTIVATE = 0x0010,
        SWP_HIDEWINDOW = 0x0080,
        SWP_NOOWNERZORDER = 0x0200
    }
}
