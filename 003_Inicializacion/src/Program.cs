/*
 * Entry point: runs FrmPrincipal as the main form, so closing it ends the program.
 */
using System;
using System.Windows.Forms;

namespace Inicializacion
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new FrmPrincipal());
        }
    }
}
