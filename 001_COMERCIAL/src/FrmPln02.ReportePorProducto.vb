' Builds and shows two production reports for the order and product selected on the planning form.
' The selected row must pass three checks: the order selection succeeds, the grid row is selected,
' and the row is planned. Order, mold and machine values come from the selected combo-box items.
' Customer data is queried in the form that matches the active system type, and weights come from
' the product structure table. Both reports get their parameters from these values. Each report is
' shown inside a loop that retries while the shared OdbConnection.bErrorRep flag holds a given
' value.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is shown unless SelOrden() returns True, the grid's current row is selected, and its
    ''' ASIGNA_T cell is True. Only the last two failures produce a message.
    ''' </summary>
    Private Sub PorProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsmPorProducto.Click
        Try
            Dim sClienteRS, sDireccion, sOrdenProd, sFechaCliente, sFinicio, sFFinal As String
            Dim dCantidadEmp, dPesoU, dPesoC, dRango, dPersonal As Double
            Dim dNumCliente As Integer
            Dim iCavidades As Integer
            Dim iRow As Integer
            Dim sMolde, sMaquina As String
            Dim dCiclo As Double
            Dim dtsDevuelveDts, dtsDevuelveDts2 As DataTable
            Dim sLOTE As String
            Dim lote, sSerieDoc, ProdPadre As String
            Dim iProdH, iMolde As Integer

            sClienteRS = ""
            sDireccion = ""
            Dim sEmpresa As String = Trim(My.Forms.FrmPrincipal.PNomEmpresa)
            sSerieDoc = txtSerieDoc.Text.Trim()
            If SelOrden() Then
                If grdPartidas.CurrentRow.Selected Then

                    If grdPartidas.CurrentRow.Cells("ASIGNA_T").Value = False Then
                        MessageBox.Show("La Orden/Producto no esta planeada", "Atención", MessageBoxButtons.OK)
                    Else 'PLANEADO
                        ' ValueMember is switched before each SelectedValue read, so one selected
                        ' item yields several columns. Each switch must come right before its
                        ' read. sLOTE wraps the lot in asterisks, for example "L12" becomes
                        ' "*L12*", and both reports receive it as sOrdenProd.
                        cboOrdenP.ValueMember = "LOTE"
                        sLOTE = "*" & Trim(cboOrdenP.SelectedValue) & "*"
                        sOrdenProd = Trim(cboOrdenP.SelectedValue)

                        lote = Trim(cboOrdenP.SelectedValue)
                        If lote.Contains("_") Then
                            lote = lote.Substring(0, lote.IndexOf("_"))
                        End If

                        cboOrdenP.ValueMember = "CFECHAEX01"
                        sFechaCliente = cboOrdenP.SelectedValue
                        cboOrdenP.ValueMember = "ORDEN"
                        ' The ORDEN value is converted implicitly to Integer and used as the folio
                        ' in the customer queries.
                        iRow = cboOrdenP.SelectedValue
                        cboMolde.ValueMember = "N_CAV"
                        iCavidades = cboMolde.SelectedValue
                        cboMolde.ValueMember = "ID_MOLDE"
                        ' ID_MOLDE narrows the product structure lookup to the selected mold.
                        iMolde = cboMolde.SelectedValue
                        cboMolde.ValueMember = "CODIGO_MO"
                        sMolde = Trim(cboMolde.SelectedValue)
                        cboMaquina.ValueMember = "CICLO"
                        dCiclo = cboMaquina.SelectedValue
                        cboMaquina.ValueMember = "CLAVE_MAQ"
                        sMaquina = Trim(cboMaquina.SelectedValue)

                        ProdPadre = Trim(grdPartidas.CurrentRow.Cells("CODIGO").Value)

                        ' Only the text after the last ">" is kept. For example "X>OP" becomes
                        ' "OP". With no ">", LastIndexOf gives -1, the start index is 0 and the
                        ' whole string is kept. The result picks the customer query branch below.
                        sOrdenProd = sOrdenProd.Substring(sOrdenProd.LastIndexOf(">") + 1)

                        ' Start and end labels join the date value, two spaces, "T" and the turn
                        ' text, for example a date followed by "  T2".
                        sFinicio = dtpFechaI.Value & "  T" & txtTurnoI.Text
                        sFFinal = dtpFechaF.Value & "  T" & txtTurnoF.Text

                        iProdH = grdPartidas.CurrentRow.Cells("IDPRODU01").Value

                        ' AdminPAQ uses the MGW tables with source 1, and the other system uses
                        ' the adm tables with source 3. The non-AdminPAQ queries alias their
                        ' columns to the AdminPAQ names so the same reading code serves both. In
                        ' both systems, "OP" orders join transacciodocto to the customer table and
                        ' return an empty text column.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            If sOrdenProd = "OP" Then
                                dtsDevuelveDts2 = ICLSDevuelveDts.DevuelveDTS("CRAZONSO01,'' as CTEXTOEX01,CIDCLIEN01", "transacciodocto inner join mgw10002 ON transacciodocto.codcteprov=mgw10002.ccodigoc01", "WHERE folio=" & iRow & " AND concep='OP'", 1).Tables(0)
                            Else
                                dtsDevuelveDts2 = ICLSDevuelveDts.DevuelveDTS("CRAZONSO01, CTEXTOEX01, CIDCLIEN01", "MGW10008", "WHERE CFOLIO=" & iRow & " AND CIDCONCE01=2", 1).Tables(0)
                            End If
                        Else
                            If sOrdenProd = "OP" Then
                                dtsDevuelveDts2 = ICLSDevuelveDts.DevuelveDTS("CRAZONSOCIAL as CRAZONSO01,'' as CTEXTOEX01," & _
                                                                             "CIDCLIENTEPROVEEDOR as CIDCLIEN01", _
                                                                         "transacciodocto inner join admClientes on transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", _
                                                                         "where folio=" & iRow & " and concep='OP'", 3).Tables(0)
                            Else
                                dtsDevuelveDts2 = ICLSDevuelveDts.DevuelveDTS("CRAZONSOCIAL as CRAZONSO01,CTEXTOEXTRA1 as CTEXTOEX01," & _
                                                                              "CIDCLIENTEPROVEEDOR as CIDCLIEN01", _
                                                                           "admDocumentos", _
                                                                           "WHERE CFOLIO=" & iRow & " AND CIDCONCEPTODOCUMENTO=2", 3).Tables(0)
                            End If
                        End If

                        ' With no customer row, the name and text stay empty strings and
                        ' dNumCliente stays 0.
                        If dtsDevuelveDts2.Rows.Count >= 1 Then
                            sClienteRS = Trim(dtsDevuelveDts2.Rows(0)("CRAZONSO01"))
                            sDireccion = Trim(dtsDevuelveDts2.Rows(0)("CTEXTOEX01"))
                            dNumCliente = dtsDevuelveDts2.Rows(0)("CIDCLIEN01")
                        End If

                        ' The first matching ESTRUC_PRODUCTO row with PADRE = '0' for this product
                        ' and mold supplies the weights, range and personnel. If there is no row,
                        ' all four stay 0.
                        dtsDevuelveDts = ICLSDevuelveDts.DevuelveDTS("PESO_U, PESO_C, RANGO, RH", "ESTRUC_PRODUCTO", "WHERE IDPRODU01=" & iProdH & " AND PADRE = '0' AND ID_MOLDE=" & iMolde, 0).Tables(0)
                        If dtsDevuelveDts.Rows.Count >= 1 Then
                            dPesoU = CDbl(dtsDevuelveDts.Rows(0)("PESO_U"))
                            dPesoC = CDbl(dtsDevuelveDts.Rows(0)("PESO_C"))
                            dRango = CDbl(dtsDevuelveDts.Rows(0)("RANGO"))
                            dPersonal = CDbl(dtsDevuelveDts.Rows(0)("RH"))
                        End If

                        Dim iEmp As Decimal = 0
                        dCantidadEmp = (txtCantidadP.Text) * 100 / TxtTotal.Text / 100

                        ' Planning rows are joined to products by product id and to the unit table
                        ' by unit. A row is kept when the unit equals the product's base unit if
                        ' the order uses the base unit, and otherwise its non-convertible unit.
                        ' IIf evaluates both unit items before choosing one. Results are ordered
                        ' by SECCION and projected to five fields that feed the first report.
                        Dim query = (From OrdenProd In dttPlaneaProd
                                    Join Productos In dttProductos On OrdenProd.Item("IDPRODU01") Equals Productos.Item("CIDPRODU01")
                                    Select OrdenProd, Productos
                                    Join UMEDIDA In DTTM26 On OrdenProd.Item("UNIDAD") Equals UMEDIDA.Item("CIDUNIDAD")
                                    Where UMEDIDA.Item("CIDUNIDAD") = IIf(Productos.Item("CIDUNIDADBASE") = OrdenProd.Item("UNIDAD"), Productos.Item("CIDUNIDADBASE"), Productos.Item("CIDUNIDADNOCONVERTIBLE"))
                                    Order By OrdenProd.Item("SECCION")
                                    Select IDPRODU01 = OrdenProd.Item("IDPRODU01"), ORDEN = OrdenProd.Item("ORDEN"), SECCION = OrdenProd.Item("SECCION"), PROCESO = OrdenProd.Item("PROCESO"), CODIGO = OrdenProd.Item("CODIGO")).ToArray()

                        Dim dtrep As New DtsReportes()
                        Dim QueryReg As New RegistroAdminPaq
                        Dim ReportReg As String
                        ReportReg = QueryReg.get_information_winpaq(14, OdbConnection.sTipoSistema)

                        ' The first report takes the query array as its data source. The remaining
                        ' values go in as named parameters.
                        Dim freporte As New FrmReportes02("rtp OP Prod.rdlc", "dtsReportes_dttReportes", query.ToArray(), "DtsReportes_dttImagen", Nothing)
                        freporte.addParametros("sEmpresa", sEmpresa)
                        freporte.addParametros("sOrdenProd", sLOTE)
                        freporte.addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
                        freporte.addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
                        freporte.addParametros("sCrazonSocial", sClienteRS)
                        freporte.addParametros("sOCCliente", sDireccion)
                        freporte.addParametros("dtFechaCliente", sFechaCliente)
                        freporte.addParametros("dCantidad", txtCantidadP.Text)
                        ' CIMPORTE01 is the pieces-per-package divisor. A zero becomes 1 so the
                        ' package count is never divided by zero. For example, a quantity of 500
                        ' with 25 per package gives 20, and with 0 per package gives 500.
                        If grdPartidas.CurrentRow.Cells("CIMPORTE01").Value = 0 Then
                            iEmp = 1
                        Else
                            iEmp = grdPartidas.CurrentRow.Cells("CIMPORTE01").Value
                        End If

                        ' txtCantidadP.Text is converted implicitly to a number. Non-numeric text
                        ' throws, and the Catch block below reports it.
                        freporte.addParametros("iEmpaque", txtCantidadP.Text / iEmp)
                        freporte.addParametros("dtFinicio", sFinicio)
                        freporte.addParametros("dtFFinal", sFFinal)
                        freporte.addParametros("sProceso", grdPartidas.CurrentRow.Cells("PROCESO").Value)
                        freporte.addParametros("sCodEmpaque", grdPartidas.CurrentRow.Cells("CTEXTOEX01").Value)
                        freporte.addParametros("dPiezasEmp", grdPartidas.CurrentRow.Cells("CIMPORTE01").Value)
                        freporte.addParametros("dPesoUnit", dPesoU)
                        freporte.addParametros("dPesoUColada", dPesoC)
                        freporte.addParametros("dPersonal", dPersonal)
                        freporte.addParametros("sMaquina", sMaquina)
                        freporte.addParametros("sMolde", sMolde)
                        freporte.addParametros("iCavidades", iCavidades)
                        freporte.addParametros("dCiclo", dCiclo)
                        freporte.addParametros("dDURHORAS", grdPartidas.CurrentRow.Cells("DURHORAS").Value)
                        freporte.addParametros("sSerieOp", txtSerie.Text)
                        ' activaReporte is called again each time bErrorRep is 1 after the call.
                        ' The flag is reset to 0 before the retry. Any other value ends the loop.
                        Do
                            ICLSDevuelveDts.activaReporte(freporte)
                            If OdbConnection.bErrorRep = 1 Then
                                OdbConnection.bErrorRep = 0
                            Else
                                Exit Do
                            End If
                        Loop

                        Dim sRutaCar As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            sRutaCar = My.Forms.FrmPrincipal.PRutaEmpresa
                        Else
                            sRutaCar = OdbConnection.StrRutaDatos2
                        End If

                        ' The daily sheet report gets an empty string as its data source. It
                        ' reuses the lot, machine, customer and package count computed above, plus
                        ' the per-hour rate from txtpxHora.
                        Dim freporteHoja As New FrmReportes02("rpt Prod diario.rdlc", "dtsReportes_dttReportes", "", "DtsReportes_dttImagen", Nothing)
                        freporteHoja.addParametros("sEmpresa", sEmpresa)
                        freporteHoja.addParametros("sMaquina", sMaquina)
                        freporteHoja.addParametros("sOrdenProd", sLOTE)
                        freporteHoja.addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
                        freporteHoja.addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
                        freporteHoja.addParametros("dCantidad", txtCantidadP.Text)
                        freporteHoja.addParametros("sCrazonSocial", sClienteRS)
                        freporteHoja.addParametros("iEmpaque", txtCantidadP.Text / iEmp)
                        freporteHoja.addParametros("dProdHora", txtpxHora.Text)
                        freporteHoja.addParametros("sSerieProd", txtSerie.Text)
                        ' This loop retries while the flag is 2, setting it to 1 before each
                        ' retry. Any other value, including 1, ends the loop.
                        Do
                            ICLSDevuelveDts.activaReporte(freporteHoja)
                            If OdbConnection.bErrorRep = 2 Then
                                OdbConnection.bErrorRep = 1
                            Else
                                Exit Do
                            End If
                        Loop
                    End If

                Else
                    MessageBox.Show("Seleccione una Orden/Producto planeado", "Atención", MessageBoxButtons.OK)
                End If
            End If
        Catch ex As Exception
            ' Any exception above, such as a failed implicit conversion or a query error, is shown
            ' as a plain message. No report is opened after that point.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
End Namespace
