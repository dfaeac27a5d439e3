using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using com.cyvafen.api;
using UpdateDBTP;
using UpdateDBTP.Clases;
using Xunit;

namespace CsTests
{
    /// <summary>
    /// 006, the database-update program, as 001 uses it: the version job and the update form for a
    /// company folder, and the licence client. A message box the code shows is closed once it opens.
    /// </summary>
    public class UpdateDBTPTests
    {
        static string Empresa()
        {
            string ruta = Path.Combine(Path.GetTempPath(), "UpdateDBTP-" + Guid.NewGuid().ToString("N"), "Empresas", "Emp1");
            Directory.CreateDirectory(ruta);
            return ruta;
        }

        /// <summary>Runs the action with a timer that closes every message box it finds open.</summary>
        static void SinMensajes(Action accion)
        {
            using (var timer = new Timer { Interval = 100 })
            {
                timer.Tick += (s, e) =>
                {
                    foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
                        f.Close();
                };
                timer.Start();
                accion();
            }
        }

        [Fact]
        public void TheVersionJobWritesTheArchiveIntoTheCompanyFolderAndReadsItBack()
        {
            string ruta = Empresa();
            int bnd = 0;
            SinMensajes(() => bnd = CLSVersion.VERIFICAARCHIVOVERSIONTEKNOPROD(0, ruta, new string[10, 7], 0));

            // The archive goes to the company's TKTemp folder and is read back (3 is the reader's
            // code); the stand-in's hidden values end the job there, before a .TKSPROD is written.
            Assert.Equal(3, bnd);
            Assert.Equal(0, new FileInfo(ruta + "/TKTemp/ VersionPRINOVIO.prinovio").Length);
            Directory.Delete(Path.GetDirectoryName(Path.GetDirectoryName(ruta)), true);
        }

        [Fact]
        public void TheFormRunsTheUpdateForTheCompanyPathAndLeavesBandAs001ReadsIt()
        {
            string ruta = Empresa();
            FrmCng03.BAND = 0;
            var forma = new FrmCng03();
            forma.Ruta = ruta;
            forma.Shown += (s, e) =>
            {
                forma.Controls.Find("btnActualizar", true).OfType<Button>().Single().PerformClick();
                forma.Close();
            };
            SinMensajes(() => forma.ShowDialog());

            Assert.Equal(ruta, forma.Controls.Find("txtRuta", true).Single().Text);
            Assert.True(File.Exists(ruta + "/TKTemp/ VersionPRINOVIO.prinovio"));
            // 1 once the version is recorded in DEElroRex; here the hidden values stop CLSVersion
            // before it writes, and the form reports that step as failed.
            bool registrada = Directory.Exists(ruta + "/DEElroRex") && Directory.GetFiles(ruta + "/DEElroRex", "*.TKSPROD").Length > 0;
            Assert.Equal(registrada ? 1 : 2, FrmCng03.BAND);
            Directory.Delete(Path.GetDirectoryName(Path.GetDirectoryName(ruta)), true);
        }

        [Fact]
        public void TheLicenceClientRefusesWithoutItsNativeLibrary()
        {
            var api = new CShellApi();
            string serie;
            Assert.NotEqual(0, api.querySerial(out serie));
            Assert.Equal("", serie);
            Assert.NotEqual(0, api.showActivationWizard());
        }
    }
}
