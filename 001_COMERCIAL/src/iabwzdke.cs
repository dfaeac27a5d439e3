using System.Runtime.InteropServices;


public class iabwzdke
{
    /// <summary>
    /// An entry point absent from the DLL raises EntryPointNotFoundException when called.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int ihrfcbog(int x, int y);
}
