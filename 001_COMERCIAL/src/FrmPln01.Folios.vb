' Loads the lines of the folio clicked in grdFolios into grdPartidas. The source is chosen from
' the document type parsed out of the folio text and from the tracking state read from the
' seguimiento table. The state found is kept in the IestadoPedido field, and it decides which of
' four loading paths runs. "P" documents are read from the in-memory tables dttPedidos and
' dttProductos. Other types are read from transacciodocto and transacciomovi, joined to the
' product table of the system named in OdbConnection.sTipoSistema. The state-20 paths may write
' seguimiento log entries for the loaded rows, while the others fill the grid and then show an
' out-of-area warning.
Option Explicit On

Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Data.OleDb

Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The folio, series and client all come from grdFolios.CurrentRow. The whole load runs inside
    ''' one Try, so a failure at any step stops it at that point.
    ''' </summary>
    Private Sub grdFolios_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFolios.CellClick
        Try

            ' Resets the message area to empty text at level 0 and calls LimpiaPantalla before any
            ' data is read for the new folio.
            ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "", 0)
            LimpiaPantalla()

            Dim tablaSE As DataTable
            Dim sTipoDocto, sSerie As String
            Dim sFolio, sSerieC As String
            sTipoDocto = Nothing
            sSerie = grdFolios.CurrentRow.Cells("cSerie").Value
            sFolio = grdFolios.CurrentRow.Cells("grdfolio").Value
            sFolio = sFolio.Trim
            ' Mid is 1-based and IndexOf is 0-based, so IndexOf(">") + 2 is the position just
            ' after ">". For "10->P", IndexOf gives 3 and Mid starts at 5, giving "P". If there is
            ' no ">", IndexOf gives -1, Mid starts at 1 and the whole trimmed text becomes the
            ' type.
            sTipoDocto = Mid(sFolio, sFolio.IndexOf(">") + 2)
            ' The characters before "-" (as many as its 0-based index): "10->P" gives "10". sFolio
            ' is later put into SQL unquoted, so this must leave numeric text.
            sFolio = Mid(sFolio, 1, sFolio.IndexOf("-"))
            ' The same cSerie cell is read a second time. sSerieC feeds the production-order
            ' queries further down, while sSerie goes to the seguimiento queries and the log
            ' calls.
            sSerieC = grdFolios.CurrentRow.Cells("cSerie").Value
            txtcliente.Text = grdFolios.CurrentRow.Cells("CCODIGOC01").Value.ToString
            ' Only grdExplosion is emptied here; grdPartidas is filled below by adding rows.
            Me.grdExplosion.Rows.Clear()
            ' Reads the folio's tracking state from seguimiento rows that match folio, type and
            ' series with estado of at least 20, joined to tblconceptostk for their Clave. Only
            ' the first returned row sets the label and IestadoPedido. When no row comes back,
            ' this method does not assign either one, so the branch below tests whatever
            ' IestadoPedido held at that point.
            tablaSE = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", " where S.cFolio=" & sFolio & " and ctipodoc=10 and tipodoc='" & Replace(sTipoDocto, "'", "''") & "' and serie='" & Replace(sSerie, "'", "''") & "' and ident>=20", 0).Tables(0)
            If Not tablaSE.Rows.Count < 1 Then
                Me.lblEstadoM.Text = Trim(tablaSE.Rows(0).Item("Clave"))
                IestadoPedido = tablaSE.Rows(0).Item("Ident")
            End If
            ' Exact, case-sensitive comparison with the type parsed from the folio text.
            If sTipoDocto = "P" Then
                ' For "P" documents, only state 20 (en planeación, the state the list holds) loads
                ' without the out-of-area warning. Every other state still fills the grid, then warns.
                If IestadoPedido = 20 Then
                    ' Joins order lines to products on CIDPRODU01 and keeps the lines whose cFolio
                    ' equals the parsed folio text. The result is stored in the queryPartidas
                    ' field and enumerated by the loop below. This variant also selects the stored
                    ' PARTIDA number.
                    Me.queryPartidas = From Partidas In dttPedidos
                            Join Producto In dttProductos
                            On Partidas("CIDPRODU01") Equals Producto("CIDPRODU01")
                            Where sFolio = Partidas.Field(Of Object)("cFolio")
                            Order By "CIDMOVIM01"
                            Select CFOLIO = Partidas.Field(Of Object)("CFOLIO"), CCODIGOP01 = Producto.Field(Of Object)("CCODIGOP01"), CNOMBREP01 = Producto.Field(Of Object)("CNOMBREP01"),
                                CUNIDADE03 = Partidas.Field(Of Object)("CUNIDADE03"), CFECHAEX01 = Partidas.Field(Of Object)("CFECHAEX01"), CIDPRODU01 = Producto.Field(Of Object)("CIDPRODU01"),
                                CIDMOVIM01 = Partidas.Field(Of Object)("CIDMOVIM01"), EXPLOSION = Partidas.Field(Of Object)("EXPLOSION"), CIDDOCUM01 = Partidas.Field(Of Object)("CIDDOCUM01"),
                                COBSERVA01 = Partidas.Field(Of Object)("COBSERVA01"), CIDUNIDA01 = Producto.Field(Of Object)("CIDUNIDA01"), CPARTIDAS = Partidas.Field(Of Object)("PARTIDA")

                    ' iPartida is the index of the grid row just added, because each pass adds
                    ' exactly one row before filling it.
                    Dim iPartida As Integer = 0
                    Dim partidaNum As String = "0"
                    For Each RegistrosP In queryPartidas
                        Me.grdPartidas.Rows.Add()
                        ' Pads the stored PARTIDA to two digits: 7 becomes "07", and 12 stays
                        ' "12".
                        If RegistrosP.CPARTIDAS < 10 Then
                            partidaNum = "0"
                            partidaNum = partidaNum & RegistrosP.CPARTIDAS
                        Else
                            partidaNum = ""
                            partidaNum = RegistrosP.CPARTIDAS
                        End If

                        ' The order key is the folio passed through agregaCerosF with 5, then
                        ' etiquetaEmpresa, then the two-digit line number. The other three paths
                        ' pass 11 instead of 5.
                        Me.grdPartidas.Rows(iPartida).Cells("GrdOrden").Value = ICLSLlenaControl.agregaCerosF((sFolio), 5) & etiquetaEmpresa & partidaNum
                        Me.grdPartidas.Rows(iPartida).Cells("GrdCodigo").Value = Trim(RegistrosP.CCODIGOP01)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdNombre").Value = Trim(RegistrosP.CNOMBREP01)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdUnidades").Value = CDec(RegistrosP.CUNIDADE03)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdFechaE").Value = RegistrosP.CFECHAEX01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDPRODU01").Value = RegistrosP.CIDPRODU01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDMOVIM01").Value = RegistrosP.CIDMOVIM01

                        ' A line with zero units gets 1 in GrdExp; any other line gets its stored
                        ' EXPLOSION value.
                        If RegistrosP.CUNIDADE03 = "0" Then
                            Me.grdPartidas.Rows(iPartida).Cells("GrdExp").Value = 1
                        Else
                            Me.grdPartidas.Rows(iPartida).Cells("GrdExp").Value = RegistrosP.EXPLOSION
                        End If
                        Me.grdPartidas.Rows(iPartida).Cells("CIDDOCUM012").Value = RegistrosP.CIDDOCUM01
                        Me.grdPartidas.Rows(iPartida).Cells("COBSERVA01").Value = RegistrosP.COBSERVA01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDUNIDA01").Value = RegistrosP.CIDUNIDA01

                        iPartida = iPartida + 1
                    Next

                    ' Counts the seguimiento rows stored for this folio, type and series, and
                    ' writes log entries only when that count is 0. The loop passes each i from 0
                    ' through grdPartidas.RowCount inclusive as the last argument, with 10 as the
                    ' third argument.
                    Dim sPartidas As Integer = ICLSDevuelveDts.DevuelveValor("COUNT (cfolio)", "seguimiento", "where cfolio=" & sFolio & " AND tipodoc='" & Replace(sTipoDocto, "'", "''") & "' and serie='" & Replace(sSerie, "'", "''") & "'", "S")
                    If sPartidas = 0 Then

                        For i = 0 To grdPartidas.RowCount Step 1
                            IClsManttoTablas.mtoSeguimientoLog(sFolio, 0, 10, 0, "", ".F.", ".F.", sTipoDocto, sSerie, i)
                        Next

                    End If
                Else

                    ' Same join as above but without PARTIDA, so the line numbers below come from
                    ' row position instead of stored data.
                    Me.queryPartidas = From Partidas In dttPedidos
                        Join Producto In dttProductos
                        On Partidas("CIDPRODU01") Equals Producto("CIDPRODU01")
                        Where sFolio = Partidas.Field(Of Object)("cFolio")
                        Order By "CIDMOVIM01"
                        Select CFOLIO = Partidas.Field(Of Object)("CFOLIO"), CCODIGOP01 = Producto.Field(Of Object)("CCODIGOP01"), CNOMBREP01 = Producto.Field(Of Object)("CNOMBREP01"),
                            CUNIDADE03 = Partidas.Field(Of Object)("CUNIDADE03"), CFECHAEX01 = Partidas.Field(Of Object)("CFECHAEX01"), CIDPRODU01 = Producto.Field(Of Object)("CIDPRODU01"),
                            CIDMOVIM01 = Partidas.Field(Of Object)("CIDMOVIM01"), EXPLOSION = Partidas.Field(Of Object)("EXPLOSION"), CIDDOCUM01 = Partidas.Field(Of Object)("CIDDOCUM01"),
                            COBSERVA01 = Partidas.Field(Of Object)("COBSERVA01"), CIDUNIDA01 = Producto.Field(Of Object)("CIDUNIDA01")

                    Dim iPartida As Integer = 0
                    Dim partidaNum As String = "0"
                    For Each RegistrosP In queryPartidas
                        Me.grdPartidas.Rows.Add()
                        ' Position-based numbering: iPartida 0 gives "01", 8 gives "09", and 9
                        ' gives "10".
                        If iPartida < 9 Then
                            partidaNum = "0"
                            partidaNum = partidaNum & iPartida + 1
                        Else
                            partidaNum = ""
                            partidaNum = iPartida + 1
                        End If

                        ' Same order-key layout as the state-20 path, but the folio goes through
                        ' agregaCerosF with 11.
                        Me.grdPartidas.Rows(iPartida).Cells("GrdOrden").Value = ICLSLlenaControl.agregaCerosF((sFolio), 11) & etiquetaEmpresa & partidaNum
                        Me.grdPartidas.Rows(iPartida).Cells("GrdCodigo").Value = Trim(RegistrosP.CCODIGOP01)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdNombre").Value = Trim(RegistrosP.CNOMBREP01)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdUnidades").Value = CDec(RegistrosP.CUNIDADE03)
                        Me.grdPartidas.Rows(iPartida).Cells("GrdFechaE").Value = RegistrosP.CFECHAEX01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDPRODU01").Value = RegistrosP.CIDPRODU01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDMOVIM01").Value = RegistrosP.CIDMOVIM01

                        If RegistrosP.CUNIDADE03 = "0" Then
                            Me.grdPartidas.Rows(iPartida).Cells("GrdExp").Value = 1
                        Else
                            Me.grdPartidas.Rows(iPartida).Cells("GrdExp").Value = RegistrosP.EXPLOSION
                        End If
                        Me.grdPartidas.Rows(iPartida).Cells("CIDDOCUM012").Value = RegistrosP.CIDDOCUM01
                        Me.grdPartidas.Rows(iPartida).Cells("COBSERVA01").Value = RegistrosP.COBSERVA01
                        Me.grdPartidas.Rows(iPartida).Cells("CIDUNIDA01").Value = RegistrosP.CIDUNIDA01

                        iPartida = iPartida + 1
                    Next

                    ' The warning at level 2 is shown only after the grid has been filled, so the
                    ' user still sees the lines.
                    ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 2)
                End If
            Else
                ' For non-"P" documents, only state 20 loads tracked lines and may write log
                ' entries. Other states load the plain production order and warn.
                If IestadoPedido = 20 Then
                    ' Reads the state again for folio, type and series, this time without the
                    ' estado >= 20 condition and with 20 as the last argument. The first row, if
                    ' any, replaces the label and the IestadoPedido value set above.
                    tablaSE = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", " where S.cFolio=" & sFolio & " and ctipodoc=10 and tipodoc='" & Replace(sTipoDocto, "'", "''") & "' and serie='" & Replace(sSerie, "'", "''") & "'", 20).Tables(0)
                    If Not tablaSE.Rows.Count < 1 Then
                        Me.lblEstadoM.Text = Trim(tablaSE.Rows(0).Item("Clave"))
                        IestadoPedido = tablaSE.Rows(0).Item("Ident")
                    End If
                    Dim tablaProd As DataTable
                    ' The product table and its column names depend on OdbConnection.sTipoSistema.
                    ' In the first two branches, the columns read by position are: 0 code, 1 name,
                    ' 2 units, 3 product id, 4 movement, 5 document, 6 unit, 8 production date, 9
                    ' OBSERVMOV, 10 consec/100. The join to seguimiento keeps only movements whose
                    ' consec/100 matches a tracked PARTIDA with estado 20 or more.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,unidades,cidprodu01,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod,OBSERVMOV,consec/100", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN mgw10005 ON transacciomovi.idprod=mgw10005.cidprodu01 inner join seguimiento on (transacciodocto.folio=seguimiento.cfolio and transacciodocto.serie=seguimiento.SERIE and transacciodocto.concep=seguimiento.tipodoc and (transacciomovi.consec)/100=seguimiento.PARTIDA)", "WHERE folio=" & sFolio & " AND concep='OP' and transacciodocto.serie='" & Replace(sSerieC, "'", "''") & "'" & " and estado>=20", 0).Tables(0)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,cnombreproducto,unidades,CIDPRODUCTO,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod,OBSERVMOV,consec/100", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN admProductos ON transacciomovi.idprod=admProductos.CIDPRODUCTO inner join seguimiento on (transacciodocto.folio=seguimiento.cfolio and transacciodocto.serie=seguimiento.SERIE and transacciodocto.concep=seguimiento.tipodoc and (transacciomovi.consec)/100=seguimiento.PARTIDA)", "WHERE folio=" & sFolio & " AND concep='OP' and transacciodocto.serie='" & Replace(sSerieC, "'", "''") & "'" & " and estado>=20", 0).Tables(0)
                    Else
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("ProductKey,ProductName,unidades,ProductID,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN orgProduct ON transacciomovi.idprod=orgProduct.ProductID", "WHERE folio=" & sFolio & " AND concep='OP' and ProductTypeID<>4", 8).Tables(0)
                    End If

                    Dim Renglon As String = "0"
                    For j = 0 To tablaProd.Rows.Count - 1
                        ' Takes the line number from consec/100 as two digits; for example, consec
                        ' 300 gives 3, which is shown as "03".
                        If CInt(tablaProd.Rows(j).Item(10)) < 10 Then
                            Renglon = "0" & CInt(tablaProd.Rows(j).Item(10))
                        Else
                            Renglon = tablaProd.Rows(j).Item(10)
                        End If

                        Dim sFolioCeros As String = ICLSLlenaControl.agregaCerosF((sFolio), 11)
                        ' Takes the product id from column 3. Assigning the trimmed text to an
                        ' Integer uses implicit conversion, which throws for non-numeric text and
                        ' sends control to the Catch.
                        Dim IIdProd As Integer = tablaProd.Rows(j).Item(3).ToString.Trim
                        ' Values are added by position, so their order must match the grdPartidas
                        ' column order: order key, code, name, units, production date, product id,
                        ' movement id, IIdProd, document id, observations, unit id, and an empty
                        ' last cell.
                        Me.grdPartidas.Rows.Add(CStr(sFolioCeros & etiquetaEmpresa & Renglon), tablaProd.Rows(j).Item(0).ToString.Trim, tablaProd.Rows(j).Item(1).ToString.Trim _
                    , tablaProd.Rows(j).Item(2).ToString.Trim, tablaProd.Rows(j).Item(8).ToString.Trim, tablaProd.Rows(j).Item(3).ToString.Trim, tablaProd.Rows(j).Item(4).ToString.Trim _
                    , IIdProd, tablaProd.Rows(j).Item(5).ToString.Trim, tablaProd.Rows(j).Item(9).ToString.Trim _
                    , tablaProd.Rows(j).Item(6).ToString.Trim, Nothing)
                    Next

                    ' This count filters on cfolio only, not on type or series. Log entries, with
                    ' 102 as the fourth argument, are written only when exactly one seguimiento
                    ' row exists for that folio number, again for each i from 0 through RowCount.
                    Dim sPartidas As Integer = ICLSDevuelveDts.DevuelveValor("COUNT (cfolio)", "seguimiento", "where cfolio=" & sFolio, "S")
                    If sPartidas = 1 Then

                        For i = 0 To grdPartidas.RowCount Step 1
                            IClsManttoTablas.mtoSeguimientoLog(sFolio, 0, 0, 102, "", ".F.", ".F.", sTipoDocto, sSerie, i)
                        Next

                    End If

                Else
                    Dim tablaProd As DataTable
                    ' There is no seguimiento join on this path, so every movement of the OP
                    ' document with this folio is listed whatever its tracking state.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,unidades,cidprodu01,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN mgw10005 ON transacciomovi.idprod=mgw10005.cidprodu01", "WHERE folio=" & sFolio & " AND concep='OP' and serie='" & Replace(sSerieC, "'", "''") & "'", 4).Tables(0)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,cnombreproducto,unidades,CIDPRODUCTO,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN admProductos ON transacciomovi.idprod=admProductos.CIDPRODUCTO", "WHERE folio=" & sFolio & " AND concep='OP' and serie='" & Replace(sSerieC, "'", "''") & "'", 0).Tables(0)
                    Else
                        tablaProd = ICLSDevuelveDts.DevuelveDTS("ProductKey,ProductName,unidades,ProductID,idmovi,transacciodocto.iddocto,idunidad,costo,fechaprod", "transacciodocto INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto INNER JOIN orgProduct ON transacciomovi.idprod=orgProduct.ProductID", "WHERE folio=" & sFolio & " AND concep='OP' and ProductTypeID<>4", 8).Tables(0)
                    End If
                    Dim sFolioCeros As String
                    Dim IIdProd As Integer
                    Dim Renglon2 As String = "0"

                    For j = 0 To tablaProd.Rows.Count - 1
                        ' Position-based numbering: j 0 gives "01", and j 9 gives "10".
                        If j < 9 Then
                            Renglon2 = "0" & j + 1
                        Else
                            Renglon2 = j + 1
                        End If
                        sFolioCeros = ICLSLlenaControl.agregaCerosF((sFolio), 11)
                        IIdProd = tablaProd.Rows(j).Item(2).ToString.Trim
                        ' Same positional layout as the tracked path, but the observations cell
                        ' gets an empty string because these queries don't select OBSERVMOV.
                        Me.grdPartidas.Rows.Add(CStr(sFolioCeros & etiquetaEmpresa & Renglon2), tablaProd.Rows(j).Item(0).ToString.Trim, tablaProd.Rows(j).Item(1).ToString.Trim _
                    , tablaProd.Rows(j).Item(2).ToString.Trim, tablaProd.Rows(j).Item(8).ToString.Trim, tablaProd.Rows(j).Item(3).ToString.Trim, tablaProd.Rows(j).Item(4).ToString.Trim _
                    , IIdProd, tablaProd.Rows(j).Item(5).ToString.Trim, "" _
                    , tablaProd.Rows(j).Item(6).ToString.Trim, Nothing)
                    Next

                    ' Same level-2 out-of-area warning, shown after the untracked lines are in the
                    ' grid.
                    ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 2)
                End If

            End If


        Catch ex As Exception
            ' Any exception ends up here and is only shown in a message box. One example is Mid
            ' receiving a negative length when the folio text has no "-". Rows already added to
            ' grdPartidas stay in place.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
