' Part of the FrmCos01 form that opens cost sub-dialogs from its toolbar and lets the user pick a
' product through an F3 lookup. The lookup sets shared search fields to columns and a joined table
' chosen by sTipoSistema, calls BuscaF3, then copies the chosen code, name and id into the form.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.MessageBoxIcon
Imports System.Windows.Forms.DialogResult
Imports ExpandableGridView

Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the listaProc1 list itself, so callers can change its contents but cannot replace
    ''' it.
    ''' </summary>
    Public ReadOnly Property _listaProc1() As Generic.List(Of ClsConceptosCos)
        Get
            Return listaProc1
        End Get
    End Property
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEstandar.Click
        FrmCos02.ShowDialog()
    End Sub

    Private Sub tsbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOtroGasto.Click
        FrmCos03.ShowDialog()
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbProrrateo.Click
        FrmCos04.ShowDialog()
    End Sub

    Private Sub TsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbGastos.Click
        FrmCos06.ShowDialog()
        ' Only this dialog is disposed after it closes; the other three are not.
        FrmCos06.Dispose()
    End Sub

    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        Try
            codProd()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub codProd()
        ' AdminPAQ reads the Mgw10005 product table; any other value reads admProductos, with
        ' matching column names.
        If sTipoSistema = "AdminPAQ" Then
            GCampo1 = "Ccodigop01"
            GCampo2 = "Cnombrep01"
            GCampo3 = "Cidprodu01"

            Gtabla = "estruc_producto INNER JOIN Mgw10005 ON estruc_producto.idprodu01 = Mgw10005.Cidprodu01"
        Else
            GCampo1 = "CCODIGOPRODUCTO"
            GCampo2 = "CNOMBREPRODUCTO"
            GCampo3 = "CIDPRODUCTO"

            Gtabla = "estruc_producto INNER JOIN admProductos M5 ON estruc_producto.idprodu01 = M5.CIDPRODUCTO"
        End If

        GCondicion = "WHERE padre='0' AND "

        IClsConfiguraControl.BuscaF3(txtCodigoP, Cons_tAlMac, Cons_tSERV, Nothing)

        ' An empty code means nothing was chosen, so the fields keep their values.
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodigoP.Text = FrmGen002_Busquedas.GCodigo
            txtNombreP.Text = FrmGen002_Busquedas.GDescripcion.Trim
            ' CInt throws on a non-numeric id; cmdF3P_Click catches it and shows the message.
            idProd = CInt(FrmGen002_Busquedas.Gidentificador)
            txtCantidad.Focus()
        End If

    End Sub

End Class
End Namespace
