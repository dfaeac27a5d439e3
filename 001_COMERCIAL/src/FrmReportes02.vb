Imports Microsoft.Reporting.WinForms

Namespace COMERCIAL
Public Class FrmReportes02


    Public archivo As String
    Public dtts As New Dictionary(Of String, IEnumerable)
    Public listaParametros As New List(Of ReportParameter)

    Public Sub New(ByVal archivo As String)

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.archivo = archivo
        ' Every constructor adds the Logo parameter, so the report must declare a parameter with
        ' that name or SetParameters fails on load.
        addImagenLogo("Logo")
    End Sub
    Public Sub New(ByVal archivo As String, ByVal dtts As Dictionary(Of String, IEnumerable))

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.archivo = archivo
        Me.dtts = dtts
        addImagenLogo("Logo")
    End Sub
    ''' <summary>
    ''' Both entries go into a dictionary, so equal names for nombreDt and nombreDt1 throw. When dt1
    ''' is omitted, its data source is registered with no value.
    ''' </summary>
    Public Sub New(ByVal archivo As String, ByVal nombreDt As String, ByVal dt As IEnumerable, Optional ByVal nombreDt1 As String = "DtsReportes_dttImagen", Optional ByVal dt1 As IEnumerable = Nothing)

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.archivo = archivo
        dtts.Add(nombreDt, dt)
        dtts.Add(nombreDt1, dt1)
        addImagenLogo("Logo")
    End Sub
    Public Sub setArchivo(ByVal archivo As String)
        Me.archivo = archivo
    End Sub


    ''' <summary>
    ''' Adding a name that is already present throws.
    ''' </summary>
    Public Sub addIEnumerable(ByVal nombreDt As String, ByVal dt As IEnumerable)
        dtts.Add(nombreDt, dt)
    End Sub

    Public Sub addParametros(ByVal nombreParam As String, ByVal valorParam As String)
        listaParametros.Add(New ReportParameter(nombreParam, valorParam))
    End Sub


    Public Sub addImagenLogo(ByVal nombreParam As String)
        If System.IO.File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.bmp") Then
            listaParametros.Add(New ReportParameter(nombreParam, "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.bmp"))
        Else
            If System.IO.File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.jpg") Then
                listaParametros.Add(New ReportParameter(nombreParam, "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.jpg"))
            Else
                If System.IO.File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.png") Then

                    listaParametros.Add(New ReportParameter(nombreParam, "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.png"))
                Else
                    If System.IO.File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.gif") Then
                        listaParametros.Add(New ReportParameter(nombreParam, "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.gif"))
                    Else
                        listaParametros.Add(New ReportParameter(nombreParam, "file:///" & FrmPrincipal.PRutaEmpresa & "\blanco.jpg"))
                    End If
                End If
            End If
        End If

    End Sub

    Public Sub setIEnumerable(ByVal nombreDt As String, ByVal dt As DataTable)
    End Sub


    Public Sub setParametros(ByVal nombreParam As String, ByVal valorParam As String)
        listaParametros.RemoveAll(Function(p) p.Name = nombreParam)
        addParametros(nombreParam, valorParam)
        ReportViewer1.LocalReport.SetParameters(listaParametros)
    End Sub

    Private Sub FrmReportes02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Reset clears the previous report and its data sources before local mode is set and
            ' sources are added again.
            ReportViewer1.Reset()
            ReportViewer1.ProcessingMode = ProcessingMode.Local

            ' The report file name is resolved under the ReportesPRINOVIO folder beside the executable,
            ' so archivo holds only the file name.
            Dim a As String = Application.StartupPath & "\ReportesPRINOVIO\"
            ReportViewer1.LocalReport.ReportPath = a & archivo
            Me.ReportViewer1.LocalReport.EnableExternalImages = True

            ' Each key must match a dataset name declared in the report file; a mismatch fails and
            ' ends in the catch below.
            For Each dt As KeyValuePair(Of String, IEnumerable) In dtts
                ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource(dt.Key, dt.Value))
            Next

            If listaParametros.Count > 0 Then
                ReportViewer1.LocalReport.SetParameters(listaParametros)
            End If

            ReportViewer1.RefreshReport()

            '' PLUGIN PARA PODER QUITAR LA OPCIÓN DE GUARDAR EN EXCEL '
            '===================================================================================================================================================='
            ' ReportViewer variable must be the reportviewer object, i.e. ReportViewer1 '
            Dim oLocalReport As LocalReport = Me.ReportViewer1.LocalReport

            Dim oRenderingExtensions() As RenderingExtension = oLocalReport.ListRenderingExtensions

            For Each oRenderingExtension As RenderingExtension In oRenderingExtensions
                ' Only an extension whose trimmed name is exactly Excel is hidden; any other
                ' export format stays listed.
                If Trim(oRenderingExtension.Name) = "Excel" Then  '' SI DESEAS QUE SE OCULTE EL BOTON DE EXPORTAR A EXCEL ENTONCES CONDICIONA EL EXCEL
                    ReflectivelySetVisibilityFalse(oRenderingExtension)   ''OCULTA EL BOTON DE EXPORTAR  ''SI GUSTAS ELIMINALO
                End If
            Next
            '' TERMINA PLUGIN PARA PODER QUITAR LA OPCIÓN DE GUARDAR EN EXCEL '
            '===================================================================================================================================================='

            ReportViewer1.RefreshReport()
        Catch ex As Exception
            ' Any failure sets the shared error flag and closes the window without a message.
            OdbConnection.bErrorRep = 1
            Me.Close()
        End Try
    End Sub

    '' PLUGIN PARA PODER QUITAR LA OPCIÓN DE GUARDAR EN EXCEL '
    '===================================================================================================================================================='
    Private Sub ReflectivelySetVisibilityFalse(ByVal [extension] As RenderingExtension)
        ' assumes m_isVisible is a non-public field '
        Dim isVisibleField As System.Reflection.FieldInfo

        ' The field is private to Report Viewer; if it is not found, nothing is hidden and no
        ' error is raised.
        isVisibleField = [extension].GetType.GetField("m_isVisible", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

        If Not isVisibleField Is Nothing Then
            isVisibleField.SetValue([extension], False)
        End If
    End Sub
    '===
    Private Sub ReflectivelySetLocalizedName(ByVal [extension] As RenderingExtension, ByVal newName As String)
        ' assumes m_localizedName is a non-public field '
        Dim isVisibleField As System.Reflection.FieldInfo

        isVisibleField = [extension].GetType.GetField("m_localizedName", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

        If Not isVisibleField Is Nothing Then
            isVisibleField.SetValue([extension], newName)
        End If
    End Sub
    '' TERMINA PLUGIN PARA PODER QUITAR LA OPCIÓN DE GUARDAR EN EXCEL '
    '===================================================================================================================================================='
End Class
End Namespace
