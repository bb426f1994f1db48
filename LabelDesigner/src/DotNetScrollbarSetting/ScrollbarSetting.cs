/*
 * Captures the desktop's non-client metrics (scroll bar, caption, border, menu sizes) and later
 * writes either enlarged touch values or the captured originals back through SystemParametersInfo.
 * InitialSetting stores a snapshot in the temp fields, and both mode switches read from that
 * snapshot, so it has to run first. Each switch reads the live metrics, skips the write when the
 * scroll width already matches the target, and otherwise applies the new values with the change
 * persisted and broadcast. The nested classes mirror the Win32 structures that the native call
 * fills and reads.
 */
using System.Runtime.InteropServices;

namespace DotNetScrollbarSetting
{
	public class ScrollbarSetting
	{
		/// <summary>
		/// The two SPIF flags are combined in both set calls: the new metrics are written to the
		/// user profile and a setting-change notice is broadcast to top-level windows.
		/// </summary>
		public const int SPIF_UPDATEINIFILE = 1;
		public const int SPIF_SENDCHANGE = 2;
		public const int SPI_GETNONCLIENTMETRICS = 41;
		public const int SPI_SETNONCLIENTMETRICS = 42;

		/// <summary>
		/// These fields hold the snapshot from InitialSetting and stay zero until it runs; both
		/// mode switches copy them back into the metrics they write.
		/// </summary>
		private int tempscrollwidth;
		private int tempscrollheight;
		private int tempcaptionwidth;
		private int tempcaptionheight;
		private int tempborderwidth;
		private int tempmenuheight;
		private int tempmenuwidth;
		private int tempsmcaptionheight;
		private int tempsmcaptionwidth;

		/// <summary>
		/// Because NONCLIENTMETRICS is a class passed as [In, Out], the get action fills the
		/// caller's instance in place.
		/// </summary>
		[DllImport("user32.dll", EntryPoint = "SystemParametersInfo", CharSet = CharSet.Auto)]
		private static extern bool SystemParametersInfoNative(int nAction, int nParam, [In, Out] NONCLIENTMETRICS metrics, int nUpdate);

		// Outside Windows (Mono on Linux) there is no user32: the system metrics stay as they are.
		public static bool SystemParametersInfo(int nAction, int nParam, NONCLIENTMETRICS metrics, int nUpdate)
		{
			// The && short-circuits, so the native entry point is never called when the platform
			// is not Win32NT and the method just returns false.
			return System.Environment.OSVersion.Platform == System.PlatformID.Win32NT && SystemParametersInfoNative(nAction, nParam, metrics, nUpdate);
		}

		public ScrollbarSetting()
		{
		}

		/// <summary>
		/// Off Windows nothing fills the metrics, so the snapshot taken here is all zeros.
		/// </summary>
		public void InitialSetting()
		{
			NONCLIENTMETRICS metrics = new NONCLIENTMETRICS();
			SystemParametersInfo(SPI_GETNONCLIENTMETRICS, 0, metrics, 0);
			tempscrollwidth = metrics.iScrollWidth;
			tempscrollheight = metrics.iScrollHeight;
			tempcaptionwidth = metrics.iCaptionWidth;
			tempcaptionheight = metrics.iCaptionHeight;
			tempborderwidth = metrics.iBorderWidth;
			tempmenuheight = metrics.iMenuHeight;
			tempmenuwidth = metrics.iMenuWidth;
			tempsmcaptionheight = metrics.iSmCaptionHeight;
			tempsmcaptionwidth = metrics.iSmCaptionWidth;
		}

