using System.Runtime.InteropServices;


public class nghpnstw
{
    /// <summary>
    /// The native function must return a 32-bit int under the StdCall convention.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int nblxaxkb(int x, int y);
}
