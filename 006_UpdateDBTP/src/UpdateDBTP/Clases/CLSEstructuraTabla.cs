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
                    BND = xpxmjssq.yvmtbjup(-1195569193);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                    BND = ctluylri.ahdafbqh(1103604376);
                }
                finally
                {
                    if (dataCommand != null) dataCommand.Dispose();
                    if (OLEDBC != null) OLEDBC.Close();
                }
                // BND is a shared static field, so every caller reads the result of the most
                // recent call.
                return BND;
            }
        }

        //---------------------------------------//-----------------------------------------\\
        //                        ESTRUCTURA DE LA TABLA                                     \\
        //---------------------------------------//-----------------------------------------\\
        /// <summary>
        /// Reads the columns of TABLA in the data folder RUTADATOS into ESTRUCTURA, one row per
        /// column: name, type letter, width, precision, decimals and whether it takes nulls. OPCION 15
        /// reads the company copy and 16 the template copy; the template's auto-increment columns are
        /// kept in AUTOINCREMENTO (column, table, company path) for the company they are read for.
        /// Returns 0 when the structure is read and 9 on error.
        /// </summary>
        public static int ESTRUCTURATABLADBF(string RUTADATOS, string TABLA, string[,] ESTRUCTURA, string[,] AUTOINCREMENTO, int OPCION, string RUTAEMPRESA)
        {
            try
            {
                Array.Clear(ESTRUCTURA, 0, ESTRUCTURA.Length);
                if (OPCION == 16)
                {
                    Array.Clear(AUTOINCREMENTO, 0, AUTOINCREMENTO.Length);
                }
                OLEDBC = new OleDbConnection("Provider=VFPOLEDB.1;Data Source=" + RUTADATOS + ";Mode=Share Deny Read; BackGroundFetch=Yes");
                OLEDBC.Open();
                dataCommand = new OleDbCommand("Select * From " + TABLA, OLEDBC);
                OleDbDataReader LECTOR = dataCommand.ExecuteReader(CommandBehavior.SchemaOnly | CommandBehavior.KeyInfo);
                cols = LECTOR.GetSchemaTable();
                LECTOR.Close();
                OLEDBC.Close();
                int i = 0, n = 0;
                foreach (DataRow COLUMNA in cols.Rows)
                {
                    if (i == ESTRUCTURA.GetLength(0))
                    {
                        break;
                    }
                    ESTRUCTURA[i, 0] = Convert.ToString(COLUMNA["ColumnName"]);
                    ESTRUCTURA[i, 1] = TIPODBF((OleDbType)Convert.ToInt32(COLUMNA["ProviderType"]));
                    ESTRUCTURA[i, 2] = Convert.ToString(COLUMNA["ColumnSize"]);
                    ESTRUCTURA[i, 3] = Convert.ToString(COLUMNA["NumericPrecision"]);
                    ESTRUCTURA[i, 4] = Convert.ToString(COLUMNA["NumericScale"]);
                    ESTRUCTURA[i, 5] = Convert.ToString(COLUMNA["AllowDBNull"]);
                    if (OPCION == 16 && Equals(COLUMNA["IsAutoIncrement"], true) && n < AUTOINCREMENTO.GetLength(0))
                    {
                        AUTOINCREMENTO[n, 0] = ESTRUCTURA[i, 0];
                        AUTOINCREMENTO[n, 1] = TABLA;
                        AUTOINCREMENTO[n, 2] = RUTAEMPRESA;
                        n = n + 1;
                    }
                    i = i + 1;
                }
                return 0;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
                return 9;
            }
            finally
            {
                if (dataCommand != null) dataCommand.Dispose();
                if (OLEDBC != null) OLEDBC.Close();
            }
        }

        /// <summary>
        /// The FoxPro type letter that ALTER TABLE takes for a column of this provider type.
        /// </summary>
        private static string TIPODBF(OleDbType TIPO)
        {
            switch (TIPO)
            {
                case OleDbType.Numeric: case OleDbType.Decimal: return "N";
                case OleDbType.Integer: return "I";
                case OleDbType.Double: return "B";
                case OleDbType.Single: return "F";
                case OleDbType.Currency: return "Y";
                case OleDbType.DBDate: return "D";
                case OleDbType.DBTimeStamp: case OleDbType.Date: return "T";
                case OleDbType.Boolean: return "L";
                case OleDbType.LongVarChar: case OleDbType.LongVarWChar: return "M";
                case OleDbType.LongVarBinary: return "W";
                case OleDbType.VarBinary: case OleDbType.Binary: return "Q";
                case OleDbType.VarChar: case OleDbType.VarWChar: return "V";
                default: return "C";
            }
        }

        //---------------------------------------//-----------------------------------------\\
        //                        DEVUELVE CONSULTA                                          \\
        //---------------------------------------//-----------------------------------------\\
        /// <summary>
        /// Runs QUERY in the data folder RUTADATOS and returns its rows as the one table TABLA of a
        /// new DataSet. RUTAEMPRESA is the company the rows are read for ("" when RUTADATOS is the
        /// company itself); the query does not use it. On error the DataSet comes back without tables.
        /// </summary>
        public static DataSet DevuelveConsulta(string RUTADATOS, string TABLA, string QUERY, string RUTAEMPRESA)
        {
            DataSet DTS = new DataSet();
            try
            {
                OLEDBC = new OleDbConnection("Provider=VFPOLEDB.1;Data Source=" + RUTADATOS + ";Mode=Share Deny Read; BackGroundFetch=Yes");
                ODAComando = new OleDbDataAdapter(QUERY, OLEDBC);
                ODAComando.Fill(DTS, TABLA);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            return DTS;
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
