' Declares the fields of the Windows Forms form FrmPln01: a component container, the DataGridView
' columns, and private working values. The DesignerGenerated attribute marks the class as
' maintained by the Windows Forms designer. The imports bring ADO.NET for SQL Server, Excel and
' Outlook interop, and System.Net.Mail into scope by short name.
Imports System.Data.SqlClient
Imports SDK_XEngine_NET
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Excel.XlDirection
Imports System.Net.Mail

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container the designer uses for non-visual components, so they can be disposed along with
    ''' the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these columns through Handles clauses; this checkbox
    ''' column holds one Boolean selection value per row.
    ''' </summary>
    Friend WithEvents cSeleccion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSerieDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdMovim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdProceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCodigo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdNombreP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdReservado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdIdprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCantidad_u As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdComp_mt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdRH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSufijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCimporte02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MPRESERVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALIDA_ACT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADADMIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipoServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLoteRes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cContSecuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSubSec As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private, and they keep their last assigned values for
    ''' the life of the form instance.
    ''' </summary>
    Dim IestadoPedido As Short
    Dim cidproduo1B As Integer
    Dim sidproduRe As Double
    Dim icantidad_movre As Double
    ''' <summary>
    ''' Decimal stores base-10 fractions exactly, so 0.1 plus 0.2 gives 0.3 here, while the Double
    ''' fields above may carry binary rounding.
    ''' </summary>
    Dim cantidadProd As Decimal
    ''' <summary>
    ''' queryPartidas is typed Object, so member access on it is resolved at run time rather than
    ''' checked at compile time.
    ''' </summary>
    Dim queryPartidas As Object, iRenglonRes As Integer
    ''' <summary>
    ''' Both names are String, because an As clause applies to every name before it in the same
    ''' list.
    ''' </summary>
    Dim sTipoDoc, sIdConcep As String

End Class
End Namespace
