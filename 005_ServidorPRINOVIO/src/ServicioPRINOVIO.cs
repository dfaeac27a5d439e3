/*
 * Runs statements against a Visual FoxPro data source over OLE DB. DevuelveDTS builds a SELECT
 * from caller-supplied parts and returns the rows in a DataPRINOVIO, and Operacion executes any
 * non-query statement. Each call opens its own connection to the path in cadena and applies the
 * same SET commands first. Any exception is turned into a typed ErrorPRINOVIO fault.
 */
using System;
using System.ServiceModel;
using System.Data;
using System.Data.Common;
using System.Data.OleDb;

namespace ServidorPRINOVIO
{
    public class ServicioPRINOVIO : IServicioPRINOVIO
    {
 /// <summary>
 /// Holds the table filled by the latest DevuelveDTS call; each call replaces it.
 /// </summary>
 public DataTable dt;

        public DataPRINOVIO DevuelveDTS(string cadena, string campos, string tabla, string condicion)
        {

            Console.WriteLine("Cadena de conexion: " + cadena);
            Console.WriteLine("   -Campos: " + campos);
            Console.WriteLine("   -Tabla: " + tabla);
            Console.WriteLine("   -Condicion: " + condicion);


            OleDbConnection conexionDB = null;
            DataPRINOVIO miDT = new DataPRINOVIO();
            OleDbCommand DbComd;
            string sqlSelect;
            OleDbDataAdapter adapter;

            try
            {
                // cadena is only the Data Source path, not a full connection string; the provider
                // and options are fixed here.
                conexionDB = new OleDbConnection("Provider=VFPOLEDB.1;Data Source=" + cadena + ";mode=share deny Read;BackGroudFetch=Yes");
                conexionDB.Open();//Abrimos la conexion
                Console.WriteLine("Conexion abierta.");
                // These session settings must run before the SELECT because they change how it
                // behaves: VFP 7 SQL rules, exact string comparison and shared access, while SET
                // DELETE ON hides records marked as deleted.
                DbComd = new OleDbCommand("SET ENGINEBEHAVIOR 70", conexionDB);
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET EXACT ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET ANSI ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET EXCLUSIVE OFF";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET MULTILOCKS ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET DELETE ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET REPROCESS TO 1 SECONDS";
                DbComd.ExecuteNonQuery();


                // The parts are joined as given, so condicion must carry its own keyword; e.g.
                // campos "A,B", tabla "CLI" and condicion "WHERE A=1" give "SELECT A,B From CLI
                // WHERE A=1".
                sqlSelect = "SELECT " + campos + " From " + tabla + " " + condicion;
                Console.WriteLine("Sql: " + sqlSelect);
                adapter = new OleDbDataAdapter(sqlSelect, conexionDB);//En el adaptador le pasamos 
                Console.WriteLine("Operacion realizada.");                                               //la conexion y el sql
                dt = new DataTable("Tabla");
                // Fill runs the query on the already open connection and leaves it open, so the
                // explicit Close below is still needed.
                adapter.Fill(dt);//Carrgamos lo que ha venido del adaptador en el dataTable
                miDT.Informacion = dt; // luego se mete en informacion, que es de tipo DataTable, por lo que 
                conexionDB.Close();     //solo hemos de cosiderarlo como tal

            }
            catch (Exception e)
            {
                // Null-conditional because the failure may come from the constructor, before
                // conexionDB is assigned.
                conexionDB?.Close();

                ErrorPRINOVIO miEx;
                miEx = new ErrorPRINOVIO();
                // titulo gets the short message, while Mensaje adds the connection path, the
                // rebuilt SQL and the full exception text with its stack trace.
                miEx.titulo = e.Message.ToString();
                miEx.Mensaje = "Cadena: " + cadena + " Sql: SELECT " + campos + " From " + tabla + " " + condicion + " ***** " + e.ToString();

                // The reason text repeats the context but keeps only the message; the typed detail
                // reaches clients through the FaultContract declared on the interface.
                throw new FaultException<ErrorPRINOVIO>(miEx, "Cadena: " + cadena + " Sql: SELECT " + campos + " From " + tabla + " " + condicion + " ***** " + e.Message.ToString());

            }
            return miDT;

        }
       public bool Operacion(string cadena, string operacion){
        bool exito;
        
        Console.WriteLine("Cadena de conexion: " + cadena + " Operacion: " + operacion);

        OleDbConnection conexionDB = null;
        try
        {
                conexionDB = new OleDbConnection("Provider=VFPOLEDB.1;Data Source='" + cadena + "';mode=share deny Read;BackGroudFetch=Yes");
                conexionDB.Open();//Abrimos la conexion
                Console.WriteLine("Conexion abierta.");
                OleDbCommand DbComd = new OleDbCommand("SET ENGINEBEHAVIOR 70", conexionDB);
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET EXACT ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET ANSI ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET EXCLUSIVE OFF";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET MULTILOCKS ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET DELETE ON";
                DbComd.ExecuteNonQuery();
                DbComd.CommandText = "SET REPROCESS TO 1 SECONDS";
                DbComd.ExecuteNonQuery();

                // The caller's statement runs last, after the same session settings, and its
                // affected-row count is discarded.
                DbComd.CommandText = operacion;
                DbComd.ExecuteNonQuery();
                Console.WriteLine("Operacion realizada.");

                exito = true;
            }
        catch (Exception e) 
            {

                ErrorPRINOVIO miEx;
                miEx = new ErrorPRINOVIO();
                miEx.titulo = e.Message.ToString();
                miEx.Mensaje = "Cadena: " + cadena + " Sql: " + operacion + " ***** " + e.ToString();

                exito = false;

                 throw new FaultException<ErrorPRINOVIO>(miEx, "Cadena: " + cadena + " Sql: " + operacion + " ***** " + e.Message.ToString());

            }
            finally
        {
                // Runs on success and also after the fault is thrown, so the connection is closed
                // either way.
                conexionDB?.Close();
                
            }
        // Reached only when no exception occurred, so this always returns true; failures arrive as
        // a fault instead.
        return exito;

        }

   }
}
