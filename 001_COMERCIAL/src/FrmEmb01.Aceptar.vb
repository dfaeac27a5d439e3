' Saves a shipment document with its lines and holds the shipment form's helper routines.
' tstaceptar_Click writes the doc_embarque header, as an INSERT or an UPDATE depending on
' operacion. It then inserts one Mov_embarque row per grid line, flags any linked partial
' deliveries and subtracts the shipped quantity from acumuladolotestk. acumuladoProd and
' checaExistenciasGrid add up dgvEmbarques quantities against the current detail row or a lot
' grid. The SQL text is built by concatenation, and date literals take a different syntax when
' sTipoSistema is "AdminPAQ".
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.Odbc

Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every dgvEmbarques row and picks the match by column 1. When it holds a product,
    ''' "dcodproMat" of the current DgvDetalle row is compared with "proddser" and column 10 is
    ''' added. When it is empty, "dcodproDev" is compared with "pro2" and "culn" is added.
    ''' DgvDetalle must have a current row, and an empty shipment grid returns 0.
    ''' </summary>
    Function acumuladoProd() As Double
        Dim total As Double
        Dim suma As Double = 0

        For renglon = 0 To dgvEmbarques.RowCount - 1
            Dim prod As String = dgvEmbarques.Item(1, renglon).Value
            If prod <> "" Then
                If DgvDetalle.Item("dcodproMat", DgvDetalle.CurrentRow.Index).Value = dgvEmbarques.Item("proddser", renglon).Value Then
                    suma += dgvEmbarques.Item(10, renglon).Value
                End If
            Else
                If DgvDetalle.Item("dcodproDev", DgvDetalle.CurrentRow.Index).Value = dgvEmbarques.Item("pro2", renglon).Value Then
                    suma += dgvEmbarques.Item("culn", renglon).Value
                End If

            End If
        Next
        total = suma
        Return total
    End Function

    ''' <summary>
    ''' For each lot row, adds column 10 of the shipment lines with the same lot (column 6),
    ''' warehouse (column 16) and product (column 1). When that sum is above 0, column 3 minus it
    ''' goes into column 4. For example, stock 100 with lines of 30 and 20 gives 50. Lots with no
    ''' matching line keep their column 4. An empty shipment grid exits before any lot row is
    ''' touched.
    ''' </summary>
    Private Sub checaExistenciasGrid(ByRef gridLote As DataGridView, ByRef sCodProd As String)
        Try
            Dim sLote As String
            Dim sCodAlm As String
            Dim dCantRstr As Double

            For x As Integer = 0 To gridLote.RowCount - 1
                sLote = gridLote.Item(1, x).Value
                sCodAlm = gridLote.Item(2, x).Value

                If dgvEmbarques.RowCount > 0 Then
                    ' Reset for each lot row so totals from one lot don't carry into the next.
                    dCantRstr = 0
                    For y As Integer = 0 To dgvEmbarques.RowCount - 1
                        If sLote = dgvEmbarques.Item(6, y).Value And sCodAlm = dgvEmbarques.Item(16, y).Value And sCodProd = dgvEmbarques.Item(1, y).Value Then
                            dCantRstr = dCantRstr + dgvEmbarques.Item(10, y).Value
                        End If
                    Next
                Else
                    Exit Sub
                End If

                If dCantRstr > 0 Then
                    gridLote.Item(4, x).Value = gridLote.Item(3, x).Value - dCantRstr
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvDetalle_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvDetalle.CellEnter

    End Sub

    ''' <summary>
    ''' The unit lookup runs first so that despliega sees the chosen unit.
    ''' </summary>
    Private Sub btnBusca_Click(sender As System.Object, e As System.EventArgs) Handles btnBusca.Click
        buscaUnidad()
        despliega()
    End Sub

    Private Sub buscaUnidad()
        Try
            ' These G fields are shared settings on OdbConnection that BuscaF3 uses. They must be
            ' set before the call, and the choice is then read back from FrmGen002_Busquedas.
            OdbConnection.GCampo1 = "RTRIM(LTRIM(str(Unidad)))"
            OdbConnection.GCampo2 = "Nombre"
            OdbConnection.GCampo3 = "Unidad"
            OdbConnection.Gtabla = "Cat_Unidades"
            OdbConnection.GCondicion = "WHERE Estado=1 AND "
            IClsConfiguraControl.BuscaF3(Me.TxtCodUni, 1, 5, Nothing)
            Me.TxtCodUni.Text = FrmGen002_Busquedas.GCodigo
            Me.txtNomUni.Text = FrmGen002_Busquedas.GDescripcion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces each cell value with its trimmed text, row by row and column by column.
    ''' </summary>
    Private Sub TrimDataGridView(ByRef miDataGrid As DataGridView)
        Dim rw As Integer
        Dim cl As Integer
        For rw = 0 To miDataGrid.Rows.Count - 1
            For cl = 0 To miDataGrid.Columns.Count - 1
                miDataGrid.Rows(rw).Cells(cl).Value = Trim(miDataGrid.Rows(rw).Cells(cl).Value)
            Next
        Next
    End Sub


    Private Sub tstaceptar_Click(sender As System.Object, e As System.EventArgs) Handles tstaceptar.Click
        Dim dfecha, Ter As Date
        dfecha = dtpEmbarques.Value
        Dim StrTer As String
        Dim fin As Integer
        ' Status 4 is the default for an update and becomes 2 when txtEstatus is "1". That case
        ' also requires txtPwd to equal claveAcceso. The INSERT always writes Estatus 0, so status
        ' only reaches the UPDATE.
        Dim status As Byte = 4

        Try
            If Me.txtEstatus.Text = "1" Then
                status = 2

                If txtPwd.Text <> claveAcceso Or txtPwd.Text = "" Then
                    MsgBox("La clave no es correcta", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

            ' Saving needs at least one shipment line, a unit name and an elaborator, otherwise
            ' the missing-data message is shown.
            If dgvEmbarques.RowCount > 0 And txtNomUni.Text <> "" And TxtElabora.Text <> "" Then
                If operacion = "nuevo" Then
                    ' AdminPAQ takes the {^yyyy-MM-dd} date literal, while the other branch passes
                    ' a quoted yyyyMMdd string.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion(
                           "INSERT INTO doc_embarque (Folio,Fecha,Unidad,Elaboro,Instruccio,Estatus)" +
                           "VALUES (" + txtFolio.Text + ",{^" + dfecha.ToString("yyyy-MM-dd") + "}," + Me.TxtCodUni.Text +
                           ",'" + Me.TxtElabora.Text.Replace("'", "''") + "','" + Me.txtInstruccion.Text.Replace("'", "''") + "',0" + ")")
                    Else
                        IClsManttoTablas.operacion(
                           "INSERT INTO doc_embarque (Folio,Fecha,Unidad,Elaboro,Instruccio,Estatus)" +
                           "VALUES (" + txtFolio.Text + ",'" + dfecha.ToString("yyyyMMdd") + "'," + Me.TxtCodUni.Text +
                           ",'" + Me.TxtElabora.Text.Replace("'", "''") + "','" + Me.txtInstruccion.Text.Replace("'", "''") + "',0" + ")")
                    End If

                    ' A new document inserts every grid line, starting at row 0.
                    fin = 0
                Else

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion(
                           "UPDATE doc_embarque SET Fecha = {^" + dfecha.ToString("yyyy-MM-dd") + "}," +
                           "Unidad = " + Me.TxtCodUni.Text + ",Elaboro='" + Me.TxtElabora.Text.Replace("'", "''") + "'," +
                           "Instruccio='" + Me.txtInstruccion.Text.Replace("'", "''") + "',Estatus=" + CStr(status) +
                           " WHERE Folio =" + txtFolio.Text)
                    Else
                        IClsManttoTablas.operacion(
                           "UPDATE doc_embarque SET Fecha = '" + dfecha.ToString("yyyyMMdd") + "'," +
                           "Unidad = " + Me.TxtCodUni.Text + ",Elaboro='" + Me.TxtElabora.Text.Replace("'", "''") + "'," +
                           "Instruccio='" + Me.txtInstruccion.Text.Replace("'", "''") + "',Estatus=" + CStr(status) +
                           " WHERE Folio =" + txtFolio.Text)
                    End If

                    ' When editing, the first totalReg rows are skipped, so only lines added after
                    ' loading are inserted and the earlier ones are not rewritten.
                    fin = totalReg
                End If

                For x As Integer = fin To dgvEmbarques.RowCount - 1
                    ' Column 4 holds the order date. When it is empty, the column gets {} under
                    ' AdminPAQ or NULL otherwise.
                    If dgvEmbarques.Rows(x).Cells(4).Value <> "" Then
                        Ter = dgvEmbarques.Rows(x).Cells(4).Value
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            StrTer = Ter.ToString("{^yyy-MM-dd}")
                        Else
                            StrTer = "'" + Ter.ToString("yyyyMMdd") + "'"
                        End If

                    Else
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            StrTer = "{}"
                        Else
                            StrTer = "NULL"
                        End If

                    End If

                    IClsManttoTablas.operacion(
                        "INSERT INTO Mov_embarque(folio,empresa,pedido,encabezado,idclien01,crazonso01,pedidocli,cidprodu01,cnombrep01,lote,op,cantidad,formaemp,piezasemp,observacio,movorigen,statusemb,tipoemb,Partida,Smaquila,Cfechae,Cidalmacen,Movfinal,Identpar) VALUES (" &
                        dgvEmbarques.Rows(x).Cells(16).Value & ",''," & dgvEmbarques.Rows(x).Cells(20).Value & ",''," & dgvEmbarques.Rows(x).Cells(1).Value & ",'" & Convert.ToString(dgvEmbarques.Rows(x).Cells(5).Value).Replace("'", "''") & "','" &
                        dgvEmbarques.Rows(x).Cells(27).Value & "'," & dgvEmbarques.Rows(x).Cells(2).Value & ",'" & dgvEmbarques.Rows(x).Cells(13).Value & "','" & dgvEmbarques.Rows(x).Cells(6).Value & "',''," & CDbl(dgvEmbarques.Rows(x).Cells(21).Value) & ",'" & dgvEmbarques.Rows(x).Cells(36).Value & "'," &
                        dgvEmbarques.Rows(x).Cells(12).Value & ",'" & dgvEmbarques.Rows(x).Cells(21).Value & "'," &
                        dgvEmbarques.Rows(x).Cells(28).Value & ",0," & dgvEmbarques.Rows(x).Cells(19).Value & ",'" & dgvEmbarques.Rows(x).Cells(9).Value & "'," &
                        dgvEmbarques.Rows(x).Cells(17).Value & "," & StrTer & "," & dgvEmbarques.Rows(x).Cells(18).Value & ",0," &
                        dgvEmbarques.Rows(x).Cells(39).Value & ")")
                    ' A nonzero column 43 means the line comes from a partial delivery. Its
                    ' log_entregas_parciales row (ident from column 39) is flagged Embarque = 1,
                    ' and its Cantidadr is reduced by column 35. For example, 100 minus 40 leaves
                    ' 60.
                    If dgvEmbarques.Rows(x).Cells(43).Value <> 0 Then
                        IClsManttoTablas.operacion("UPDATE log_entregas_parciales SET Embarque = 1 WHERE ident=" & dgvEmbarques.Rows(x).Cells(39).Value)
                        'Cantidadr vs resta
                        Dim cantLog As Double = IClsDevuelveDts.DevuelveValor("Cantidadr", "log_entregas_parciales", "WHERE ident=" & dgvEmbarques.Rows(x).Cells(39).Value, "S")
                        Dim restaDlt As Double = cantLog - dgvEmbarques.Rows(x).Cells(35).Value
                        IClsManttoTablas.operacion("UPDATE log_entregas_parciales set Cantidadr =" & restaDlt & "WHERE ident=" & dgvEmbarques.Rows(x).Cells(39).Value)

                    End If
                    'resta cantidades a la tabla de lotes prod
                    Dim cant As String = IClsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & dgvEmbarques.Rows(x).Cells(2).Value & "AND Lote='" & dgvEmbarques.Rows(x).Cells(6).Value & "' AND Cidalmacen=" & dgvEmbarques.Rows(x).Cells(14).Value, "S")
                    Dim cantActDec As Double
                    ' The text "NULL" from DevuelveValor counts as zero stock, so the new
                    ' Cunidades becomes negative by the shipped amount.
                    If cant <> "NULL" Then
                        cantActDec = CDbl(cant)
                    Else
                        cantActDec = 0
                    End If
                    Dim restaDml As Double = dgvEmbarques.Rows(x).Cells(10).Value
                    ' Stock left for that product, lot and warehouse. For example, 500 units less
                    ' a line of 120 gives 380.
                    Dim restaTot As Double = cantActDec - restaDml
                    IClsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades = " & CStr(restaTot) & " WHERE Cidprodu01=" & dgvEmbarques.Rows(x).Cells(2).Value & " AND Lote='" & dgvEmbarques.Rows(x).Cells(6).Value & "' AND Cidalmacen=" & dgvEmbarques.Rows(x).Cells(14).Value)

                Next

                ' After the save, the form is cleared, damefolio fetches the next folio and the
                ' toolbar is reset.
                IClsLlenaControl.Mensaje(Me.LblInfo, Me.picMsg, "El registro se guardo correctamente", 2)
                Me.picMsg.Focus()
                limpia()
                Me.Label22.Visible = False
                damefolio()
                ActivarDesactivar(0, 0, 0, 0, 0, 0, 0)
            Else
                IClsLlenaControl.Mensaje(Me.LblInfo, Me.picMsg, "Faltan datos obligatorios", 3)
                Me.picMsg.Focus()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to tstNuevo despite its name. It prepares a new document, disables every group box and
    ''' leaves only the toolbar buttons chosen by ActivarDesactivar enabled.
    ''' </summary>
    Private Sub tstcancelar_Click(sender As System.Object, e As System.EventArgs) Handles tstNuevo.Click
        Try
            nuevo()
            limpia()
            Me.DgvDetalle.Rows.Clear()

            IClsLlenaControl.Mensaje(Me.LblInfo, Me.picMsg, "", 0)
            Me.grb01.Enabled = 0
            Me.grb02.Enabled = 0
            Me.grb03.Enabled = 0
            Me.grb04.Enabled = 0
            Me.grb05.Enabled = 0
            Me.grb06.Enabled = 0
            ActivarDesactivar(1, 1, 0, 1, 1, 0, 0)
            Me.txtInstruccion.Enabled = 0
            Me.txtEstatus.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub


End Class
End Namespace
