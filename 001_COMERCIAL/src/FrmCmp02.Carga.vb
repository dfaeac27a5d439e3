' Loads the lookup lists for a production-order form, then loads data for a chosen range of orders
' on a background worker. On load it fills the order, process and warehouse combos, using a
' different SQL dialect when sTipoSistema is "AdminPAQ". The toolbar click clears the grid and
' stores the process filter and the start and end idents in form fields. It then starts BW1, whose
' DoWork calls getMateriasPrimas. The click handler must set those fields before RunWorkerAsync is
' called.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class FrmCmp02
    Inherits System.Windows.Forms.Form

    Private Sub FRM_MRP_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Runs once when the form loads and fills the three combo boxes before any query can be
    ''' started by the toolbar button.
    ''' </summary>
    Private Sub FRM_MRP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Liberación de MRP")
        Dim MiDr As DataRow
        Dim dttAlmacen As DataTable
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", pbTimer.Maximum)

        dttProcesos = ICLSdevuelveDTS.DevuelveDTS("clave,nombre", "procesos", "").Tables(0)

        ' The AdminPAQ branch uses IIF and the .F. literal, while the other branch uses CASE and 0
        ' for the same filter.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            CmbOrdProdIni.DataSource = ICLSdevuelveDTS.DevuelveDTS("IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc))) orden,ident", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and planea_produccion.tipodoc=seguimiento.tipodoc and planea_produccion.seriedoc=seguimiento.SERIE)", "where seguimiento.estado>=21 and bcierrecos=.F. and padre='0'", 150).Tables(0)
        Else
            ' Only open parent orders are listed: estado 21 or higher, bcierrecos false and padre
            ' '0'. Here the join also matches partida to folio after its first character, e.g. folio "X05"
            ' gives partida 5. The display text must match the expression used later to find the
            ' last ident.
            CmbOrdProdIni.DataSource = ICLSdevuelveDTS.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END orden,ident", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and planea_produccion.tipodoc=seguimiento.tipodoc and planea_produccion.SERIEDOC=seguimiento.SERIE and CAST(SUBSTRING(planea_produccion.folio,2,LEN(planea_produccion.folio)) as int)=seguimiento.partida )", "where seguimiento.estado>=21 and bcierrecos=0 and padre='0'").Tables(0)
        End If

        'Procesos Maquilas
        MiDr = dttProcesos.NewRow()
        MiDr("Clave") = "Todos"
        MiDr("nombre") = "Todos"
        dttProcesos.Rows.InsertAt(MiDr, 0)
        cbProcesos.DataSource = dttProcesos


        dttAlmacen = Nothing

        ' Both queries return the name column as cnombrea01, so the loop below reads one column
        ' name whichever source is used.
        If (OdbConnection.sTipoSistema = "AdminPAQ") Then
            dttAlmacen = ICLSdevuelveDTS.DevuelveDTS("cidalmacen,cnombrea01", "mgw10003", "WHERE cidalmacen>0").Tables(0)
        Else
            dttAlmacen = ICLSdevuelveDTS.DevuelveDTS("CIDALMACEN ,CNOMBREALMACEN cnombrea01", "admalmacenes", "where CIDALMACEN>0").Tables(0)
        End If

        For Each MiDr In dttAlmacen.Rows
            cmbAlmacen.Items.Add(MiDr("cnombrea01").ToString().Trim())
        Next
        ' Shows the first warehouse returned as the initial selection.
        cmbAlmacen.Text = dttAlmacen.Rows(0)("cnombrea01").ToString().Trim()
    End Sub

#Region "Button's"

    ''' <summary>
    ''' Resets the grid and progress message, then records the filter and ident range the background
    ''' work will use.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Cargando Información", pbTimer.Maximum * 0.333)
            cbSelectTodos.Checked = CheckState.Unchecked
            dgvResumen.Rows.Clear()
            procesos = ""
            If cbProcesos.SelectedIndex > 0 Then
                ' Single quotes are doubled before the value is embedded, e.g. O'X becomes 'O''X'.
                ' The fragment starts with AND and refers to alias PP1, so it is meant to be
                ' appended to a query that uses that alias.
                procesos = " AND PP1.proceso='" + cbProcesos.SelectedValue.ToString().Trim().Replace("'", "''") + "'"
            End If
            iIdentIni = CmbOrdProdIni.SelectedValue
            iIdentFin = CmbOrdProdFin.SelectedValue

            ' When a single order is chosen, the end ident becomes the largest ident whose rebuilt
            ' display text equals the combo text and whose seccion is 2 or less. For example,
            ' orden 12, folio A01, tipodoc OP and an empty seriedoc give "12A01->OP".
            If iIdentIni = iIdentFin Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    iIdentFin = ICLSdevuelveDTS.DevuelveValor("MAX(ident)", "planea_produccion", "where IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))='" + CmbOrdProdIni.Text.Replace("'", "''") + "' and seccion<=2", "S")
                Else
                    iIdentFin = ICLSdevuelveDTS.DevuelveValor("max(ident)", "planea_produccion", "where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END = '" + CmbOrdProdIni.Text.Replace("'", "''") + "' and seccion<=2", "S")
                End If
            End If

            ' RunWorkerAsync throws if BW1 is still busy; the Catch below shows that message.
            BW1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
#Region "Metodos"
    ''' <summary>
    ''' Errors from getMateriasPrimas are caught on the worker thread and shown here, so they never
    ''' arrive at RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BW1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        Try
            getMateriasPrimas()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class

End Namespace
