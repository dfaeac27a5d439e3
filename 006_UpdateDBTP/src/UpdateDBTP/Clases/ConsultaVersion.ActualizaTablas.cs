using System;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;

namespace UpdateDBTP.Clases
{
    partial class ConsultaVersion
    {
        /// <summary>
        /// Brings the company table NOMBRETABLA to the template's structure: each template column the
        /// company copy lacks is added, and each one whose type, width, precision or decimals differ is altered,
        /// through CLSEstructuraTabla.AGREGAREGISTROS in the company folder. A column the template
        /// reads as auto-increment for this company is added with AUTOINC. Returns 20 when the table
        /// was changed, 21 when it already matched and 22 on error.
        /// </summary>
        public static int REESTRUCTURATABLASDBFS(string[,] ARREGLOTABLAADBF, string[,] ARREGLOTABLANDBF, string NOMBRETABLA, string RUTAEMPRESA, string REMPLAZARARCHIVO)
        {
            try
            {
                BND = 21;
                for (int i = 0; i < ARREGLOTABLANDBF.GetLength(0) && ARREGLOTABLANDBF[i, 0] != null; i++)
                {
                    string TIPO = ARREGLOTABLANDBF[i, 1];
                    if (TIPO == "C" || TIPO == "V" || TIPO == "Q")
                    {
                        TIPO = TIPO + "(" + ARREGLOTABLANDBF[i, 2] + ")";
                    }
                    else if (TIPO == "N" || TIPO == "F")
                    {
                        TIPO = TIPO + "(" + ARREGLOTABLANDBF[i, 3] + "," + ARREGLOTABLANDBF[i, 4] + ")";
                    }
                    for (int k = 0; k < AutoIncrement.GetLength(0) && AutoIncrement[k, 0] != null; k++)
                    {
                        if (AutoIncrement[k, 0] == ARREGLOTABLANDBF[i, 0] && AutoIncrement[k, 2] == RUTAEMPRESA)
                        {
                            TIPO = TIPO + " AUTOINC";
                        }
                    }
                    string ACCION = "ADD";
                    for (int j = 0; j < ARREGLOTABLAADBF.GetLength(0) && ARREGLOTABLAADBF[j, 0] != null; j++)
                    {
                        if (string.Equals(ARREGLOTABLAADBF[j, 0], ARREGLOTABLANDBF[i, 0], StringComparison.OrdinalIgnoreCase))
                        {
                            ACCION = ARREGLOTABLAADBF[j, 1] == ARREGLOTABLANDBF[i, 1] && ARREGLOTABLAADBF[j, 2] == ARREGLOTABLANDBF[i, 2]
                                && ARREGLOTABLAADBF[j, 3] == ARREGLOTABLANDBF[i, 3] && ARREGLOTABLAADBF[j, 4] == ARREGLOTABLANDBF[i, 4] ? "" : "ALTER";
                            break;
                        }
                    }
                    if (ACCION != "")
                    {
                        CLSEstructuraTabla.AGREGAREGISTROS("ALTER TABLE " + NOMBRETABLA + " " + ACCION + " COLUMN " + ARREGLOTABLANDBF[i, 0] + " " + TIPO, RUTAEMPRESA);
                        BND = 20;
                    }
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 22;
            }
            return BND;
        }

        /// <summary>
        /// Adds to the company table ARREGLO[POSICION, 1] in RUTA every template row whose key (its
        /// first column) the company rows lack. The two tables come in either order; the company's is
        /// the one DevuelveConsulta named ARREGLO[POSICION, 4]. Values go in as parameters. Returns 23
        /// when rows were added, 24 when none was missing and 25 on error.
        /// </summary>
        private static int REGISTRA(DataTable TABLAMAYOR, DataTable TABLAMENOR, string[,] ARREGLO, int POSICION, string RUTA)
        {
            OleDbConnection OLEDBC = null;
            try
            {
                DataTable EMPRESA = TABLAMAYOR.TableName == ARREGLO[POSICION, 4] ? TABLAMAYOR : TABLAMENOR;
                DataTable PLANTILLA = EMPRESA == TABLAMAYOR ? TABLAMENOR : TABLAMAYOR;
                BND = 24;
                OLEDBC = new OleDbConnection("Provider=VFPOLEDB.1;Data Source=" + RUTA + ";Mode=Share Deny Read; BackGroundFetch=Yes");
                OLEDBC.Open();
                foreach (DataRow FILA in PLANTILLA.Rows)
                {
                    bool EXISTE = false;
                    foreach (DataRow FILAEMPRESA in EMPRESA.Rows)
                    {
                        if (FILAEMPRESA[0].Equals(FILA[0]))
                        {
                            EXISTE = true;
                            break;
                        }
                    }
                    if (EXISTE == false)
                    {
                        string COLUMNAS = "", VALORES = "";
                        OleDbCommand INSERTA = new OleDbCommand("", OLEDBC);
                        foreach (DataColumn COLUMNA in PLANTILLA.Columns)
                        {
                            COLUMNAS = COLUMNAS + (COLUMNAS == "" ? "" : ",") + COLUMNA.ColumnName;
                            VALORES = VALORES + (VALORES == "" ? "?" : ",?");
                            INSERTA.Parameters.AddWithValue(COLUMNA.ColumnName, FILA[COLUMNA]);
                        }
                        INSERTA.CommandText = "INSERT INTO " + ARREGLO[POSICION, 1] + " (" + COLUMNAS + ") VALUES (" + VALORES + ")";
                        INSERTA.ExecuteNonQuery();
                        BND = 23;
                    }
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 25;
            }
            finally
            {
                if (OLEDBC != null) OLEDBC.Close();
            }
            return BND;
        }
    }
}
