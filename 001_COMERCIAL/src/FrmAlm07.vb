' Declares the controls of a Windows Forms window: a group box, a date picker, labels, panels, a
' button, text boxes for a concept code and its description, three DataGridViews, and the column
' objects used by those grids. Every control field is Friend WithEvents, so any code in the same
' assembly can reach it. Event handlers written with Handles clauses in another part of this
' partial class attach to a control once its field is assigned. The one public field, sIdAlmacen,
' gives outside code a way to pass a string into the form or read it back.
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Friend WithEvents grbDocto As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each grid and each column has its own field, so code can work with a column object directly,
    ''' for example through its Index, instead of looking it up by a name string that could drift
    ''' from the designer.
    ''' </summary>
    Friend WithEvents dgvDistribucion As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgvTotales As System.Windows.Forms.DataGridView
    Friend WithEvents idMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreMP As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only combo-box column here. Every value placed in its cells must match an entry
    ''' in its item list, or the DataGridView raises its DataError event.
    ''' </summary>
    Friend WithEvents almacenMP As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' A text-box column stores each cell value as Object and does not check that it is numeric, so
    ''' code that sums or saves these quantities must convert the values itself.
    ''' </summary>
    Friend WithEvents cantidadMP As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Visual Basic identifiers are not case-sensitive, so any reference written as dgvEntradas
    ''' resolves to this same field.
    ''' </summary>
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents opPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents productoProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents entradaProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidadProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacenProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents identProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProdProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUMProMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoTotMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreTotMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents entradaTotMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidadTotMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacenTotMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column5 and Column4 keep generic names, so any code that refers to them by field or by Name
    ''' string must be updated together if either column is renamed.
    ''' </summary>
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
    ''' Because this field is Public, any code holding a reference to the form can read or replace
    ''' it. It is Nothing until something sets it.
    ''' </summary>
    Public sIdAlmacen As String
End Class
End Namespace
