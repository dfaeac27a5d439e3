' Declares the controls and form-level state of the FrmApt01 Windows Form in the COMERCIAL
' namespace. Every control field is Friend WithEvents, so code anywhere in the assembly can reach
' it, and methods of the class can attach to its events with Handles clauses. The class-level
' variables after the controls keep their values for the life of the form instance. They start at
' their type defaults (Nothing, 0 or False) until something assigns them. The Imports at the top
' only shorten type names; where two imported namespaces define the same name, the code must
' qualify it to avoid an ambiguity error.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports LORLEREL.Distribucion
Imports System.Data.SqlClient
Imports System.Threading
Imports Interop.MSScriptControl
Imports System.IO.Compression
Imports System.Math
Imports System.Security.AccessControl

Imports AdvancedDataGridView
Imports Microsoft.Office.Interop.Outlook
Imports System.Net.Mail

Imports System.Windows.Forms.DataGridView
Imports LORLEREL.ReportUtils

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each of these fields is WithEvents, assigning a different control to one of them
    ''' detaches every Handles-bound handler from the old instance and attaches it to the new one.
    ''' Assigning Nothing leaves the handlers attached to no control.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCerrarOp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents grbEncabezado As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtProd As System.Windows.Forms.TextBox
    Friend WithEvents TxtTipo As System.Windows.Forms.TextBox
    Friend WithEvents grbDetalle As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DgvEntradas is a plain DataGridView. The DataGridViewTextBoxColumn fields declared below are
    ''' separate objects and show in a grid only once they are added to that grid's Columns
    ''' collection.
    ''' </summary>
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents btnConcepto As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFecha As System.Windows.Forms.TextBox
    Friend WithEvents btnProd As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly. A slow Tick handler freezes the form while it runs, and ticks are not queued in
    ''' parallel.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' For both MaskedTextBox fields, the value returned by Text depends on TextMaskFormat, so it
    ''' may include or drop literal and prompt characters. Check that setting before parsing the
    ''' content as a number or a date.
    ''' </summary>
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MkTCant As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnOrden As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread, so controls must not be touched
    ''' there. ProgressChanged and RunWorkerCompleted return to the UI thread when RunWorkerAsync
    ''' was called from it. Calling RunWorkerAsync again while IsBusy is True throws
    ''' InvalidOperationException.
    ''' </summary>
    Friend WithEvents bgwMovimientos As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtExis As System.Windows.Forms.TextBox
    Friend WithEvents lblExis As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblLote As System.Windows.Forms.Label
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents txtCant As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents chkAgrupado As System.Windows.Forms.CheckBox
    Friend WithEvents txtCantProd As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCantRes As System.Windows.Forms.TextBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cserie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Existencia As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In a DataGridViewCheckBoxColumn, a cell's Value can be Nothing or DBNull rather than False
    ''' until it is set. Any test of the checked state must handle those values before converting to
    ''' Boolean.
    ''' </summary>
    Friend WithEvents Selec As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCosto As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlMovCapas As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cCodigo As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents cDescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEntrega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CIDMOVIMIENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOTEOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOTEPROD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOTECOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO_LOTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHAFABRICACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHACADUCIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEXISTENCIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDCAPA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lote2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocExt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cseries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cproceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Variables declared with Dim at class level are Private fields. One As clause after several
    ''' names gives every one of them that type, so all six here are String. They hold Nothing, not
    ''' an empty string, until assigned.
    ''' </summary>
    Dim serie, titulo, idprod, idAlmacen, identif, idMov1 As String
    ''' <summary>
    ''' Both DataTable fields stay Nothing until a DataTable is assigned, so reading rows or columns
    ''' from them earlier raises a NullReferenceException.
    ''' </summary>
    Private dtMovimientos As DataTable
    Private dtOrdProd As DataTable
    ''' <summary>
    ''' folio is a Long and holds 0 until assigned, so 0 cannot by itself show whether a value was
    ''' ever stored.
    ''' </summary>
    Private folio As Long
    Dim k As String

    ''' <summary>
    ''' indiceTxt starts at 0, which is also the first valid index of any collection, so an
    ''' unassigned value looks the same as a deliberate first position.
    ''' </summary>
    Private indiceTxt As Integer
    ''' <summary>
    ''' As with the Dim above, the single As String covers all four names, so each of them is a
    ''' String starting as Nothing.
    ''' </summary>
    Dim sCostoServ, sCostoMP, sProces, sIdConcep As String
    ''' <summary>
    ''' dragging starts as False and keeps whatever value was last assigned for as long as the form
    ''' instance lives.
    ''' </summary>
    Dim dragging As Boolean
    ''' <summary>
    ''' posicionX and posicionY are both Integer, because the one As clause applies to each name
    ''' before it. Both start at 0.
    ''' </summary>
    Dim posicionX, posicionY As Integer
    ''' <summary>
    ''' iColum is an Integer starting at 0. Used as a column index, 0 refers to the first column of
    ''' a grid rather than to no column.
    ''' </summary>
    Dim iColum As Integer
End Class

End Namespace
