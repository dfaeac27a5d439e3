using System.Runtime.InteropServices;


public class gzhdwnfa
{
    /// <summary>
    /// Nonzero native results become true; changing the return type breaks this mapping.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool gmggyhhb(int x, int y);
}
