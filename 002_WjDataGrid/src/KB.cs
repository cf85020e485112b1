/*
 * Synthesizes keystrokes through the Win32 keybd_event call. Each Send overload presses its keys
 * in order and releases them in reverse, so earlier keys stay held while later ones are struck.
 * CaptureForm picks its Print Screen sequence from the OS major version that GetOsMajorVersion
 * reads through GetVersionExA.
 */
using Microsoft.VisualBasic;
using System.Runtime.InteropServices;

namespace WjDataGrid
{
	public class KB
	{
		
		/// <summary>
		/// Flag passed as dwFlags to report a key release; a flags value of 0 reports a press.
		/// </summary>
		private const int KEYEVENTF_KEYUP = 2;
		private const int VK_SNAPSHOT = 44;
		private const int VK_MENU = 18;
		
		[DllImport("user32",EntryPoint="keybd_event",CharSet=CharSet.Ansi,SetLastError=true,ExactSpelling=true)]
		private static extern void keybd_event(byte bVk, byte bScan, int dwFlags, int dwExtraInfo);
			
		[DllImport("kernel32",EntryPoint="GetVersionExA",CharSet=CharSet.Ansi,SetLastError=true,ExactSpelling=true)]
		private static extern int GetVersionExA(ref OSVERSIONINFO lpVersionInformation);
        private struct OSVERSIONINFO
        {
            public int dwOSVersionInfoSize;

            public int dwMajorVersion;

            public int dwMinorVersion;

            public int dwBuildNumber;

            public int dwPlatformId;

            [VBFixedString(128)]
            [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 128)]
            public string szCSDVersion;
        }

		
		public KB()
		{
		}
		
		public static void Send(byte vkey)
		{
			keybd_event(vkey, 0, 0, 0);
			keybd_event(vkey, 0, KEYEVENTF_KEYUP, 0);
		}
		
		/// <summary>
		/// Presses vkey1, taps vkey2, then releases vkey1, so vkey1 acts as a held modifier such as
		/// Shift or Ctrl for vkey2.
		/// </summary>
		public static void Send(byte vkey1, byte vkey2)
		{
			keybd_event(vkey1, 0, 0, 0);
			keybd_event(vkey2, 0, 0, 0);
			keybd_event(vkey2, 0, KEYEVENTF_KEYUP, 0);
			keybd_event(vkey1, 0, KEYEVENTF_KEYUP, 0);
		}
		
		/// <summary>
		/// Same nesting with three keys: vkey1 and vkey2 stay held while vkey3 is pressed and
		/// released.
		/// </summary>
		public static void Send(byte vkey1, byte vkey2, byte vkey3)
		{
			keybd_event(vkey1, 0, 0, 0);
			keybd_event(vkey2, 0, 0, 0);
			keybd_event(vkey3, 0, 0, 0);
			keybd_event(vkey3, 0, KEYEVENTF_KEYUP, 0);
			keybd_event(vkey2, 0, KEYEVENTF_KEYUP, 0);
			keybd_event(vkey1, 0, KEYEVENTF_KEYUP, 0);
		}
		
		/// <summary>
		/// With a major version above 4, only a Print Screen press with scan code 1 is sent.
		/// Otherwise Alt is held around a full Print Screen press and release.
		/// </summary>
		public static void CaptureForm()
		{
			if (blnAboveVer4())
			{
				keybd_event(VK_SNAPSHOT, 1, 0, 0);
			}
			else
			{
				keybd_event(VK_MENU, 0, 0, 0);
				keybd_event(VK_SNAPSHOT, 0, 0, 0);
				keybd_event(VK_SNAPSHOT, 0, KEYEVENTF_KEYUP, 0);
				keybd_event(VK_MENU, 0, KEYEVENTF_KEYUP, 0);
			}
		}
		
		public static int GetOsMajorVersion()
		{
			OSVERSIONINFO vi = default(OSVERSIONINFO);
			// GetVersionExA reads this size field to learn which structure layout it was given, so
			// it must be set before the call.
			vi.dwOSVersionInfoSize = Marshal.SizeOf(vi);
			// Fills the string to the 128 characters declared by SizeConst for the fixed buffer.
			vi.szCSDVersion = Strings.Space(128);
			GetVersionExA(ref vi);
			return vi.dwMajorVersion;
		}
		
		private static bool blnAboveVer4()
		{
			return GetOsMajorVersion() > 4;
		}
	}
}
