' Holds the form's constructor and disposal plus the instance fields its other partial parts
' share: helper objects, working DataTables, a cutoff date and flags, all initialized when an
' instance is created and in declaration order.
Imports COMERCIAL.FuncionesGlobales
Imports COMERCIAL.FuncionesGlobales_Bases

Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component list throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsFuncionesTK As New ClsFuncionesTK
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim IClsManttoTablas As New ClsManttoTablas

    Dim iRegistroAdminPaq As New RegistroAdminPaq

    Dim dttPedidos As New DataTable
    Dim dttProductos As New DataTable
    Dim dttMgw26 As New DataTable
    Dim dttEstrucProducto As New DataTable
    Dim dttEstrucProductoRe As New DataTable

    ''' <summary>
    ''' Relies on ICLSLlenaControl being initialized above; takes the server time minus one day,
    ''' truncated to midnight by formatting as a short date and converting back.
    ''' </summary>
    Dim FECHA_LIMITE As DateTime = CDate(FormatDateTime(ICLSLlenaControl.FechaServer.AddDays(-1), DateFormat.ShortDate))
    ''' <summary>
    ''' False converts to 0 here.
    ''' </summary>
    Dim banderaSelectionChanged As Byte = False
    ''' <summary>
    ''' The trimmed looked-up value is converted to Char, so only its first character is kept.
    ''' </summary>
    Dim etiquetaEmpresa As Char = Trim(ICLSDevuelveDts.DevuelveValor("Clave", "tblconceptostk", "Where ident=" & Registro.Admpaq.ConceptoCambUbica & " and ctipodoc=" & Registro.Admpaq.TipoDocTraslado, "S"))

    Dim existeExplosion As Byte = 0
    Dim dCantidadResev As Double = 0
End Class
End Namespace
