// Stand-in for the protection runtime that 001_COMERCIAL and 006_UpdateDBTP call; it is not in the
// repository. It decodes nothing: every value method returns the same neutral value, whatever its
// argument, and every guard returns without effect. Only the classes and members the files call.

public static class aedgvgot { public static int twkivhjf(int value) { return Neutral.Value; } }
public static class aeonqqyp { public static int yuomciux(int value) { return Neutral.Value; } }
public static class afgmbyol { public static int acldftuc(int value) { return Neutral.Value; } }
public static class amsekpmr { public static int zjxgmoeb(int left, int right) { return Neutral.Value; } }
public static class ancjntak { public static int kbhrirhc(int value) { return Neutral.Value; } }
public static class aphawvfk { public static int uycgugmh(int value) { return Neutral.Value; } }
public static class aqfcupan { public static int bhjgjywy(int left, int right) { return Neutral.Value; } }
public static class ayxefwfl { public static int ibyrhvku(int value) { return Neutral.Value; } }
public static class bgnfzils { public static int imntigja(int value) { return Neutral.Value; } }
public static class bimbpzja { public static int klkbovdn(int value) { return Neutral.Value; } }
public static class bqeuklop { public static int qcbnvnle(int left, int right) { return Neutral.Value; } }
public static class cavteadz { public static int ooddsato(int value) { return Neutral.Value; } }
public static class chvjdlzo { public static int glwevefv(int value) { return Neutral.Value; } }
public static class ctluylri { public static int ahdafbqh(int value) { return Neutral.Value; } }
public static class cwxypwxa { public static int hdodbdao(int value) { return Neutral.Value; } }
public static class czuvtmhd { public static bool txnbulqi(int left, int right) { return false; } }
public static class dcaqycav { public static int lwtpnyeh(int value) { return Neutral.Value; } }
public static class dchftoyk { public static int hegbfwms(int value) { return Neutral.Value; } }
public static class dedaewyu { public static int snrpmzls(int value) { return Neutral.Value; } }
public static class dukleedn { public static int mvufbmcd(int value) { return Neutral.Value; } }
public static class dzjlsrvm { public static int uaowdciv(int left, int right) { return Neutral.Value; } }
public static class edxggdvo { public static int gpyxuibn(int value) { return Neutral.Value; } }
public static class eeevnglp { public static int qlncsmjn(int value) { return Neutral.Value; } }
public static class eeqbjlsk { public static int eptvlhzs(int value) { return Neutral.Value; } }
public static class eequdiiy { public static int ylsiiebj(int left, int right) { return Neutral.Value; } }
public static class ejfiewph { public static int tfglxifi(int value) { return Neutral.Value; } }
public static class fhyztvjf { public static int ftdvapxj(int value) { return Neutral.Value; } }
public static class fnzfrzyw { public static int yreuqbrg(int value) { return Neutral.Value; } }
public static class fucifcph { public static int sjisrweg(int value) { return Neutral.Value; } }
public static class gikdlpwq { public static int dlpdbvcp(int value) { return Neutral.Value; } }
public static class grtdnbvz { public static int tgqnvpns(int value) { return Neutral.Value; } }
public static class gyncpiwp { public static int zyeiyqfr(int value) { return Neutral.Value; } }
public static class htngamhc { public static int mmbozrhi(int value) { return Neutral.Value; } }
public static class htzohitr { public static int fnxgeshl(int value) { return Neutral.Value; } }
public static class hxogvrnn { public static int bevwjjte(int value) { return Neutral.Value; } }
public static class iimxriya { public static int dotfnceh(int left, int right) { return Neutral.Value; } }
public static class ildhvcmw { public static int lekotjvu(int value) { return Neutral.Value; } }
public static class ilejnoim { public static int zhsdimsx(int value) { return Neutral.Value; } }
public static class jcwqjebg { public static int wzpwfbka(int value) { return Neutral.Value; } }
public static class jmptcpdw { public static int plknkrqu(int value) { return Neutral.Value; } }
public static class kcjfrppw { public static int shfkbaqt(int value) { return Neutral.Value; } }
public static class kkbdoxkq { public static int rfrgwwdj(int left, int right) { return Neutral.Value; } }
public static class lgleoxgm { public static int zzfxprcz(int value) { return Neutral.Value; } }
public static class lmbfrcvg { public static int wzffliti(int value) { return Neutral.Value; } }
public static class lxzkqvbb { public static int rllphgqb(int value) { return Neutral.Value; } }
public static class mdoyxbeu { public static int difuxznp(int value) { return Neutral.Value; } }
public static class mdrjqrrl { public static int ymyilcro(int value) { return Neutral.Value; } }
public static class mjtktqlq { public static int qdjjnnsy(int value) { return Neutral.Value; } }
public static class mliwsdkh { public static int nunjsqzp(int value) { return Neutral.Value; } }
public static class mpzwlopn { public static int gibvctoy(int value) { return Neutral.Value; } }
public static class mysyhrdz { public static int matbzqcz(int value) { return Neutral.Value; } }
public static class nohjqoyi { public static int osrtduxo(int value) { return Neutral.Value; } }
public static class nrxlerie { public static int tckktdzn(int value) { return Neutral.Value; } }
public static class obvmuzdv { public static int kptrrwrd(int value) { return Neutral.Value; } }
public static class ocpazikd { public static int httkuobp(int left, int right) { return Neutral.Value; } }
public static class oimomdzr { public static int ujtlqqip(int value) { return Neutral.Value; } }
public static class oipaatgm { public static int sqdtgfjb(int value) { return Neutral.Value; } }
public static class oirfaqqe { public static int pctrfbqg(int value) { return Neutral.Value; } }
public static class ojzbimzk { public static int gdtnltki(int value) { return Neutral.Value; } }
public static class otjurzga { public static int cekyelxv(int value) { return Neutral.Value; } }
public static class owscelyk { public static int dwtyzddx(int value) { return Neutral.Value; } }
public static class oyxwgrxj { public static int aioilfms(int value) { return Neutral.Value; } }
public static class paogwzrp { public static int zlosybhv(int value) { return Neutral.Value; } }
public static class pcjtskvx { public static int hypoytwc(int value) { return Neutral.Value; } }
public static class pjswmkjy { public static int ulrlmsuz(int value) { return Neutral.Value; } }
public static class qdqztapi { public static int xvskbzug(int value) { return Neutral.Value; } }
public static class qimhjjou { public static int vsovhjfe(int left, int right) { return Neutral.Value; } }
public static class qiuhmrfh { public static int eatrdann(int value) { return Neutral.Value; } }
public static class qsmdmrhx { public static bool zgiyuuit(int left, int right) { return false; } }
public static class qvulqxfm { public static int todhmjmk(int value) { return Neutral.Value; } }
public static class qxebmegz { public static int cxbdsqur(int value) { return Neutral.Value; } }
public static class qzultemr { public static int tfdrgwnd(int value) { return Neutral.Value; } }
public static class rfxgojvt { public static int imesbzwg(int value) { return Neutral.Value; } }
public static class rgnsiddv { public static int smvxpyrw(int left, int right) { return Neutral.Value; } }
public static class rlmdwweo { public static int lozkltfj(int value) { return Neutral.Value; } }
public static class rwknxqvx { public static int kjjftger(int value) { return Neutral.Value; } }
public static class rxnbkiuc { public static int btrznntp(int left, int right) { return Neutral.Value; } }
public static class sbchsqdu { public static int sbtdztic(int value) { return Neutral.Value; } }
public static class sbtjbtkg { public static int mxwzuewq(int left, int right) { return Neutral.Value; } }
public static class sgtxqkze { public static int chqyuzvt(int value) { return Neutral.Value; } }
public static class sgziwnps { public static int zoebkkrv(int value) { return Neutral.Value; } }
public static class skafdgsf { public static int jaopvjry(int value) { return Neutral.Value; } }
public static class socjyljs { public static int jwhyhtcs(int value) { return Neutral.Value; } }
public static class srcjlnoh { public static int fphctomi(int value) { return Neutral.Value; } }
public static class tbqwejuu { public static bool vozlrxrh(int left, int right) { return false; } }
public static class tumbmemy { public static int dgrigcqu(int value) { return Neutral.Value; } }
public static class twvwoygg { public static int asvzfkyz(int value) { return Neutral.Value; } }
public static class tymozqfx { public static int ssthdbpe(int value) { return Neutral.Value; } }
public static class ulkezwwz { public static int taxjplxz(int value) { return Neutral.Value; } }
public static class ulmjplgm { public static int xwrcxgml(int value) { return Neutral.Value; } }
public static class ulodjipi { public static int ejdbyzur(int value) { return Neutral.Value; } }
public static class uxaclete { public static int lsauystl(int value) { return Neutral.Value; } }
public static class vnljtepi { public static int mvvnnthn(int left, int right) { return Neutral.Value; } }
public static class vocjuckx { public static int bjqmnxdp(int value) { return Neutral.Value; } }
public static class vqlaautl { public static int sutptlwu(int value) { return Neutral.Value; } }
public static class vsgfzlwm { public static int obcnwmzx(int left, int right) { return Neutral.Value; } }
public static class wdfrbopj { public static int qkflqfks(int value) { return Neutral.Value; } }
public static class wgkhetse { public static int dnbukuez(int value) { return Neutral.Value; } }
public static class wkleyycd { public static int aohykpkw(int left, int right) { return Neutral.Value; } }
public static class wmyeifnt { public static int opxgjwgw(int value) { return Neutral.Value; } }
public static class wpoxrqom { public static int relycciq(int value) { return Neutral.Value; } }
public static class wxnzelkv { public static int aiwifzon(int value) { return Neutral.Value; } }
public static class wzwbiqhn { public static int sfelgrqe(int value) { return Neutral.Value; } }
public static class xausjvtt { public static int ihkvgnbo(int value) { return Neutral.Value; } }
public static class xcgckazk { public static int ghljsdmq(int value) { return Neutral.Value; } }
public static class xdcxxdzj { public static int syvlqokm(int value) { return Neutral.Value; } }
public static class xelyoyqa { public static int yhdmwfba(int value) { return Neutral.Value; } }
public static class xpxmjssq { public static int yvmtbjup(int value) { return Neutral.Value; } }
public static class xrsxcdpv { public static int xrpblrod(int value) { return Neutral.Value; } }
public static class ycziqhfg { public static int bxvywpmh(int value) { return Neutral.Value; } }
public static class yluqxhpv { public static int axfhulqn(int value) { return Neutral.Value; } }
public static class yohfuwow { public static int iutgvaqt(int value) { return Neutral.Value; } }
public static class yqguzjvj { public static int vkypezqp(int value) { return Neutral.Value; } }
public static class yxmwdcdo { public static int dsxduydv(int left, int right) { return Neutral.Value; } }
public static class zeynacwt { public static int ndjenyla(int value) { return Neutral.Value; } }
public static class zikuripi { public static int hshynuhk(int value) { return Neutral.Value; } }
public static class zizdrgpo { public static int uiyikdvh(int value) { return Neutral.Value; } }
public static class zpvkwzyh { public static int xhtktbnl(int value) { return Neutral.Value; } }
public static class zzydziyo { public static int lzeqnqbp(int value) { return Neutral.Value; } }
