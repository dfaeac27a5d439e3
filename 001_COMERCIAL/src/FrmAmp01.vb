' Declares the controls and form-level state of the FrmAmp01 Windows Forms form, with no
' procedures of its own. The controls are panels, labels, a tool strip with buttons, a combo box,
' a date picker, a standard DataGridView and TreeGridView grids with their column objects, an
' ImageList and plain buttons. All of them are Friend WithEvents fields. The state fields after
' the controls are plain values and DataTable references that other code in the class reads and
' writes. The Public ones can also be set by any code that holds a form instance.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Sub in this class bind to the control's events with a Handles
    ''' clause. Reassigning the field moves those handlers to the new object. Friend scope makes the
    ''' control reachable from anywhere in the assembly, not only from this form.
    ''' </summary>
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lblDevCapas As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarDevLotes As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarDevLotes As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAgregarDevLotes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAduanaDev As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFechaDev As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' A column declared here is a separate object. It shows in a grid only after it is added to
    ''' that grid's Columns collection, so a declaration alone changes nothing on screen.
    ''' </summary>
    Friend WithEvents dgvDevCapas As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite its text-column style name, this field is typed as DataGridViewImageColumn, so its
    ''' cells hold images rather than strings. Code that writes text into it must keep that type in
    ''' mind.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ccosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cfolioDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnPlanea As System.Windows.Forms.Button
    ''' <summary>
    ''' TreeGridColumn comes from the AdvancedDataGridView library, not from Windows Forms, so its
    ''' behaviour follows that library.
    ''' </summary>
    Friend WithEvents cCodigo As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents cDescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEntrega As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ImageList holds images addressed by index or key. Changing the order of its images changes
    ''' which picture any index-based lookup returns.
    ''' </summary>
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents pnlSeguimiento As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' TreeGridView1 and its columns below also use the AdvancedDataGridView types, so they follow
    ''' that library rather than the standard DataGridView API.
    ''' </summary>
    Friend WithEvents TreeGridView1 As AdvancedDataGridView.TreeGridView
    Friend WithEvents cCodigo1 As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents cDescrip1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConsumo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEntregas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnPlanea2 As System.Windows.Forms.Button
    Friend WithEvents lblInsumo As System.Windows.Forms.Label
    Friend WithEvents pnlInsumo As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each cell value in a DataGridViewComboBoxColumn must match an item in the column's list. A
    ''' value that does not match makes the grid raise its DataError event when the cell is
    ''' displayed or formatted.
    ''' </summary>
    Friend WithEvents CcmbAlm As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CcodHijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sustituto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdCapa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDMOVIMIENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNUMEROLOTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO_LOTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHAFABRICACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHACADUCIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEVUELTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCOSTOESPECIFICO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDCAPADEV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ctipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cseries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReserv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1 As System.Windows.Forms.DataGridViewTextBoxColumn

    '== Clases


    '== Variables

    Public totalNuevoReg As Integer

    ''' <summary>
    ''' These Integer fields start at 0 until code assigns them, so 0 cannot be told apart from
    ''' "never set".
    ''' </summary>
    Public aColor As Integer
    Public nivel As Integer
    ''' <summary>
    ''' DataTable is a reference type and starts as Nothing. Touching its Rows before assigning a
    ''' table throws NullReferenceException, and every holder of the same reference sees the same
    ''' rows.
    ''' </summary>
    Public dtMovimientos As DataTable  '== Contendra Todos los Movimientos a Realizar
    Public dtOrdProd As DataTable
    Public idAlmacen As String
    Public serie As String
    ''' <summary>
    ''' Long is a 64-bit signed integer. Narrowing it to Integer throws OverflowException once the
    ''' value exceeds 2,147,483,647.
    ''' </summary>
    Public mlIdDocumento As Long
    ''' <summary>
    ''' These Private fields are visible only inside FrmAmp01, so only this class's code can change
    ''' them. Strings start as Nothing and Booleans as False.
    ''' </summary>
    Private k As String
    Private sMovimiento As String
    Private bMoldeInt As Boolean
    Private sTipoCapa As String
    ''' <summary>
    ''' Byte holds only 0 to 255. With Visual Basic's default overflow checking, assigning 256 or -1
    ''' throws OverflowException instead of wrapping around, and BanDif below has the same limit.
    ''' </summary>
    Public expander As Byte
    Private iDecimal As Integer
    Private identif As Integer
    ''' <summary>
    ''' Being Public, BanDif can be set from outside the form before or while it is shown, so its
    ''' value is not controlled only by this class.
    ''' </summary>
    Public BanDif As Byte

    Private sSerMov As String
    Private iColum As Integer
    Private sSerie As String
    Private iPos As Integer
    ''' <summary>
    ''' These three fields start as False, 0 and 0. They are Private, so any change to them must
    ''' come from procedures of this class.
    ''' </summary>
    Private dragging As Boolean
    Private posicionX As Integer
    Private posicionY As Integer
    Private sIdConcep As String

End Class
End Namespace
