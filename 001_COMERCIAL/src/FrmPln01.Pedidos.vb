' Loads pending sales orders and production orders tracked in SEGUIMIENTO and lists them by folio
' in grdFolios. cargarDatos fills the form-level tables dttPedidos, dttProductos and dttMgw26
' using one of three query sets chosen by OdbConnection.sTipoSistema, aliasing each schema's
' columns to the same short names. When BackgroundWorker1 completes, its handler collapses
' dttPedidos' movement rows into one row per folio, adds production-order folios read from
' transacciodocto, and binds the merged table to the grid, so dttPedidos must already be filled by
' cargarDatos. Both methods show any exception in a message box instead of rethrowing it.
Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dttPedidos, dttProductos and dttMgw26; if a query throws, the message is shown and any
    ''' table not yet reached keeps whatever it held before.
    ''' </summary>
    Public Sub cargarDatos()
        Try
            ' Customer id from configuration: this customer's orders are kept only when the
            ' movement's extra date is on or after FECHA_LIMITE, while any other customer passes
            ' regardless of date.
            Dim iIdCfeco As Integer = ICLSDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", "Where ctipodoc=101 and ident=25", "I")
            Dim IDUSUARIO = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ctipodoc=102 and ident=44", "I").Trim
            ' The configured flag sets the state filter used in the first two branches: true keeps
            ' only ESTADO=20, false also admits ESTADO=21.
            Dim bAcumula As Boolean = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ctipodoc=102 and ident=44", "I").Trim
            Dim sAcumulados As String = Nothing
            If (bAcumula = True) Then
                sAcumulados = "(ESTADO=20)"
            Else
                sAcumulados = "(ESTADO>=20 and ESTADO<=21)" 'para que verif. si esta ordenado el folio anterior
            End If
            If (OdbConnection.sTipoSistema = "AdminPAQ") Then

                ' One row per movement line. A movement matches its tracking row only when its
                ' movement number equals partida times 100, so partida 3 matches movement 300. The
                ' limit date goes in as a {^yyyy/MM/dd} date literal, and a document passes if its
                ' total units exceed .001 or its CIMPORTE02 is 1.
                dttPedidos = ICLSDevuelveDts.DevuelveDTS("M8.CFOLIO, alltrim(M8.CRAZONSO01) as CRAZONSO01, alltrim(M8.CTEXTOEX01) as CTEXTOEX01, M8.CUNIDADE01, M10.CIDMOVIM01, M10.CUNIDADE03, M10.CFECHAEX01, M10.CIDPRODU01, M2.CCODIGOC01, M10.CIMPORTE01 AS EXPLOSION, M8.CIDDOCUM01, M10.COBSERVA01,cseriedo01,partida", " MGW10002 M2 RIGHT JOIN MGW10008 M8 ON M2.CIDCLIEN01=M8.CIDCLIEN01 LEFT JOIN MGW10010 M10 ON M8.CIDDOCUM01=M10.CIDDOCUM01 inner join SEGUIMIENTO on (M8.CFOLIO=SEGUIMIENTO.cfolio and M8.cseriedo01=SEGUIMIENTO.serie)", " WHERE (M10.CFECHAEX01>=" & FECHA_LIMITE.ToString("{^yyyy/MM/dd}") & " OR M8.CidClien01!=" & iIdCfeco & ") AND (M8.CUNIDADE01>.001 OR M8.CIMPORTE02=1) AND M8.CIDCONCE01=" & sIdConcep & " AND M8.CCANCELADO=0 and (" & sAcumulados & " and explo=0) and tipodoc='P' and M10.cnumerom01=(seguimiento.partida*100)  ORDER BY M8.CFOLIO,cnumerom01 ASC").Tables("Tabla")
                ' Only products with status 1 are loaded.
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODU01, M5.Ccodigop01, M5.Cnombrep01, M5.Cimporte02, M5.CIDUNIDA01", "MGW10005 M5", " Where CSTATUSP01=1").Tables("Tabla")
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD, Cabrevia01", "MGW10026", "").Tables("Tabla")
            ElseIf (OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL") Then

                ' Same selection for the other schema, with every column aliased to the short name
                ' used above so later code reads one set of names. Here the movement number equals
                ' partida directly (partida 3 matches movement 3), and the date is compared as a
                ' quoted yyyyMMdd string.
                dttPedidos = ICLSDevuelveDts.DevuelveDTS("M8.CFOLIO,M8.CRAZONSOCIAL as CRAZONSO01,M8.CTEXTOEXTRA1 as CTEXTOEX01,M8.CTOTALUNIDADES as CUNIDADE01,M10.CIDMOVIMIENTO as CIDMOVIM01,M10.CUNIDADESPENDIENTES as CUNIDADE03, M10.CFECHAEXTRA as CFECHAEX01, M10.CIDPRODUCTO as CIDPRODU01, M2.CCODIGOCLIENTE as CCODIGOC01 , M10.CIMPORTEEXTRA1 AS EXPLOSION, M8.CIDDOCUMENTO as CIDDOCUM01 , M10.COBSERVAMOV as COBSERVA01,cseriedocumento cseriedo01,partida", " admClientes M2 RIGHT JOIN admDocumentos M8 ON M2.CIDCLIENTEPROVEEDOR=M8.CIDCLIENTEPROVEEDOR LEFT JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO inner join SEGUIMIENTO on (M8.CFOLIO=SEGUIMIENTO.cfolio and M8.cseriedocumento=SEGUIMIENTO.serie)", " WHERE (M10.CFECHAEXTRA>='" & FECHA_LIMITE.ToString("yyyyMMdd") & "' OR M8.CIDCLIENTEPROVEEDOR!=" & iIdCfeco & ") AND (M8.CTOTALUNIDADES>.001 OR M8.CIMPORTEEXTRA2=1) AND M8.CIDCONCEPTODOCUMENTO=" & sIdConcep & " AND M8.CCANCELADO=0 AND (" & sAcumulados & " and explo=0) and tipodoc='P' and M10.CNUMEROMOVIMIENTO=seguimiento.PARTIDA  ORDER BY M8.CFOLIO,CNUMEROMOVIMIENTO ASC").Tables("Tabla")
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODUCTO as CIDPRODU01, M5.CCODIGOPRODUCTO as Ccodigop01, M5.CNOMBREPRODUCTO as Cnombrep01, M5.CIMPORTEEXTRA2 as Cimporte02, M5.CIDUNIDADBASE as CIDUNIDA01", "admProductos M5", " Where CSTATUSPRODUCTO=1").Tables("Tabla")
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD, CABREVIATURA as Cabrevia01", "admUnidadesMedidaPeso", "").Tables("Tabla")

            Else
                ' CUNIDADE01 is summed from the document's item quantities in a subquery and
                ' EXPLOSION is fixed at 0. Tracking is a folio IN list with ESTADO=20 whatever the
                ' configured flag says. Only documents of type 40 and module 967 that belong to
                ' company OdbConnection.iIdEmpresa are read.
                dttPedidos = ICLSDevuelveDts.DevuelveDTS("M8.Folio as CFOLIO,M2.OfficialName as CRAZONSO01,'' as CTEXTOEX01,(select sum (Quantity) from docDocumentItem where docDocumentItem.DocumentID = M8.DocumentID) as CUNIDADE01,M10.DocumentItemID as CIDMOVIM01,M10.Quantity as CUNIDADE03,M8.DateDocument as CFECHAEX01,M10.ProductID as CIDPRODU01,M2.BusinessEntityKey as CCODIGOC01 , 0 AS EXPLOSION, M8.DocumentID as CIDDOCUM01 , M10.Comments as COBSERVA01,partida", "orgBusinessEntity M2 RIGHT JOIN docDocument M8 ON M2.BusinessEntityID=M8.BusinessEntityID LEFT JOIN docDocumentItem M10 ON M8.DocumentID=M10.DocumentID", "where IsOwned=0 and DocumentTypeID=40 and ModuleID=967 and OwnedBusinessEntityID=" & OdbConnection.iIdEmpresa & " AND M8.Folio IN (SELECT CFOLIO FROM SEGUIMIENTO WHERE ESTADO=20 and tipodoc='P') ORDER BY M8.Folio ASC").Tables("Tabla")
                ' The unit id comes from matching the product's Unit text to the ProductUnits
                ' combo group, product type 4 is excluded, and Cimporte02 is fixed at 0.
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.ProductID as CIDPRODU01, M5.ProductKey as Ccodigop01, M5.ProductName as Cnombrep01, 0 as Cimporte02, ComboID as CIDUNIDA01", "orgProduct M5 inner join engRefCombo on M5.Unit=engRefCombo.ItemValue", "where ProductTypeID<>4 and CboGroupName='ProductUnits'").Tables("Tabla")
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("ComboID as CIDUNIDAD, ItemValue as Cabrevia01", "engRefCombo", "WHERE CboGroupName='ProductUnits'").Tables("Tabla")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the folio list shown in grdFolios from dttPedidos plus production orders, then posts
    ''' the ready message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try

            Dim sAcumulados As String

            ' Read from the same configuration row as in cargarDatos, so production orders are
            ' filtered by the same states as sales orders.
            Dim bAcumula As Boolean = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ctipodoc=102 and ident=44", "I").Trim
            If (bAcumula = True) Then
                sAcumulados = "(ESTADO=20)"
            Else
                sAcumulados = "(ESTADO>=20 and ESTADO<=21)" 'para que verif. si esta ordenado el folio anterior
            End If

            ''''''''''''''''''''SELECT PARA MOSTRAR EN EL GRID'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''AUTOMATICAMENTE'''''''''''''
            Dim items = From Pedidos In dttPedidos.AsEnumerable
                      Group Pedidos By Cfolio = Pedidos!CFOLIO, _
                          CRAZONSO01P = Pedidos!CRAZONSO01, _
                          CTEXTOEX01P = Pedidos!CTEXTOEX01, _
                          CUNIDADE01P = Pedidos!CUNIDADE01, _
                          CCODIGOC01P = Pedidos!CCODIGOC01, _
                          CIDDOCUM01P = Pedidos!CIDDOCUM01, _
                          CSERIEDO01P = Pedidos!CSERIEDO01 Into gCfolio = Group _
                          Select Cfolio, CRAZONSO01 = CRAZONSO01P, CTEXTOEX01 = CTEXTOEX01P, CUNIDADE01 = CUNIDADE01P, _
                          CCODIGOC01 = CCODIGOC01P, CIDDOCUM01 = CIDDOCUM01P, CSERIEDO01 = CSERIEDO01P

            ''''EN FORMA MANUAL Y AUTOMATICA'''''''
            Dim sSQL As String
            Dim dttOrdenes As DataTable

            If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                ' STR pads the number with leading spaces, which LTRIM removes, so folio 57
                ' becomes "57->OP". The suffix marks production orders apart from sales orders,
                ' which get "->P" below, and CUNIDADE01 is 0 for them.
                sSQL = "LTRIM(RTRIM((STR(folio)+'->OP'))) as CFOLIO,crazonso01 ,ctextoex01,0 as CUNIDADE01 ,ccodigoc01,iddocto as CIDDOCUM01,transacciodocto.serie cseriedo01"
                ' Joins on folio and series to tracking rows of type OP with explo=0, taking the
                ' customer name by matching the document's customer code.
                dttOrdenes = ICLSDevuelveDts.DevuelveDTS(sSQL, "transacciodocto INNER JOIN seguimiento ON (transacciodocto.folio=seguimiento.cfolio and transacciodocto.serie=seguimiento.serie) INNER JOIN mgw10002 ON transacciodocto.codcteprov=mgw10002.ccodigoc01", "WHERE seguimiento.tipodoc='OP' and " & sAcumulados & " and explo=0 and concep='OP'").Tables("Tabla")
            ElseIf (OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL") Then
                sSQL = "LTRIM(RTRIM((STR(folio)+'->OP'))) as CFOLIO,CRAZONSOCIAL as CRAZONSO01,0 as ctextoex01,0 as CUNIDADE01,CCODIGOCLIENTE as CCODIGOC01,iddocto as CIDDOCUM01,transacciodocto.serie cseriedo01"
                dttOrdenes = ICLSDevuelveDts.DevuelveDTS(sSQL, "transacciodocto INNER JOIN seguimiento ON (transacciodocto.folio=seguimiento.cfolio and transacciodocto.serie=seguimiento.serie) INNER JOIN admClientes ON transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", "WHERE tipodoc='OP' and " & sAcumulados & " and explo=0 and concep='OP'").Tables("Tabla")
            Else
                sSQL = "LTRIM(RTRIM((STR(folio)+'->OP'))) as CFOLIO,OfficialName as CRAZONSO01,0 as ctextoex01,0 as CUNIDADE01,BusinessEntityKey as CCODIGOC01,iddocto as CIDDOCUM01"
                ' Here the join uses folio only, the state is fixed at 20 instead of sAcumulados,
                ' and no series column is selected.
                dttOrdenes = ICLSDevuelveDts.DevuelveDTS(sSQL, "transacciodocto INNER JOIN seguimiento ON transacciodocto.folio=seguimiento.cfolio INNER JOIN orgBusinessEntity ON transacciodocto.codcteprov=orgBusinessEntity.BusinessEntityKey", "WHERE tipodoc='OP' and estado=20 and IsOwned=0").Tables("Tabla")
            End If

            ' Grouped into the same shape as items so both can be copied into dttPed by identical
            ' loops.
            Dim items2 = From Pedidos In dttOrdenes.AsEnumerable
                      Group Pedidos By Cfolio = Pedidos!CFOLIO, _
                          CRAZONSO01P = Pedidos!CRAZONSO01, _
                          CTEXTOEX01P = Pedidos!CTEXTOEX01, _
                          CUNIDADE01P = Pedidos!CUNIDADE01, _
                          CCODIGOC01P = Pedidos!CCODIGOC01, _
                          CIDDOCUM01P = Pedidos!CIDDOCUM01, _
                          CSERIEDO01P = Pedidos!CSERIEDO01 Into gCfolio = Group _
                          Select Cfolio, CRAZONSO01 = CRAZONSO01P, CTEXTOEX01 = CTEXTOEX01P, CUNIDADE01 = CUNIDADE01P, _
                          CCODIGOC01 = CCODIGOC01P, CIDDOCUM01 = CIDDOCUM01P, CSERIEDO01 = CSERIEDO01P

            ' Every column is a string, so values from both sources fit one table even when their
            ' types differ, such as a numeric CUNIDADE01 beside the literal 0 used for production
            ' orders.
            Dim dttPed As New DataTable
            dttPed.Columns.Add(New DataColumn("Cfolio", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CRAZONSO01", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CTEXTOEX01", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CUNIDADE01", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CCODIGOC01", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CIDDOCUM01", GetType(String)))
            dttPed.Columns.Add(New DataColumn("CSERIEDO01", GetType(String)))

            ' i1 is the index of the row just added. Both loops share it, so production orders are
            ' appended after all sales orders.
            Dim i1 As Integer = 0
            ' Each item is one distinct combination of header fields. An order stored as three
            ' movement rows yields a single entry, but a folio whose header values differ between
            ' rows would appear more than once.
            For Each oItem In items
                dttPed.Rows.Add()
                ' The suffix marks the row as a sales order: folio 125 is shown as "125->P".
                dttPed(i1)("Cfolio") = oItem.Cfolio.ToString.Trim() + "->P"
                dttPed(i1)("CRAZONSO01") = oItem.CRAZONSO01
                dttPed(i1)("CTEXTOEX01") = oItem.CTEXTOEX01
                dttPed(i1)("CUNIDADE01") = oItem.CUNIDADE01
                dttPed(i1)("CCODIGOC01") = oItem.CCODIGOC01
                dttPed(i1)("CIDDOCUM01") = oItem.CIDDOCUM01
                dttPed(i1)("CSERIEDO01") = oItem.CSERIEDO01
                i1 = i1 + 1
            Next oItem

            For Each oItem In items2
                dttPed.Rows.Add()
                ' No suffix is added here because the query already appended "->OP".
                dttPed(i1)("Cfolio") = oItem.Cfolio.ToString.Trim()
                dttPed(i1)("CRAZONSO01") = oItem.CRAZONSO01
                dttPed(i1)("CTEXTOEX01") = oItem.CTEXTOEX01
                dttPed(i1)("CUNIDADE01") = oItem.CUNIDADE01
                dttPed(i1)("CCODIGOC01") = oItem.CCODIGOC01
                dttPed(i1)("CIDDOCUM01") = oItem.CIDDOCUM01
                dttPed(i1)("CSERIEDO01") = oItem.CSERIEDO01
                i1 = i1 + 1
            Next oItem

            ' Replaces whatever the grid showed before with the merged list.
            grdFolios.DataSource = dttPed

            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", Threading.EnumMensaje.ListoParaCargar)
            ' The form, locked while the folios load, is given back once they are shown.
            ICLSLlenaControl.BloqueaControl(Me, BackgroundWorker1.IsBusy())

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
