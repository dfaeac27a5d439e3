' Declares the fields of a Windows Forms form in the COMERCIAL namespace: its controls (panels, a
' tool strip, text boxes paired with buttons, a date picker, progress bars and several
' DataGridViews with explicitly typed columns), a BackgroundWorker, and private state made of
' helper objects, two DataTables, paired integer and string values, a byte and two lists. No
' method is declared here. Because the class is Partial, these fields are state shared by every
' part of the class. Each field holds its type's default until something assigns it.
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any handler in the class bind through a Handles clause. Assigning a
    ''' new instance to one of these fields detaches the handlers from the old control and attaches
    ''' them to the new one, so replacing a control at run time keeps its event wiring.
    ''' </summary>
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents picMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExisten As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGenera As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAcumulados As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents grbMovimientos As System.Windows.Forms.GroupBox
    Friend WithEvents CmbOrdPro As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvComponente As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch this form's controls directly.
    ''' When the worker is started from the UI thread, ProgressChanged and RunWorkerCompleted are
    ''' raised back on that thread, so control updates belong in those events.
    ''' </summary>
    Friend WithEvents bkwMovAlmacen As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkPlanea As System.Windows.Forms.CheckBox
    Friend WithEvents btnComponente As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtConcepEnt As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtConcepSal As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAlmSal As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAlmEnt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTransac As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException if Value is set outside its Minimum to
    ''' Maximum range. Code driving these bars from counts must clamp the value or set Maximum
    ''' first.
    ''' </summary>
    Friend WithEvents pgbSalidas As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbEntradas As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpfechaMov As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each column object can belong to only one grid's Columns collection at a time. Adding an
    ''' instance that already sits in another grid throws, so these columns cannot be shared across
    ''' grids.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgvSalidas As System.Windows.Forms.DataGridView
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlExistencias As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvExistencias As System.Windows.Forms.DataGridView
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents lblExist As System.Windows.Forms.Label
    Friend WithEvents plnExist As System.Windows.Forms.Panel
    Friend WithEvents CodigoAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductoAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlmacenAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5Auto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lote2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocExt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CseriesAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cproceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1Auto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnConcep As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of an image column hold Image objects rather than text. Code that reads or sets them
    ''' must use images, not strings.
    ''' </summary>
    Friend WithEvents cExist As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSolic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelecMov As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents lblSusti As System.Windows.Forms.Label
    Friend WithEvents pnlSusti As System.Windows.Forms.Panel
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
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSustituto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtOrdNom As System.Windows.Forms.TextBox
    Friend WithEvents btnOrdProd As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtOrdProd As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These helper references start as Nothing. Each one must be created before its first use, or
    ''' the call raises NullReferenceException.
    ''' </summary>
    Private IClsConfiguraControl As CLSConfiguraControl
    Private ICLSLlenacontrol As CLSLlenaControl
    Private iclsDevuelveDts As CLSdevuelveDts
    Private iclsFuncionesTk As ClsFuncionesTK
    Private iclsManttoTablas As ClsManttoTablas
    Private iclsFuncionesSDK As ClsFuncionesSDK

    ''' <summary>
    ''' Both tables are Nothing until assigned. Reading Rows or binding a grid to them before that
    ''' fails.
    ''' </summary>
    Private dtMovimientos As DataTable
    Private dtOrdProd As DataTable

    ''' <summary>
    ''' A single As clause covers every name in the list, so both fields are Integer. Each one
    ''' starts at 0 until assigned.
    ''' </summary>
    Private idAlmacenS, idAlmacenE As Integer
    ''' <summary>
    ''' Both names are String and start as Nothing, not "". String.IsNullOrEmpty treats both states
    ''' alike, but calling a method on a value that is still Nothing throws.
    ''' </summary>
    Private sCodAlmE, sCodAlmS As String
    Private sCodConE, sCodConS As String
    ''' <summary>
    ''' A Byte holds only 0 to 255. Assigning a value outside that range raises OverflowException
    ''' under the default integer checking. Converting a Boolean into it gives 255 for True and 0
    ''' for False, not 1.
    ''' </summary>
    Private bChecaExis As Byte
    Private sIdConcep As String
    ''' <summary>
    ''' Both lists are Nothing until created with New. Add or For Each on them before that throws.
    ''' </summary>
    Private lIdentMov As List(Of Integer)
    Private lSustitutos As List(Of cSustitutos)
    ''' <summary>
    ''' In a check box column, a cell's Value changes only when the edit is committed: on leaving
    ''' the cell, or when CommitEdit is called. Code that reacts to a click must commit first, or it
    ''' reads the previous state. A new row's cell may hold Nothing rather than False.
    ''' </summary>
    Friend WithEvents colIdComponent As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
End Namespace
