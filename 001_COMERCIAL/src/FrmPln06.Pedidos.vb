' Drives the production-order entry form. On load it blanks the shared query fields and reads the
' decimal places for quantities, prices and exchange rates from the parameter table of whichever
' system sTipoSistema names. It then takes the next folio and prepares the order grid and the
' shift combo. After that, grid events do the work: a code edit calls obtenerPrd, and a quantity
' edit adds every product that shares the row's mold and recomputes the total through totalProd. A
' warehouse edit is checked against the warehouse table. Dirty cells are committed at once, and
' each editing control gets the Valid key filter.
Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

    Private Sub FrmPln06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Tip As ToolTip

        Try
            ' The shared OdbConnection query fields are blanked before this form issues any
            ' lookup.
            OdbConnection.GCampo1 = ""
            OdbConnection.GCampo2 = ""
            OdbConnection.GCampo3 = ""
            OdbConnection.Gtabla = ""
            OdbConnection.GCondicion = ""

            IClsConfiguraControl.InicializaForm(Me, "Elaboración de la Orden de Producción")
            Me.BackColor = System.Drawing.SystemColors.Control

            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", MIEnvidame)

            'CÓDIGOS PARA EL CONTROL DE DECIMALES
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Each setting is read as text and trimmed. decCantidad later serves as the digit
                ' count for every FormatNumber call on quantities and totals.
                decCantidad = iClsDevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim
                decPrecio = iClsDevuelveDts.DevuelveValor("Cdecimal02", "mgw10000", "", "S").Trim
                decTipoCa = iClsDevuelveDts.DevuelveValor("Cdecimal04", "mgw10000", "", "S").Trim
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                decCantidad = iClsDevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S").Trim
                decPrecio = iClsDevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", "admParametros", "", "S").Trim
                decTipoCa = iClsDevuelveDts.DevuelveValor("CDECIMALESTIPOSCAMBIO", "admParametros", "", "S").Trim
            Else
                ' For any other system type, all three settings are read from engParameter with
                ' the same key, so they end up with the same digit count.
                decCantidad = iClsDevuelveDts.DevuelveValor("Value", "engParameter", "where [Key] = 'DocSalesUnitPriceDecimals'", "S").Trim
                decPrecio = iClsDevuelveDts.DevuelveValor("Value", "engParameter", "where [Key] = 'DocSalesUnitPriceDecimals'", "S").Trim
                decTipoCa = iClsDevuelveDts.DevuelveValor("Value", "engParameter", "where [Key] = 'DocSalesUnitPriceDecimals'", "S").Trim
            End If


            textGrid = ""
            ultimaCol = 6

            ' The folio is later parsed as a Long with the invariant culture in CellClick, so this
            ' must yield integer text or that handler reports a parse error.
            txtFolio.Text = dSiguienteFolio()

            clienteStock()

            DgvPedidos.Rows.Add()

            ' The arguments follow the order CellClick uses, column first and then row.
            ubicarCelda(0, 1)

            sOperacion = "ALTA"

            lblEstado.Text = ""

            Tip = New ToolTip
            With Tip
                .IsBalloon = True
                .ToolTipIcon = ToolTipIcon.Info
                .ToolTipTitle = "LORLEREL i® Producción"
                ' Setting InitialDelay after AutomaticDelay overrides the initial delay that
                ' AutomaticDelay derived, leaving 100 ms.
                .AutomaticDelay = 50
                .InitialDelay = 100
                .SetToolTip(btnDivProd, "División por capacidad..." & vbCr & "Secciona un producto en diferentes partidas")
            End With

            ' The shift table is loaded whether or not planning is enabled. CBool must be able to
            ' convert the validar value of the ident 44 row; otherwise the exception ends the load
            ' in the Catch.
            tablaTurnos = iClsDevuelveDts.DevuelveDTS("nombregrup,diacomplet", "tblturnos", "").Tables(0)
            tienePlaneacion = CBool(iClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident = 44", "S"))

            If tienePlaneacion = True Then
                comboTurnos.Items.Clear()
                Label11.Visible = True
                comboTurnos.Visible = True

                If tablaTurnos Is DBNull.Value Then
                    MessageBox.Show("Favor de configurar las jornadas productivas, ya que sirven para calcular los dias de lead time en tus ordenes de producción")
                    Return
                End If

                ' Only the first column, nombregrup, fills the combo, in table order, so index 0
                ' is the first shift returned.
                For i = 0 To tablaTurnos.Rows.Count - 1
                    comboTurnos.Items.Add(tablaTurnos.Rows(i).Item(0).ToString)
                Next

                If comboTurnos.Items.Count > 0 Then
                    comboTurnos.SelectedIndex = 0
                ElseIf comboTurnos.Items.Count = 0 Then
                    MsgBox("Debe crear jornadas productivas para poder calcular la fecha de producción", MsgBoxStyle.Information)
                End If
            Else
                Label11.Visible = False
                comboTurnos.Visible = False

                comboTurnos.Items.Clear()
            End If
        Catch ex As Exception
            ' A failure at any step shows its message, and none of the later setup steps run.
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub DgvPedidos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellClick
        Try
            ' Header clicks have RowIndex -1 and are ignored.
            If e.RowIndex < 0 Then Return
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", MIApunta)

            ' These form-level fields keep the last clicked cell.
            columna = e.ColumnIndex
            renglon = e.RowIndex

            ubicarCelda(e.ColumnIndex, e.RowIndex)

            If DgvPedidos.Item(3, DgvPedidos.CurrentRow.Index).Value <> "" Then
                ' A folio text that is not a plain integer throws here and is reported by the
                ' Catch.
                Dim folio As Long = Long.Parse(txtFolio.Text.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)
                ' The status clave comes from seguimiento joined to its concept on estado,
                ' filtered by folio, type OP and partida. Partida is the grid row index plus one,
                ' so the third row (index 2) is partida 3.
                lblEstado.Text = iClsDevuelveDts.DevuelveValor("clave", "tblconceptostk INNER JOIN seguimiento ON tblconceptostk.ident=seguimiento.estado", "WHERE cfolio=" & folio.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND tipodoc='OP' and partida=" & DgvPedidos.CurrentRow.Index + 1, "S").Trim
            Else
                lblEstado.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvPedidos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellEndEdit

        Try
            ' columna is taken from this event, so the branch follows the column just edited.
            columna = e.ColumnIndex
            If columna = 1 Then
                obtenerPrd()
            ElseIf columna = Ccantidad.Index Then
                Dim ar As Double = 0
                textGrid = ""

                Dim DtOrdenProduccion As DataTable

                ' An empty quantity first becomes zero with decCantidad decimals so the reformat
                ' below has a number to work on.
                If DgvPedidos.Item(Ccantidad.Index, DgvPedidos.CurrentRow.Index).Value = "" Then
                    DgvPedidos.Item(Ccantidad.Index, DgvPedidos.CurrentRow.Index).Value = FormatNumber("0", decCantidad, TriState.True, TriState.True, TriState.False)
                End If

                ' The reformat drops the forced leading zero, wraps negatives in parentheses and
                ' groups thousands. With decCantidad 2, 0.5 becomes ".50" and 1234.5 becomes
                ' "1,234.50" under a comma-grouping culture.
                DgvPedidos.Item(Ccantidad.Index, DgvPedidos.CurrentRow.Index).Value = FormatNumber(DgvPedidos.Item(Ccantidad.Index, DgvPedidos.CurrentRow.Index).Value, decCantidad, TriState.False, TriState.True, TriState.True)

                Dim IdMolde As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The mold is the integrator mold linked to the edited row's product code.
                    ' Quotes in the code are doubled to fit the SQL literal.
                    IdMolde = iClsDevuelveDts.DevuelveValor("id_molde", "mgw10005 P inner join moldes_maquina MM on P.CIDPRODU01=MM.idprodu01 inner join moldes M on MM.cve_molde=M.id_molde", "where M.integrador=1 and P.CCODIGOP01='" & Replace(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value & "", "'", "''") & "'", "S").Trim
                    DtOrdenProduccion = iClsDevuelveDts.DevuelveDTS("Ccodigop01,Cnombrep01,Cnombreu01,Cprecio1,Cidprodu01", "mgw10005 P inner join moldeintegrador MI on (P.CIDPRODU01=MI.idprodu01) inner join mgw10026 UM on P.CIDUNIDA01=UM.CIDUNIDAD", "where id_molde=" & IdMolde, 0).Tables(0)
                Else
                    ' This branch serves every non-first system type, unlike the warehouse check
                    ' below, which has three branches.
                    IdMolde = iClsDevuelveDts.DevuelveValor("id_molde", "admProductos P inner join moldes_maquina MM on P.CIDPRODUCTO=MM.idprodu01 inner join moldes M on MM.cve_molde=M.id_molde", "where M.integrador=1 and P.CCODIGOPRODUCTO='" & Replace(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value & "", "'", "''") & "'", "S").Trim
                    DtOrdenProduccion = iClsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,CNOMBREUNIDAD,CPRECIO1,CIDPRODUCTO", "admProductos P inner join moldeintegrador MI on (P.CIDPRODUCTO=MI.idprodu01) inner join admUnidadesMedidaPeso UM on P.CIDUNIDADBASE=UM.CIDUNIDAD", "where id_molde=" & IdMolde, 7).Tables(0)
                End If

                ' Without mold products, the edit only reformats the quantity and recomputes the
                ' total.
                If DtOrdenProduccion.Rows.Count > 0 Then
                    Dim Tipo As Byte = 0
                    Dim renglonN As Integer = DgvPedidos.CurrentRow.Index
                    ' Warehouse and quantity are captured before any rows are added, so every
                    ' appended row copies the edited row's values.
                    Dim Almacen As String = DgvPedidos.Item(Calmacen.Index, renglonN).Value
                    Dim Cantidad As String = DgvPedidos.Item(Ccantidad.Index, renglonN).Value

                    Dim I As Integer
                    Dim C As Integer

                    ' Each product sharing the mold gets one step. A code already in the grid has
                    ' its quantity overwritten on the row where it was found; a new code is appended
                    ' with the edited row's warehouse and quantity.
                    For I = 0 To DtOrdenProduccion.Rows.Count - 1
                        Tipo = 0

                        ' Every grid row is scanned for a repeated code; empty cells compare as
                        ' empty text.
                        For C = 0 To DgvPedidos.RowCount - 1
                            If DtOrdenProduccion(I)(0).ToString.Trim = Convert.ToString(DgvPedidos.Item(Ccodigo.Index, C).Value).Trim Then
                                Tipo = 1
                                Exit For
                            End If
                        Next

                        If Tipo = 1 Then
                            ' C still points at the matching row, because Exit For leaves the loop
                            ' variable there.
                            DgvPedidos.Item(Ccantidad.Index, C).Value = Cantidad
                        Else
                            ' Values are positional: code, name, warehouse, quantity, product id.
                            ' The unit (column 2) and price (column 3) from the query are not
                            ' placed in the grid.
                            DgvPedidos.Rows.Add(DtOrdenProduccion(I)(0), DtOrdenProduccion(I)(1), Almacen, Cantidad, DtOrdenProduccion(I)(4))
                        End If
                    Next

                    ' Tipo holds only the last product's outcome. With products A already in the
                    ' grid and B new, B is appended and a blank row follows. If B were already
                    ' present, no blank row is added.
                    If Tipo = 0 Then
                        DgvPedidos.Rows.Add()
                    End If
                End If

                ' The total is recomputed after every quantity edit, whether or not rows were
                ' added.
                totalProd()
            ElseIf columna = Calmacen.Index Then
                Dim iClaveAl As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    iClaveAl = iClsDevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10003", "WHERE Ccodigoa01='" & Replace(DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value & "", "'", "''") & "'", "S")
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    iClaveAl = iClsDevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & Replace(DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value & "", "'", "''") & "'", "S")
                Else
                    ' This branch also restricts the warehouse to the current company,
                    ' OdbConnection.iIdEmpresa.
                    iClaveAl = iClsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "WHERE OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " and DepotID='" & Replace(DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value & "", "'", "''") & "'", "S")
                End If

                ' The text "NULL" is treated as not found. The user is told and the cell is
                ' cleared, so an unknown code never stays in the row.
                If iClaveAl = "NULL" Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de almacén no existe!!!", 11)
                    DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = ""
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click
        Try
            desplegarVentana(Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the quantity column, addressed by name, across all rows and shows the result with
    ''' decCantidad decimals.
    ''' </summary>
    Private Sub totalProd()
        Dim arProd As Double
        Dim i As Integer
        ' Same row range as the mold expansion: every grid row counts toward the total.
        For i = 0 To DgvPedidos.RowCount - 1
            ' CDbl parses the formatted text under the current culture, so grouped or
            ' parenthesised values convert back. A failure propagates to the calling handler's
            ' Catch.
            arProd = arProd + CDbl(DgvPedidos.Item("Ccantidad", i).Value)
        Next
        ' Formatting happens after the loop, so the shown total covers every counted row.
        txtTotalProd.Text = FormatNumber(arProd, decCantidad, TriState.True, TriState.False, TriState.False)
    End Sub

    Private Sub DgvPedidos_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles DgvPedidos.CellValuePushed
    End Sub

    Private Sub DgvPedidos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvPedidos.CurrentCellDirtyStateChanged
        If DgvPedidos.IsCurrentCellDirty = True Then
            ' Committing on every change makes the typed value reach the cell at once instead of
            ' only when the cell is left.
            DgvPedidos.CommitEdit(DataGridViewDataErrorContexts.Commit)

        Else

        End If

    End Sub

    Private Sub DgvPedidos_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvPedidos.EditingControlShowing
        ' Editing controls can be reused between cells, so removing before adding keeps exactly
        ' one Valid handler attached. Removing one that is not attached does nothing.
        RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
        AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
    End Sub

    Private Sub DgvPedidos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvPedidos.KeyPress
    End Sub
End Class
End Namespace
