using System.Runtime.InteropServices;


public class gbyvgezc
{
    /// <summary>
    /// A missing CyvaFenX.dll throws DllNotFoundException only on the first call.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int khmnmxmp(int x, int y);
}
