/*
 * The class checks and updates DBF table structures against a template folder named
 * Predeterminada\PRINOVIO that sits beside the company folder. It writes an embedded binary
 * resource into a TKTemp folder, reads that file back into a string table of fixed-layout records,
 * and uses the rows to compare each company table with its template copy and then reconcile their
 * records. A separate path keeps ADMINRESP.DAT, a line-per-name list of tables. Every method
 * reports through the shared static BND code, and nested calls overwrite the caller's value.
 * Exceptions are caught in place, shown in a message box and turned into codes.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;


using UpdateDBTP.Properties;
namespace UpdateDBTP.Clases
{
    partial class ConsultaVersion
    {
        /// <summary>
        /// Shared column table passed to both structure lookups for every row in
        /// OBTENERESTRUCTURATABLAS. Being static, whatever those calls leave in it persists across
        /// calls and across rows.
        /// </summary>
        private static string[,] AutoIncrement = new string[60, 6];
        /// <summary>
        /// Result code shared by all methods. A caller that invokes another method, as
        /// RESPALDATABLASTEKNOPROD does with ESCRIBEARCHIVORESPALDO, returns whatever the inner
        /// call left here.
        /// </summary>
        private static int BND = 0;

        public static int EXTRAERARCHIVOTEMPORAL(string RUTAEMPRESAADMIN)
        {
            // Returns 1 when the resource is written and 2 on any failure.
            BND = 0;
            try
            {
                DirectoryInfo carpeta=new DirectoryInfo(RUTAEMPRESAADMIN+ "\\TKTemp");
                if (carpeta.Exists == false)
                {
                    // The folder must exist first, because FileStream does not create missing
                    // directories.
                    carpeta.Create();
                }
                byte[] archivo = Resources.ArchivoConf;
                // FileMode.Create truncates any existing file, so each run replaces the previous
                // copy. The file name begins with a space after the separator, and
                // LEERARCHIVOTEMPORAL must use this exact string.
                FileStream Flujo = new FileStream(RUTAEMPRESAADMIN + "\\TKTemp\\ VersionPRINOVIO.prinovio", FileMode.Create, FileAccess.Write);
                Flujo.Write(archivo, 0, archivo.Length);
                Flujo.Flush();
                Flujo.Close();
                BND = 1;
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 2;
            }
            return BND;
        }
        public static int LEERARCHIVOTEMPORAL(string[,] TABLASPREDETERMINADAS, string RUTAADMIN)
        {
            // Returns 3 after reading, 4 when the file is absent, so extraction must run first,
            // and 5 on any exception.
            BND = 0;
            try
            {
                int i = 0;
                if (File.Exists(RUTAADMIN + "\\TKTemp\\ VersionPRINOVIO.prinovio") == true)
                {
                    FileStream flujo = new FileStream(RUTAADMIN + "\\TKTemp\\ VersionPRINOVIO.prinovio", FileMode.Open);
                    BinaryReader leer = new BinaryReader(flujo);
                    // Each record is read in a fixed order: Int32, string, Int32, Int32, string,
                    // Int32, string, with strings length-prefixed as BinaryReader expects. A
                    // truncated record raises EndOfStreamException, which yields 5.
                    while (flujo.Length != flujo.Position)
                    {
                        // Row i advances once per record, so the array needs one row per record
                        // and at least seven columns, or the index error yields 5.
                        TABLASPREDETERMINADAS[i, 0] = Convert.ToString(leer.ReadInt32());
                        TABLASPREDETERMINADAS[i, 1] = leer.ReadString();
                        TABLASPREDETERMINADAS[i, 2] = Convert.ToString(leer.ReadInt32());
                        TABLASPREDETERMINADAS[i, 3] = Convert.ToString(leer.ReadInt32());
                        TABLASPREDETERMINADAS[i, 4] = leer.ReadString();
                        TABLASPREDETERMINADAS[i, 5] = Convert.ToString(leer.ReadInt32());
                        TABLASPREDETERMINADAS[i, 6] = leer.ReadString();
                        i = i + 1;
                    }
                    leer.Close();
                    flujo.Close();
                    BND = 3;
                }
                else
                {
                    BND = 4;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 5;
            }
            return BND;
        }

        public static int REVISARARREGLOS(string[,] ARREGLOS)
        {
            // Returns 6 when the first row's column 0 is filled and 0 otherwise. The row count is
            // Length / 6, so a 60×6 array gives 60 rows, and a null cell ends the scan.
            BND = 0;
            try
            {
                int i = 0;
                while (i < ARREGLOS.Length / 6)
                {
                    if (ARREGLOS[i, 0] != null)
                    {
                        BND = 6;
                    }
                    else
                    {
                        break;
                    }
                    i = i + 1;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 2;
            }
            return BND;
        }

        public static int RESPALDATABLASTEKNOPROD(string[] TABLASTEKNOPROD, string RUTAEMPRESA)
        {
            // Returns 9 when ADMINRESP.DAT is missing, 10 on exception, and otherwise the code
            // from ESCRIBEARCHIVORESPALDO. That code replaces the 7 and 8 set inside the loops.
            BND = 0;
            try
            {
                string[] TABLAS = new string[500];
                string[] TABLASENARCHIVORESPALDO= new string[504];
                int n = 0;
                if (File.Exists(RUTAEMPRESA + "\\ADMINRESP.DAT") == true)
                {
                    StreamReader leer = new StreamReader(RUTAEMPRESA + "\\ADMINRESP.DAT");
                    string archivo = "";
                    while (archivo != null)
                    {
                        archivo = leer.ReadLine();
                        if (archivo != null)
                        {
                            // The file may hold at most 500 lines. A longer file overflows TABLAS
                            // and yields 10.
                            TABLAS[n]=archivo;
                            n=n+1;
                            BND = 7;
                        }
                    }
                    leer.Close();
                    n = 0;
                    for (int i = 0; i <= TABLASTEKNOPROD.Length - 1; i++)
                {
                    // t is 0 when the name is found among the file's lines, and only those names
                    // are collected. For example, with lines "A", "B" and input {"B", "C"}, "B" is
                    // collected and "C" is skipped. A null input entry matches TABLAS's unused
                    // null slots, so it is collected too.
                    int t = BUSCARDATOSARREGLOSBID(TABLAS,TABLASTEKNOPROD,i);
                    if (t == 0)
                    {
                        TABLASENARCHIVORESPALDO[n] = TABLASTEKNOPROD[i];
                        n = n + 1;
                        BND = 8;
                    }
                }
                BND = ESCRIBEARCHIVORESPALDO(RUTAEMPRESA, TABLASENARCHIVORESPALDO);
            }
                else
                {
                    BND = 9;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 10;
            }
            return BND;
        }

        /// <summary>
        /// Appends entries up to the first null. Returns 11 when at least one line was written, 7
        /// when none was, and 8 on exception.
        /// </summary>
        public static int ESCRIBEARCHIVORESPALDO(string RUTAEMPRESA,string[] ARREGLO)
        {
            try
            {
                int TAM = 0;
                // The true argument opens the file in append mode, so existing lines are kept.
                StreamWriter escribir = new StreamWriter(RUTAEMPRESA + "\\ADMINRESP.DAT",true);
                for (int i = 0; i < ARREGLO.Length; i++)
                {
                    if (ARREGLO[i] != null)
                    {
                        escribir.WriteLine(ARREGLO[i]);
                        TAM = TAM + 1;
                    }
                    else
                    {
                        if (ARREGLO[i] == null)
                        {
                            break;
                        }
                    }
                }
                escribir.Close();
                if (TAM > 0)
                {
                    BND = 11;
                }
                else
                {
                    BND = 7;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 8;
            }
            return BND;
        }

        /// <summary>
        /// Builds the template path beside the company folder. For example, "\\SRV\Empresas\Emp1"
        /// has its last backslash at index 14. Substring(1, 14) gives "\SRV\Empresas\", and the
        /// added leading backslash makes "\\SRV\Empresas\Predeterminada\PRINOVIO".
        /// </summary>
        public static int VERIFICARESTRUCTURA(string RUTAEMPRESA, string [,] TABLASARREGLOS, string [] ARCHIVOSDBF)
        {
            try
            {
                BND = 12;
                string RUTALARGA = "";
                RUTALARGA = RUTAEMPRESA.Substring(1, RUTAEMPRESA.LastIndexOf("\\"));
                RUTALARGA = "\\"+RUTALARGA + "Predeterminada\\PRINOVIO";
                // The 12 set above is only a placeholder. The method returns
                // OBTENERESTRUCTURATABLAS's code, and 13 if Substring throws, for example when the
                // path has no backslash and LastIndexOf gives -1.
                BND = OBTENERESTRUCTURATABLAS(TABLASARREGLOS, ARCHIVOSDBF, RUTAEMPRESA, RUTALARGA);
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 13;
            }
            return BND;
        }

        /// <summary>
        /// NUEVARUTA is passed by value, so the path built here is not seen by the caller. Only the
        /// file names put into TABLASTEKNOPROD reach it.
        /// </summary>
        public static int OBTENERNOMBREARCHIVOS(string[] TABLASTEKNOPROD, string RUTAADMINPAQ, string NUEVARUTA)
        {
            try
            {
                int i = 0;
                NUEVARUTA = RUTAADMINPAQ.Substring(2, RUTAADMINPAQ.LastIndexOf("\\"));
                NUEVARUTA = NUEVARUTA + "\\Predeterminada\\PRINOVIO";
                string x = RUTAADMINPAQ.Substring(1, 1);
                if (x == "\\")
                {
                    NUEVARUTA = "\\" + NUEVARUTA;
                }
                // A missing folder makes GetFiles throw, which yields 12, the same code as a found
                // file. GetFiles returns no null entries, so the loop covers every file.
                string[] ARCHIVOS = Directory.GetFiles(NUEVARUTA, "*.dbf");
                for (int j = 0; j < ARCHIVOS.Length; j++)
                {
                    if (ARCHIVOS[j] != null)
                    {
                        // Substring keeps the last separator and Remove drops it, so
                        // "...\PRINOVIO\clientes.dbf" becomes "clientes.dbf". More files than
                        // TABLASTEKNOPROD has slots throws.
                        string sr = ARCHIVOS[j].Substring(ARCHIVOS[j].LastIndexOf("\\"));
                        TABLASTEKNOPROD[i] = sr.Remove(0, 1);
                        i = i + 1;
                        BND = 12;
                    }
                    else
                    {
                        break;
                    }
                }
                // 14 means the folder had no .dbf files.
                if (i == 0 )
                {
                    BND = 14;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 12;
            }
            return BND;
        }

        public static int OBTENERESTRUCTURATABLAS(string[,] TABLASARREGLOS, string[] ARCHIVOSDBFS, string RUTAEMPRESA, string NUEVARUTA)
        {
            try
            {
                // The result reflects only the last row processed. It is 0 when either structure
                // lookup fails for that row, and 17 on exception.
                BND = 15;
                string RUTAPREDETERMINADA="",NOMBRETABLA="",NOMBREARCHIVODBF="";
                // The same two scratch arrays are passed for every row. Their sizes come from
                // total element counts, not row counts.
                string[,] ARREGLOTABLAADBF = new string[ARCHIVOSDBFS.Length, 6];
                string[,] ARREGLOTABLANDBF = new string[TABLASARREGLOS.Length, 6];
                int VERIFICADOR1 = 0;
                // Starts at 9, the value treated as failure below.
                int VERIFICADOR2 = 9;
                // The scan stops at the first row whose column 0 is null. For each row, column 1
                // names the company table, column 5 the template DBF and column 4 the replacement
                // path.
                for (int I = 0; I < TABLASARREGLOS.Length; I++)
                {
                    if (TABLASARREGLOS[I, 0] != null)
                    {
                        NOMBRETABLA = TABLASARREGLOS[I, 1];
                        NOMBREARCHIVODBF = TABLASARREGLOS[I, 5];
                        RUTAPREDETERMINADA= TABLASARREGLOS[I, 4];
                        VERIFICADOR1 = CLSEstructuraTabla.ESTRUCTURATABLADBF(RUTAEMPRESA, NOMBRETABLA, ARREGLOTABLAADBF, AutoIncrement,15,"");
                        VERIFICADOR2 = CLSEstructuraTabla.ESTRUCTURATABLADBF(NUEVARUTA, NOMBREARCHIVODBF, ARREGLOTABLANDBF, AutoIncrement,16,RUTAEMPRESA);
                        // A nonzero company result or a template result of 9 skips the comparison
                        // for this row.
                        if (VERIFICADOR1 != 0 || VERIFICADOR2 == 9)
                        {
                            BND = 0;
                        }
                        else
                        {
                            BND = COMPARARESTRUCTURADBF(ARREGLOTABLAADBF,ARREGLOTABLANDBF,NOMBRETABLA,RUTAEMPRESA,RUTAPREDETERMINADA);
                        }
                    }
                    else
                    {
                        break;
                    }
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 17;
            }
            return BND;
        }

        private static int COMPARARESTRUCTURADBF(string [,] ARREGLOTABLAADBF, string[,] ARREGLOTABLANDBF, string NOMBRETABLA, string RUTAEMPRESA,string REMPLAZARARCHIVO)
        {
            try
            {
                // Passes the data through unchanged and returns REESTRUCTURATABLASDBFS's code, or
                // 18 if that call throws.
                BND = REESTRUCTURATABLASDBFS(ARREGLOTABLAADBF, ARREGLOTABLANDBF, NOMBRETABLA, RUTAEMPRESA, REMPLAZARARCHIVO);
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 18;
            }
            return BND;
        }
        public static int BUSCARDATOSENARREGLO(string[] ARRAY, string DATOBUSCAR)
        {
            // Returns 8 when found, 7 when not found, and 19 on exception, such as a null array.
            // String == compares content exactly and treats null as equal to null.
            int i=0;
            try
            {
                i = 0;
                while (i < ARRAY.Length)
                {
                    if (ARRAY[i] == DATOBUSCAR)
                    {
                        return 8;
                    }
                    i = i + 1;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                return 19;
            }
            return 7;
        }
        public static int BUSCARDATOSARREGLOSBID(string[] ARRAYS, string[] DATOBUSCAR,int POSICION)
        {
            // Returns 0 when DATOBUSCAR[POSICION] occurs in ARRAYS, 12 when it does not, and 18 on
            // exception, such as POSICION out of range.
            int i = 0;
            try
            {
                i = 0;
                while (i < ARRAYS.Length)
                {
                    if (ARRAYS[i] == DATOBUSCAR[POSICION])
                    {
                        return 0;
                    }
                    i = i + 1;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                return 18;
            }
            return 12;
        }
        public static int ACTUALIZARREGISTROS(string RUTA,string NRUTA, string[,] ARREGLO)
        {
            try
            {
                // For each filled row, both copies of the table are loaded in full, and REGISTRA
                // gets the larger one first. BND is not reset here, so when no REGISTRA call
                // happens the earlier value is returned. The result is 26 on exception.
                DataTable TABLA = new DataTable();
                DataTable TABLAN = new DataTable();
                int i = 0;
                while (i < ARREGLO.Length / 6)
                {
                    if (ARREGLO[i, 0] != null)
                    {
                        // The company copy is queried with column 4 as the second argument, and
                        // the template copy with the table name plus RUTA. Tables[0] assumes each
                        // query returns a table.
                        TABLA = CLSEstructuraTabla.DevuelveConsulta(RUTA, ARREGLO[i, 4], "Select * from " + ARREGLO[i, 1],"").Tables[0];
                        TABLAN = CLSEstructuraTabla.DevuelveConsulta(NRUTA, ARREGLO[i, 1]  , "Select * From "+ARREGLO[i,1],RUTA).Tables[0];
                    
                        int CANTIDADTABLA = TABLA.Rows.Count;
                        int CANTIDADTABLAN = TABLAN.Rows.Count;
                        if (CANTIDADTABLA > CANTIDADTABLAN)
                        {
                            // With counts 10 and 0 nothing is called. With 10 and 4,
                            // REGISTRA(TABLA, TABLAN) runs.
                            if (CANTIDADTABLAN > 0)
                            {
                                BND = REGISTRA(TABLA, TABLAN, ARREGLO, i, RUTA);
                            }
                        }else
                        {
                            if (CANTIDADTABLAN > CANTIDADTABLA)
                            {
                                BND = REGISTRA(TABLAN, TABLA, ARREGLO, i, RUTA);
                            }else
                            {
                                // This condition always holds here, so on a tie such as 3 and 3
                                // the template copy TABLAN goes first, as in the branch above.
                                if (CANTIDADTABLA == CANTIDADTABLAN)
                                {
                                    BND = REGISTRA(TABLAN, TABLA, ARREGLO, i, RUTA);
                                }
                            }
                        }
                    }
                    else
                    {
                        break;
                    }
                    i = i + 1;
                }
            }
            catch (Exception sms)
            {
                MessageBox.Show(sms.Message);
                BND = 26;
            }
            return BND;
        }
    }
}
