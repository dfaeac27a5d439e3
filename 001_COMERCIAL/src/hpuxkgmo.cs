using System.Runtime.InteropServices;


public class hpuxkgmo
{
    /// <summary>
    /// Both arguments pass by value as 32-bit ints; no pointers are involved.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int airmlibz(int x, int y);
}
