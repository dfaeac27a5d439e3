// Stand-in for the protection runtime that 001_COMERCIAL and 006_UpdateDBTP call; it is not in the
// repository. It decodes nothing: every value method returns the same neutral value, whatever its
// argument, and every guard returns without effect. Only the classes and members the files call.

public static class asenlwkn { public static void xjymlyup() { } }
public static class bfkvywca { public static void jzcvxmto() { } }
public static class bfzadbbw { public static void pmuvqymh() { } }
public static class bierjiom { public static void etjektzc() { } }
public static class bzwfvvas { public static void gxeppdbh() { } }
public static class colnlsrh { public static void gfhbxpkt() { } }
public static class Cos01Guard { public static void Check() { } }
public static class Cos02Guard { public static void Check() { } }
public static class Cos03Guard { public static void Check() { } }
public static class Cos04Guard { public static void Check() { } }
public static class Cos05Guard { public static void Check() { } }
public static class dwzavpza { public static void cvzuxiym() { } }
public static class Emb01Guard { public static void Check() { } }
public static class ervvqrhr { public static void tzsjstfa() { } }
public static class Eti01Guard { public static void Check() { } }
public static class ewewuqlf { public static void cnxzyapn() { } }
public static class ExpandGuard { public static void Check() { } }
public static class fcpldvkb { public static void iecqgrjy() { } }
public static class fhkgossg { public static void xywofsft() { } }
public static class fsncsthp { public static void bsdcffxq() { } }
public static class Gen09Guard { public static void Check() { } }
public static class Gen14Guard { public static void Check() { } }
public static class Gen24Guard { public static void Check() { } }
public static class Gen27Guard { public static void Check() { } }
public static class gwgereiu { public static void uqyfyofv() { } }
public static class hgngsmos { public static void rohxxtuo() { } }
public static class hhkgrfxm { public static void snqkfhmd() { } }
public static class igfcneta { public static void bmatvqkr() { } }
public static class Ing23Guard { public static void Check() { } }
public static class jjeatuca { public static void knqazxfg() { } }
public static class jnutvmse { public static void ikjjwcjk() { } }
public static class jouhnlmx { public static void hgnwnwbc() { } }
public static class kthffemu { public static void utkihzsq() { } }
public static class Menu50004Guard { public static void Check() { } }
public static class Menu50026Guard { public static void Check() { } }
public static class mnsqskcp { public static void hfrwkmur() { } }
public static class nuhjyceq { public static void pgjyfoae() { } }
public static class oducoadc { public static void vcphatcy() { } }
public static class ojehtyez { public static void bibyiegn() { } }
public static class ozuyhneg { public static void splvaexh() { } }
public static class refygndz { public static void nfwocukz() { } }
public static class rjfrcwff { public static void jdalkrdg() { } }
public static class RuntimeGuard01 { public static void Check() { } }
public static class RuntimeGuard02 { public static void Check() { } }
public static class RuntimeGuard03 { public static void Check() { } }
public static class RuntimeGuard04 { public static void Check() { } }
public static class RuntimeGuard05 { public static void Check() { } }
public static class RuntimeGuard06 { public static void Check() { } }
public static class RuntimeGuard07 { public static void Check() { } }
public static class RuntimeGuard08 { public static void Check() { } }
public static class RuntimeGuard09 { public static void Check() { } }
public static class RuntimeGuard10 { public static void Check() { } }
public static class RuntimeGuard11 { public static void Check() { } }
public static class RuntimeGuard12 { public static void Check() { } }
public static class RuntimeGuard13 { public static void Check() { } }
public static class RuntimeGuard14 { public static void Check() { } }
public static class RuntimeGuard15 { public static void Check() { } }
public static class RuntimeGuard16 { public static void Check() { } }
public static class RuntimeGuard17 { public static void Check() { } }
public static class RuntimeGuard18 { public static void Check() { } }
public static class RuntimeGuard19 { public static void Check() { } }
public static class RuntimeGuard20 { public static void Check() { } }
public static class RuntimeGuard21 { public static void Check() { } }
public static class RuntimeGuard22 { public static void Check() { } }
public static class RuntimeGuard23 { public static void Check() { } }
public static class RuntimeGuard24 { public static void Check() { } }
public static class RuntimeGuard25 { public static void Check() { } }
public static class RuntimeGuard26 { public static void Check() { } }
public static class RuntimeGuard27 { public static void Check() { } }
public static class RuntimeGuard28 { public static void Check() { } }
public static class RuntimeGuard29 { public static void Check() { } }
public static class RuntimeGuard30 { public static void Check() { } }
public static class RuntimeGuard31 { public static void Check() { } }
public static class RuntimeGuard32 { public static void Check() { } }
public static class RuntimeGuard33 { public static void Check() { } }
public static class RuntimeGuard34 { public static void Check() { } }
public static class RuntimeGuard35 { public static void Check() { } }
public static class RuntimeGuard36 { public static void Check() { } }
public static class RuntimeGuard37 { public static void Check() { } }
public static class RuntimeGuard38 { public static void Check() { } }
public static class RuntimeGuard39 { public static void Check() { } }
public static class sougfycn { public static void mqzxboer() { } }
public static class szkftlbj { public static void sshcsjhz() { } }
public static class tkgtntyf { public static void tnccclcf() { } }
public static class Uti02Guard { public static void Check() { } }
public static class Uti02LegacyGuard { public static void Check() { } }
public static class vlpvdajc { public static void modbivff() { } }
public static class wzljtkug { public static void ztqvjdnu() { } }
public static class yjibpfgf { public static void ruasuihc() { } }
public static class yxvbxylg { public static void cuyylmkr() { } }
public static class zhpprjij { public static void qogkiewf() { } }
public static class zousipkd { public static void eczmeema() { } }

// The licence test ClsFuncionesTK.Revisa_Ocupacion and FrmEmb01's Agregar run first. The licence it
// tests can't be had here, so the stand-in always refuses: the test throws, as a failed licence test
// stops the job.
public static class TrueobqlLibras
{
    public static void PruebaDeLicencia() { throw new System.UnauthorizedAccessException("Licencia no disponible."); }
}

// FrmGen08's layout calls it before it reads its hidden values (NumeroNN.Valor).
public static class Inicializacion { public static void Iniciar() { } }

// FrmApt01's layout starts the runtime before it reads its hidden values.
public static class RuntimeCheck { public static void Initialize() { } }
