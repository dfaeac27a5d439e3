// Stand-in for the protection runtime that 001_COMERCIAL and 006_UpdateDBTP call; it is not in the
// repository. It decodes nothing: every value method returns the same neutral value (Neutral, in
// Values.cs: 1, valid for each type the callers ask for), whatever its argument, and every guard
// returns without effect. Only the classes and members the files call.

public static class aedgvgot { public static Neutral twkivhjf(int value) { return Neutral.Value; } }
public static class aeonqqyp { public static Neutral yuomciux(int value) { return Neutral.Value; } }
public static class afgmbyol { public static Neutral acldftuc(int value) { return Neutral.Value; } }
public static class amsekpmr { public static Neutral zjxgmoeb(int left, int right) { return Neutral.Value; } }
public static class ancjntak { public static Neutral kbhrirhc(int value) { return Neutral.Value; } }
public static class aphawvfk { public static Neutral uycgugmh(int value) { return Neutral.Value; } }
public static class aqfcupan { public static Neutral bhjgjywy(int left, int right) { return Neutral.Value; } }
public static class ayxefwfl { public static Neutral ibyrhvku(int value) { return Neutral.Value; } }
public static class bgnfzils { public static Neutral imntigja(int value) { return Neutral.Value; } }
public static class bimbpzja { public static Neutral klkbovdn(int value) { return Neutral.Value; } }
public static class bqeuklop { public static Neutral qcbnvnle(int left, int right) { return Neutral.Value; } }
public static class cavteadz { public static Neutral ooddsato(int value) { return Neutral.Value; } }
public static class chvjdlzo { public static Neutral glwevefv(int value) { return Neutral.Value; } }
public static class ctluylri { public static Neutral ahdafbqh(int value) { return Neutral.Value; } }
public static class cwxypwxa { public static Neutral hdodbdao(int value) { return Neutral.Value; } }
public static class czuvtmhd { public static bool txnbulqi(int left, int right) { return false; } }
public static class dcaqycav { public static Neutral lwtpnyeh(int value) { return Neutral.Value; } }
public static class dchftoyk { public static Neutral hegbfwms(int value) { return Neutral.Value; } }
public static class dedaewyu { public static Neutral snrpmzls(int value) { return Neutral.Value; } }
public static class dukleedn { public static Neutral mvufbmcd(int value) { return Neutral.Value; } }
public static class dzjlsrvm { public static Neutral uaowdciv(int left, int right) { return Neutral.Value; } }
public static class edxggdvo { public static Neutral gpyxuibn(int value) { return Neutral.Value; } }
public static class eeevnglp { public static Neutral qlncsmjn(int value) { return Neutral.Value; } }
public static class eeqbjlsk { public static Neutral eptvlhzs(int value) { return Neutral.Value; } }
public static class eequdiiy { public static Neutral ylsiiebj(int left, int right) { return Neutral.Value; } }
public static class ejfiewph { public static Neutral tfglxifi(int value) { return Neutral.Value; } }
public static class fhyztvjf { public static Neutral ftdvapxj(int value) { return Neutral.Value; } }
public static class fnzfrzyw { public static Neutral yreuqbrg(int value) { return Neutral.Value; } }
public static class fucifcph { public static Neutral sjisrweg(int value) { return Neutral.Value; } }
public static class gikdlpwq { public static Neutral dlpdbvcp(int value) { return Neutral.Value; } }
public static class grtdnbvz { public static Neutral tgqnvpns(int value) { return Neutral.Value; } }
public static class gyncpiwp { public static Neutral zyeiyqfr(int value) { return Neutral.Value; } }
public static class htngamhc { public static Neutral mmbozrhi(int value) { return Neutral.Value; } }
public static class htzohitr { public static Neutral fnxgeshl(int value) { return Neutral.Value; } }
public static class hxogvrnn { public static Neutral bevwjjte(int value) { return Neutral.Value; } }
public static class iimxriya { public static Neutral dotfnceh(int left, int right) { return Neutral.Value; } }
public static class ildhvcmw { public static Neutral lekotjvu(int value) { return Neutral.Value; } }
public static class ilejnoim { public static Neutral zhsdimsx(int value) { return Neutral.Value; } }
public static class jcwqjebg { public static Neutral wzpwfbka(int value) { return Neutral.Value; } }
public static class jmptcpdw { public static Neutral plknkrqu(int value) { return Neutral.Value; } }
public static class kcjfrppw { public static Neutral shfkbaqt(int value) { return Neutral.Value; } }
public static class kkbdoxkq { public static Neutral rfrgwwdj(int left, int right) { return Neutral.Value; } }
public static class lgleoxgm { public static Neutral zzfxprcz(int value) { return Neutral.Value; } }
public static class lmbfrcvg { public static Neutral wzffliti(int value) { return Neutral.Value; } }
public static class lxzkqvbb { public static Neutral rllphgqb(int value) { return Neutral.Value; } }
public static class mdoyxbeu { public static Neutral difuxznp(int value) { return Neutral.Value; } }
public static class mdrjqrrl { public static Neutral ymyilcro(int value) { return Neutral.Value; } }
public static class mjtktqlq { public static Neutral qdjjnnsy(int value) { return Neutral.Value; } }
public static class mliwsdkh { public static Neutral nunjsqzp(int value) { return Neutral.Value; } }
public static class mpzwlopn { public static Neutral gibvctoy(int value) { return Neutral.Value; } }
public static class mysyhrdz { public static Neutral matbzqcz(int value) { return Neutral.Value; } }
public static class nohjqoyi { public static Neutral osrtduxo(int value) { return Neutral.Value; } }
public static class nrxlerie { public static Neutral tckktdzn(int value) { return Neutral.Value; } }
public static class obvmuzdv { public static Neutral kptrrwrd(int value) { return Neutral.Value; } }
public static class ocpazikd { public static Neutral httkuobp(int left, int right) { return Neutral.Value; } }
public static class oimomdzr { public static Neutral ujtlqqip(int value) { return Neutral.Value; } }
public static class oipaatgm { public static Neutral sqdtgfjb(int value) { return Neutral.Value; } }
public static class oirfaqqe { public static Neutral pctrfbqg(int value) { return Neutral.Value; } }
public static class ojzbimzk { public static Neutral gdtnltki(int value) { return Neutral.Value; } }
public static class otjurzga { public static Neutral cekyelxv(int value) { return Neutral.Value; } }
public static class owscelyk { public static Neutral dwtyzddx(int value) { return Neutral.Value; } }
public static class oyxwgrxj { public static Neutral aioilfms(int value) { return Neutral.Value; } }
public static class paogwzrp { public static Neutral zlosybhv(int value) { return Neutral.Value; } }
public static class pcjtskvx { public static Neutral hypoytwc(int value) { return Neutral.Value; } }
public static class pjswmkjy { public static Neutral ulrlmsuz(int value) { return Neutral.Value; } }
public static class qdqztapi { public static Neutral xvskbzug(int value) { return Neutral.Value; } }
public static class qimhjjou { public static Neutral vsovhjfe(int left, int right) { return Neutral.Value; } }
public static class qiuhmrfh { public static Neutral eatrdann(int value) { return Neutral.Value; } }
public static class qsmdmrhx { public static bool zgiyuuit(int left, int right) { return false; } }
public static class qvulqxfm { public static Neutral todhmjmk(int value) { return Neutral.Value; } }
public static class qxebmegz { public static Neutral cxbdsqur(int value) { return Neutral.Value; } }
public static class qzultemr { public static Neutral tfdrgwnd(int value) { return Neutral.Value; } }
public static class rfxgojvt { public static Neutral imesbzwg(int value) { return Neutral.Value; } }
public static class rgnsiddv { public static Neutral smvxpyrw(int left, int right) { return Neutral.Value; } }
public static class rlmdwweo { public static Neutral lozkltfj(int value) { return Neutral.Value; } }
public static class rwknxqvx { public static Neutral kjjftger(int value) { return Neutral.Value; } }
public static class rxnbkiuc { public static Neutral btrznntp(int left, int right) { return Neutral.Value; } }
public static class sbchsqdu { public static Neutral sbtdztic(int value) { return Neutral.Value; } }
public static class sbtjbtkg { public static Neutral mxwzuewq(int left, int right) { return Neutral.Value; } }
public static class sgtxqkze { public static Neutral chqyuzvt(int value) { return Neutral.Value; } }
public static class sgziwnps { public static Neutral zoebkkrv(int value) { return Neutral.Value; } }
public static class skafdgsf { public static Neutral jaopvjry(int value) { return Neutral.Value; } }
public static class socjyljs { public static Neutral jwhyhtcs(int value) { return Neutral.Value; } }
public static class srcjlnoh { public static Neutral fphctomi(int value) { return Neutral.Value; } }
public static class tbqwejuu { public static bool vozlrxrh(int left, int right) { return false; } }
public static class tumbmemy { public static Neutral dgrigcqu(int value) { return Neutral.Value; } }
public static class twvwoygg { public static Neutral asvzfkyz(int value) { return Neutral.Value; } }
public static class tymozqfx { public static Neutral ssthdbpe(int value) { return Neutral.Value; } }
public static class ulkezwwz { public static Neutral taxjplxz(int value) { return Neutral.Value; } }
public static class ulmjplgm { public static Neutral xwrcxgml(int value) { return Neutral.Value; } }
public static class ulodjipi { public static Neutral ejdbyzur(int value) { return Neutral.Value; } }
public static class uxaclete { public static Neutral lsauystl(int value) { return Neutral.Value; } }
public static class vnljtepi { public static Neutral mvvnnthn(int left, int right) { return Neutral.Value; } }
public static class vocjuckx { public static Neutral bjqmnxdp(int value) { return Neutral.Value; } }
public static class vqlaautl { public static Neutral sutptlwu(int value) { return Neutral.Value; } }
public static class vsgfzlwm { public static Neutral obcnwmzx(int left, int right) { return Neutral.Value; } }
public static class wdfrbopj { public static Neutral qkflqfks(int value) { return Neutral.Value; } }
public static class wgkhetse { public static Neutral dnbukuez(int value) { return Neutral.Value; } }
public static class wkleyycd { public static Neutral aohykpkw(int left, int right) { return Neutral.Value; } }
public static class wmyeifnt { public static Neutral opxgjwgw(int value) { return Neutral.Value; } }
public static class wpoxrqom { public static Neutral relycciq(int value) { return Neutral.Value; } }
public static class wxnzelkv { public static Neutral aiwifzon(int value) { return Neutral.Value; } }
public static class wzwbiqhn { public static Neutral sfelgrqe(int value) { return Neutral.Value; } }
public static class xausjvtt { public static Neutral ihkvgnbo(int value) { return Neutral.Value; } }
public static class xcgckazk { public static Neutral ghljsdmq(int value) { return Neutral.Value; } }
public static class xdcxxdzj { public static Neutral syvlqokm(int value) { return Neutral.Value; } }
public static class xelyoyqa { public static Neutral yhdmwfba(int value) { return Neutral.Value; } }
public static class xpxmjssq { public static Neutral yvmtbjup(int value) { return Neutral.Value; } }
public static class xrsxcdpv { public static Neutral xrpblrod(int value) { return Neutral.Value; } }
public static class ycziqhfg { public static Neutral bxvywpmh(int value) { return Neutral.Value; } }
public static class yluqxhpv { public static Neutral axfhulqn(int value) { return Neutral.Value; } }
public static class yohfuwow { public static Neutral iutgvaqt(int value) { return Neutral.Value; } }
public static class yqguzjvj { public static Neutral vkypezqp(int value) { return Neutral.Value; } }
public static class yxmwdcdo { public static Neutral dsxduydv(int left, int right) { return Neutral.Value; } }
public static class zeynacwt { public static Neutral ndjenyla(int value) { return Neutral.Value; } }
public static class zikuripi { public static Neutral hshynuhk(int value) { return Neutral.Value; } }
public static class zizdrgpo { public static Neutral uiyikdvh(int value) { return Neutral.Value; } }
public static class zpvkwzyh { public static Neutral xhtktbnl(int value) { return Neutral.Value; } }
public static class zzydziyo { public static Neutral lzeqnqbp(int value) { return Neutral.Value; } }
