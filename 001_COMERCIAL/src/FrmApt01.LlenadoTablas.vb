' Loads the lookup tables of the finished-goods capture screen and guards its product and add
' actions. llenarTablas reads planned-production rows into dtMovimientos and collects order keys
' into dtOrdProd, with SQL written for each host system named in OdbConnection.sTipoSistema.
' btnProd_Click matches the same order key against the combo text before searching products.
' tsbAgregar_Click sends a line to checarDatos, which ends in agregar. Before that, ValidaUsuario
' asks for the user's key when the quantity is above txtCantRes. checarDatos may also ask for an
' authorizing password when an entry is below txtCantProd.
Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

#Region "Llenado de tablas"

    Private Sub llenarTablas()
        Try
            ' Every branch builds the same key: orden, folio, "->", tipodoc, plus "_" and seriedoc
            ' when a series exists. For example, orden 1, folio 25 and tipodoc P give "125->P",
            ' and series A gives "125->P_A". Any system other than the two named reads the
            ' orgProduct tables, whose key never carries a series.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',ALLTRIM(STR(orden))+ALLTRIM(folio + '->' + tipodoc),ALLTRIM(STR(orden))+ALLTRIM(folio) + '->' + ALLTRIM(tipodoc)+'_'+ALLTRIM(seriedoc)) as codigo,M.Ccodigop01,M.Cnombrep01,M.Cidprodu01,U.Cnombreu01,P.Ident",
                "Planea_Produccion as P INNER JOIN MGW10005 as M ON P.Idprodu01=M.Cidprodu01 INNER JOIN Mgw10026 as U ON M.Cidunida01=U.Cidunidad", "WHERE seccion=1 OR seccion=2", 0).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio+'->'+tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as codigo,M.CCODIGOPRODUCTO,M.CNOMBREPRODUCTO,M.CIDPRODUCTO,U.CNOMBREUNIDAD,P.Ident",
                "Planea_Produccion as P INNER JOIN admProductos as M ON P.Idprodu01=M.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso as U ON M.CIDUNIDADBASE=U.Cidunidad", "WHERE seccion=1 OR seccion=2", 0).Tables(0)
            Else
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(PP.orden)+PP.folio))+'->'+PP.tipodoc as codigo,OP.ProductKey,OP.ProductName,OP.ProductID,OP.unit,PP.Ident",
                "Planea_Produccion PP INNER JOIN orgProduct OP ON PP.Idprodu01=OP.ProductID", "WHERE seccion=1 OR seccion=2", 0).Tables(0)
            End If

            ' dtOrdProd holds the keys in a single lote column. It starts with the 'P' orders of
            ' the concept in sIdConcep that have estado 0, padre '0', serie 1 and bcierrecos
            ' false.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtOrdProd = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',allTRIM(STR(orden)) + allTRIM(folio) + '->' + tipodoc,allTRIM(STR(orden)) + allTRIM(folio) + '->' + ALLTRI(tipodoc)+'_'+ALLTRIM(seriedoc)) as lote",
                "Planea_Produccion INNER JOIN Mgw10008 ON (Planea_Produccion.orden =Mgw10008.cfolio and Planea_Produccion.seriedoc =Mgw10008.cseriedo01)", "WHERE padre='0' AND estado=0 AND Cancel_vir=.F. and mgw10008.cidconce01=" & sIdConcep & " AND mgw10008.ccancelado =0 AND serie=1 AND (mgw10008.cunidade01 >= 0 OR  mgw10008.cimporte02=1) and tipodoc='P' and bcierrecos=.F.", 0).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtOrdProd = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio+'->'+tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote",
                "Planea_Produccion INNER JOIN admDocumentos ON (Planea_Produccion.orden=admDocumentos.cfolio and Planea_Produccion.seriedoc=admDocumentos.CSERIEDOCUMENTO)", "WHERE padre='0' AND estado=0 AND Cancel_vir=0 and admDocumentos.CIDCONCEPTODOCUMENTO=" & sIdConcep & " AND admDocumentos.ccancelado =0 AND serie=1 AND (admDocumentos.CUNIDADESPENDIENTES >= 0 OR  admDocumentos.CIMPORTEEXTRA2=1) and tipodoc='P' and bcierrecos=0", 0).Tables(0)
            Else
                dtOrdProd = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(PP.orden)+PP.folio))+'->'+PP.tipodoc as lote", "Planea_Produccion PP INNER JOIN docDocument D ON PP.orden =D.DocumentID",
            "WHERE PP.padre='0' AND PP.estado=0 AND PP.Cancel_vir=0 AND D.DocumentTypeID=40 AND D.CancelledOn is NULL AND PP.serie=1 AND (D.StatusDeliveryID = 3) AND PP.tipodoc='P' AND PP.bcierrecos=0 AND D.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & "",
                    0).Tables(0)
            End If
            ' OP orders found in transacciodocto with afecta '0' come next. One query serves every
            ' non-AdminPAQ system here.
            Dim dtLote As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtLote = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',allTRIM(STR(orden)) + allTRIM(Planea_Produccion.folio) + '->' + ALLTRIM(tipodoc),allTRIM(STR(orden)) + allTRIM(Planea_Produccion.folio + '->' + tipodoc+'_'+seriedoc)) as lote ",
                "Planea_Produccion INNER JOIN transacciodocto ON (Planea_Produccion.orden=transacciodocto.folio and Planea_Produccion.seriedoc=transacciodocto.serie)", "WHERE tipodoc='OP' and afecta='0' and padre='0' AND Planea_Produccion.serie=1 AND Cancel_vir=.F. and bcierrecos=.F.", 0).Tables(0)
            Else
                dtLote = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+Planea_Produccion.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+Planea_Produccion.folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote",
                "Planea_Produccion INNER JOIN transacciodocto ON (Planea_Produccion.orden=transacciodocto.folio and Planea_Produccion.seriedoc=transacciodocto.serie)", "WHERE tipodoc='OP' and afecta='0'  and padre='0' AND Planea_Produccion.serie=1 AND Cancel_vir=0 and bcierrecos=0", 0).Tables(0)
            End If
            Dim i As Integer
            ' Rows.Add with the ItemArray works because each lote query returns one column, the
            ' same shape as dtOrdProd. An array with more columns than the table would throw here.
            For i = 0 To dtLote.Rows.Count - 1
                dtOrdProd.Rows.Add(dtLote.Rows(i).ItemArray)
            Next
            ' The distinct keys of rows whose folio starts with X come last. These keys have no
            ' "->" part.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtLote = iclsDevuelveDts.DevuelveDTS("DISTINCT allTRIM(STR(orden)) + allTRIM(folio) as lote",
                "Planea_Produccion", "WHERE folio like 'X%' AND padre='0' AND estado=0", 0).Tables(0)
            Else
                dtLote = iclsDevuelveDts.DevuelveDTS("DISTINCT RTRIM(LTRIM(STR(orden)+folio)) as lote",
                "Planea_Produccion", "WHERE folio like 'X%' AND padre='0' AND estado=0", 0).Tables(0)
            End If
            For i = 0 To dtLote.Rows.Count - 1
                dtOrdProd.Rows.Add(dtLote.Rows(i).ItemArray)
            Next
        Catch ex As Exception
            ' A failure stops the loading where it happened, so tables filled before it keep their
            ' rows.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProd.Click
        ' When configuration 44 of document type 102 is on, an order whose planned producir
        ' quantities sum to "0" is refused before the product search. The match uses the same key
        ' as llenarTablas, so the combo text must equal it exactly.
        If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "I")) Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                If iclsDevuelveDts.DevuelveValor("sum(producir)", "planea_produccion", "WHERE IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))='" & _
                CmbOrdPro.Text.Trim.Replace("'", "''") & "'", "I") = "0" Then
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "No se ha planeado ningún componente de la orden de producción", itwErr)
                    PicMsg.Focus()
                    Exit Sub
                End If
            ElseIf iclsDevuelveDts.DevuelveValor("sum(producir)", "planea_produccion", "WHERE CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN LTRIM(RTRIM(str(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc)) ELSE LTRIM(RTRIM(str(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+'_'+LTRIM(RTRIM(seriedoc)) END='" & _
            CmbOrdPro.Text.Trim.Replace("'", "''") & "'", "I") = "0" Then
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "No se ha planeado ningún componente de la orden de producción", itwErr)
                PicMsg.Focus()
                Exit Sub
            End If
        End If
        ' The product search needs a warehouse code in TxtAlm.
        If TxtAlm.Text <> "" Then
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", itwNOERR)
            buscaProducto()
        Else
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Debes de seleccionar un almacén", itwWARNING)
            TxtAlm.Focus()
        End If
    End Sub

    Private Sub tsbAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAgregar.Click

        Try
            ' And binds tighter than Or, so this reads as an exit with LOTES or an exit with
            ' SERIES. Those lines skip the quantity check.
            If OdbConnection.tipoMovimiento = "Salida" And Me.sTipoCapa = "LOTES" Or _
            OdbConnection.tipoMovimiento = "Salida" And Me.sTipoCapa = "SERIES" Then
                checarDatos()
            Else

                ' An empty quantity counts as 0. Capturing more than txtCantRes needs the user's
                ' own key. ValidaUsuario returns 2 on a match, and only then is the line checked.
                ' For example, 12 against 10 asks for the key.
                If CDbl(IIf(txtCant.Text = "", 0, txtCant.Text)) > CDbl(txtCantRes.Text) Then
                    Dim NConsecutivo As Byte = ValidaUsuario(Trim(txtPwd.Text))

                    If NConsecutivo > 1 Then
                        checarDatos()
                    End If

                Else
                    checarDatos()

                End If

            End If

            ' Cleared after every attempt, whether the line was accepted or refused.
            txtSerieDoc.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#Region "Check Pwd"

    ''' <summary>
    ''' Returns 1 when the typed key differs from the clave of FrmPrincipal.Susuario, and 2 when it
    ''' matches. The lookup runs on a second connection. Afterwards the connection at PRutaEmpresa
    ''' is recreated, so later calls read the company data again.
    ''' </summary>
    Friend Function ValidaUsuario(ByRef sUsuario As String) As Object
        Dim NConsecutivo As Byte = 0
        Dim pRuta As String = FrmPrincipal.PRutaEmpresa
        Dim sEmpresa As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' The AdminPAQ lookup connects to the folder that holds the company path:
            ' "C:\Emp\Demo" gives "C:\Emp".
            sEmpresa = Mid(pRuta, 1, pRuta.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            sEmpresa = "CompacWAdmin"
        Else
            sEmpresa = OdbConnection.sBaseDatos
        End If
        OdbConnection.CreaConnection(sEmpresa, OdbConnection.sTipoSistema)
        If sUsuario <> Trim(iclsDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Usuario no identificado, digite nuevamente su clave de acceso", itwERROR)
            txtPwd.Focus()
            txtPwd.SelectAll()
            NConsecutivo = 1
        Else
            NConsecutivo = 2
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", itwNOERR)
        End If
        OdbConnection.CreaConnection(pRuta, OdbConnection.sTipoSistema)
        Return NConsecutivo
    End Function

#End Region

    ''' <summary>
    ''' Only entries are checked. Other movement types go straight to agregar.
    ''' </summary>
    Private Sub checarDatos()
        If OdbConnection.tipoMovimiento = "Entrada" Then
            ' Empty boxes become "0" so the CDbl comparisons below do not fail.
            If txtCantProd.Text = "" Then txtCantProd.Text = "0"
            If txtCant.Text = "" Then txtCant.Text = "0"
            ' With configuration 34 of document type 101 on, entering less than txtCantProd needs
            ' a password with the OpApt01 privilege. For example, 8 against 10 asks for it, while
            ' 10 or 12 pass.
            If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", " WHERE Ctipodoc=101 AND ident=34", "S") Then
                If CDbl(txtCant.Text) >= CDbl(txtCantProd.Text) Then
                    agregar()
                ElseIf CDbl(txtCant.Text) < CDbl(txtCantProd.Text) Then
                    If txtPwd.Text <> "" Then
                        Select Case iclsLlenaControl.AutorizaProceso(txtPwd.Text, PrivilegiosOperation.OpApt01)
                            Case AutorizaUsuario.AutorizaOk
                                agregar()
                            Case AutorizaUsuario.AutorizaNoPrivilegios
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario no tiene privilegios para realizar esta operación", itwERROR)
                            Case Else
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Contraseña incorrecta", itwERROR)
                        End Select
                        ' The password is cleared after each try, whatever the outcome, so it must
                        ' be typed again for the next line.
                        txtPwd.Text = ""
                    Else
                        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Introduzca la contraseña", itwWARNING)
                    End If
                End If
            Else
                agregar()
            End If
        Else
            agregar()
        End If

    End Sub

End Class
End Namespace
