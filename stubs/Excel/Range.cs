// Stand-in for the Excel automation library (Microsoft.Office.Interop.Excel): a range of cells of
// a worksheet, with its values, its formats (font, fill, borders, alignment, number format,
// merging, column width) and copying and pasting between ranges.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// A range here is a rectangle of row and column numbers over its worksheet's dictionaries.
    /// Reading whole rows or columns stops at the cells that hold values, and a multi-cell range
    /// with none gives null, where Excel gives an array the full size of the range.
    /// </summary>
    public class Range
    {
        internal enum Tipo { Celdas, Filas, Columnas }

        // What Copy took, kept for the next PasteSpecial as Excel keeps it on the clipboard.
        private static object[,] copiaValores;
        private static Dictionary<string, object>[,] copiaFormatos;

        private readonly Worksheet hoja;
        private readonly Tipo tipo;

        internal Range(Worksheet hoja, int r1, int c1, int r2, int c2, Tipo tipo)
        {
            this.hoja = hoja;
            R1 = r1;
            C1 = c1;
            R2 = r2;
            C2 = c2;
            this.tipo = tipo;
        }

        internal int R1 { get; }
        internal int C1 { get; }
        internal int R2 { get; }
        internal int C2 { get; }

        private bool FilasEnteras => C1 == 1 && C2 == Worksheet.MaxColumnas;
        private bool ColumnasEnteras => R1 == 1 && R2 == Worksheet.MaxFilas;

        // Cells(fila, columna), Rows(n) and Columns(n); a column may be given by its letters.
        public object this[object RowIndex, [Optional] object ColumnIndex]
        {
            get { return Elemento(RowIndex, ColumnIndex); }
            set { Elemento(RowIndex, ColumnIndex).Value = value; }
        }

        private Range Elemento(object fila, object columna)
        {
            bool sinColumna = columna == null || columna is System.Reflection.Missing;
            if (sinColumna && tipo == Tipo.Filas)
            {
                int n = R1 + Convert.ToInt32(fila) - 1;
                return new Range(hoja, n, C1, n, C2, Tipo.Filas);
            }
            if (sinColumna && tipo == Tipo.Columnas)
            {
                int n = C1 + Columna(fila) - 1;
                return new Range(hoja, R1, n, R2, n, Tipo.Columnas);
            }
            int r, c;
            if (sinColumna)
            {
                int i = Convert.ToInt32(fila) - 1;
                int ancho = C2 - C1 + 1;
                r = R1 + i / ancho;
                c = C1 + i % ancho;
            }
            else
            {
                r = R1 + Convert.ToInt32(fila) - 1;
                c = C1 + Columna(columna) - 1;
            }
            return new Range(hoja, r, c, r, c, Tipo.Celdas);
        }

        private static int Columna(object columna)
        {
            string s = columna as string;
            int n;
            if (s != null && !int.TryParse(s, out n))
                return Worksheet.NumeroColumna(s.Trim());
            return Convert.ToInt32(columna);
        }

        // The cells of the range that matter: a whole row or column stops at the used area.
        private IEnumerable<KeyValuePair<int, int>> Celdas()
        {
            int r2 = R2, c2 = C2;
            if (ColumnasEnteras || FilasEnteras)
            {
                var usadas = hoja.CeldasConValor(this).ToList();
                if (ColumnasEnteras)
                    r2 = usadas.Count == 0 ? R1 - 1 : usadas.Max(k => k.Key);
                if (FilasEnteras)
                    c2 = usadas.Count == 0 ? C1 - 1 : usadas.Max(k => k.Value);
            }
            for (int r = R1; r <= r2; r++)
                for (int c = C1; c <= c2; c++)
                    yield return new KeyValuePair<int, int>(r, c);
        }

        public object Value
        {
            get
            {
                if (R1 == R2 && C1 == C2)
                    return hoja.Leer(R1, C1);
                var celdas = Celdas().ToList();
                if (celdas.Count == 0)
                    return null;
                int filas = celdas.Max(k => k.Key) - R1 + 1, columnas = celdas.Max(k => k.Value) - C1 + 1;
                var arreglo = (object[,])Array.CreateInstance(typeof(object), new[] { filas, columnas }, new[] { 1, 1 });
                foreach (var k in celdas)
                    arreglo[k.Key - R1 + 1, k.Value - C1 + 1] = hoja.Leer(k.Key, k.Value);
                return arreglo;
            }
            set
            {
                var arreglo = value as object[,];
                // The array is written from R1, C1 at its own size, where Excel cuts it to the
                // range and fills any extra range cells with #N/A.
                if (arreglo != null)
                {
                    int f0 = arreglo.GetLowerBound(0), c0 = arreglo.GetLowerBound(1);
                    for (int f = f0; f <= arreglo.GetUpperBound(0); f++)
                        for (int c = c0; c <= arreglo.GetUpperBound(1); c++)
                            hoja.Poner(R1 + f - f0, C1 + c - c0, arreglo[f, c]);
                    return;
                }
                foreach (var k in Celdas().ToList())
                    hoja.Poner(k.Key, k.Value, value);
            }
        }

        /// <summary>
        /// Reads only the top-left cell, where Excel gives null when the cells of the range differ.
        /// </summary>
        internal object Formato(string clave)
        {
            return hoja.LeerFormato(R1, C1, clave);
        }

        internal void Formato(string clave, object valor)
        {
            if (FilasEnteras)
            {
                for (int r = R1; r <= R2; r++)
                    hoja.PonerFormato(r, 0, clave, valor);
            }
            else if (ColumnasEnteras)
            {
                for (int c = C1; c <= C2; c++)
                    hoja.PonerFormato(0, c, clave, valor);
            }
            else
            {
                foreach (var k in Celdas())
                    hoja.PonerFormato(k.Key, k.Value, clave, valor);
            }
        }

        public Font Font => new Font(this);

        public Interior Interior => new Interior(this);

        public object HorizontalAlignment
        {
            get { return Formato("HorizontalAlignment"); }
            set { Formato("HorizontalAlignment", value); }
        }

        public object NumberFormat
        {
            get { return Formato("NumberFormat"); }
            set { Formato("NumberFormat", value); }
        }

        public object MergeCells
        {
            get { return Formato("MergeCells") ?? false; }
            set { Formato("MergeCells", value); }
        }

        /// <summary>
        /// Across is ignored and no value is cleared, where Excel keeps only the top-left value.
        /// </summary>
        public void Merge([Optional] object Across)
        {
            MergeCells = true;
        }

        /// <summary>
        /// Only Weight is kept, on every cell of the range; the other arguments are ignored.
        /// </summary>
        public object BorderAround([Optional] object LineStyle, [Optional] object Weight, [Optional] object ColorIndex, [Optional] object Color)
        {
            Formato("BorderAround", Weight is System.Reflection.Missing ? XlBorderWeight.xlThin : Weight);
            return true;
        }

        public Range EntireColumn => new Range(hoja, 1, C1, Worksheet.MaxFilas, C2, Tipo.Columnas);

        // Each column becomes as wide as its longest text.
        public object AutoFit()
        {
            if (!ColumnasEnteras)
                return true;
            foreach (var grupo in Celdas().GroupBy(k => k.Value))
            {
                int ancho = grupo.Select(k => Convert.ToString(hoja.Leer(k.Key, k.Value)) ?? "").Max(s => s.Length);
                hoja.PonerFormato(0, grupo.Key, "ColumnWidth", Math.Max(ancho, 8) + 1);
            }
            return true;
        }

        /// <summary>
        /// Destination is ignored and the copy goes to static fields, not to Destination or the
        /// system clipboard as in Excel.
        /// </summary>
        public object Copy([Optional] object Destination)
        {
            int filas = R2 - R1 + 1, columnas = C2 - C1 + 1;
            copiaValores = new object[filas, columnas];
            copiaFormatos = new Dictionary<string, object>[filas, columnas];
            foreach (var k in Celdas())
            {
                copiaValores[k.Key - R1, k.Value - C1] = hoja.Leer(k.Key, k.Value);
                var f = new Dictionary<string, object>();
                foreach (string clave in new[] { "NumberFormat", "HorizontalAlignment", "MergeCells", "BorderAround", "Font.Bold", "Font.Size", "Font.Name", "Font.ColorIndex", "Font.Color", "Interior.Color" })
                {
                    object v = hoja.LeerFormato(k.Key, k.Value, clave);
                    if (v != null)
                        f[clave] = v;
                }
                copiaFormatos[k.Key - R1, k.Value - C1] = f;
            }
            return true;
        }

        /// <summary>
        /// Operation, SkipBlanks and Transpose are ignored.
        /// </summary>
        public object PasteSpecial([Optional] object Paste, [Optional] object Operation, [Optional] object SkipBlanks, [Optional] object Transpose)
        {
            if (copiaValores == null)
                throw new COMException("No hay nada copiado para pegar");
            var tipoPegado = Paste is System.Reflection.Missing ? XlPasteType.xlPasteAll : (XlPasteType)Convert.ToInt32(Paste);
            bool valores = tipoPegado != XlPasteType.xlPasteFormats;
            bool formatos = tipoPegado == XlPasteType.xlPasteAll || tipoPegado == XlPasteType.xlPasteFormats;
            for (int f = 0; f < copiaValores.GetLength(0); f++)
                for (int c = 0; c < copiaValores.GetLength(1); c++)
                {
                    if (valores)
                        hoja.Poner(R1 + f, C1 + c, copiaValores[f, c]);
                    foreach (var par in copiaFormatos[f, c])
                        if (formatos || (par.Key == "NumberFormat" && tipoPegado == XlPasteType.xlPasteValuesAndNumberFormats))
                            hoja.PonerFormato(R1 + f, C1 + c, par.Key, par.Value);
                }
            return true;
        }
    }

    public class Font
    {
        private readonly Range rango;

        internal Font(Range rango)
        {
            this.rango = rango;
        }

        public object Bold
        {
            get { return rango.Formato("Font.Bold") ?? false; }
            set { rango.Formato("Font.Bold", value); }
        }

        public object Size
        {
            get { return rango.Formato("Font.Size") ?? 11; }
            set { rango.Formato("Font.Size", value); }
        }

        public object Name
        {
            get { return rango.Formato("Font.Name") ?? "Calibri"; }
            set { rango.Formato("Font.Name", value); }
        }

        public object ColorIndex
        {
            get { return rango.Formato("Font.ColorIndex") ?? XlColorIndex.xlColorIndexAutomatic; }
            set { rango.Formato("Font.ColorIndex", value); }
        }

        public object Color
        {
            get { return rango.Formato("Font.Color") ?? 0; }
            set { rango.Formato("Font.Color", value); }
        }
    }

    public class Interior
    {
        private readonly Range rango;

        internal Interior(Range rango)
        {
            this.rango = rango;
        }

        public object Color
        {
            get { return rango.Formato("Interior.Color") ?? 16777215; }
            set { rango.Formato("Interior.Color", value); }
        }
    }
}
