' Declares the controls and a few per-form state fields of a Windows Forms form, as one part of a
' partial class. Every control field is Friend WithEvents, so handler methods in the class can
' bind to them with Handles clauses, and code in the same assembly can reach them. Among the
' controls are the group boxes grbEncabezado and grbDetalle, a tool strip of buttons, a message
' panel with a picture box and label, and the DgvCupones grid with its column objects and filter
' inputs. The fields in the Declaraciones region start at their type defaults until code sets
' them.
Imports System
Imports System.Drawing
Imports System.Runtime.Serialization.Formatters
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls through Handles clauses. Assigning another
    ''' instance to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents grbEncabezado As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each control field starts as Nothing, so it must be created and assigned before any handler
    ''' reads its Text or other members, or a NullReferenceException is thrown.
    ''' </summary>
    Friend WithEvents TxtIdProd As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDocto As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtPzaxBulto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtTotalProducir As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtCodigoProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFolio As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TxtNombreProducto As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TxtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripButton and ToolStripSeparator derive from ToolStripItem, not Control, so they
    ''' belong to the ToolStrip's Items collection rather than to any Controls collection.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents grbDetalle As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DgvCupones is a DataGridView, and each column field below is a separate object that shows in
    ''' the grid only after it is added to the grid's Columns collection.
    ''' </summary>
    Friend WithEvents DgvCupones As System.Windows.Forms.DataGridView
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalBultos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field name of a column and its Name property in the grid are independent, so code that
    ''' looks a column up by string must use the Name property, not the field name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A ComboBox's SelectedIndex is -1 when nothing is selected, so code that indexes a list by
    ''' the value of cmbColumnas must check for that case first.
    ''' </summary>
    Friend WithEvents cmbColumnas As System.Windows.Forms.ComboBox
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtIdActividad As TextBox
    Friend WithEvents txtCodActividad As TextBox
    Friend WithEvents btnActividad As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents lblEdicion As Label
    Friend WithEvents btnImprimirPartida As Button
    Friend WithEvents btnCancelarPartida As Button
    ''' <summary>
    ''' Radio buttons are mutually exclusive only within one parent container, so checking
    ''' rbImpLineal clears rbImpPlantilla only when both share the same parent.
    ''' </summary>
    Friend WithEvents rbImpLineal As RadioButton
    Friend WithEvents rbImpPlantilla As RadioButton
    ''' <summary>
    ''' Reading a cell with Rows(i).Cells(name) matches the column's Name property, and a name that
    ''' matches no column throws an ArgumentException.
    ''' </summary>
    Friend WithEvents cod_barra As DataGridViewTextBoxColumn
    Friend WithEvents cod_proc As DataGridViewTextBoxColumn
    Friend WithEvents nombre_proc As DataGridViewTextBoxColumn
    Friend WithEvents cod_act As DataGridViewTextBoxColumn
    Friend WithEvents id_act As DataGridViewTextBoxColumn
    Friend WithEvents nombre_act As DataGridViewTextBoxColumn
    Friend WithEvents num_bulto As DataGridViewTextBoxColumn
    Friend WithEvents num_piezas As DataGridViewTextBoxColumn
    Friend WithEvents impreso As DataGridViewTextBoxColumn
    Friend WithEvents id_cupon As DataGridViewTextBoxColumn
    Friend WithEvents tipo_cupon As DataGridViewTextBoxColumn
    Friend WithEvents id_proceso As DataGridViewTextBoxColumn
    Friend WithEvents id_conimp As DataGridViewTextBoxColumn
    Friend WithEvents idCupon1 As DataGridViewTextBoxColumn
    Friend WithEvents cCantImp As DataGridViewTextBoxColumn

#Region "Declaraciones"
    Dim claveUser As String
    ''' <summary>
    ''' A Bitmap holds a GDI+ handle until Dispose is called. Assigning a new one to this field
    ''' without disposing the old one leaves the old handle alive until finalization.
    ''' </summary>
    Dim bmp As Bitmap ' Declare a Bitmap variable

    ''' <summary>
    ''' Integer fields here start at 0 and this Boolean starts at False until set.
    ''' </summary>
    Dim seEdito As Boolean
    Dim columna As Integer
    ''' <summary>
    ''' decCantidad is an Integer, so a Decimal assigned to it under Option Strict Off is rounded to
    ''' even, with 2.5 becoming 2 and 3.5 becoming 4, and under Option Strict On the assignment
    ''' needs an explicit conversion.
    ''' </summary>
    Dim decCantidad As Integer
    ''' <summary>
    ''' textGrid starts as Nothing, not as an empty string, so calling an instance method such as
    ''' Trim on it before it is assigned throws a NullReferenceException.
    ''' </summary>
    Dim textGrid As String
    Dim iNumBulto As Integer
    Dim iPosAct As Integer

#End Region


End Class

End Namespace
