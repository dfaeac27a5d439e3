// Stand-in for the Excel automation library (Microsoft.Office.Interop.Excel): a worksheet keeps
// the values and the formats that the program gives its cells, rows and columns.
using System;
using System.Collections.Generic;
using System.Linq;
using XRange = Microsoft.Office.Interop.Excel.Range;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Values and formats live in two dictionaries keyed by row and column, and nothing is
    /// calculated: text that Excel would take as a formula is kept as text.
    /// </summary>
    public class Worksheet
    {
        internal const int MaxFilas = 1048576;
        internal const int MaxColumnas = 16384;

        private readonly Dictionary<long, object> valores = new Dictionary<long, object>();
        private readonly Dictionary<long, Dictionary<string, object>> formatos = new Dictionary<long, Dictionary<string, object>>();
        private Workbook libro;

        public Worksheet()
        {
            Name = "Hoja1";
        }

        internal void Unir(Workbook libro, string nombre)
        {
            this.libro = libro;
            Name = nombre;
        }

        public string Name { get; set; }

        public XRange Cells => new XRange(this, 1, 1, MaxFilas, MaxColumnas, XRange.Tipo.Celdas);

        public XRange Rows => new XRange(this, 1, 1, MaxFilas, MaxColumnas, XRange.Tipo.Filas);

        public XRange Columns => new XRange(this, 1, 1, MaxFilas, MaxColumnas, XRange.Tipo.Columnas);

        // Cell1 is an address ("A1", "A2:J2") or a cell; Cell2, when given, is the opposite corner.
        public XRange Range(object Cell1, object Cell2 = null)
        {
            XRange a = Cell1 as XRange ?? Direccion(Convert.ToString(Cell1));
            if (Cell2 == null || Cell2 is System.Reflection.Missing)
                return a;
            XRange b = Cell2 as XRange ?? Direccion(Convert.ToString(Cell2));
            return new XRange(this, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2), XRange.Tipo.Celdas);
        }

        /// <summary>
        /// No confirmation is asked, where Excel asks before deleting a sheet unless its alerts are
        /// turned off.
        /// </summary>
        public void Delete()
        {
            libro?.Worksheets.Quitar(this);
            libro = null;
        }

        private XRange Direccion(string texto)
        {
            string[] partes = texto.Replace("$", "").Split(':');
            int r1, c1, r2, c2;
            Celda(partes[0], out r1, out c1);
            if (partes.Length > 1)
                Celda(partes[1], out r2, out c2);
            else
            {
                r2 = r1;
                c2 = c1;
            }
            return new XRange(this, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2), XRange.Tipo.Celdas);
        }

        /// <summary>
        /// Only addresses with both column letters and a row number are read, so "A:A" or "1:1"
        /// throw ArgumentException, where Excel accepts them as whole columns or rows.
        /// </summary>
        private static void Celda(string texto, out int fila, out int columna)
        {
            texto = texto.Trim().ToUpperInvariant();
            int i = 0;
            while (i < texto.Length && char.IsLetter(texto[i]))
                i++;
            if (i == 0 || i == texto.Length || !int.TryParse(texto.Substring(i), out fila))
                throw new ArgumentException("Referencia no válida: " + texto);
            columna = NumeroColumna(texto.Substring(0, i));
        }

        internal static int NumeroColumna(string letras)
        {
            int n = 0;
            foreach (char c in letras.ToUpperInvariant())
                n = n * 26 + (c - 'A' + 1);
            return n;
        }

        internal static string LetrasColumna(int n)
        {
            string s = "";
            for (; n > 0; n = (n - 1) / 26)
                s = (char)('A' + (n - 1) % 26) + s;
            return s;
        }

        // Row 0 stands for "every row" and column 0 for "every column", for formats given to
        // whole rows or columns.
        private static long Llave(int fila, int columna)
        {
            return ((long)fila << 20) | (uint)columna;
        }

        internal object Leer(int fila, int columna)
        {
            object v;
            return valores.TryGetValue(Llave(fila, columna), out v) ? v : null;
        }

        internal void Poner(int fila, int columna, object valor)
        {
            if (valor == null || valor is DBNull || (valor is string s && s.Length == 0))
                valores.Remove(Llave(fila, columna));
            else
                valores[Llave(fila, columna)] = valor;
        }

        internal object LeerFormato(int fila, int columna, string clave)
        {
            foreach (long llave in new[] { Llave(fila, columna), Llave(fila, 0), Llave(0, columna) })
            {
                Dictionary<string, object> f;
                object v;
                if (formatos.TryGetValue(llave, out f) && f.TryGetValue(clave, out v))
                    return v;
            }
            return null;
        }

        internal void PonerFormato(int fila, int columna, string clave, object valor)
        {
            Dictionary<string, object> f;
            if (!formatos.TryGetValue(Llave(fila, columna), out f))
                formatos[Llave(fila, columna)] = f = new Dictionary<string, object>();
            f[clave] = valor;
        }

        internal IEnumerable<KeyValuePair<int, int>> CeldasConValor(XRange r)
        {
            return valores.Keys
                .Select(k => new KeyValuePair<int, int>((int)(k >> 20), (int)(k & 0xFFFFF)))
                .Where(k => k.Key >= r.R1 && k.Key <= r.R2 && k.Value >= r.C1 && k.Value <= r.C2)
                .ToList();
        }

        // The used area as rows of column letter to value, the shape MiniExcel writes.
        internal List<Dictionary<string, object>> Renglones()
        {
            var renglones = new List<Dictionary<string, object>>();
            if (valores.Count == 0)
                return renglones;
            int filas = valores.Keys.Max(k => (int)(k >> 20));
            int columnas = valores.Keys.Max(k => (int)(k & 0xFFFFF));
            for (int f = 1; f <= filas; f++)
            {
                var renglon = new Dictionary<string, object>();
                for (int c = 1; c <= columnas; c++)
                    renglon[LetrasColumna(c)] = Leer(f, c);
                renglones.Add(renglon);
            }
            return renglones;
        }
    }

    public class WorksheetClass : Worksheet
    {
    }
}
