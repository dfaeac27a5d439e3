using System.Runtime.InteropServices;


public class xtagqrdc
{
    /// <summary>
    /// The 32-bit int result is returned as-is, with no conversion.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int oluwcdxa(int x, int y);
}
