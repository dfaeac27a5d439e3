' Declares the fields and lifetime members of one part of a partial Windows Forms form: its
' designer controls (panels, labels, a grid's columns, a context menu, a toolbar with accept and
' cancel buttons, and key and description text boxes), helper objects from the shared data
' library, and DataTables for working data. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports System.Net.Mail
Imports Librerias.ProveedorDatos
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCng01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class attach handlers to these controls with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkEnvioAdministrador As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NuevoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PnlProceso As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' As a check box column, its cells hold Boolean values rather than text.
    ''' </summary>
    Friend WithEvents autoproces As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cIdent As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Declaraciones"
    ''' <summary>
    ''' Each form instance gets its own helper objects, shared by all of its methods; they are
    ''' created before the constructor body runs.
    ''' </summary>
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Dim dttMensajesEdoPedidos As DataTable
    ''' <summary>
    ''' These tables are Nothing until code fills them, so any reader must run after they are
    ''' loaded.
    ''' </summary>
    Dim dttMensajes, dttUsuarios, dttAutorProcesos, dttAutorUsuarios, dttSubopera As DataTable
    Dim datCargados As Byte
    Dim proceso As Byte
    Dim mensajeSMTP As String = ""
    Dim servidorSMTP As String
    ''' <summary>
    ''' Both start at zero until code assigns them.
    ''' </summary>
    Dim operacion, subopera As Integer
    ''' <summary>
    ''' Whether the grids show their key and flag columns (para_to, para_cc, para_bcc, ident, iduser,
    ''' valor): False, so they stay hidden; the users grid shows the mail flags.
    ''' </summary>
    Dim para_To, para_Cc, para_Bcc, ident, iduser, valor As Boolean
    Dim rutactual, rutatemp As String
#End Region

    ''' <summary>
    ''' InitializeComponent creates and lays out the controls, so no control field can be used
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form's Dispose still runs if disposing the components
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization, and only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
