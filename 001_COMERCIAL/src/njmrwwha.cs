using System.Runtime.InteropServices;


public class njmrwwha
{
    /// <summary>
    /// The method name is the export looked up in CyvaFenX.dll, so renaming breaks the binding.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int ivpwdnnv(int x, int y);
}
