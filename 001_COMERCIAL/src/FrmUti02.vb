' Declares a Windows Forms window and the state its logic shares. The window holds a toolbar, a
' message panel, a path text box, a product code search, two progress bars and a configuration
' panel of sixteen check boxes. The helper objects are created once for each form instance, while
' the OleDb connection starts empty and must be assigned before use. A grid of table names with
' INSERT prefixes, a 384-byte option array and the company path, read from FrmPrincipal when the
' form is built, are held as fields. Disposal releases the designer's component container first
' and then the base form.
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmUti02
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses. Each field
    ''' stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents txtRuta As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pgbTablas As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbProceso As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlConfig As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarObserv As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarObserv As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Check boxes chk01 through chk16 are declared out of numeric order. There are sixteen of
    ''' them, the same count as the rows of sTablas.
    ''' </summary>
    Friend WithEvents chk01 As System.Windows.Forms.CheckBox
    Friend WithEvents chk16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk03 As System.Windows.Forms.CheckBox
    Friend WithEvents chk02 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk09 As System.Windows.Forms.CheckBox
    Friend WithEvents chk08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk05 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each helper is built by its field initializer, so one instance exists for each form and
    ''' lives as long as the form. These initializers run before the constructor body.
    ''' </summary>
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSdevuelveDts As New CLSdevuelveDts
    Private iClsManttoTablas As New ClsManttoTablas
    Private iRegistroAdminPaq As New RegistroAdminPaq
    ''' <summary>
    ''' No New here, so the connection is Nothing until code assigns and opens one.
    ''' </summary>
    Private ODBConnectionAdm As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' BuscaF3's window position for the company search: 0, under the text box.
    ''' </summary>
    Private Enum iTipoOpcion As Byte
        iDatosTablas = 0
    End Enum
    ''' <summary>
    ''' BuscaF3's cargaMiDT: 1, the search lists the DataTable it is handed.
    ''' </summary>
    Private Enum TipoOpcion As Byte
        iString = 1
    End Enum
    ''' <summary>
    ''' An upper bound of 383 gives 384 elements, indexed 0 through 383, and all of them start at
    ''' zero.
    ''' </summary>
    Private bOpcChk(383) As Byte
    ''' <summary>
    ''' Each row pairs a table name in column 0 with an INSERT prefix in column 1 that ends at the
    ''' opening parenthesis of VALUES. A complete statement therefore needs the row's values
    ''' appended and a closing parenthesis. For example, sTablas(7, 1) is the tbloperarios prefix,
    ''' which expects two values: codoper and nomoper. The moldes_maquina prefix lists no columns,
    ''' so its values must follow that table's own column order.
    ''' </summary>
    Private sTablas(,) As String = {{"procesos", "INSERT INTO procesos(clave,Nombre,V_inef,Merma,Cost_mo,Cost_gi,Ccosto,Tipo_proc,Gop, Secuencia)values("}, _
                                    {"moldes", "INSERT INTO moldes(Cve_molde,nombre,n_cav,codigo_m,integrador,estado,proceso,Tcambiom,observacio,propiedad) VALUES ("}, _
    {"maquinas", "INSERT INTO maquinas (clave,nombre,estado,consumo_kw,precio_kw,linea) VALUES ("}, _
    {"tblturnos", "INSERT INTO tblturnos (Nombregrup,Diacomplet,TurnoDiari,Horaini,Diaadi,TurnoAdi,Horat1,Horat2,Horat3,Horat4,Horat5,Horat6,Horat7,Horat8,Horat9,Horat10,Horat11,Horat12,Horat13,Horat14,Horat15,Horat16,Horat17,Horat18,Horat19,Horat20,Horat21,Horat22,Horat23,Horat24)values("}, _
    {"grupos", "INSERT INTO grupos (Idturno,Proceso,Maquina) VALUES ("}, _
    {"cat_sustitutos", "INSERT INTO cat_sustitutos(cidprodu01,cidprodu02,cidprodu03,factor) VALUES ("}, _
    {"UNIDAD_CONVERSION", "INSERT INTO UNIDAD_CONVERSION (CIDPRODU01,CODIGOP,NOMBREP,UENOM,UANOM,FACTCONV,UIDESTRUC,UIDADMIN) VALUES ("}, _
    {"tbloperarios", "INSERT INTO tbloperarios(codoper,nomoper)values("}, _
    {"tblactividades", "INSERT INTO tblactividades(codactiv,nomactiv)values("}, _
    {"tblasignacion", "INSERT INTO tblasignacion(idmolde,idactivida,secuencia,costo)values("}, _
    {"dias_no_laborales", "INSERT INTO dias_no_laborales(fecha,turno,concepto,maquina,idtblconce,idtblturno) VALUES ("}, _
    {"LISTA_v2", "INSERT INTO LISTA_v2 (CIDCLIEN01,CIDPRODU01,descuento,FECHA_MOD,CLIENTEPRO,CARTA_A,REVISION,FECHA_CA,MICROBIO,FLUORINADO,DOLARES,TIPOCAMBIO) VALUES("}, _
    {"cat_unidades", "INSERT INTO cat_unidades(Unidad,Nombre,Placas,Nocircula,Estado)Values("}, _
    {"Estruc_Producto", "INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad,proceso,n_optimo,peso_u,peso_c,rango,RetirarMP) VALUES("}, _
    {"tblcostosetks", "INSERT INTO tblcostosetks(Cidprodu01,Fechacos,costo,idmoneda)VALUES("}, _
    {"moldes_maquina", "INSERT INTO moldes_maquina VALUES ("}}
    ''' <summary>
    ''' Read once when the form instance is created, so a later change to FrmPrincipal.PRutaEmpresa
    ''' does not reach this field.
    ''' </summary>
    Private rutaActual As String = FrmPrincipal.PRutaEmpresa

    ''' <summary>
    ''' Auto lets the runtime pick the ANSI or Unicode entry point of user32's SendMessage. Being
    ''' Public, it can also be called from outside the form.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' InitializeComponent creates and lays out the declared controls. Their Handles bindings take
    ''' effect as each WithEvents field is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False, the call comes from finalization and managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
