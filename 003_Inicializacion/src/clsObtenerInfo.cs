/*
 * Copies every value of one registry key under HKEY_LOCAL_MACHINE into an INI-style file named
 * after the program's assembly, as a single section of name=value lines. creaArchivo looks first
 * under the Wow6432Node branch, where 64-bit Windows keeps keys of 32-bit programs, then directly
 * under SOFTWARE, and writes nothing when neither key exists.
 */
using System;
using System.IO;
using Microsoft.Win32;

namespace Inicializacion
{
    // Obtains the connection that the setup saved in the registry and writes it to Inicializacion.ini beside the program.
    public class clsObtenerInfo
    {
        public void creaArchivo()
        {
            RegistryKey infogral = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION");
            if (infogral == null)
            {
                infogral = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION");
            }
            if (infogral != null)
            {
                // The file sits beside the assembly with only the extension changed, for example
                // Inicializacion.exe gives Inicializacion.ini, and an existing file is
                // overwritten.
                using (StreamWriter archivo = new StreamWriter(Path.ChangeExtension(typeof(clsObtenerInfo).Assembly.Location, ".ini")))
                {
                    archivo.WriteLine("[LORLEREL I PRODUCCION]");
                    foreach (string sNombre in infogral.GetValueNames())
                    {
                        archivo.WriteLine(sNombre + "=" + infogral.GetValue(sNombre));
                    }
                }
                infogral.Close();
            }
        }
    }
}
