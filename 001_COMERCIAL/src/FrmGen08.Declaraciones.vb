' Holds the form-level state of FrmGen08: one instance of each helper class, empty DataTables and
' a DataSet, numeric flags set to zero, empty identifier strings, seven weekday names, and empty
' lists of text boxes and grids. Every field initializer runs when the form is created, right
' after the base Form constructor and before InitializeComponent. So all of these objects already
' exist once the designer controls are built. Dispose tears down the designer components and then
' the base form.
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop
Imports System.Activator
Imports Interop

Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    Dim ICLSIdent As New ClsIdentificadorEmpresa 'Instancia del tipo de la clase
    Dim ICLSLlenaControl As New CLSLlenaControl 'Instancia de la clase
    Dim ICLSDevuelveDts As New CLSdevuelveDts 'Instancia de la clase
    Dim ICLSConfiguraControl As New CLSConfiguraControl 'Instancia de la clase
    Dim ICLSManttoTablas As New ClsManttoTablas 'Instancia de la clase
    Dim ICLSRegistroAdminPaq As New RegistroAdminPaq

    Dim dtCatTesoreria As New DataTable
    Dim dtCatGenerales As New DataTable
    Dim dtCatDNLaborales As New DataTable
    Dim dtCatConfiguraciones As New DataTable
    Dim dttCatAConcep As New DataTable
    Dim ATValor As Boolean = False
    Dim datCargados As Byte = 0
    Dim datCargadosConceptos As Byte = 0
    Dim modoSeleccionGrid As Byte = 0
    Dim cajaCheckGrid As Byte = 0
    Dim saltarEspera As Byte = 0
    Dim salirForm As Byte = 0
    Dim idEmpresa As String = ""
    Dim rutactual As String = ""
    Dim identifAnt As String = ""
    Dim identNuevo As String = ""
    Dim band As Integer = 0
    Dim Tupla As Integer = 0
    Dim Activa As Integer = 0
    Dim fichaCarga As Int16 = 0

    Dim identificador As String = ""

    Dim IDClienteStock As String = ""
    Dim ValorTxtCS As String = ""
    Dim IDCStock As String = ""
    Dim ACStock As Integer = 0
    Dim BCStock As String = ""
    Dim dtCStock As New DataTable
    Dim expanded As New List(Of Boolean)
    Dim grSize As New List(Of Size)

    ''' <summary>
    ''' The seven day names run from Monday at index 0 to Sunday at index 6.
    ''' </summary>
    Dim sSemana As String() = {"LUNES", "MARTES", "MIERCOLES", "JUEVES", "VIERNES", "SABADO", "DOMINGO"}
    Dim txtJornadaSem As New List(Of TextBox)
    Dim txtComidaSem As New List(Of TextBox)

    Dim lDgvPermisos As New List(Of DataGridView)

    Dim dtsCatIngenieria As New DataSet

    Dim valorD As String = ""

    'Requerido por el Diseñador de Windows Forms

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws. The Nothing check covers a form that got no designer components.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
