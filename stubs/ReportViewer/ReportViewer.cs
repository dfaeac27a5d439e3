// Stand-in for the report viewer control (Microsoft.Reporting.WinForms) that 001_COMERCIAL calls
// with its .rdlc reports. The report renderer is not rebuilt: this control takes the report's
// path, data sources and parameters and, on RefreshReport, shows the path and the parameters and
// the rows of each data source in a grid of its own tab, so a report's data can be seen. It lists
// no export formats, as it renders nothing.
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace Microsoft.Reporting.WinForms
{
    public enum ProcessingMode
    {
        Local,
        Remote
    }

    public class ReportViewer : UserControl
    {
        private readonly Label titulo = new Label { Dock = DockStyle.Top, AutoSize = true, Padding = new Padding(4) };
        private readonly TabControl hojas = new TabControl { Dock = DockStyle.Fill };

        public ReportViewer()
        {
            Controls.Add(hojas);
            Controls.Add(titulo);
            LocalReport = new LocalReport();
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public LocalReport LocalReport { get; private set; }

        [DefaultValue(ProcessingMode.Remote)]
        public ProcessingMode ProcessingMode { get; set; } = ProcessingMode.Remote;

        public void Reset()
        {
            LocalReport = new LocalReport();
            ProcessingMode = ProcessingMode.Remote;
            titulo.Text = "";
            hojas.TabPages.Clear();
        }

        public void RefreshReport()
        {
            titulo.Text = "Informe: " + LocalReport.ReportPath +
                string.Concat(LocalReport.Parametros.Select(p => "\n" + p.Name + " = " + string.Join(", ", p.Values.Cast<string>())));
            hojas.TabPages.Clear();
            foreach (ReportDataSource fuente in LocalReport.DataSources)
            {
                var rejilla = new DataGridView
                {
                    Dock = DockStyle.Fill,
                    ReadOnly = true,
                    AllowUserToAddRows = false,
                    AllowUserToDeleteRows = false,
                    DataSource = Tabla(fuente.Value)
                };
                var hoja = new TabPage(fuente.Name);
                hoja.Controls.Add(rejilla);
                hojas.TabPages.Add(hoja);
            }
        }

        // The rows of a data source as a table: a DataTable as it is, a list of rows or objects
        // with a column for each of their properties.
        private static DataTable Tabla(object valor)
        {
            if (valor is DataTable tabla)
                return tabla;
            if (valor is DataView vista)
                return vista.ToTable();
            var resultado = new DataTable();
            var lista = valor as IEnumerable;
            if (lista == null || valor is string)
                return resultado;
            PropertyDescriptorCollection propiedades = null;
            foreach (object elemento in lista)
            {
                if (elemento is DataRow renglon)
                {
                    if (resultado.Columns.Count == 0)
                        resultado = renglon.Table.Clone();
                    resultado.ImportRow(renglon);
                    continue;
                }
                if (propiedades == null)
                {
                    propiedades = TypeDescriptor.GetProperties(elemento);
                    foreach (PropertyDescriptor p in propiedades)
                        resultado.Columns.Add(p.Name, typeof(object));
                    if (propiedades.Count == 0)
                        resultado.Columns.Add("Valor", typeof(object));
                }
                if (propiedades.Count == 0)
                    resultado.Rows.Add(elemento);
                else
                    resultado.Rows.Add(propiedades.Cast<PropertyDescriptor>().Select(p => p.GetValue(elemento)).ToArray());
            }
            return resultado;
        }
    }

    public class LocalReport
    {
        internal List<ReportParameter> Parametros { get; } = new List<ReportParameter>();

        public string ReportPath { get; set; }

        public bool EnableExternalImages { get; set; }

        public ReportDataSourceCollection DataSources { get; } = new ReportDataSourceCollection();

        // A parameter given again replaces its earlier value.
        public void SetParameters(IEnumerable<ReportParameter> parameters)
        {
            foreach (ReportParameter p in parameters)
            {
                Parametros.RemoveAll(q => q.Name == p.Name);
                Parametros.Add(p);
            }
        }

        public RenderingExtension[] ListRenderingExtensions()
        {
            return new RenderingExtension[0];
        }
    }

    public class ReportDataSourceCollection : Collection<ReportDataSource>
    {
    }

    public class ReportDataSource
    {
        public ReportDataSource(string name, object dataSourceValue)
        {
            Name = name;
            Value = dataSourceValue;
        }

        internal string Name { get; }

        internal object Value { get; }
    }

    public class ReportParameter
    {
        public ReportParameter(string name, string value)
        {
            Name = name;
            Values.Add(value);
        }

        public string Name { get; }

        internal System.Collections.Specialized.StringCollection Values { get; } = new System.Collections.Specialized.StringCollection();
    }

    public class RenderingExtension
    {
        public string Name { get; }
    }
}
