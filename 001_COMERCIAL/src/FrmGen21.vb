' Defines a Windows Forms window in the COMERCIAL namespace, split into partial class pieces. It
' declares its toolbar buttons, a clone panel with text boxes and buttons, grid columns and a file
' dialog as event-capable fields. It also holds per-instance helper objects and numeric
' identifiers with preset values. The constructor builds the controls, and Dispose releases the
' component container before the base form tears down.
Imports CSDK
Imports Interop.fx
Imports System.Data.SqlClient


Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGen21
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses; assigning a
    ''' different instance to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlClonar As System.Windows.Forms.Panel
    Friend WithEvents btnClonar As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtclonprod As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtnumAct As System.Windows.Forms.TextBox
    Friend WithEvents btnGuardarClon As System.Windows.Forms.Button
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Column objects for a DataGridView, kept as fields so code can reach a cell's column by
    ''' reference instead of by index or name.
    ''' </summary>
    Friend WithEvents cCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSecuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdOpe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdAsig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSAM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cVPM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cProceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance creates its own set of these helper objects when its fields are
    ''' initialized, before the constructor body runs.
    ''' </summary>
    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSLlenaControl As New CLSLlenaControl
    Private iClsManttoTablas As New ClsManttoTablas
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private textGrid As String = Nothing
    ''' <summary>
    ''' These identifiers start with nonzero values, so any read before reassignment sees those
    ''' values rather than zero.
    ''' </summary>
    Private idOperacion As Integer = 71
    Private molde01 As Integer
    Private idProduc As Integer = 67
    Private idActividad As Integer
    Private columna As Integer
    Private r As Rectangle = New Rectangle

    ''' <summary>
    ''' InitializeComponent must run first, because until then every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' and only if a container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
