/*
 * Tests that start the service host in-process through a subclass exposing its lifecycle handlers,
 * then call it over basic HTTP with the generated client. Each call is expected to fail with a
 * typed service fault whose message carries the SQL text the service built. Each test starts the
 * host first and stops it in a finally block, even when an assertion fails.
 */
using System;
using System.IO;
using System.ServiceModel;
using COMERCIAL;
using ServicioElrorex;
using Xunit;

namespace CsTests
{
    /// <summary>
    /// The PRINOVIO service started in-process by its Windows-service host (004, with its App.config)
    /// and called through 001's own proxy, built as CLSdevuelveDts builds it.
    /// </summary>
    public class PrinovioServiceTests
    {
        /// <summary>
        /// Derives from the service so the tests can call its lifecycle handlers directly.
        /// </summary>
        class Host : Service1
        {
            public void Start() { OnStart(new string[0]); }
            public void Pause() { OnPause(); }
            public void Continue() { OnContinue(); }
            public void Stop() { OnStop(); }
        }

        static ServicioPRINOVIOClient Client()
        {
            var binding = new BasicHttpBinding();
            // Raises the reply limit from the binding's 65536-byte default to int.MaxValue, so
            // large replies are not rejected.
            binding.MaxReceivedMessageSize = 2147483647;
            return new ServicioPRINOVIOClient(binding, new EndpointAddress("http://127.0.0.1:9870/Servicios/ServicioPRINOVIO"));
        }

        static string Fault(Func<ServicioPRINOVIOClient, object> call)
        {
            var client = Client();
            var ex = Assert.Throws<FaultException<COMERCIAL.ServidorPRINOVIO.ErrorPRINOVIO>>(() => call(client));
            // Abort tears the client down without a graceful close once the fault has been caught.
            client.Abort();
            return ex.Detail.Mensaje;
        }

        [Fact]
        public void AQueryComesBackAsTheServiceFaultAndTheHostGoesOnServing()
        {
            // An empty reader makes any console read in the host code return null at once instead
            // of waiting.
            Console.SetIn(new StringReader(""));
            var host = new Host();
            host.Start();
            try
            {
                string mensaje = Fault(c => c.DevuelveDTS(@"\\127.0.0.1\Empresa", "CCODIGOP01", "MGW10005", "WHERE CIDPRODU01 = 1"));
                // Field, table and filter are joined into one statement: "CCODIGOP01", "MGW10005"
                // and the WHERE text give "SELECT CCODIGOP01 From MGW10005 WHERE CIDPRODU01 = 1".
                Assert.Contains(@"Cadena: \\127.0.0.1\Empresa Sql: SELECT CCODIGOP01 From MGW10005 WHERE CIDPRODU01 = 1", mensaje);

                mensaje = Fault(c => c.Operacion(@"\\127.0.0.1\Empresa", "DELETE FROM MGW10005"));
                Assert.Contains("Sql: DELETE FROM MGW10005", mensaje);

                // Forces collection and finalizers to run before the next call, which must still
                // be answered.
                GC.Collect();
                GC.WaitForPendingFinalizers();
                Assert.Contains("Sql: SELECT * From MGW10008", Fault(c => c.DevuelveDTS(@"\\127.0.0.1\Empresa", "*", "MGW10008", "")));
            }
            finally
            {
                host.Stop();
            }
        }

        [Fact]
        public void PauseClosesTheHostAndContinueOpensANewOne()
        {
            Console.SetIn(new StringReader(""));
            var host = new Host();
            host.Start();
            try
            {
                host.Pause();
                var client = Client();
                // While paused nothing listens at the address, so the call finds no endpoint.
                Assert.Throws<EndpointNotFoundException>(() => client.DevuelveDTS(@"\\127.0.0.1\Empresa", "*", "MGW10005", ""));
                client.Abort();

                host.Continue();
                Assert.Contains("MGW10005", Fault(c => c.DevuelveDTS(@"\\127.0.0.1\Empresa", "*", "MGW10005", "")));
            }
            finally
            {
                host.Stop();
            }
        }
    }
}
