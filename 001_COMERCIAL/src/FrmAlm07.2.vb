#Region "Imports"

Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
#End Region

Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Handles clause, so this runs only if attached elsewhere with AddHandler. By the
    ''' time it runs, the window handle is already destroyed.
    ''' </summary>
    Private Sub FrmAlm07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        ' Close is called during teardown, after the handle is gone, not from a live window.
        Me.Close()
        ' Dispose releases the form and its child controls. A Component tolerates repeated Dispose
        ' calls, so a second call from the normal close path does no harm.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the form for return entries, as menu item M37001 shows it, with the warehouses the
    ''' material grid offers.
    ''' </summary>
    Private Sub FrmAlm07_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Distribución de Inventario ->>Entradas por devolución")
        OdbConnection.tipoMovimiento = "Entrada"
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 0)
        Dim dtAlmacen As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("ccodigoc01", "mgw10003", "where CIDALMACEN>0").Tables(0)
        Else
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("CCODIGOALMACEN ccodigoc01", "admAlmacenes", "where CIDALMACEN>0").Tables(0)
        End If
        For i As Integer = 0 To dtAlmacen.Rows.Count - 1
            almacenMP.Items.Add(dtAlmacen(i)(0).ToString.Trim)
        Next
        rdbFolio.Checked = True
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the range panel, as FrmAlm06 does.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        PnlRango.Visible = False
        pnlMenu.Enabled = True
    End Sub

    ''' <summary>
    ''' One handler for the three filter modes: by folio range, by date range, or by a free list
    ''' of folios moved to dgvDestino. Only the controls of the chosen mode stay enabled.
    ''' </summary>
    Private Sub rdbLibre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbLibre.Click, rdbFecha.Click, rdbFolio.Click
        dgvMateriaPrima.Rows.Clear()
        rdbFolio.Checked = sender Is rdbFolio
        rdbFecha.Checked = sender Is rdbFecha
        rdbLibre.Checked = sender Is rdbLibre
        cmbFolioInicio.Enabled = rdbFolio.Checked
        cmbFolioFin.Enabled = rdbFolio.Checked
        dtpFechaI.Enabled = rdbFecha.Checked
        dtpFechaF.Enabled = rdbFecha.Checked
        dgvFuente.Enabled = rdbLibre.Checked
        dgvDestino.Enabled = rdbLibre.Checked
        btnAgregaUno.Enabled = rdbLibre.Checked
        btnAgregaTodo.Enabled = rdbLibre.Checked
        btnRegresaUno.Enabled = rdbLibre.Checked
        btnRegresaTodo.Enabled = rdbLibre.Checked
    End Sub

    Private Sub btnAgregaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 0 Then
            dgvDestino.Rows.Add(dgvFuente(0, dgvFuente.CurrentRow.Index).Value, dgvFuente(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnAgregaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For i As Integer = 0 To dgvFuente.RowCount - 1
            dgvDestino.Rows.Add(dgvFuente(0, i).Value, dgvFuente(1, i).Value)
        Next
        dgvFuente.Rows.Clear()
    End Sub

    Private Sub btnRegresaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        If dgvDestino.RowCount > 0 Then
            dgvFuente.Rows.Add(dgvDestino(0, dgvDestino.CurrentRow.Index).Value, dgvDestino(1, dgvDestino.CurrentRow.Index).Value)
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnRegresaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For i As Integer = 0 To dgvDestino.RowCount - 1
            dgvFuente.Rows.Add(dgvDestino(0, i).Value, dgvDestino(1, i).Value)
        Next
        dgvDestino.Rows.Clear()
    End Sub

End Class
End Namespace
