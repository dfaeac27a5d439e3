/*
 * Runs as a Windows service that hosts the ServicioPRINOVIO WCF service through a single
 * ServiceHost field. The service control manager drives it: OnStart opens the host built in the
 * constructor, OnPause closes it, and OnContinue replaces it with a new host and opens that one.
 * OnStop closes whichever host is current. Each transition is echoed to the console and written to
 * the Windows event log through WriteToEventLog.
 */
using System;
using System.ServiceProcess;
using System.Diagnostics;
using System.ServiceModel;
using ServidorPRINOVIO;

namespace ServicioElrorex
{
    public partial class Service1 : ServiceBase
    {
        /// <summary>
        /// Shared by all lifecycle methods; because OnContinue swaps in a new instance, the others
        /// act on the latest one.
        /// </summary>
        ServiceHost hospedaje;
        public Service1()
        {
            InitializeComponent();
            // Only built here, not opened; listening starts in OnStart.
            hospedaje = new ServiceHost(typeof(ServicioPRINOVIO));
        }

        protected override void OnStart(string[] args)
        {
            try
            {
                hospedaje.Open();
                Console.WriteLine("El servicio elrorex esta en ejecucion...");
                WriteToEventLog("El servicio elrorex esta en ejecucion. ", EventLogEntryType.SuccessAudit);
                Console.ReadLine();
            }
            catch (CommunicationException CE)
            {
                Console.WriteLine("Ocurrio una exepcion: {0}", CE.Message);
                WriteToEventLog("Ocurrio una exepcion: " + CE.Message, EventLogEntryType.Error);
                if (Environment.UserInteractive)
                    Console.ReadKey();
                // After a communication failure, Abort drops the host at once instead of
                // attempting a graceful close.
                hospedaje.Abort();
            }
            catch (Exception CE){
                // Any other exception is only logged, and the host is left in whatever state Open
                // reached.
                WriteToEventLog("Ocurrio una exepcion: " + CE.Message, EventLogEntryType.Error);
            }
            
        }

        protected override void OnContinue()
        {
            try
            {
                // A fresh host is needed because OnPause closed the previous one, and a closed WCF
                // communication object cannot be opened again.
                hospedaje = new ServiceHost(typeof(ServicioPRINOVIO));
                hospedaje.Open();
                Console.WriteLine("El servicio elrorex esta en ejecucion...");
                WriteToEventLog("El servicio elrorex esta en ejecucion otra vez... ", EventLogEntryType.SuccessAudit);
                Console.ReadLine();
            }
            catch (CommunicationException CE)
            {
                Console.WriteLine("Ocurrio una exepcion: {0}", CE.Message);
                WriteToEventLog("Ocurrio una exepcion: " + CE.Message, EventLogEntryType.Error);
                if (Environment.UserInteractive)
                    Console.ReadKey();
                hospedaje.Abort();
            }
            catch (Exception CE)
            {
                WriteToEventLog("Ocurrio una exepcion: " + CE.Message, EventLogEntryType.Error);
            }
            // Reached after either catch as well, since neither of them rethrows.
            base.OnContinue();
        }

        protected override void OnPause()
        {
            WriteToEventLog("Se ha pausado el servicio Elrorex", EventLogEntryType.Warning);
            Console.WriteLine("Se ha detenido el servicio Elrorex...");
            // Closing stops the endpoints; this closed host is replaced on the next Continue.
            hospedaje.Close();
            base.OnPause();
        }

        protected override void OnStop()
        {
            WriteToEventLog("Se ha detenido el servicio Elrorex", EventLogEntryType.Warning);
            Console.WriteLine("Se ha detenido el servicio Elrorex...");
            hospedaje.Close();
            
        }

        private void WriteToEventLog(string message, EventLogEntryType type)
        {
            string source = "Servidor de Velocidad PRINOVIO";
            string log = "Aplicación";
            // Creating an event source needs administrative rights and registers it under the
            // given log; once the source exists, later calls skip this step.
            if (!EventLog.SourceExists(source))
            {
                EventLog.CreateEventSource(source, log);
            }

            // Each listed type is written as itself, so SuccessAudit from OnStart stays
            // SuccessAudit; any other value, such as an undefined cast, falls back to Information.
            switch (type)
            {
                case EventLogEntryType.Information:
                    EventLog.WriteEntry(source, message, EventLogEntryType.Information);
                    break;
                case EventLogEntryType.Error:
                    EventLog.WriteEntry(source, message, EventLogEntryType.Error);
                    break;
                case EventLogEntryType.Warning:
                    EventLog.WriteEntry(source, message, EventLogEntryType.Warning);
                    break;
                case EventLogEntryType.FailureAudit:
                    EventLog.WriteEntry(source, message, EventLogEntryType.FailureAudit);
                    break;
                case EventLogEntryType.SuccessAudit:
                    EventLog.WriteEntry(source, message, EventLogEntryType.SuccessAudit);
                    break;
                default:
                    EventLog.WriteEntry(source, message, EventLogEntryType.Information);
                    break;
            }
        }
    }
}