		public void TouchModeSetting()
		{
			NONCLIENTMETRICS metrics = new NONCLIENTMETRICS();
			SystemParametersInfo(SPI_GETNONCLIENTMETRICS, 0, metrics, 0);
			// A scroll width of 34 counts as touch mode already being active, so no set call or
			// broadcast happens.
			if (metrics.iScrollWidth == 34)
			{
				return;
			}
			// Only the scroll width, scroll height and caption width get new values; the other six
			// fields are rewritten from the snapshot.
			metrics.iScrollWidth = 34;
			metrics.iScrollHeight = 34;
			metrics.iCaptionWidth = 18;
			metrics.iCaptionHeight = tempcaptionheight;
			metrics.iBorderWidth = tempborderwidth;
			metrics.iMenuHeight = tempmenuheight;
			metrics.iMenuWidth = tempmenuwidth;
			metrics.iSmCaptionHeight = tempsmcaptionheight;
			metrics.iSmCaptionWidth = tempsmcaptionwidth;
			SystemParametersInfo(SPI_SETNONCLIENTMETRICS, 0, metrics, SPIF_UPDATEINIFILE | SPIF_SENDCHANGE);
		}

		public void NormalModeSetting()
		{
			NONCLIENTMETRICS metrics = new NONCLIENTMETRICS();
			SystemParametersInfo(SPI_GETNONCLIENTMETRICS, 0, metrics, 0);
			// Only the scroll width is compared: with a snapshot of 17 and a current width of 34,
			// all nine captured values are written back.
			if (metrics.iScrollWidth == tempscrollwidth)
			{
				return;
			}
			metrics.iScrollWidth = tempscrollwidth;
			metrics.iScrollHeight = tempscrollheight;
			metrics.iCaptionWidth = tempcaptionwidth;
			metrics.iCaptionHeight = tempcaptionheight;
			metrics.iBorderWidth = tempborderwidth;
			metrics.iMenuHeight = tempmenuheight;
			metrics.iMenuWidth = tempmenuwidth;
			metrics.iSmCaptionHeight = tempsmcaptionheight;
			metrics.iSmCaptionWidth = tempsmcaptionwidth;
			SystemParametersInfo(SPI_SETNONCLIENTMETRICS, 0, metrics, SPIF_UPDATEINIFILE | SPIF_SENDCHANGE);
		}

		/// <summary>
		/// Sequential layout follows the Win32 field order, and cbSize tells the API how large the
		/// buffer is; because the LOGFONT members are marshaled inline, that size includes all five
		/// fonts.
		/// </summary>
		[StructLayout(LayoutKind.Sequential)]
		public class NONCLIENTMETRICS
		{
			public int cbSize = Marshal.SizeOf(typeof(NONCLIENTMETRICS));
			public int iBorderWidth;
			public int iScrollWidth;
			public int iScrollHeight;
			public int iCaptionWidth;
			public int iCaptionHeight;
			[MarshalAs(UnmanagedType.Struct)]
			public LOGFONT lfCaptionFont;
			public int iSmCaptionWidth;
			public int iSmCaptionHeight;
			[MarshalAs(UnmanagedType.Struct)]
			public LOGFONT lfSmCaptionFont;
			public int iMenuWidth;
			public int iMenuHeight;
			[MarshalAs(UnmanagedType.Struct)]
			public LOGFONT lfMenuFont;
			[MarshalAs(UnmanagedType.Struct)]
			public LOGFONT lfStatusFont;
			[MarshalAs(UnmanagedType.Struct)]
			public LOGFONT lfMessageFont;

			public NONCLIENTMETRICS()
			{
			}
		}

		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
		public class LOGFONT
		{
			public int lfHeight;
			public int lfWidth;
			public int lfEscapement;
			public int lfOrientation;
			public int lfWeight;
			public byte lfItalic;
			public byte lfUnderline;
			public byte lfStrikeOut;
			public byte lfCharSet;
			public byte lfOutPrecision;
			public byte lfClipPrecision;
			public byte lfQuality;
			public byte lfPitchAndFamily;
			/// <summary>
			/// ByValTStr with SizeConst 32 embeds a fixed 32-character face-name buffer whose
			/// character width follows CharSet.Auto, like the import.
			/// </summary>
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst = 32)]
			public string lfFaceName;

			public LOGFONT()
			{
			}
		}
	}
}
