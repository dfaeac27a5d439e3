/*
 * Drives the setup page FrmComercial through its buttons and checks three things: the message
 * boxes it shows, what it writes to the registry and to the .ini file beside its assembly, and
 * whether the saved connection really opens. Each test runs on its own STA thread through EnHilo,
 * builds a filled-in page with Pagina, and clicks through Clic, which collects and closes message
 * boxes as they appear. The constructor and Dispose both delete the product key under both
 * registry views, so every test starts and ends without it.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;
using Inicializacion;
using Xunit;

namespace CsTests
{
    /// <summary>
    /// 003's setup page FrmComercial in a real window under Xvfb, against the SQL Server stand-in
    /// (SQLSERVER_INSTANCE, login sa/Prueba.01 as test.sh starts it), on a machine where the key is absent.
    /// </summary>
    public class InicializacionTests : IDisposable
    {
        private const string Clave = @"SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION";
        private const string Clave64 = @"SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION";
        private static readonly string Instancia = Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE") ?? "127.0.0.1,14330";
        private const string Usuario = "sa";
        private const string Contraseña = "Prueba.01";

        public InicializacionTests()
        {
            // Clearing before each test as well as after keeps a key left by an aborted run from
            // changing what the page reads.
            Dispose();
            // xUnit makes a new instance per test, but this static keeps its value, and
            // LupaListsTheDatabasesOfTheServer sets it.
            FrmPrincipal.sTipo = null;
        }

        public void Dispose()
        {
            // The false argument makes a missing key no error, so cleanup passes on a machine
            // without it.
            Registry.LocalMachine.DeleteSubKeyTree(Clave, false);
            Registry.LocalMachine.DeleteSubKeyTree(Clave64, false);
        }

        /// <summary>Runs the test on a UI thread of its own, as the program runs the page (STA).</summary>
        private static void EnHilo(Action prueba)
        {
            Exception error = null;
            var hilo = new Thread(() =>
            {
                // An exception does not cross threads by itself; it is kept here and rethrown on
                // the test thread below.
                try { prueba(); }
                catch (Exception e) { error = e; }
            });
            hilo.SetApartmentState(ApartmentState.STA);
            hilo.Start();
            hilo.Join();
            // Capture rethrows with the original stack trace, so xUnit reports the assertion where
            // it failed.
            if (error != null) ExceptionDispatchInfo.Capture(error).Throw();
        }

        private static T Ctl<T>(Form frm, string nombre) where T : Control
        {
            // Searches nested containers too; a missing name throws IndexOutOfRangeException
            // instead of returning null.
            return (T)frm.Controls.Find(nombre, true)[0];
        }

        private static FrmComercial Pagina(string contraseña)
        {
            var frm = new FrmComercial();
            frm.Show();
            Ctl<ComboBox>(frm, "cmbInstancia").Text = Instancia;
            Ctl<TextBox>(frm, "txtUsuario").Text = Usuario;
            Ctl<MaskedTextBox>(frm, "mskContraseña").Text = contraseña;
            return frm;
        }

        /// <summary>Clicks the button and answers each message box it shows; returns their texts.</summary>
        private static List<string> Clic(Form frm, string boton)
        {
            var textos = new List<string>();
            // PerformClick does not return until its handler ends, and a message box inside the
            // handler runs a modal loop that still pumps this timer. Each tick can therefore find
            // and dismiss the open box; without the timer the click would block forever.
            var timer = new System.Windows.Forms.Timer { Interval = 50 };
            timer.Tick += (s, e) =>
            {
                foreach (Form caja in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
                {
                    // Mono's MessageBoxForm keeps its text in this private field; the texts are
                    // gathered in the order the boxes appeared.
                    textos.Add((string)caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(caja));
                    caja.Close();
                }
            };
            timer.Start();
            Ctl<Button>(frm, boton).PerformClick();
            // Disposed only after the click returns, so a box shown at any point of the handler is
            // caught.
            timer.Dispose();
            return textos;
        }

        [Fact]
        public void TestDeConexionEnablesSiguienteOnlyWithGoodCredentials()
        {
            EnHilo(() =>
            {
                using (var frm = Pagina(Contraseña))
                {
                    Assert.Equal(new[] { "La conexión ocurrió de forma satisfactoria" }, Clic(frm, "Button3"));
                    Assert.True(Ctl<Button>(frm, "Button1").Enabled);
                }
                using (var frm = Pagina(Contraseña + "x"))
                {
                    Assert.Equal(new[] { "Error al intentar la Conexión" }, Clic(frm, "Button3"));
                    Assert.False(Ctl<Button>(frm, "Button1").Enabled);
                }
            });
        }

        [Fact]
        public void SiguienteSavesTheConnectionThat001Opens()
        {
            EnHilo(() =>
            {
                // No using block here: a successful Siguiente closes and disposes the page itself,
                // which the next assertion checks.
                var frm = Pagina(Contraseña);
                Assert.Equal(new[] { "La conexión ocurrió de forma satisfactoria" }, Clic(frm, "Button3"));
                Assert.Equal(new[] { "El proceso concluyó de forma satisfactoria" }, Clic(frm, "Button1"));
                Assert.True(frm.IsDisposed);

                // 001's start reads the key (RegistroAdminPaq.get_informacion_Produccion, the password
                // decrypted) and opens the connection that OdbConnection.CreaConnection builds from it.
                Assert.Equal(1, new COMERCIAL.RegistroAdminPaq().get_informacion_Produccion());
                // OdbConnection is reached by name, and its static fields hold what
                // get_informacion_Produccion loaded from the key.
                Type odb = typeof(COMERCIAL.RegistroAdminPaq).Assembly.GetType("COMERCIAL.OdbConnection");
                Assert.Equal(Instancia, odb.GetField("sInstancia").GetValue(null));
                Assert.Equal(Usuario, odb.GetField("sUsuario").GetValue(null));
                Assert.Equal(Contraseña, odb.GetField("sPassword").GetValue(null));
                Assert.Equal("CompacWAdmin", odb.GetField("sBaseDatos").GetValue(null));
                // Builds the connection for the saved database; opening it proves the decrypted
                // password matches the one typed in.
                odb.GetMethod("CreaConnection").Invoke(null, new[] { odb.GetField("sBaseDatos").GetValue(null), "LORLEREL I COMERCIAL" });
                using (var con = (System.Data.SqlClient.SqlConnection)odb.GetProperty("getConnectionSQL").GetValue(null))
                {
                    con.Open();
                }
                Assert.Contains("Instancia=" + Instancia, File.ReadAllLines(Path.ChangeExtension(typeof(FrmComercial).Assembly.Location, ".ini")));
            });
        }

        [Fact]
        public void LupaListsTheDatabasesOfTheServer()
        {
            EnHilo(() =>
            {
                FrmPrincipal.sTipo = "LORLEREL I COMERCIAL";
                using (var frm = Pagina(Contraseña))
                {
                    // An empty list means the search raised no message box, so an error from the
                    // server would fail here.
                    Assert.Empty(Clic(frm, "btnBuca"));
                    ComboBox cmbDB = Ctl<ComboBox>(frm, "cmbDB");
                    Assert.Contains("CompacWAdmin", cmbDB.Items.Cast<string>());
                    // The page selects the first database it lists.
                    Assert.Equal(cmbDB.Items[0], cmbDB.Text);
                }
            });
        }

        [Fact]
        public void CancelarRemovesTheKey()
        {
            EnHilo(() =>
            {
                // The value carries a trailing space, so the check below shows that the page trims
                // what it reads from the key.
                Registry.LocalMachine.CreateSubKey(Clave).SetValue("NOMBRESERVIDOR", "servidor ");
                var frm = Pagina(Contraseña);
                Assert.Equal("servidor", Ctl<TextBox>(frm, "txtIP").Text);
                Clic(frm, "Button2");
                Assert.True(frm.IsDisposed);
                // Cancelar must leave no key behind, not even one that existed before the page
                // opened.
                Assert.Null(Registry.LocalMachine.OpenSubKey(Clave));
            });
        }

        [Fact]
        public void SiguienteWithAnEmptyFieldSavesNothing()
        {
            EnHilo(() =>
            {
                using (var frm = Pagina(Contraseña))
                {
                    Assert.Equal(new[] { "La conexión ocurrió de forma satisfactoria" }, Clic(frm, "Button3"));
                    Ctl<TextBox>(frm, "txtUsuario").Text = "";
                    Assert.Equal(new[] { "Faltan datos por introducir" }, Clic(frm, "Button1"));
                    Assert.False(frm.IsDisposed);
                    // GetValue is called on the key directly, so the key must exist by now, but
                    // the empty field stops Siguiente from writing Usuario.
                    Assert.Null(Registry.LocalMachine.OpenSubKey(Clave).GetValue("Usuario"));
                }
            });
        }
    }
}
