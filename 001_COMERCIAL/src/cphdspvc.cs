using System.Runtime.InteropServices;


public class cphdspvc
{
    /// <summary>
    /// StdCall must match the native export, or the stack is corrupted.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int wttocgzj(int x, int y);
}
