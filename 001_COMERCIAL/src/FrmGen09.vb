' Declares the control, worker and data-table fields of a Windows Forms form. The controls are
' toolbar buttons for exit, export and refresh, and a message area made of a picture box and a
' label. The filters are a process combo with an all-processes check box, a production-order
' combo, two date pickers, four radio buttons and a component check box. A tab control and the
' report grid with its text columns complete the list. No field here is created or configured, so
' each one stays Nothing until something assigns it. Importing System.Convert lets its shared
' methods, such as ToInt32, be called without a class prefix.
Imports LORLEREL.Distribuidores
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Convert
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses. Assigning another
    ''' instance to one of these fields moves those handlers to the new object, and assigning
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each of tstSalir1, tstExportar and tstActualizar raises Click through its field. Any Handles
    ''' clause that names one of these fields stops compiling if the field is renamed, so a rename
    ''' must update those clauses too.
    ''' </summary>
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    ''' <summary>
    ''' picMensajes and lblMensajes are separate controls. Showing a message means setting the
    ''' label's Text and the picture's Image independently, and nothing in these declarations keeps
    ''' the two in step.
    ''' </summary>
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of a ComboBox and its SelectedItem can differ when the combo is editable, so code
    ''' reading the chosen process should decide which one it relies on.
    ''' </summary>
    Friend WithEvents cmbProcesos As System.Windows.Forms.ComboBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A DateTimePicker Value carries a time of day as well as the date. Comparisons or queries
    ''' over the range may need .Date to avoid dropping records from the end day.
    ''' </summary>
    Friend WithEvents dtpFechaFinProd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaIniProd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck one another automatically. If these four
    ''' sit in one container, at most one is checked at a time. Moving one into another panel breaks
    ''' that exclusivity.
    ''' </summary>
    Friend WithEvents rdoProdMaq As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProdMol As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProdMP As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProdMaMd As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Pages of a TabControl create their child controls lazily. Controls on a page that has not
    ''' yet been shown may not have their handles created.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Every column field below belongs to this grid.
    ''' </summary>
    Friend WithEvents dgvReporteProd As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so form controls should only be touched from
    ''' ProgressChanged or RunWorkerCompleted, which return to the UI thread when the job is started
    ''' from it. Calling RunWorkerAsync on a worker that is still busy throws
    ''' InvalidOperationException, so each of the three workers can carry only one job at a time.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Export work through the imported Excel interop types runs against a COM server. COM objects
    ''' obtained that way are not released by the .NET garbage collector on a fixed schedule.
    ''' </summary>
    Friend WithEvents tstExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkMuestraComp As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Checked gives only true or false. CheckState is needed if the box is ever made three-state.
    ''' </summary>
    Friend WithEvents chkTodosProcesos As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The order of these declarations does not set the order of the grid's columns. Display order
    ''' comes from the order in which columns are added to the grid and from each column's
    ''' DisplayIndex.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tstActualizar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These numbered columns are declared out of sequence. The number in a field name says nothing
    ''' about its position in the grid.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like cmbProcesos, this combo's value may come from SelectedItem, SelectedValue or Text
    ''' depending on how it is filled. All three are Nothing or empty when no item is chosen.
    ''' </summary>
    Friend WithEvents cmbOrdenesProd As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A column field name does not bind the column to data. When the grid is bound, each column is
    ''' matched to a source column through its DataPropertyName, not through the field name.
    ''' </summary>
    Friend WithEvents maquina As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents molde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreMolde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_manto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents turno_manto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordenprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Serie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totalprodpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents salida_act As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents proceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_cli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_ent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_prod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents horas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_ini As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t_ini As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_fin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t_fin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents observa As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These are spelled out as System.Data.DataTable because the imported
    ''' Microsoft.Office.Interop.Excel namespace also declares a DataTable type. A bare DataTable
    ''' here would be ambiguous and would not compile.
    ''' </summary>
    Private dtDatosProduccion As System.Data.DataTable
    ''' <summary>
    ''' Each of these tables is Nothing until assigned. Any member that reads one before it is
    ''' filled throws NullReferenceException.
    ''' </summary>
    Private dtDatosPlaneacion As System.Data.DataTable
    ''' <summary>
    ''' DataTable supports concurrent reads but not a write alongside other access. If a worker's
    ''' DoWork fills this table while the UI thread reads it, or binds it to the grid, access has to
    ''' be coordinated, for example by handing the table over in RunWorkerCompleted.
    ''' </summary>
    Private dttDatosFiltrados As System.Data.DataTable

End Class
End Namespace
