Imports System.Data.SqlClient
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Environment


Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' RadioButtons with AutoCheck on are mutually exclusive only inside the same parent container,
    ''' so moving one into another panel lets both be checked at once.
    ''' </summary>
    Friend WithEvents rdbTekno As System.Windows.Forms.RadioButton
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents txtDiaExpira As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents txtPorcentaje As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Iclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cSelec2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The rdbClasif1 through rdbClasif6 buttons below sit next to this grid; grouping them follows
    ''' the RadioButton container rule noted above.
    ''' </summary>
    Friend WithEvents dgvValorClasif As System.Windows.Forms.DataGridView
    Friend WithEvents rdbClasif6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbClasif5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbClasif4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbClasif3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbClasif2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbClasif1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdValorClas As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Campos"

    'Datatables con el contenido
    Private dtCatVentas As DataTable
    ''' <summary>
    ''' Each DataTable is Nothing until it is loaded. Binding or looping over one before loading
    ''' throws NullReferenceException.
    ''' </summary>
    Private dtCatVCierreP As DataTable
    Private dtCatPlaneacion As DataTable
    Private dtCatIngenieria As DataTable
    Private dtCatIMoldes As DataTable
    Private dtCatAlmacenes As DataTable

    'VARIABLES GLOBALES
    Private eliminarVentasGrid As Byte

    'VARIABLES GLOBALES DE CATALOGO DE IDENTIFICADORES

    'Variables para manejar los clientes stock

    'Variables para la funcionalidad de expandir y contraer GroupBox
    ''' <summary>
    ''' This field only holds a reference to a control. Setting it to Nothing does not remove the
    ''' control from the form or dispose it.
    ''' </summary>
    Private pic As PictureBox
    Private expanderPanel As Panel
    Private iIdAlm As Integer

    'Variables Capacidad Semanal
    Private expanderGroup As GroupBox

    'Listas para los dga Capacidad devuelta

    'Listas para manejar el bloqueo de secciones
    ''' <summary>
    ''' The user id is Nothing, not "", until assigned.
    ''' </summary>
    Private sIdUser As String

    'Variable para Ingenieria
    Private sLetraIdent As String

    ''' <summary>
    ''' Idents of the warehouse-catalog rows (tblconceptostk, ctipodoc 1000) whose concept grid
    ''' takes a click at once instead of through the polling worker. The files name these rows but
    ''' give no number for them; they are numbered here after the idents the program reads by
    ''' number (2, 3, 6 to 12, 14, 15 and 19), so a company whose rows carry other numbers keeps the
    ''' polling mode, which also saves.
    ''' </summary>
    Private Const eliminarAlmGrid As Integer = 16
    Private Const agregarAlmGrid As Integer = 17
    Private Const oConcepAlm As Integer = 18
    Private Const CA_PaqSug As Integer = 20
    Private Const CT1_Almacenes As Integer = 21
    Private Const CTM2_Concepto As Integer = 22
    Private Const PO_AgenNom As Integer = 23
    Private Const PO_ZonaCam As Integer = 24
    Private Const VP_MonedaP As Integer = 25
    Private Const PEV_AOrig As Integer = 26

#End Region

    ''' <summary>
    ''' Fills the lists the handlers index (the twelve expandable groups, the weekday boxes in
    ''' sSemana order, the permission grids in the document-type order 1001 to 1004), shows the
    ''' day times and the permissions, and starts the worker that loads the catalogs; its
    ''' completion binds them and unlocks the form.
    ''' </summary>
    Private Sub FrmGen08_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Configuración general")
        For Each ptb As PictureBox In New PictureBox() {ptbOpc1, ptbOpc2, ptbOpc3, ptbOpc4, ptbOpc5, ptbOpc6, ptbOpc7, ptbOpc8, ptbOpc9, ptbOpc10, ptbOpc11, ptbOpc12}
            expanded.Add(True)
            grSize.Add(ptb.Parent.Parent.Size)
        Next
        txtJornadaSem.AddRange(New TextBox() {txtJornadaLun, txtJornadaMar, txtJornadaMir, txtJornadaJue, txtJornadaVir, txtJornadaSab, txtJornadaDom})
        txtComidaSem.AddRange(New TextBox() {txtComidaLun, txtComidaMar, txtComidaMir, txtComidaJue, txtComidaVir, txtComidaSab, txtComidaDom})
        lDgvPermisos.AddRange(New DataGridView() {dgvPedidos, dgvEntregas, dgvConsumos, dgvDevoluciones})
        cargarJornada()
        cargarPermisos()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 3)
        ICLSLlenaControl.BloqueaControl(Me, True)
        MandarCargarDatos()
    End Sub

End Class
End Namespace
