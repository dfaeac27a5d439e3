using System;
using System.IO;
using System.Windows.Forms;
using UpdateDBTP.Clases;
using UpdateDBTP.Properties;

namespace UpdateDBTP
{
    /// <summary>
    /// The update program's main form. Ruta is the company data folder, set by the caller before the
    /// form is shown or typed in; Actualizar runs the update for it one step at a time and leaves the
    /// outcome in BAND: 1 when every step ended well, 2 when one failed, 0 before a run.
    /// </summary>
    public partial class FrmCng03 : Form
    {
        public static int BAND = 0;

        public string Ruta { get; set; }

        public FrmCng03()
        {
            InitializeComponent();
        }

        private void FrmCng03_Load(object sender, EventArgs e)
        {
            txtRuta.Text = Ruta;
        }

        private void btnActualizar_Click(object sender, EventArgs e)
        {
            Ruta = txtRuta.Text;
            btnActualizar.Enabled = false;
            BAND = ACTUALIZAR() ? 1 : 2;
            btnActualizar.Enabled = true;
        }

        private void btnSalir_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Reads the tables of this version from the embedded archive, adds the template tables to
        /// the company's backup list, brings each table's structure and default records to the
        /// template's, and records the version in the company folder. Stops at the first step that
        /// fails.
        /// </summary>
        private bool ACTUALIZAR()
        {
            string[,] TABLAS = new string[500, 7];
            string[] TABLASTEKNOPROD = new string[500];
            int BND = 0;
            foreach (PictureBox ESTADO in new PictureBox[] { pbEstado1, pbEstado2, pbEstado3, pbEstado4, pbEstado5 })
            {
                ESTADO.Image = null;
            }

            INICIAPASO(pbEstado1);
            BND = ConsultaVersion.EXTRAERARCHIVOTEMPORAL(Ruta);
            if (PASO(pbEstado1, BND == 1 && ConsultaVersion.LEERARCHIVOTEMPORAL(TABLAS, Ruta) == 3) == false)
            {
                return false;
            }
            if (ConsultaVersion.REVISARARREGLOS(TABLAS) == 6)
            {
                INICIAPASO(pbEstado2);
                ConsultaVersion.OBTENERNOMBREARCHIVOS(TABLASTEKNOPROD, Ruta, "");
                if (PASO(pbEstado2, ConsultaVersion.RESPALDATABLASTEKNOPROD(TABLASTEKNOPROD, Ruta) != 10) == false)
                {
                    return false;
                }
                INICIAPASO(pbEstado3);
                BND = ConsultaVersion.VERIFICARESTRUCTURA(Ruta, TABLAS, TABLASTEKNOPROD);
                if (PASO(pbEstado3, BND != 13 && BND != 17 && BND != 18 && BND != 22) == false)
                {
                    return false;
                }
                INICIAPASO(pbEstado4);
                // The template folder beside the company, built as VERIFICARESTRUCTURA builds it.
                string RUTAPREDETERMINADA = "\\" + Ruta.Substring(1, Ruta.LastIndexOf("\\")) + "Predeterminada\\PRINOVIO";
                BND = ConsultaVersion.ACTUALIZARREGISTROS(Ruta, RUTAPREDETERMINADA, TABLAS);
                if (PASO(pbEstado4, BND != 25 && BND != 26) == false)
                {
                    return false;
                }
            }
            else
            {
                // The archive names no table: there is no structure or record to bring over.
                PASO(pbEstado2, true);
                PASO(pbEstado3, true);
                PASO(pbEstado4, true);
            }
            INICIAPASO(pbEstado5);
            // The option is the one CLSVersion writes a fresh version file with, from the rows just
            // applied; it also removes TKTemp.
            CLSVersion.VERIFICAARCHIVOVERSIONTEKNOPROD(mpzwlopn.gibvctoy(1544770293), Ruta, TABLAS, 1);
            return PASO(pbEstado5, Directory.Exists(Ruta + "\\DEElroRex") && Directory.GetFiles(Ruta + "\\DEElroRex", "*.TKSPROD").Length > 0);
        }

        private void INICIAPASO(PictureBox ESTADO)
        {
            ESTADO.Image = Resources.loading;
            ESTADO.Refresh();
        }

        private bool PASO(PictureBox ESTADO, bool CORRECTO)
        {
            ESTADO.Image = CORRECTO ? Resources.ok1 : Resources.serror;
            ESTADO.Refresh();
            return CORRECTO;
        }
    }
}
