' Defines a Windows Forms form with its buttons, grid columns and one instance of each of several
' helper classes. The constructor builds the controls through InitializeComponent. Dispose
' releases the component container before the base form's own cleanup.
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCos10
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnRegresaTodo As System.Windows.Forms.Button
    Friend WithEvents btnRegresaUno As System.Windows.Forms.Button
    Friend WithEvents btnAgregaTodo As System.Windows.Forms.Button
    Friend WithEvents btnAgregaUno As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cMP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdMovi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the surrounding text columns, this column displays images.
    ''' </summary>
    Friend WithEvents cExist As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cIdProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelecion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton

#Region "Variables Globales Para la Forma"

    ''' <summary>
    ''' Field initializers run after the base Form constructor and before InitializeComponent, so
    ''' these helpers exist before any control is built; each form gets its own instances.
    ''' </summary>
    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSLlenaControl As New CLSLlenaControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iClsManttoTablas As New ClsManttoTablas
    Private iclsFuncionesSDK As New ClsFuncionesSDK

    ' The first row of a grid, and the zero amount of a service.
    Private Const IniciaCero As Integer = 0
    Private Class Valores
        Public Const Zero As Integer = 0
    End Class
    ' The base that DevuelveDTS reads: the other system's branch passes 0 for the same query.
    Private Enum eMtoTabla As Byte
        ''' <summary>
        ''' Both members equal 0, so either one compares equal to the other and to a literal 0.
        ''' </summary>
        Zero = 0
        banCosOBlig = 0
    End Enum

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the managed container is left alone, and a Nothing container
            ' is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
