// Stand-in for the Excel automation library (Microsoft.Office.Interop.Excel) that 001_COMERCIAL
// calls: the application, its workbooks and their sheets. Excel itself, a host program, is not
// here: the workbooks live in memory, Workbooks.Open reads an .xlsx file, and making the
// application visible (where Excel would show its workbooks to the user) writes each open workbook
// as an .xlsx file into the temporary folder, named like Excel names it (Libro1.xlsx, or the name
// of the file it was opened from). The files are written with MiniExcel: values only, no formats.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using MiniExcelLibs;

namespace Microsoft.Office.Interop.Excel
{
    // Application.Application is declared here: C# lets no type hold a member of its own name.
    public abstract class _Application
    {
        public Application Application => (Application)this;
    }

    [ProgId("Excel.Application")]
    public class Application : _Application
    {
        private bool visible;

        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (value)
                    foreach (Workbook libro in Workbooks)
                        libro.Show();
            }
        }

        public void Quit()
        {
            visible = false;
            Workbooks.Clear();
        }
    }

    public class ApplicationClass : Application
    {
    }

    public class Workbooks : IEnumerable
    {
        private static int creados;
        private readonly List<Workbook> libros = new List<Workbook>();
        private readonly Application app;

        internal Workbooks(Application app)
        {
            this.app = app;
        }

        public Workbook Add([Optional] object Template)
        {
            creados++;
            var libro = new Workbook(app, "Libro" + creados);
            // A new workbook holds the three sheets that the Spanish Excel names Hoja1 to Hoja3.
            for (int i = 1; i <= 3; i++)
                libro.Worksheets.Add(After: libro.Worksheets.Count == 0 ? null : libro.Worksheets[libro.Worksheets.Count]);
            libro.Worksheets.Activar(libro.Worksheets[1]);
            libros.Add(libro);
            return libro;
        }

        public Workbook Open(string Filename)
        {
            if (!File.Exists(Filename))
                throw new FileNotFoundException("No se encontró " + Filename, Filename);
            var libro = new Workbook(app, Path.GetFileNameWithoutExtension(Filename));
            foreach (string nombre in MiniExcel.GetSheetNames(Filename))
            {
                var hoja = (Worksheet)libro.Worksheets.Add(After: libro.Worksheets.Count == 0 ? null : libro.Worksheets[libro.Worksheets.Count]);
                hoja.Name = nombre;
                int fila = 0;
                foreach (object renglon in MiniExcel.Query(Filename, useHeaderRow: false, sheetName: nombre))
                {
                    fila++;
                    foreach (KeyValuePair<string, object> celda in (IDictionary<string, object>)renglon)
                        if (celda.Value != null)
                            hoja.Poner(fila, Worksheet.NumeroColumna(celda.Key), celda.Value);
                }
            }
            if (libro.Worksheets.Count > 0)
                libro.Worksheets.Activar(libro.Worksheets[1]);
            libros.Add(libro);
            return libro;
        }

        internal void Clear()
        {
            libros.Clear();
        }

        internal void Remove(Workbook libro)
        {
            libros.Remove(libro);
        }

        public IEnumerator GetEnumerator()
        {
            return libros.GetEnumerator();
        }
    }

    public class Workbook
    {
        internal Workbook(Application app, string nombre)
        {
            Application = app;
            Name = nombre;
            Worksheets = new Sheets(this);
        }

        public Application Application { get; }

        public string Name { get; }

        public Sheets Worksheets { get; }

        // Closing, with or without saving, takes the workbook out of the application's list.
        public void Close([Optional] object SaveChanges)
        {
            Application.Workbooks.Remove(this);
        }

        // What Excel shows when it becomes visible is written to the temporary folder.
        internal void Show()
        {
            var hojas = new Dictionary<string, object>();
            foreach (Worksheet hoja in Worksheets)
                hojas[hoja.Name] = hoja.Renglones();
            MiniExcel.SaveAs(Path.Combine(Path.GetTempPath(), Name + ".xlsx"), hojas, printHeader: false, overwriteFile: true);
        }
    }

    public class Sheets : IEnumerable
    {
        private readonly List<Worksheet> hojas = new List<Worksheet>();
        private readonly Workbook libro;
        private Worksheet activa;
        private int creadas;

        internal Sheets(Workbook libro)
        {
            this.libro = libro;
        }

        public int Count => hojas.Count;

        public Worksheet this[object Index]
        {
            get
            {
                if (Index is string nombre)
                {
                    Worksheet hoja = hojas.FirstOrDefault(h => string.Equals(h.Name, nombre, StringComparison.OrdinalIgnoreCase));
                    if (hoja == null)
                        throw new COMException("Índice fuera del intervalo: no existe la hoja " + nombre);
                    return hoja;
                }
                int i = Convert.ToInt32(Index);
                if (i < 1 || i > hojas.Count)
                    throw new COMException("Índice fuera del intervalo");
                return hojas[i - 1];
            }
        }

        // Like Excel, with no position the new sheet goes before the active one and becomes active.
        public object Add([Optional] object Before, [Optional] object After, [Optional] object Count, [Optional] object Type)
        {
            creadas++;
            var hoja = new Worksheet();
            hoja.Unir(libro, "Hoja" + creadas);
            if (After is Worksheet despues)
                hojas.Insert(hojas.IndexOf(despues) + 1, hoja);
            else if (Before is Worksheet antes)
                hojas.Insert(hojas.IndexOf(antes), hoja);
            else
                hojas.Insert(activa == null ? 0 : hojas.IndexOf(activa), hoja);
            activa = hoja;
            return hoja;
        }

        internal void Activar(Worksheet hoja)
        {
            activa = hoja;
        }

        internal void Quitar(Worksheet hoja)
        {
            if (hojas.Count == 1)
                throw new COMException("Un libro debe contener al menos una hoja visible");
            hojas.Remove(hoja);
            if (activa == hoja)
                activa = hojas[0];
        }

        public IEnumerator GetEnumerator()
        {
            return hojas.GetEnumerator();
        }
    }
}
