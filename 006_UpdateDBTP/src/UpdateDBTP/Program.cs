/*
 * Starts the Windows Forms application: it enables visual styles, sets the default text rendering
 * and runs FrmCng03 as the main form until it closes.
 */
using System;
using System.Windows.Forms;

namespace UpdateDBTP
{
    static class Program
    {
        /// <summary>
        /// Punto de entrada principal para la aplicación.
        /// </summary>
        [STAThread]
        static void Main()
        {
            {
                hgngsmos.rohxxtuo();
                Application.EnableVisualStyles();
                // This call must come before any window is created, or it throws
                // InvalidOperationException, so it stays ahead of Application.Run.
                Application.SetCompatibleTextRenderingDefault(nrxlerie.tckktdzn(1683280614) != 0);
                Application.Run(new FrmCng03());
            }
        }
    }
}
