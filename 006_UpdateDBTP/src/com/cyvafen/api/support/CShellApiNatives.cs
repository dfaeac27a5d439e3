/*
 * Declares the platform entry points invoke needs: the system clock read from kernel32, and three
 * stdcall functions of a native library that take request bytes, run the call and return reply
 * bytes.
 */
using System.Runtime.InteropServices;

namespace com.cyvafen.api.support
{
    internal sealed class CShellApiNatives
    {
        [DllImport("kernel32.dll", EntryPoint = "GetSystemTimeAsFileTime")]
        static public extern void GetSystemTimeAsFileTime(out System.Runtime.InteropServices.ComTypes.FILETIME lpSystemTimeAsFileTime);

        [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern int f0();

        [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern int f1(int x);

        [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern int f2(int x, int y);
    }
}
