' Runs the coupon-capture form. On load it prepares the label panel and combos, then reads the
' current user's key from the configuration database by briefly pointing the shared OdbConnection
' there and switching it back. The folio button opens a search over open production orders
' filtered by the coupon type in lblIdTipoCupon, copies the chosen order's product data into the
' form and reloads the grid. OdbConnection.sTipoSistema selects both the connection target and the
' SQL dialect. The search result comes back through the shared fields of FrmGen002_Busquedas.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

    Private Sub TsbSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbSalir.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub FrmIng22_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            PnlEtiqueta.Hide()

            Call IclsConfiguraControl.InicializaForm(Me, "Captura de cupones")
            Me.BackColor = SystemColors.Control
            Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 8)

            ' Records the panel's size as loaded into CW and CH.
            CW = PnlEtiqueta.Width
            CH = PnlEtiqueta.Height

            llena_combo_tipo_cupon()
            llena_combo_filter()
            btnFolio.Focus()

            Dim Ruta As String
            Dim RutaConfiguraciones As String
            Ruta = FrmPrincipal.PRutaEmpresa
            ' For AdminPAQ the configuration path is the parent folder of the company path: with
            ' "C:\Emp\E1", LastIndexOf gives 6 and Mid(Ruta, 1, 6) gives "C:\Emp". A path with no
            ' backslash gives length -1, so Mid throws and the outer Catch shows the message.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                RutaConfiguraciones = Mid(Ruta, 1, Ruta.LastIndexOf("\"))
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                RutaConfiguraciones = "CompacWAdmin"
            Else
                RutaConfiguraciones = Ruta
            End If
            OdbConnection.CreaConnection(RutaConfiguraciones, OdbConnection.sTipoSistema)
            ' The Finally block points the shared connection back at the company path even if the
            ' key lookup throws, so later queries in this form read company data and not
            ' configuration data.
            Try
                claveUser = iClsDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & IdUser, "S").Trim
            Finally
                OdbConnection.CreaConnection(Ruta, OdbConnection.sTipoSistema)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmIng22_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Runs the search first, so the grid reload and the clearing below see the folio that was just
    ''' chosen.
    ''' </summary>
    Private Sub btnFolio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFolio.Click
        Try
            desplegarVentanaOP()
            llenar_grid()
            txtFiltro.Clear()
            ' For coupon types 2 and 3 the process, activity, time and coupon-count inputs are
            ' emptied. This happens whether or not a folio was picked in the search.
            If lblIdTipoCupon.Text = "2" Or lblIdTipoCupon.Text = "3" Then
                txtCodProceso.Clear()
                txtIdProceso.Clear()
                txtCodActividad.Clear()
                txtIdActividad.Clear()
                txtCodTiempoImp.Clear()
                txtIdTiempoImp.Clear()
                txtNoCupones.Clear()
                txtMinutosImp.Clear()
                txtCodigoProcesoCE.Clear()
                txtIdProcesoCE.Clear()
                txtDescripcionProcesoCE.Clear()
                txtCodActExt.Clear()
                txtIdActExt.Clear()
                txtDescActExt.Clear()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub desplegarVentanaOP()
        Dim codigo As String = Nothing
        Dim identificador As String
        Try
            Dim dtoptemp As New DataTable
            Dim dtoptctemp As DataTable

            ' Type 1 lists every open order (section 1, top level, status at least 22, not
            ' cancelled, not closed). Types 2 and 3 also join tblCupones, so they only list orders
            ' that have a coupon with Estatus other than 0. Any other type leaves dtoptemp as an
            ' empty table.
            If lblIdTipoCupon.Text = "1" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Codigo is order number plus folio, then "->" and the document type, then "_"
                    ' and the series when there is one. For order 15, folio "A", type "OP" and
                    ' series "B", STR pads to "        15", LTRIM removes the padding, and the
                    ' result is "15A->OP_B". This branch uses IIF for AdminPAQ's dialect.
                    dtoptemp = iClsDevuelveDts.DevuelveDTS("distinct IIF (pp.seriedoc='', RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)), RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo," & _
                                             " pp.cnombrep01 as Descripcion, pp.ident as Identificador",
                                                 "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident",
                                                 "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and pp.cancel_vir = 0 and pp.bcierrecos = 0 order by pp.ident", 1).Tables(0)
                Else
                    ' Same code format written with CASE. This version also treats a NULL series
                    ' as no series.
                    dtoptemp = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo," & _
                                             " pp.cnombrep01 as Descripcion, pp.ident as Identificador",
                                                 "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident",
                                                 "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and pp.cancel_vir = 0 and pp.bcierrecos = 0 order by pp.ident", 2).Tables(0)
                End If
            ElseIf lblIdTipoCupon.Text = "2" Or lblIdTipoCupon.Text = "3" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtoptemp = iClsDevuelveDts.DevuelveDTS("distinct IIF (pp.seriedoc='', RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)), RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo," & _
                                             " pp.cnombrep01 as Descripcion, pp.ident as Identificador",
                                                 "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident INNER jOIN tblCupones c on pp.ident = c.Id_docto",
                                                 "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and pp.cancel_vir = 0 and pp.bcierrecos = 0 and c.Estatus <> 0 order by pp.ident", 3).Tables(0)
                Else
                    dtoptemp = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo," & _
                                             " pp.cnombrep01 as Descripcion, pp.ident as Identificador",
                                                 "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident INNER jOIN tblCupones c on pp.ident = c.Id_docto",
                                                 "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and pp.cancel_vir = 0 and pp.bcierrecos = 0 and c.Estatus <> 0 order by pp.ident", 4).Tables(0)
                End If
            End If

            ' BuscaF3 shows the search list over dtoptemp. The selection is then read back from
            ' FrmGen002_Busquedas.
            IclsConfiguraControl.BuscaF3(TxtFolio, 2, 0, dtoptemp)

            codigo = Trim(FrmGen002_Busquedas.GCodigo)
            identificador = Trim(FrmGen002_Busquedas.Gidentificador)

            ' An empty code means nothing was chosen, and the folio and product fields keep their
            ' previous values.
            If codigo <> "" Then
                TxtIdDocto.Text = identificador
                TxtFolio.Text = codigo
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The quantity to produce falls back to the planned quantity when producir is
                    ' 0: producir 0 with cantidad 500 yields 500.
                    dtoptctemp = iClsDevuelveDts.DevuelveDTS("ap.CIDPRODU01, ap.CCODIGOP01, ap.CNOMBREP01, IIF(pp.producir = 0, pp.cantidad, pp.producir) as producir",
                                                 "planea_produccion pp inner join MGW10005 ap on pp.idprodu01 = ap.CIDPRODU01",
                                                 "where ident =" & identificador, 4).Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtoptctemp = iClsDevuelveDts.DevuelveDTS("ap.CIDPRODUCTO, ap.CCODIGOPRODUCTO, ap.CNOMBREPRODUCTO, case when pp.producir = 0 then pp.cantidad else pp.producir end as producir",
                                             "planea_produccion pp inner join admProductos ap on pp.idprodu01 = ap.CIDPRODUCTO",
                                             "where ident =" & identificador, 7).Tables(0)
                Else
                    dtoptctemp = iClsDevuelveDts.DevuelveDTS("",
                                             "",
                                             "", 20).Tables(0)
                End If
                ' Only the first row is used. CInt rounds half to even, so 12.5 shows as 12, and a
                ' null quantity throws into the Catch below.
                If dtoptctemp.Rows.Count > 0 Then
                    TxtIdProd.Text = dtoptctemp(0).Item(0).ToString.Trim
                    TxtCodigoProducto.Text = dtoptctemp(0).Item(1).ToString.Trim
                    TxtNombreProducto.Text = dtoptctemp(0).Item(2).ToString.Trim
                    TxtTotalProducir.Text = CInt(dtoptctemp(0).Item(3)).ToString.Trim
                End If


            End If
        Catch ex As Exception
            ' Any fields filled before the error keep their new values.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
