using System;
using System.Data.OleDb;
using System.Data;
using System.Windows.Forms;

namespace UpdateDBTP.Clases
{
    /// <summary>
    /// Runs single statements against a FoxPro data folder through the Visual FoxPro OLE DB
    /// provider.
    /// </summary>
    class CLSEstructuraTabla
    {
        static OleDbConnection OLEDBC;
        static OleDbDataAdapter ODAComando;
        static OleDbCommand dataCommand;
        static DataTable cols;

        //---------------------------------------//-----------------------------------------\\
        //                        AGREGAR REGISTROS                                          \\
        //---------------------------------------//-----------------------------------------\\
        public static int AGREGAREGISTROS(string QUERY, string RUTADATOS)
        {
            {
                igfcneta.bmatvqkr();
                try
                {
                    // RUTADATOS is the data folder the provider opens as its data source; the
                    // share mode is fixed in this connection string.
                    OLEDBC = new OleDbConnection("Provider=VFPOLEDB.1;Data Source=" + RUTADATOS + ";Mode=Share Deny Read; BackGroundFetch=Yes");
                    OLEDBC.Open();
                    dataCommand = new OleDbCommand(QUERY, OLEDBC);
                    dataCommand.ExecuteNonQuery();
                    OLEDBC.Close();
                    BND = xpxmjssq.yvmtbjup(-1195569193);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                    BND = ctluylri.ahdafbqh(1103604376);
                }
                // BND is a shared static field, so every caller reads the result of the most
                // recent call.
                return BND;
            }
        }

        public CLSEstructuraTabla()
        {
            {
                dwzavpza.cvzuxiym();
            }
        }

        private static int BND = qvulqxfm.todhmjmk(592460452);
    }
}
