using System.Runtime.InteropServices;


public class ycqpyhjg
{
    /// <summary>
    /// Any nonzero native BOOL result reads as true here.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool tqepafgj(int x, int y);
}
