using System.Runtime.InteropServices;

/// <summary>
/// The native library is loaded on the first call to any of these methods, not at startup. A
/// missing file raises DllNotFoundException, and a DLL whose bitness differs from the process
/// raises BadImageFormatException.
/// </summary>
public class rpgxruhk
{
    /// <summary>
    /// No EntryPoint is given, so the method name itself is the symbol looked up in CyvaFenX.dll.
    /// Renaming the method breaks the binding with EntryPointNotFoundException at its first call.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int gomzzwxx(int x, int y);
}

public class pzmmvrma
{
    /// <summary>
    /// StdCall has to match the export's convention. On x86 a mismatch leaves the stack unbalanced
    /// after each call, while on x64 the setting has no effect.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int xsdwztpo(int x, int y);
}

public class jfydsjqv
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int ftwikphz(int x, int y);
}

public class glbaiahv
{
    /// <summary>
    /// A bool return is marshalled as a 4-byte Win32 BOOL, so any nonzero value comes back as true.
    /// </summary>
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool aepristn(int x, int y);
}

public class drqtqaqg
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int loaxxshr(int x, int y);
}

public class dknahost
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool owodhdiy(int x, int y);
}

public class zwlnxcdn
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int addikddx(int x, int y);
}

public class arhiadyy
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool lwsupebv(int x, int y);
}

public class gtmnkplr
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool djqifkzl(int x, int y);
}

public class zkqduxls
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int rjxjzocc(int x, int y);
}

public class tkzdvrww
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int pjimkliq(int x, int y);
}

public class lumiztsk
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool yznigupu(int x, int y);
}

public class qyzcmqqn
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool ullkrbvg(int x, int y);
}

public class myycdagr
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool fkrqfqjn(int x, int y);
}

public class jepkxsib
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool xvrkehcf(int x, int y);
}

public class xvabehdn
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int znipbolv(int x, int y);
}

public class rvcoltdp
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int dqhysuyp(int x, int y);
}

public class elexrsnq
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool kediaasg(int x, int y);
}

public class idlmdrfx
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool nsumwzuq(int x, int y);
}

public class qdqywkuu
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool vnmnofbc(int x, int y);
}

public class kgcgjynp
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool rxnnykoe(int x, int y);
}

public class ryxvznaj
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int kicmvbjy(int x, int y);
}

public class erndxmtc
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool nhkopbrk(int x, int y);
}

public class cczxjzpn
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern bool oentlebl(int x, int y);
}

public class kkcjpykx
{
    [DllImport("CyvaFenX.dll", CallingConvention = CallingConvention.StdCall)]
    public static extern int qgaouecs(int x, int y);
}
