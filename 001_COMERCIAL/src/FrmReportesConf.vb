' Shows a local report in ReportViewer1, built from a report file name, named data sources and
' string parameters gathered before the form loads. Callers pass data sources to a constructor and
' may add more sources or parameters. The Load handler then resets the viewer, looks for the file
' in the company folder's ReportesPRINOVIO subfolder, binds each dictionary entry and applies the
' parameter list. Load errors appear in a message box.
Imports Microsoft.Reporting.WinForms

Namespace COMERCIAL
Public Class FrmReportesConf

    Public archivo As String
    Public dtts As New Dictionary(Of String, IEnumerable)
    Public listaParametros As New List(Of ReportParameter)

    Public Sub New(ByVal archivo As String, ByVal dtts As Dictionary(Of String, IEnumerable))

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.archivo = archivo
        ' The caller's dictionary is stored itself, so later addIEnumerable calls add to it as
        ' well.
        Me.dtts = dtts
    End Sub

    Public Sub New(ByVal archivo As String, ByVal nombreDt As String, ByVal dt As IEnumerable)

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.archivo = archivo
        dtts.Add(nombreDt, dt)
    End Sub


    Public Sub setArchivo(ByVal archivo As String)
        Me.archivo = archivo
    End Sub


    Public Sub addIEnumerable(ByVal nombreDt As String, ByVal dt As IEnumerable)
        ' A name that was already added makes Dictionary.Add throw instead of replacing the entry.
        dtts.Add(nombreDt, dt)
    End Sub

  
    Public Sub addParametros(ByVal nombreParam As String, ByVal valorParam As String)
        listaParametros.Add(New ReportParameter(nombreParam, valorParam))
    End Sub

    Public Sub setIEnumerable(ByVal nombreDt As String, ByVal dt As DataTable)
     
    End Sub

    Public Sub setParametros(ByVal nombreParam As String, ByVal valorParam As String)
        ' Any earlier parameter with this name is removed first, so the list keeps one entry per
        ' name.
        listaParametros.RemoveAll(Function(p) p.Name = nombreParam)
        addParametros(nombreParam, valorParam)
        Try
            ReportViewer1.LocalReport.SetParameters(listaParametros)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportesConf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        
        Try
            ReportViewer1.Reset()
            ReportViewer1.ProcessingMode = ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = FrmPrincipal.PRutaEmpresa & "\ReportesPRINOVIO\" & archivo
            For Each dt As KeyValuePair(Of String, IEnumerable) In dtts
                ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource(dt.Key, dt.Value))
            Next
            ReportViewer1.LocalReport.SetParameters(listaParametros)
            ReportViewer1.LocalReport.EnableExternalImages = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' The report is refreshed even after a load error, because this line sits outside the Try.
        ReportViewer1.RefreshReport()
    End Sub
End Class
End Namespace
