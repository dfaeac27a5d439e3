' Declares the form's controls and the helper objects it holds, and handles its construction and
' disposal. The fields are a toolbar with four buttons and a separator, text boxes, date pickers,
' combo boxes, buttons, labels, panels and group boxes, and two DataGridViews with their text
' columns. Each control is declared WithEvents, so methods of this class can attach to its events
' through Handles clauses. The constructor builds the controls through InitializeComponent.
' Dispose releases the component container before the base form tears down its own resources.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.OleDb
Imports System.Data.Odbc
Imports CtrlsDevexp

Imports SistemaAdmonPro
Imports CrystalDecisions
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVts11
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to this field moves any Handles-based handlers
    ''' onto the new instance. If the field is set to Nothing, those handlers are detached, so these
    ''' fields should only be replaced knowingly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the first of two grids. The other is DgvEntradas, declared further down. Code should
    ''' reference them by name, because their columns differ.
    ''' </summary>
    Friend WithEvents DgvEntradas1 As System.Windows.Forms.DataGridView
    Friend WithEvents CmbOrdPro As System.Windows.Forms.ComboBox
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dtpFechaPed As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCodCli As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDirCli As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents TxtRfc As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtCodCli As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This is the only column field declared next to DgvEntradas. The block of columns below is
    ''' declared separately, and which grid owns each column is fixed when the controls are built,
    ''' not here.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtIva As System.Windows.Forms.TextBox
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalProd As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Txtserie As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaEnt As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpfechaVen As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFolio As System.Windows.Forms.Button
    Friend WithEvents txtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtTipoCamb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtCodAgente As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtAgente As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' These ten text columns hold grid cell values as typed by the column. The id-named columns
    ''' sit beside the visible code, description and warehouse columns, so a change to column order
    ''' or names must match every place that reads cells by name or index.
    ''' </summary>
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Folio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocExt As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These four helpers are created once per form instance as field initializers. In VB they run
    ''' after the base Form constructor and before the rest of New, so they already exist when
    ''' InitializeComponent runs. They are never disposed here.
    ''' </summary>
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim IClsFuncionesSDK As New ClsFuncionesSDK

    ''' <summary>
    ''' Any code that touches controls must come after this call, because the control fields stay
    ''' Nothing until InitializeComponent assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose still runs if disposing the container throws.
        ' Without it, the form's handle and the base resources could be left unreleased.
        Try
            ' disposing is False when this is called from the finalizer, and then managed objects
            ' must not be touched. components can also be Nothing when no component was ever added
            ' to the container. Either case skips the call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This releases the base form's resources, including its child controls, on both the
            ' disposing and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
