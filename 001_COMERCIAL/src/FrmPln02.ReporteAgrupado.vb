' Opens two reports for the production order selected on the form: a materials list for the
' current grid line and, when a main-process material exists, a consumption sheet. The handler
' reads the selections in the order, machine and mold combos and the parts grid. It fetches the
' customer header from tables that depend on the system type, then filters the in-memory planning,
' product and unit tables with LINQ joins. Quantities are scaled by the share of the order total
' being produced. Each report is opened through activaReporte, which is retried until bErrorRep
' stays 0, and any exception is shown in a message box.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    Private Sub AgrupadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsmAgrupado.Click
        Dim FechaI, FechaF As String
        Dim FechaCliente As String
        Dim dtDatosEmpresa As DataTable
        Try
            Dim sOrdenProd As String
            Dim sClienteid As Integer
            Dim sCrazonSocial As String = ""
            Dim sOCText As String = ""
            Dim sCcodigoP01Ppal As String = "" 'codigo y descripcion del producto principal
            Dim sCnombreP01 As String = ""
            Dim sEmpresa1 As String = Trim(My.Forms.FrmPrincipal.PNomEmpresa)
            Dim sSerieDoc As String = txtSerieDoc.Text.Trim()
            Dim sCcodigoP01 As String
            Dim prfolio As String
            ' SelOrden must return True before any combo is read; otherwise the handler stops
            ' without opening a report.
            If Not SelOrden() Then Exit Sub

            ' ValueMember is switched before each SelectedValue read, so one selected row yields
            ' the lot, the client date and the folio in turn. Each read depends on the member set
            ' just before it, so these pairs must stay together.
            cboOrdenP.ValueMember = "LOTE"
            ' The lot is wrapped in asterisks for the report parameter, so a lot of "A1" becomes
            ' "*A1*".
            sOrdenProd = "*" & Trim(cboOrdenP.SelectedValue) & "*"

            Dim presentacion As String = Trim(cboOrdenP.SelectedValue) 'orden produccion
            ' Keeps only the text after the last ">", so "123_A>OP" gives "OP". With no ">",
            ' LastIndexOf returns -1, and the whole value is kept.
            presentacion = presentacion.Substring(presentacion.LastIndexOf(">") + 1)
            prfolio = Trim(cboOrdenP.SelectedValue)
            ' The folio is the part before the first underscore, so "123_A" gives "123". A lot
            ' without an underscore is used unchanged.
            If prfolio.Contains("_") Then
                prfolio = prfolio.Substring(0, prfolio.IndexOf("_"))
            End If
            cboOrdenP.ValueMember = "CFECHAEX01"
            FechaCliente = cboOrdenP.SelectedValue

            cboOrdenP.ValueMember = "ORDEN"
            Dim sFolioOrdenProd As Integer = cboOrdenP.SelectedValue()

            cboMaquina.ValueMember = "CLAVE_MAQ"
            Dim sMaquina As String = Trim(cboMaquina.SelectedValue)
            cboMolde.ValueMember = "ID_MOLDE"
            Dim sIMolde As Integer = cboMolde.SelectedValue
            cboMolde.ValueMember = "CODIGO_MO"
            Dim sMolde As String = Trim(cboMolde.SelectedValue)

            Dim sProceso As String = Trim(grdPartidas.CurrentRow.Cells("CODIGO").Value)
            sCcodigoP01 = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value)

            ' The shift is appended to the long date, so shift 2 gives "<long date>  T2".
            FechaI = FormatDateTime(dtpFechaI.Value, DateFormat.LongDate) & "  T" & txtTurnoI.Text
            FechaF = FormatDateTime(dtpFechaF.Value, DateFormat.LongDate) & "  T" & txtTurnoF.Text

            ' All four queries alias their columns to CRAZONSO01, CTEXTOEX01 and CIDCLIEN01, so
            ' the reading code below stays the same. "OP" lots join the transaction table to
            ' customers and return an empty text column. Other lots read the document with concept
            ' 2.
            If sTipoSistema <> "AdminPAQ" Then
                If presentacion = "OP" Then
                    dtDatosEmpresa = ICLSDevuelveDts.DevuelveDTS("CRAZONSO01,'' as CTEXTOEX01,CIDCLIEN01", "transacciodocto inner join mgw10002 ON transacciodocto.codcteprov=mgw10002.ccodigoc01", "WHERE folio=" & sFolioOrdenProd & " AND concep='OP'", 0).Tables(0)
                Else
                    dtDatosEmpresa = ICLSDevuelveDts.DevuelveDTS("CRAZONSO01, CTEXTOEX01, CIDCLIEN01", "MGW10008", "WHERE CFOLIO=" & sFolioOrdenProd & " AND CIDCONCE01=2", 0).Tables(0)
                End If
            Else
                If presentacion = "OP" Then
                    dtDatosEmpresa = ICLSDevuelveDts.DevuelveDTS("CRAZONSOCIAL as CRAZONSO01,'' as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01", "transacciodocto inner join admClientes on transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", "where folio=" & sFolioOrdenProd & " and concep='OP'", 0).Tables(0)
                Else
                    dtDatosEmpresa = ICLSDevuelveDts.DevuelveDTS("CRAZONSOCIAL as CRAZONSO01,CTEXTOEXTRA1 as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01", "admDocumentos", "WHERE CFOLIO=" & sFolioOrdenProd & " AND CIDCONCEPTODOCUMENTO=2", 0).Tables(0)
                End If
            End If
            ' With no matching row, the customer name and text stay empty and sClienteid stays 0.
            If dtDatosEmpresa.Rows.Count >= 1 Then
                sCrazonSocial = Trim(dtDatosEmpresa.Rows(0).Item("CRAZONSO01"))
                sOCText = Trim(dtDatosEmpresa.Rows(0).Item("CTEXTOEX01"))
                sClienteid = dtDatosEmpresa.Rows(0).Item("CIDCLIEN01")
            End If

            ' When several rows have PADRE "0", the last one wins.
            For i As Integer = 0 To grdPartidas.Rows.Count - 1 'recorre datagrid
                If grdPartidas.Rows(i).Cells("PADRE").Value = "0" Then
                    sCcodigoP01Ppal = Trim(grdPartidas.Rows(i).Cells("CCODIGOP01").Value)
                    sCnombreP01 = Trim(grdPartidas.Rows(i).Cells("CNOMBREP01").Value)
                End If
            Next 'fin para leer datagridview

            ' The share of the total being produced. For 500 of 1000, the calculation is
            ' 500*100/1000 = 50, then /100 = 0.5, so a planned CANTIDAD of 2.5 becomes "1.2500".
            ' Non-numeric text raises an exception that ends in the Catch.
            Dim intCantaProducir As Double = CDbl(txtCantidadP.Text * 100 / TxtTotal.Text) / 100

            ' Selects planning rows for this folio, series and the current line's product code,
            ' joined to the product name and unit and ordered by section. They are projected into
            ' Col1 to Col11, with the quantity already scaled and formatted.
            Dim qryDatos1 = From OrdenProd In dttPlaneaProd
                            Join Productos In dttProductos On OrdenProd("IDPRODU01") Equals Productos("CIDPRODU01")
                            Join UMEDIDA In DTTM26 On OrdenProd("UNIDAD") Equals UMEDIDA("CIDUNIDAD")
                            Where OrdenProd("FOLIO") = prfolio And OrdenProd("SERIE") = sSerieDoc And OrdenProd("CCODIGOP01") = sCcodigoP01
                            Order By OrdenProd("SECCION")
                            Select Col1 = Trim(Productos("CCODIGOP01")), Col2 = Trim(Productos("CNOMBREP01")), Col3 = UMEDIDA("CNOMBREU01"),
                                   Col4 = Format(CDbl(OrdenProd("CANTIDAD")) * intCantaProducir, "0.0000"), Col5 = prfolio, Col6 = OrdenProd("SECCION"),
                                   Col7 = sSerieDoc, Col8 = OrdenProd("PADRE"), Col9 = OrdenProd("IDENT"), Col10 = OrdenProd("CODIGO"), Col11 = OrdenProd("PROCESO")
            Dim rptDatos1 = (qryDatos1.ToArray())
            ' frm2 receives the projected rows as its data, with Nothing passed for the image set.
            Dim frm2 As New FrmReportes02("rtp OP MP.rdlc", "dtsReportes_dttReportes", rptDatos1.ToArray, "DtsReportes_dttImagen", Nothing)

            frm2.addParametros("sEmpresa", sEmpresa1)
            frm2.addParametros("sOrdenProd", sOrdenProd)
            frm2.addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
            frm2.addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
            frm2.addParametros("sCrazonSocial", sCrazonSocial)
            frm2.addParametros("sOCCliente", sOCText)
            frm2.addParametros("dtFechaCliente", FechaCliente)
            frm2.addParametros("sSerieOpMp", txtSerie.Text)

            Dim pident As String = Trim(grdPartidas.CurrentRow.Cells("IDENT").Value)

            Dim cantPlan As Double = CDbl(ICLSDevuelveDts.DevuelveValor("cantidad", "planea_produccion", "WHERE ident=" & Trim(grdPartidas.CurrentRow.Cells("IDENT").Value), "S").Trim()) * intCantaProducir 'calcula el plan para este ident

            ' When activaReporte leaves bErrorRep nonzero, the flag is reset and the call repeats.
            ' The loop ends only after a call that leaves it at 0.
            Do  'aseguramos la apertura del reporte
                ICLSDevuelveDts.activaReporte(frm2)
                If bErrorRep = 0 Then Exit Do
                bErrorRep = 0
            Loop
            'Tipo de producto hojaconsumo
            Dim sTProducto As Byte = 0
            Dim prcvemasterMP As String = ""
            Dim prcodiMtP, prnombMtP As String
            prcodiMtP = "" : prnombMtP = ""
            Dim ptCantidad As Double
            Dim idprodu01 As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value
            ' Reads the structure row for the current product's top level and the selected mold.
            ' PESO_U and PESO_C feed the two weight parameters.
            Dim dttM As DataTable = ICLSDevuelveDts.DevuelveDTS("PESO_U, PESO_C, RANGO, RH", "ESTRUC_PRODUCTO", "WHERE IDPRODU01=" & idprodu01 & " AND PADRE = '0' AND ID_MOLDE=" & sIMolde, 0).Tables(0)
            Dim intPesoU As Integer
            Dim intPesoC As Integer

            ' Without a match, both weights stay 0 and are sent as "0".
            If dttM.Rows.Count >= 1 Then
                intPesoU = dttM.Rows(0).Item("PESO_U")
                intPesoC = dttM.Rows(0).Item("PESO_C")
            End If

            ' The next query uses this master code to select every planning row with the same
            ' CODIGO.
            Dim prcvemaster As String = CStr(grdPartidas.CurrentRow.Cells("CODIGO").Value)

            'buscamops materia primapara generar la hoja de consumo
            Dim qryDatos2 = From OrdenProd In dttPlaneaProd
                            Join Productos In dttProductos On OrdenProd("IDPRODU01") Equals Productos("CIDPRODU01")
                            Join UMEDIDA In DTTM26 On OrdenProd("UNIDAD") Equals UMEDIDA("CIDUNIDAD")
                            Where OrdenProd("FOLIO") = prfolio And OrdenProd("SERIE") = sSerieDoc And OrdenProd("CODIGO") = prcvemaster
                            Order By OrdenProd("SECCION")
                            Select Col1 = Trim(Productos("CCODIGOP01")), Col2 = Trim(Productos("CNOMBREP01")), Col3 = UMEDIDA("CNOMBREU01"),
                                   Col4 = Format(CDbl(OrdenProd("CANTIDAD")) * intCantaProducir, "0.0000"), Col5 = prfolio, Col6 = OrdenProd("SECCION"),
                                   Col7 = sSerieDoc, Col8 = OrdenProd("PADRE"), Col9 = OrdenProd("IDENT"), Col10 = OrdenProd("CODIGO"), Col11 = OrdenProd("PROCESO")
            Dim rptDatos2 = (qryDatos2.ToArray())
            ' Only rows with PROCESO 1 are used, and if several match, the last one's codes and
            ' quantity are kept. Col4 is already scaled text, so CDbl parses it back. sTProducto
            ' becomes 1 only when such a row exists.
            If rptDatos2.Count >= 1 Then
                For Each li In rptDatos2  'calcula la cantidad teorica
                    ' PROCESO text is converted to Integer, and non-numeric text raises an
                    ' exception that lands in the Catch.
                    Dim proceso As Integer = Trim(li.Col11)
                    If proceso = 1 Then 'solo  hara el calculo del producto principal
                        prcvemasterMP = Trim(li.Col10) 'codigo del master
                        prcodiMtP = Trim(li.Col1) 'codigo de la materia prima
                        prnombMtP = Trim(li.Col2) 'nombre del producto
                        ptCantidad = CDbl(li.Col4) 'cantidad de materia prima
                        sTProducto = 1
                    End If
                Next
            End If
            ' The consumption sheet is built only when a process-1 material was found; otherwise
            ' only the materials report opens.
            If sTProducto = 1 Then

                ' Selects the children of that master through PADRE, ordered by IDENT, with the
                ' section and scaled quantity. Distinct drops repeated rows.
                Dim qryDatos3 = From OrdenProd In dttPlaneaProd
                                Join Productos In dttProductos On OrdenProd("IDPRODU01") Equals Productos("CIDPRODU01")
                                Join UMEDIDA In DTTM26 On OrdenProd("UNIDAD") Equals UMEDIDA("CIDUNIDAD")
                                Where OrdenProd("FOLIO") = prfolio And OrdenProd("SERIE") = sSerieDoc And OrdenProd("PADRE") = prcvemasterMP
                                Order By OrdenProd("IDENT")
                                Select Col1 = Trim(Productos("CCODIGOP01")), Col2 = Trim(Productos("CNOMBREP01")), Col3 = UMEDIDA("CNOMBREU01"),
                                       Col4 = OrdenProd("SECCION"), Col5 = Format(CDbl(OrdenProd("CANTIDAD")) * intCantaProducir, "0.0000")
                                Distinct
                Dim rptDatos3 = (qryDatos3.ToArray())

                ' The parameters combine the current grid line, the main material found above, the
                ' machine, the mold, the shift dates and the weights.
                Dim frm3 As New FrmReportes02("rpt HojaConsumo.rdlc", "dtsReportes_dttReportes", rptDatos3.ToArray, "DtsReportes_dttImagen", Nothing)

                frm3.addParametros("sEmpresa", sEmpresa1)
                frm3.addParametros("sOrdenProd", sOrdenProd)
                frm3.addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
                frm3.addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
                frm3.addParametros("sCcodigoP01M", prcodiMtP)
                frm3.addParametros("sCNombreP01M", prnombMtP)
                ' ptCantidad was already multiplied by intCantaProducir through Col4.
                frm3.addParametros("dTotalS4", CStr(ptCantidad))
                frm3.addParametros("sProceso", grdPartidas.CurrentRow.Cells("PROCESO").Value)
                frm3.addParametros("sMaquina", sMaquina)
                frm3.addParametros("sMolde", sMolde)
                frm3.addParametros("dtFinicio", FechaI)
                frm3.addParametros("dtFFinal", FechaF)
                frm3.addParametros("dPesoUnit", CStr(intPesoU))
                frm3.addParametros("dPesoUColada", CStr(intPesoC))
                ' The raw quantity text is sent, not the scaled ratio.
                frm3.addParametros("dCantidad", txtCantidadP.Text)
                frm3.addParametros("dtFechaCliente", FechaCliente)
                ' Uses the same retry loop as the materials report, so the sheet opens only after
                ' a call that leaves bErrorRep at 0.
                Do  'aseguramos la apertura del reporte
                    ICLSDevuelveDts.activaReporte(frm3)
                    If bErrorRep = 0 Then Exit Do
                    bErrorRep = 0
                Loop

            End If

        Catch ex As Exception
            ' Any failure, including a conversion of grid or text values, ends the handler with
            ' only the exception message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
