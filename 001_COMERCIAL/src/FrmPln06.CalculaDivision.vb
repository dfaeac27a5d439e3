' Loads, creates and splits "OP" orders on this form. Typing a folio and leaving the field loads
' the order's header and product lines, using one of three database schemas chosen by
' OdbConnection.sTipoSistema, and sets sOperacion to "MODIFICACION". The new-order button resets
' the form and sets sOperacion to "ALTA". Splitting works only on an order with a single product
' line: btnDivProd_Click opens pnlDivCap with that line's quantity, btnAcepDiv_Click fills
' dgvDivPart with the computed parts, and tsbCanDiv_Click closes the panel. EstadoGrp(False) and
' EstadoGrp(True) bracket the time the panel is open.
Imports System.Xml.XPath
Imports Microsoft.Office.Interop
Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

#Region "TOOL STRIP"

    Private Sub modificacion()
    End Sub

    ''' <summary>
    ''' Clears the status message once the message picture loses focus, so a shown message lasts
    ''' only until the user moves on.
    ''' </summary>
    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus

        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
    End Sub

    Private Sub TsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNuevo.Click

        Try
            ' sOperacion is set before the reset so any code that reads it during nuevo already
            ' sees the new-order mode.
            sOperacion = "ALTA"
            nuevo()
            columna = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new order. It takes the next folio from dSiguienteFolio and leaves
    ''' exactly one empty grid row with the cursor in its first cell for product entry.
    ''' </summary>
    Private Sub nuevo()
        Try
            DgvPedidos.Rows.Clear()
            txtTotalProd.Text = ""
            Txtserie.Text = ""
            txtFolio.Text = dSiguienteFolio()
            txtObservOp.Text = ""
            clienteStock()
            lblEstado.Text = ""
            DgvPedidos.Rows.Add()
            ubicarCelda(0, 0)
            Txtserie.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 if an OP document with this folio and serie already exists, otherwise 0.
    ''' DevuelveValor is read as returning the text "NULL" when nothing matches. Single quotes in
    ''' the serie are doubled so they stay inside the SQL literal.
    ''' </summary>
    Private Function bBuscaFolio() As Byte
        bBuscaFolio = 0
        Dim bSi As Boolean
        bSi = iClsDevuelveDts.DevuelveValor("folio", "transacciodocto", "WHERE concep='OP' AND folio=" & Val(txtFolio.Text) & " and serie='" & Txtserie.Text.Replace("'", "''") & "'", "S").Trim <> "NULL"
        If bSi Then bBuscaFolio = 1

    End Function

    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        ICLSLlenaControl.numeros(e, txtFolio, True, 32)
    End Sub

#End Region

    Private Sub bttnCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCodigo.Click

    End Sub

    Private Sub lblEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEstado.Click

    End Sub

    Private Sub DgvPedidos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the split panel only when the order holds exactly one product line with a quantity.
    ''' The grid always keeps a trailing empty row for entry.
    ''' </summary>
    Private Sub btnDivProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDivProd.Click

        Try

            ' When the grid has a single row, a blank row is added so that Item(0, 1) below
            ' exists. If that single row has no product, there is nothing to split.
            If DgvPedidos.RowCount = 1 Then

                If DgvPedidos.Item(0, 0).Value = "" Then Exit Sub

                DgvPedidos.Rows.Add()

            End If

            DgvPedidos.PerformLayout()

            ' Fewer than 3 rows with an empty second row means one product plus the trailing blank
            ' row. Any second product falls to the error message.
            If DgvPedidos.RowCount < 3 And DgvPedidos.Item(0, 1).Value = "" Then

                If DgvPedidos.Item(Ccantidad.Index, 0).Value <> "" Then

                    ubicaPanel(pnlDivCap)

                    pnlDivCap.Visible = True

                    EstadoGrp(False)


                    ' The part field starts at "1", and both split modes are unchecked, so
                    ' btnAcepDiv_Click falls to the divide-by-count branch until the piece mode is
                    ' chosen.
                    txtDivPart.Text = "1"

                    txtDivPart.Focus()

                    dgvDivPart.Rows.Clear()

                    rdbDivOrd.Checked = False

                    rdbPzaOrd.Checked = False

                    txtDivCant.Text = DgvPedidos.Item(Ccantidad.Index, 0).Value

                Else

                    MsgBox("No existe cantidad en la partida que intenta seccionar", vbOKOnly)

                End If

            Else

                MsgBox("Solo se puede dividir un solo producto por pedido", vbCritical + vbOKOnly)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads an existing OP order by folio into the header fields and product grid. The three
    ''' queries differ only in schema but return the same 14 columns in the same order: 0 date, 1
    ''' client code, 2 name, 3 RFC, 4 product code, 5 product name, 6 warehouse, 7 units, 8 unit
    ''' name, 9 movement id, 10 serie, 11 document note, 12 line note, 13 sample flag. The code
    ''' below reads these columns by position.
    ''' </summary>
    Private Sub despliegaOrden(ByRef folio As Integer)

        Try

            Dim dts2 As DataTable

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dts2 = iClsDevuelveDts.DevuelveDTS("fecha,codcteprov,Crazonso01,crfc,codprod,cnombrep01,ccodigoa01,unidades,cnombreu01,idmovi,serie,observdoc,observmov,muestra",
                                                   "transacciodocto INNER JOIN mgw10002 ON transacciodocto.codcteprov = mgw10002.ccodigoc01 " _
                                                   & "INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto " _
                                                   & "INNER JOIN mgw10005 ON transacciomovi.codprod=mgw10005.ccodigop01 " _
                                                   & "INNER JOIN mgw10003 ON transacciomovi.idalm=mgw10003.cidalmacen " _
                                                   & "INNER JOIN mgw10026 ON transacciomovi.idunidad=mgw10026.cidunidad",
                                                   "WHERE concep='OP' AND folio=" & folio & " and serie='" & Txtserie.Text.Replace("'", "''") & "' order by consec").Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dts2 = iClsDevuelveDts.DevuelveDTS("fecha,codcteprov,CRAZONSOCIAL,crfc,codprod,CNOMBREPRODUCTO,CCODIGOALMACEN,unidades,CNOMBREUNIDAD,idmovi,serie,observdoc,observmov,muestra",
                                                   "transacciodocto INNER JOIN admClientes ON transacciodocto.codcteprov = admClientes.CCODIGOCLIENTE " _
                                                  & "INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto " _
                                                  & "INNER JOIN admProductos ON transacciomovi.codprod=admProductos.CCODIGOPRODUCTO " _
                                                  & "INNER JOIN admAlmacenes ON transacciomovi.idalm=admAlmacenes.cidalmacen " _
                                                  & "INNER JOIN admUnidadesMedidaPeso ON transacciomovi.idunidad=admUnidadesMedidaPeso.cidunidad",
                                                  "WHERE concep='OP' AND folio=" & folio & " and serie='" & Txtserie.Text.Replace("'", "''") & "' order by consec").Tables(0)
            Else
                ' This schema variant filters by folio only, not serie, and leaves out products
                ' whose ProductTypeID is 4.
                dts2 = iClsDevuelveDts.DevuelveDTS("fecha,codcteprov,OfficialName,IdentificationValue,codprod,ProductName,DepotID,unidades,Unit,idmovi,serie,observdoc,observmov,muestra",
                                                   "transacciodocto INNER JOIN orgBusinessEntity ON transacciodocto.codcteprov = orgBusinessEntity.BusinessEntityKey " _
                                                  & "INNER JOIN transacciomovi ON transacciodocto.iddocto=transacciomovi.iddocto " _
                                                  & "INNER JOIN orgProduct ON transacciomovi.codprod=orgProduct.ProductKey " _
                                                  & "INNER JOIN orgDepot ON transacciomovi.idalm=orgDepot.DepotID " _
                                                  & "inner join orgIdentificationKey on orgBusinessEntity.BusinessEntityID=orgIdentificationKey.BusinessEntityID",
                                                  "WHERE concep='OP' AND folio=" & folio & " and ProductTypeID<>4", 0).Tables(0)
            End If

            If dts2.Rows.Count > 0 Then
                Me.dtpFechaPed.Value = CDate(dts2(0).Item(0))
                Me.TxtCodigo.Text = dts2(0).Item(1).ToString.Trim
                Me.TxtNombre.Text = dts2(0).Item(2).ToString.Trim
                Me.TxtRfc.Text = dts2(0).Item(3).ToString.Trim
                Me.Txtserie.Text = dts2(0).Item(10).ToString.Trim
                Me.txtObservOp.Text = dts2(0).Item(11).ToString.Trim
                Me.chkMuestra.Checked = dts2(0).Item(13).ToString.Trim
                Me.DgvPedidos.Rows.Clear()
                btnGrid.Visible = True

                For Each dr As DataRow In dts2.Rows

                    ' The two empty strings fill the grid columns between the unit name and the
                    ' movement id.
                    Me.DgvPedidos.Rows.Add(dr.Item(4).ToString.Trim, dr.Item(5).ToString.Trim, dr.Item(6).ToString.Trim, dr.Item(7).ToString.Trim,
                                           dr.Item(8).ToString.Trim, "", "", dr.Item(9).ToString.Trim, dr.Item(12).ToString.Trim)

                Next

                totalProd()

                ' A trailing empty row is kept so the user can append products, the same layout
                ' nuevo and btnDivProd_Click expect.
                DgvPedidos.Rows.Add()

                sOperacion = "MODIFICACION"

                lblEstado.Text = iClsDevuelveDts.DevuelveValor("clave", "tblconceptostk INNER JOIN seguimiento ON tblconceptostk.ident=seguimiento.estado", "WHERE cfolio=" & txtFolio.Text & " AND tipodoc='OP' and partida=1", "S").Trim
                Dim estado As String
                estado = iClsDevuelveDts.DevuelveValor("estado", "seguimiento", "WHERE cfolio=" & txtFolio.Text & " AND tipodoc='OP' and partida=1", "S").Trim

                ' Splitting is allowed only while the tracking state is below 8.
                If CInt(estado) < 8 Then
                    btnDivProd.Enabled = True
                Else
                    btnDivProd.Enabled = False
                End If

            Else

                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El folio solicitado no se encuentra...")

                Me.txtObservOp.Focus()

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loading happens whenever the folio field loses focus with non-blank text. This replaces
    ''' whatever is on the form.
    ''' </summary>
    Private Sub txtFolio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolio.LostFocus

        If txtFolio.Text.Trim = "" Then Exit Sub

        despliegaOrden(CInt(txtFolio.Text))

    End Sub

    ''' <summary>
    ''' Splits the quantity in txtDivCant into dgvDivPart rows named "Partida 01", "Partida 02" and
    ''' so on. In piece mode, txtDivPart is the size of each part. In the other mode, it is the
    ''' number of parts.
    ''' </summary>
    Private Sub btnAcepDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcepDiv.Click

        Try

            dgvDivPart.Rows.Clear()

            Dim partidas As String()
            Dim cantidad As Double
            Dim decimales As Double
            Dim calculoDivision As Integer
            Dim difrnc As Integer
            Dim partCiclo As Integer
            Dim nombrePart As String
            Dim decimalCalculado As Double

            If txtDivPart.Text = "0" OrElse txtDivPart.Text = "" OrElse txtDivPart.Text = 0 Then

                MsgBox("Por favor introduce un valor diferente de 0")

                Exit Sub

            End If

            ' The quantity is split at the decimal point. cantidad takes the integer part,
            ' decimales takes the digits after the point as a number, and decimalCalculado takes
            ' how many digits there are. So "10.50" gives 10, 50 and 2.
            partidas = txtDivCant.Text.Split(".")

            cantidad = partidas(0)

            decimales = partidas(1)

            calculoDivision = 0

            difrnc = 0

            partCiclo = 0

            nombrePart = ""

            decimalCalculado = partidas(1).Length

            ' Piece mode: one row per full piece, plus one remainder row. Example: 10.50 with size
            ' 3 gives difrnc = Fix(3.5) = 3 rows of 3. Then ultimaDivision = 10 - 9 + 50 * 0.01 =
            ' 1.5, which becomes "Partida 04".
            If rdbPzaOrd.Checked = True Then

                calculoDivision = cantidad Mod txtDivPart.Text

                difrnc = Fix(txtDivCant.Text / txtDivPart.Text)

                Dim part01 As Integer = difrnc - 1

                partCiclo = 0

                Do While partCiclo <= part01

                    ' The name is zero-padded up to the ninth part, giving "Partida 09", then
                    ' "Partida 10". In VB, + binds tighter than &, so partCiclo + 1 is computed
                    ' first.
                    If partCiclo < 9 Then

                        nombrePart = "Partida " & "0" & partCiclo + 1

                    Else

                        nombrePart = "Partida " & partCiclo + 1

                    End If

                    dgvDivPart.Rows.Add(nombrePart, FormatNumber(txtDivPart.Text, OdbConnection.iDecimalesUnidades))

                    partCiclo += 1

                Loop

                ' Adds the leftover integer units to the fractional part rebuilt from the split
                ' digits. For 9.00 with size 3, the result is 9 - 9 + 0 = 0, so no remainder row
                ' is added.
                Dim ultimaDivision As Double = cantidad - (CDbl(txtDivPart.Text) * partCiclo) + (decimales * (0.1 ^ decimalCalculado))

                If calculoDivision > 0 Then

                    If partCiclo < 9 Then

                        nombrePart = "Partida " & "0" & partCiclo + 1

                    Else

                        nombrePart = "Partida " & partCiclo + 1

                    End If

                    dgvDivPart.Rows.Add(nombrePart, FormatNumber(ultimaDivision, OdbConnection.iDecimalesUnidades))

                ElseIf Math.Round(ultimaDivision, 4) <> 0 Then

                    If partCiclo < 9 Then

                        nombrePart = "Partida " & "0" & partCiclo + 1

                    Else

                        nombrePart = "Partida " & partCiclo + 1

                    End If

                    dgvDivPart.Rows.Add(nombrePart, FormatNumber(ultimaDivision, OdbConnection.iDecimalesUnidades))

                End If

            Else

                ' Count mode: each part gets total / count. The last part takes what is left, so
                ' the parts add up to the total.
                Dim cantUni As Double = txtDivCant.Text / txtDivPart.Text

                calculoDivision = cantidad Mod txtDivPart.Text

                difrnc = Fix(txtDivCant.Text / txtDivPart.Text)

                Dim part01 As Integer = CInt(txtDivPart.Text) - 1

                partCiclo = 0

                Do While partCiclo <= part01

                    If partCiclo < 9 Then

                        nombrePart = "Partida " & "0" & partCiclo + 1

                    Else

                        nombrePart = "Partida " & partCiclo + 1

                    End If

                    If partCiclo = CInt(txtDivPart.Text) - 1 Then

                        Dim porDividir As Double = txtDivCant.Text - (cantUni * partCiclo)

                        ' For 10 split in 3, cantUni is 3.3333…, and the last part's 10 - 6.6667
                        ' matches it at 4 decimals, so the same cantUni is shown. Otherwise the
                        ' exact leftover is shown.
                        If Math.Round(porDividir, 4) = Math.Round(cantUni, 4) Then

                            dgvDivPart.Rows.Add(nombrePart, FormatNumber(cantUni, OdbConnection.iDecimalesUnidades))

                        Else

                            dgvDivPart.Rows.Add(nombrePart, FormatNumber(porDividir, OdbConnection.iDecimalesUnidades))

                        End If

                    Else

                        dgvDivPart.Rows.Add(nombrePart, FormatNumber(cantUni, OdbConnection.iDecimalesUnidades))

                    End If

                    partCiclo += 1

                Loop

            End If

            ' ToolStripButton9 is enabled only when the split produced at least one part row.
            If dgvDivPart.RowCount > 0 Then

                ToolStripButton9.Enabled = True

            Else

                ToolStripButton9.Enabled = False

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Closes the split panel and restores the controls that btnDivProd_Click disabled. dgvDivPart
    ''' keeps its rows until the next split or reopening.
    ''' </summary>
    Private Sub tsbCanDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCanDiv.Click

        pnlDivCap.Visible = False

        EstadoGrp(True)

    End Sub

End Class
End Namespace
