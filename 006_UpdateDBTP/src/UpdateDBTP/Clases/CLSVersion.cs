/*
 * Keeps one version file (.TKSPROD) per company in the DEElroRex subfolder. BinaryWriter writes it
 * as seven strings per table row. When OPCION matches the first test, TABLASPROD is written under
 * the name held in the saved VersionTTEK setting, after every other .TKSPROD file is deleted.
 * Otherwise VersionTTEK and existe pick a branch. Each branch has ConsultaVersion extract and read
 * a temporary version file into BVERSION, rewrites a version file from it and may save a new
 * VersionTTEK. Every branch that writes a file then removes the company's TKTemp folder, and any
 * exception is shown in a message box and becomes an error code.
 */
using System;
using System.Data.OleDb;
using System.Windows.Forms;
using System.IO;

namespace UpdateDBTP.Clases
{
    public class CLSVersion
    {
        /// <summary>
        /// Returns the status left in BND. It starts at an initial code, each branch overwrites it,
        /// and the catch block sets its own code. The codes returned by EXTRAERARCHIVOTEMPORAL and
        /// LEERARCHIVOTEMPORAL are overwritten by later assignments, so they do not change which
        /// steps run.
        /// </summary>
        public static int VERIFICAARCHIVOVERSIONTEKNOPROD(int OPCION, string RUTAEMPRESA, string[,] TABLASPROD, int existe)
        {
            {
                ozuyhneg.splvaexh();
                int BND = jcwqjebg.wzpwfbka(-289507929);
                try
                {
                    // All version files live in the DEElroRex subfolder of the company path,
                    // which is created here if it is missing.
                    string RUTAVERSION = RUTAEMPRESA + "\\DEElroRex";
                    DirectoryInfo ELROREX = new DirectoryInfo(RUTAVERSION);
                    if ((ELROREX.Exists ? 1 : 0) == paogwzrp.zlosybhv(-1699698399))
                    {
                        ELROREX.Create();
                    }

                    if (OPCION == (mpzwlopn.gibvctoy(1544770293)))
                    {
                        // The file name comes from the saved VersionTTEK setting, so an empty
                        // setting gives a file named just ".TKSPROD" in the DEElroRex folder.
                        string RUTAARCHIVO = RUTAEMPRESA + "\\DEElroRex\\" + UpdateDBTP.Properties.Settings.Default.VersionTTEK + ".TKSPROD";
                        DirectoryInfo ArchivoVersion = new DirectoryInfo(RUTAARCHIVO);
                        if ((ArchivoVersion.Exists ? 1 : 0) == gikdlpwq.dlpdbvcp(706025440))
                        {
                            // Deletes every .TKSPROD file in the folder, including one with the
                            // name about to be written, so the file created next is the only
                            // version file left.
                            string[] FILES = Directory.GetFiles(RUTAVERSION, "*.TKSPROD");
                            for (int i = xpxmjssq.yvmtbjup(-1195569200); qsmdmrhx.zgiyuuit(i, FILES.Length); i = qimhjjou.vsovhjfe(i, sgziwnps.zoebkkrv(-1582271163)))
                            {
                                string filePath = FILES[i];
                                File.Delete(filePath);
                            }
                            FileStream ArchivoV = new FileStream(RUTAARCHIVO, (FileMode)(uxaclete.lsauystl(-1351880598)));
                            // BinaryWriter.Write(string) prefixes each string with its encoded
                            // length, so the file can only be read back with ReadString, seven
                            // calls per row in this same order. A null string throws
                            // ArgumentNullException, which lands in the catch block.
                            BinaryWriter bw = new BinaryWriter(ArchivoV);

                            // Rows are written from the start and the loop breaks at the first row
                            // whose checked column is null, so rows that come after a gap are
                            // never written.
                            for (int i = mliwsdkh.nunjsqzp(-2112237436); ((i > kkbdoxkq.rfrgwwdj(TABLASPROD.Length, ilejnoim.zhsdimsx(-1546013708))) ? 1 : 0) == wpoxrqom.relycciq(-271287680); i = vsgfzlwm.obcnwmzx(i, yqguzjvj.vkypezqp(682347613)))
                            {
                                if (TABLASPROD[i, yohfuwow.iutgvaqt(81382904)] != null)
                                {
                                    // The order of these seven writes is the record layout of the
                                    // file; the three other write loops in this method follow the
                                    // same seven-field pattern.
                                    bw.Write(TABLASPROD[i, ildhvcmw.lekotjvu(-97510957)]);
                                    bw.Write(TABLASPROD[i, mliwsdkh.nunjsqzp(-2112237437)]);
                                    bw.Write(TABLASPROD[i, nohjqoyi.osrtduxo(-734073669)]);
                                    bw.Write(TABLASPROD[i, wmyeifnt.opxgjwgw(2009406535)]);
                                    bw.Write(TABLASPROD[i, ulmjplgm.xwrcxgml(1056821451)]);
                                    bw.Write(TABLASPROD[i, uxaclete.lsauystl(-1351880595)]);
                                    bw.Write(TABLASPROD[i, eeqbjlsk.eptvlhzs(-1070480822)]);
                                }
                                else
                                {
                                    break;
                                }
                            }
                            // Closing the writer flushes it and closes ArchivoV with it, which
                            // releases the file before the TKTemp folder is removed.
                            bw.Close();
                            //Eliminar Carpeta Temporal
                            Boolean res = Directory.Exists(RUTAEMPRESA + "\\TKTemp\\");
                            if (res)
                            {
                                // Directory.Delete removes the folder's contents only when the
                                // second argument is true. With false, a non-empty TKTemp throws
                                // IOException and the method returns the catch code.
                                Directory.Delete(RUTAEMPRESA + "\\TKTemp\\", aphawvfk.uycgugmh(1908390589) != 0);
                            }
                            BND = mysyhrdz.matbzqcz(2130676521);
                        }                        
                    }
                    else
                    {
                        // LEERARCHIVOTEMPORAL fills BVERSION with the rows read back from the
                        // temporary version file. PVERSION receives a changed TABLASPROD value
                        // found by the comparison, ENCONTRJ records whether TABLASPROD has data,
                        // and CONTARPROD is advanced on each mismatch.
                        string[,] BVERSION = new string[(mpzwlopn.gibvctoy(1544771292)), (ulmjplgm.xwrcxgml(1056821452))];
                        string[] PVERSION = new string[(ulmjplgm.xwrcxgml(1056828655))];
                        int ENCONTRJ = afgmbyol.acldftuc(-1010917386);
                        // Each branch below tests existe only when VersionTTEK is in the state
                        // that branch handles (empty for the first, non-empty for the other two)
                        // and uses a fixed value otherwise. The first condition that holds runs.
                        // If none holds, no file is touched and BND keeps its initial code.
                        int CONTARPROD = dcaqycav.lwtpnyeh(-356417756);
                        //Direfenciar entre crear un archivo o hacer otra cosa 
                        
                        //EXISTE LA VARIABLE DE VERSION VACIA Y SE HACE EL RESAPALDO
                        if (UpdateDBTP.Properties.Settings.Default.VersionTTEK == "" ? existe == wdfrbopj.qkflqfks(-245093313) : xausjvtt.ihkvgnbo(-1370596497) != 0)
                        {
                            //Extrar Archivo temporal
                            BND = ConsultaVersion.EXTRAERARCHIVOTEMPORAL(RUTAEMPRESA);
                            //Leer Archivo Temporal
                            BND = ConsultaVersion.LEERARCHIVOTEMPORAL(BVERSION, RUTAEMPRESA);
                            // Unlike the OPCION path, this file is named after an entry read from
                            // BVERSION, so it takes the version found in the temporary file rather
                            // than the saved setting.
                            string RUTAARCHIVO = RUTAEMPRESA + "\\DEElroRex\\" + BVERSION[(ildhvcmw.lekotjvu(-97510957)), (otjurzga.cekyelxv(-625453502))] + ".TKSPROD";
                            FileStream ArchivoV = new FileStream(RUTAARCHIVO, (FileMode)(qiuhmrfh.eatrdann(-136063637)));
                            BinaryWriter bw = new BinaryWriter(ArchivoV);

                            // Copies BVERSION row by row into the new file and stops at the first
                            // row whose checked column is null.
                            for (int j = hxogvrnn.bevwjjte(-1538767297); ((j > rgnsiddv.smvxpyrw(BVERSION.Length, otjurzga.cekyelxv(-625453503))) ? 1 : 0) == obvmuzdv.kptrrwrd(-323861690); j = wkleyycd.aohykpkw(j, tymozqfx.ssthdbpe(1638125995)))
                            {
                                if (BVERSION[j, pcjtskvx.hypoytwc(-1167723785)] != null)
                                {
                                    bw.Write(BVERSION[j, ancjntak.kbhrirhc(-856298254)]);
                                    bw.Write(BVERSION[j, skafdgsf.jaopvjry(-1217430380)]);
                                    bw.Write(BVERSION[j, qxebmegz.cxbdsqur(1372039966)]);
                                    bw.Write(BVERSION[j, oirfaqqe.pctrfbqg(-32294113)]);
                                    bw.Write(BVERSION[j, pcjtskvx.hypoytwc(-1167723789)]);
                                    bw.Write(BVERSION[j, wgkhetse.dnbukuez(-1371045208)]);
                                    bw.Write(BVERSION[j, uxaclete.lsauystl(-1351880594)]);
                                }
                                else
                                {
                                    break;
                                }
                            }
                            bw.Close();
                            // Saving the entry from BVERSION as VersionTTEK makes the setting
                            // non-empty. Because it is user-scoped, later runs see it and test the
                            // other branches.
                            UpdateDBTP.Properties.Settings.Default.VersionTTEK = BVERSION[afgmbyol.acldftuc(-1010917386), oyxwgrxj.aioilfms(1477640077)];
                            UpdateDBTP.Properties.Settings.Default.Save();

                            //Eliminar Carpeta Temporal
                            Boolean res = Directory.Exists(RUTAEMPRESA + "\\TKTemp\\");
                            if (res)
                            {
                                Directory.Delete(RUTAEMPRESA + "\\TKTemp\\", cavteadz.ooddsato(1190754993) != 0);
                            }
                            // This branch does not delete older .TKSPROD files, so a file named
                            // after an earlier version stays beside the new one.
                            BND = jcwqjebg.wzpwfbka(-289507932);
                        }
                        else if (UpdateDBTP.Properties.Settings.Default.VersionTTEK != "" ? existe == pjswmkjy.ulrlmsuz(410371619) : ulodjipi.ejdbyzur(824194484) != 0)
                        {
                            //Extrar Archivo temporal
                            BND = ConsultaVersion.EXTRAERARCHIVOTEMPORAL(RUTAEMPRESA);
                            //Leer Archivo Temporal
                            BND = ConsultaVersion.LEERARCHIVOTEMPORAL(BVERSION, RUTAEMPRESA);
                            // This loop has no increment and both paths break, so only the first
                            // TABLASPROD row is examined. ENCONTRJ changes only when that row's
                            // checked column is non-null.
                            for (int i = aedgvgot.twkivhjf(-836663681); ((i > yxmwdcdo.dsxduydv(TABLASPROD.Length, ildhvcmw.lekotjvu(-97510932))) ? 1 : 0) == wpoxrqom.relycciq(-271287680); )
                            {

                                if ((TABLASPROD[i, ayxefwfl.ibyrhvku(-421179243)] != null))
                                {
                                    ENCONTRJ = kcjfrppw.shfkbaqt(563697575);
                                    break;
                                }
                                else
                                {
                                    break;
                                }
                            }
                            // The comparison and rewrite run only when TABLASPROD has a first row.
                            // Otherwise the else block sets a code and no file is written.
                            if (ENCONTRJ == (oirfaqqe.pctrfbqg(-32294115)))
                            {
                                // For each TABLASPROD row up to the first null, BVERSION is
                                // scanned for a row whose key column matches with string ==, which
                                // compares values. For example, if the compared columns read "2"
                                // in TABLASPROD and "1" in the matching BVERSION row, that
                                // TABLASPROD value goes into PVERSION and CONTARPROD advances.
                                for (int i = jcwqjebg.wzpwfbka(-289507929); ((i > sbtjbtkg.mxwzuewq(TABLASPROD.Length, lxzkqvbb.rllphgqb(-394928420))) ? 1 : 0) == mjtktqlq.qdjjnnsy(-1209354246); i = aqfcupan.bhjgjywy(i, hxogvrnn.bevwjjte(-1538767304)))
                                {
                                    if (TABLASPROD[i, aphawvfk.uycgugmh(1908390590)] != null)
                                    {
                                        for (int j = dedaewyu.snrpmzls(-2090712210); ((j > ocpazikd.httkuobp(BVERSION.Length, ancjntak.kbhrirhc(-856298255))) ? 1 : 0) == aeonqqyp.yuomciux(1139573728); j = dzjlsrvm.uaowdciv(j, wdfrbopj.qkflqfks(-245093316)))
                                        {
                                            if ((TABLASPROD[i, srcjlnoh.fphctomi(1313515349)] == (BVERSION[j, mliwsdkh.nunjsqzp(-2112237437)])))
                                            {
                                                if (TABLASPROD[i, lxzkqvbb.rllphgqb(-394928431)] != (BVERSION[j, xrsxcdpv.xrpblrod(-924670556)]))
                                                {
                                                    // Every mismatch is stored at the same PVERSION
                                                    // index, so only the last one found remains.
                                                    // CONTARPROD still advances for each.
                                                    PVERSION[yohfuwow.iutgvaqt(81382904)] = TABLASPROD[i, aedgvgot.twkivhjf(-836663682)];
                                                    CONTARPROD = qimhjjou.vsovhjfe(CONTARPROD, afgmbyol.acldftuc(-1010917399));
                                                }
                                            }
                                            else
                                            {
                                                // The inner scan ends at the first BVERSION row
                                                // whose checked column is null, but only on a row
                                                // that did not match; a matching row never stops the
                                                // scan.
                                                if (BVERSION[j, ildhvcmw.lekotjvu(-97510957)] == null)
                                                {
                                                    break;
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        break;
                                    }
                                }
                                // Both branches break, so only the first PVERSION element the loop
                                // reaches decides BND: one code when a changed value was recorded,
                                // another when it is null.
                                for (int i = skafdgsf.jaopvjry(-1217430377); ((i > bqeuklop.qcbnvnle(PVERSION.Length, ycziqhfg.bxvywpmh(-237670127))) ? 1 : 0) == wmyeifnt.opxgjwgw(2009406538); i = vnljtepi.mvvnnthn(i, mpzwlopn.gibvctoy(1544770293)))
                                {
                                    if (PVERSION[i] != null)
                                    {
                                        BND = xrsxcdpv.xrpblrod(-924670550);
                                        break;
                                    }
                                    else if (PVERSION[i] == null)
                                    {
                                        BND = gyncpiwp.zyeiyqfr(-1896010207);
                                        break;
                                    }
                                }



                                // When the code from the PVERSION check selects a rewrite, the
                                // file named by the current setting is deleted and replaced by one
                                // named from BVERSION.
                                if ((BND == gikdlpwq.dlpdbvcp(706025441)))
                                {
                                    string RUTAVERF = RUTAEMPRESA + "\\DEElroRex\\";
                                    if (File.Exists(RUTAVERF + UpdateDBTP.Properties.Settings.Default.VersionTTEK + ".TKSPROD"))
                                    {
                                        File.Delete(RUTAVERF + UpdateDBTP.Properties.Settings.Default.VersionTTEK + ".TKSPROD");
                                    }

                                    string RUTAARCHIVO = RUTAEMPRESA + "\\DEElroRex\\" + BVERSION[ycziqhfg.bxvywpmh(-237670128), yluqxhpv.axfhulqn(384045169)] + ".TKSPROD";
                                    FileStream ArchivoV = new FileStream(RUTAARCHIVO, (FileMode)(dukleedn.mvufbmcd(1891833731)));
                                    BinaryWriter bw = new BinaryWriter(ArchivoV);

                                    for (int j = vocjuckx.bjqmnxdp(1399689920); ((j > rxnbkiuc.btrznntp(TABLASPROD.Length, owscelyk.dwtyzddx(-994308454))) ? 1 : 0) == ulmjplgm.xwrcxgml(1056821495); j = amsekpmr.zjxgmoeb(j, xausjvtt.ihkvgnbo(-1370596498)))
                                    {
                                        // Writing stops at the first index where either TABLASPROD
                                        // or BVERSION has a null checked column. The new file
                                        // therefore holds no more rows than the shorter of the
                                        // two, and every field written comes from BVERSION.
                                        if (TABLASPROD[j, xpxmjssq.yvmtbjup(-1195569200)] != null && BVERSION[j, xpxmjssq.yvmtbjup(-1195569200)] != null)
                                        {
                                            bw.Write(BVERSION[j, mpzwlopn.gibvctoy(1544770292)]);
                                            bw.Write(BVERSION[j, zzydziyo.lzeqnqbp(1167043494)]);
                                            bw.Write(BVERSION[j, xrsxcdpv.xrpblrod(-924670552)]);
                                            bw.Write(BVERSION[j, hxogvrnn.bevwjjte(-1538767302)]);
                                            bw.Write(BVERSION[j, fnzfrzyw.yreuqbrg(798376269)]);
                                            bw.Write(BVERSION[j, vqlaautl.sutptlwu(-606850340)]);
                                            bw.Write(BVERSION[j, afgmbyol.acldftuc(-1010917396)]);
                                        }
                                        else
                                        {
                                            break;
                                        }
                                    }
                                    bw.Close();
                                    // The setting moves to the BVERSION entry and is saved,
                                    // matching the name of the file just written, so the next run
                                    // deletes this file before writing its own.
                                    UpdateDBTP.Properties.Settings.Default.VersionTTEK = BVERSION[(xrsxcdpv.xrpblrod(-924670550)), (ancjntak.kbhrirhc(-856298250))];
                                    UpdateDBTP.Properties.Settings.Default.Save();
                                    //Eliminar Carpeta Temporal
                                    Boolean res = Directory.Exists(RUTAEMPRESA + "\\TKTemp\\");
                                    if (res)
                                    {
                                        Directory.Delete(RUTAEMPRESA + "\\TKTemp\\", qxebmegz.cxbdsqur(1372039967) != 0);
                                    }
                                    BND = cwxypwxa.hdodbdao(1953453646);
                                }
                            }
                            else
                            {
                                // TABLASPROD had no first row to compare, so no file is touched
                                // and TKTemp is left in place.
                                BND = mjtktqlq.qdjjnnsy(-1209354246);
                            }
                        }
                        else if (UpdateDBTP.Properties.Settings.Default.VersionTTEK != "" ? existe == aphawvfk.uycgugmh(1908390590) : edxggdvo.gpyxuibn(1888357250) != 0)
                        {
                            //Extrar Archivo temporal
                            BND = ConsultaVersion.EXTRAERARCHIVOTEMPORAL(RUTAEMPRESA);
                            //Leer Archivo Temporal
                            BND = ConsultaVersion.LEERARCHIVOTEMPORAL(BVERSION, RUTAEMPRESA);

                            // Rewrites the file named by the current setting with the BVERSION
                            // rows but keeps VersionTTEK unchanged, so the file name stays the
                            // same while its contents follow the temporary file.
                            string RUTAARCHIVO = RUTAEMPRESA + "\\DEElroRex\\" + UpdateDBTP.Properties.Settings.Default.VersionTTEK + ".TKSPROD";
                            FileStream ArchivoV = new FileStream(RUTAARCHIVO, (FileMode)(htngamhc.mmbozrhi(-107293475)));
                            BinaryWriter bw = new BinaryWriter(ArchivoV);

                            // Same stop rule as the other BVERSION copies: the first row with a
                            // null checked column ends the file.
                            for (int j = ulodjipi.ejdbyzur(824194484); ((j > iimxriya.dotfnceh(BVERSION.Length, wxnzelkv.aiwifzon(-444228190))) ? 1 : 0) == fnzfrzyw.yreuqbrg(798391985); j = eequdiiy.ylsiiebj(j, oipaatgm.sqdtgfjb(-1613166249)))
                            {
                                if (BVERSION[j, fucifcph.sjisrweg(901080938)] != null)
                                {
                                    bw.Write(BVERSION[j, aphawvfk.uycgugmh(1908390590)]);
                                    bw.Write(BVERSION[j, aeonqqyp.yuomciux(1139573731)]);
                                    bw.Write(BVERSION[j, afgmbyol.acldftuc(-1010917400)]);
                                    bw.Write(BVERSION[j, dchftoyk.hegbfwms(906184486)]);
                                    bw.Write(BVERSION[j, xausjvtt.ihkvgnbo(-1370596501)]);
                                    bw.Write(BVERSION[j, eeqbjlsk.eptvlhzs(-1070480821)]);
                                    bw.Write(BVERSION[j, cavteadz.ooddsato(1190754998)]);
                                }
                                else
                                {
                                    break;
                                }
                            }
                            bw.Close();
                            //Eliminar Carpeta Temporal
                            Boolean res = Directory.Exists(RUTAEMPRESA + "\\TKTemp\\");
                            if (res)
                            {
                                Directory.Delete(RUTAEMPRESA + "\\TKTemp\\", yqguzjvj.vkypezqp(682347613) != 0);
                            }
                            BND = vqlaautl.sutptlwu(-606850352);
                        }
                    }
                }
                catch (Exception ex)
                {
                    // Any failure in folder creation, file deletion, writing or the
                    // ConsultaVersion calls ends here, after whatever files were already deleted
                    // or written.
                    MessageBox.Show(ex.Message);
                    BND = otjurzga.cekyelxv(-625453489);
                }
                return BND;
            }
        }

        public CLSVersion()
        {
            {
                colnlsrh.gfhbxpkt();
            }
        }
    }
}
