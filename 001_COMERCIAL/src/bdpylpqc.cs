using System.Runtime.InteropServices;


public class bdpylpqc
{
    /// <summary>
    /// Default bool marshalling reads a 4-byte Win32 BOOL; any nonzero value is true.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool wsbszkxb(int x, int y);
}
