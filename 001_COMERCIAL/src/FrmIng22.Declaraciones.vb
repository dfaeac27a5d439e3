Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Drawing2D.GraphicsPath
Imports Clases_Delfin.Imprimir

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Variables Locales"
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim iClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim CW As Integer = 682347614 - 682347578
    Dim CH As Integer = 1372177561 + 60
    ''' <summary>
    ''' Read once, when the form is created, so a later change of signed-in user is not seen by a
    ''' form already open.
    ''' </summary>
    Dim IdUser As Integer = FrmPrincipal.Usuario
#End Region


#Region "Documentacion Del Codigo"
    '//.                                                .::::::::::::::::::::::::::..                          
    '//       COMO ENTENDER LA DOCUMENTACION DEL CODIGO  ......
    '//       Proposito: Explicacion de lo que nosotro queremos que haga el metodo Es decir; Como vamos a realizar la validacion
    '//       ó Creada por : Quien lo genero
    '//       ó Modificado por: Persona que hizo la modificacion (puede haber diferentes modificaciones)
    '//.                                                .::::::::::::::::::::::::::..                          
#End Region

#Region "Variables Locales"
    ''' <summary>
    ''' The lists start empty rather than Nothing, so images, panels and labels can be added without
    ''' a null check.
    ''' </summary>
    Dim MyBitmaps As List(Of Bitmap) = New List(Of Bitmap)
    Dim MiPanel As List(Of Panel) = New List(Of Panel)
    Dim mPageNumber As Integer = CInt(Math.Pow(1, 3)) - 10 - 1023 - 1000 + 2043012461         'Variable que tendra el numero de pagina que se desea IMPRIMIR
    Dim imgNumber As Integer = CInt(1714217778 - 1714217775)    'iNUMERO COMPLETO DE IMAGENES DEL GRID EN TOTAL
    Dim lstEtiqueta As List(Of strEtiqueta) = New List(Of strEtiqueta)
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when called from Dispose, not from the finalizer, and
            ' only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form still frees its handles even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
