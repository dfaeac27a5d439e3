' Declares the controls and the form-level state of a Windows Forms form. The controls include a
' toolbar, two data grids with typed columns, text boxes for customer and total fields, combo
' boxes, a message panel and three background workers. The DesignerGenerated attribute ties the
' class to the Windows Forms designer, and Partial lets other declarations of the same type add
' members to it. Fields declared with Dim at class level are Private and hold Nothing or zero
' until something assigns them.
Imports System.Data
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each control WithEvents lets Handles clauses in the class attach event handlers to
    ''' it, and assigning a new object to the field moves those handlers to that object.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblPestaña As System.Windows.Forms.Label
    Friend WithEvents azx As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgvFacturasP As System.Windows.Forms.DataGridView
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch these controls directly; updates belong in ProgressChanged or RunWorkerCompleted,
    ''' which are raised on the UI thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents bg As System.ComponentModel.BackgroundWorker
    Friend WithEvents TsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvDocumento As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtCli As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtrfc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblFolio As System.Windows.Forms.Label
    Friend WithEvents txtIva As System.Windows.Forms.TextBox
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents cmbMonedas As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCodCli As System.Windows.Forms.TextBox
    Friend WithEvents txtIdAg As System.Windows.Forms.TextBox
    Friend WithEvents txtObserv As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tsbVer As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Dt1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The same threading rule applies to this worker as to BackgroundWorker1 and bg.
    ''' </summary>
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlGli As System.Windows.Forms.Panel
    Friend WithEvents lblGli1 As System.Windows.Forms.Label
    Friend WithEvents chkGli As System.Windows.Forms.CheckBox
    Friend WithEvents lblGli3 As System.Windows.Forms.Label
    Friend WithEvents lblGli2 As System.Windows.Forms.Label
    Friend WithEvents btnSig As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnAtras As System.Windows.Forms.Button
    Friend WithEvents tsbPedido As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSerie As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtserie As System.Windows.Forms.TextBox
    Friend WithEvents cmbAgente As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tsbEmbarques As System.Windows.Forms.ToolStripButton
    Friend WithEvents colCont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKilos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAgente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colALMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUMEDIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' As a checkbox column, its cells edit check states rather than text, so code that reads them
    ''' should expect a Boolean value, or Nothing before a value is set, instead of a string.
    ''' </summary>
    Friend WithEvents colESTATUS As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cfolio As System.Windows.Forms.DataGridViewTextBoxColumn


    ''' <summary>
    ''' These tables start as Nothing, so any code that reads rows or columns from them must create
    ''' or fill them first or it throws NullReferenceException.
    ''' </summary>
    Dim dtFacturas As DataTable
    Dim dtTotal As DataTable
    Dim dtDocumento As DataTable
    ''' <summary>
    ''' Both counters start at 0 when the form is created and keep their value across calls until
    ''' code resets them.
    ''' </summary>
    Dim totalFacturas As Integer
    Dim cont As Integer
    ''' <summary>
    ''' The date is kept as text rather than as a Date, so arithmetic or ordering on it needs
    ''' parsing first, and comparing two such strings orders them character by character.
    ''' </summary>
    Dim fechaFac As String
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until ReDim or an assignment gives it
    ''' elements, so reading Length or an index before that throws.
    ''' </summary>
    Dim folioEmb() As String


    Dim idDirec As String
    Dim moneda As String
    Dim monedaDescrip As String
    ''' <summary>
    ''' A Panel is a reference type, so this field points at an existing panel rather than copying
    ''' it, and changes made through it show on that same panel.
    ''' </summary>
    Dim panelAux As Panel
    Dim idcliente As String
    Dim tipoFactura As String

    Dim idMoneda As Integer

    Dim opc As Integer
    ''' <summary>
    ''' These are Integer, so they hold whole numbers only; a fractional value assigned without
    ''' Option Strict is rounded to the nearest even integer on ties, so 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Dim decCantidad As Integer
    Dim decPrecio As Integer
    Dim decTipoCa As Integer


    ''' <summary>
    ''' Unlike the Dim fields above, which are Private, this one is Public, so code outside the
    ''' class can read or replace it on any instance.
    ''' </summary>
    Public cadena As String

End Class
End Namespace
