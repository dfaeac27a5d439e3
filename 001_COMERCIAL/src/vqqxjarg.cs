using System.Runtime.InteropServices;


public class vqqxjarg
{
    /// <summary>
    /// The DLL loads lazily when this is called, not when the class is loaded.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int pqqldgbg(int x, int y);
}
