using System.Runtime.InteropServices;


public class insjjpye
{
    /// <summary>
    /// Bool return is marshalled as a 4-byte BOOL, not a one-byte C++ bool.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool oymyojke(int x, int y);
}
