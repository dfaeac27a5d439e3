' Handles record navigation and printing on the embarques invoicing form. The back handler either
' steps one record back through dtTotal (keeping cont, lblCont and lblFolio in step and calling
' mover to show it) or, in its other mode, clears the form and reloads on BackgroundWorker1. The
' next handler either steps forward the same way or builds a DtsReportes dataset from the
' displayed grid plus client and company lookups and opens it in FrmReportes02. The texts of
' Label6 and Label7 choose each button's mode, and cont is the 1-based position into dtTotal rows
' that both handlers share.
Imports System.ServiceModel
Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by PictureBox3 and btnAtras; Label6 reading "atras" means navigation, while any other
    ''' text resets the form and reloads.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, btnAtras.Click

        If Label6.Text = "atras" Then

            ' Record 1 is the first, so going back stops there; this handler has no Try, so a
            ' non-integer lblCont makes CInt throw to the caller.
            If CInt(lblCont.Text) > 1 Then

                ' Mensaje is called without text before moving, and again with text below only if
                ' the new record is invoiced.
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2)
                cont = cont - 1
                lblCont.Text = cont
                ' The folio is shifted by one along with cont rather than read from dtTotal; e.g.
                ' record 3 with folio 105 going back shows record 2 with folio 104.
                lblFolio.Text = CInt(lblFolio.Text) - 1
                mover(cont)
                ' cont is 1-based, so the row index is cont - 1 (cont 2 reads Rows(1)); a "1" in
                ' column 3 marks the document as already invoiced.
                If dtTotal.Rows(cont - 1).Item(3).ToString = "1" Then
                    IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Este documento ya ha sido facturado", 3)
                End If
            End If

        Else

            Me.Text = "Embarques para Facturar"
            tsbFactura.Enabled = True
            TsbGuardar.Enabled = True
            tsbVer.Enabled = True

            ' Everything shown is cleared before the reload; lblCont and lblTotal end up empty,
            ' and CInt of an empty string throws, so navigation relies on the reload filling them
            ' again.
            dgvDocumento.Rows.Clear()
            txtCli.Text = ""
            txtDir.Text = ""
            txtIva.Text = ""
            txtObserv.Text = ""
            txtrfc.Text = ""
            txtSub.Text = ""
            txtTotal.Text = ""
            lblCont.Text = ""
            lblTotal.Text = ""
            Panel3.Visible = False

            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... proceso activo")
            ' Controls are blocked before RunWorkerAsync, which throws if BackgroundWorker1 is
            ' still busy from an earlier start.
            IClsLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker2.Dispose()
            BackgroundWorker1.RunWorkerAsync()
            tsbPedido.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Shared by PictureBox1 and btnSig; Label7 reading "Siguiente" means navigation, and any other
    ''' text prints the current document; the whole body is inside Try.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, btnSig.Click
        Try
            If Label7.Text = "Siguiente" Then


                ' lblTotal holds the record count; e.g. with 5 records, pressing at cont 5 does
                ' nothing.
                If cont < CInt(lblTotal.Text) Then
                    Dim msg As String

                    IClsLlenaControl.Mensaje(LblInfo, PictureBox2)
                    cont = cont + 1
                    lblCont.Text = cont
                    lblFolio.Text = CInt(lblFolio.Text) + 1
                    mover(cont)

                    msg = dtTotal.Rows(cont - 1).Item(6).ToString

                    If dtTotal.Rows(cont - 1).Item(3).ToString = "1" Then

                        IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Este documento ya ha sido facturado", 6)
                    End If
                End If

            Else

                Dim consulta As String
                Dim tabla As String
                Dim where As String
                Dim dtsCliente As DataSet
                Dim Tdts As DataTable
                Dim reporte As DtsReportes
                Dim dr As DtsReportes.dttReportesRow
                Dim procesadoPor As String

                ' For the first matched value the older table and column names are used; every
                ' other value uses the adm tables, aliasing columns back to the old names so the
                ' Tdts reads below work the same.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    consulta = "Cnombrec01,Cciudad,Cmunicipio,Cestado,Ccodigop01"
                    tabla = "mgw10002 INNER JOIN mgw10011 ON cidclien01=cidcatal01"
                    ' Val makes the id numeric in the SQL; an id that does not start with digits
                    ' becomes 0.
                    where = "WHERE ctipodir01=0 AND ctipocat01=1 AND cidclien01=" & Val(idcliente)
                Else
                    consulta = "CNOMBRECALLE AS Cnombrec01,CCIUDAD,CMUNICIPIO,CESTADO,CCODIGOPOSTAL AS Ccodigop01"
                    tabla = "admClientes M2 INNER JOIN admDomicilios M11 ON CIDCLIENTEPROVEEDOR=CIDCATALOGO"
                    where = "WHERE CTIPODIRECCION=0 AND CTIPOCATALOGO=1 AND CIDCLIENTEPROVEEDOR=" & Val(idcliente)
                End If

                ' InputBox returns an empty string on Cancel, and printing continues with an empty
                ' "procesado por".
                procesadoPor = InputBox("Procesado por: ")

                Dim RFC As String
                ' The company lookups test a different value than the client query; every value
                ' other than "LORLEREL I COMERCIAL" reads the mgw tables.
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    RFC = IClsDevuelveDts.DevuelveValor("CRFCEMPRESA", "admParametros", "", "S")
                Else
                    RFC = IClsDevuelveDts.DevuelveValor("Crfcempr01", "Mgw10000", "", "S")
                End If

                Dim dirEmp As String
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' The address is built in SQL as one string with CHAR(13) splitting street and
                    ' city lines; the other branch writes the same expression with TRIM and CHR.
                    dirEmp = IClsDevuelveDts.DevuelveValor("RTRIM(LTRIM(CNOMBRECALLE))+' No. '+ RTRIM(LTRIM(CNUMEROEXTERIOR))+'  Col. '+ RTRIM(LTRIM(Ccolonia))+' C.P '+ RTRIM(LTRIM(CCODIGOPOSTAL)) + CHAR(13) + RTRIM(LTRIM(CMUNICIPIO)) + ' ' + RTRIM(LTRIM(CESTADO)) + ' ' + RTRIM(LTRIM(CPAIS))", "admDomicilios", "WHERE CTIPOCATALOGO=4", "S").Trim
                Else
                    dirEmp = IClsDevuelveDts.DevuelveValor("TRIM(Cnombrec01) +' No. ' + TRIM(Cnumeroe01) + '  Col. ' + TRIM(Ccolonia) + ' C.P ' + TRIM(Ccodigop01) + CHR(13) + TRIM(Cmunicipio) + ' ' + TRIM(Cestado) + ' ' + TRIM(Cpais)", "mgw10011", "WHERE ctipocat01=4", "S").Trim
                End If

                Dim telEmp As String
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    telEmp = IClsDevuelveDts.DevuelveValor("CTELEFONO1 + char(13) + Ctelefono2 + char(13) + Ctelefono3 + char(13) + Ctelefono4", "admDomicilios", "WHERE CTIPOCATALOGO=4", "S").Trim
                Else
                    telEmp = IClsDevuelveDts.DevuelveValor("Ctelefono1 + chr(13) + Ctelefono2 + chr(13) + Ctelefono3 + chr(13) + Ctelefono4", "mgw10011", "WHERE ctipocat01=4", "S").Trim
                End If

                ' Only the first row of Tdts is read; a client with no matching address makes
                ' Tdts(0) throw, which the Catch shows as a message.
                dtsCliente = IClsDevuelveDts.DevuelveDTS(consulta, tabla, where, 0)
                Tdts = dtsCliente.Tables(0)

                reporte = New COMERCIAL.DtsReportes

                Dim prepresentanteLegal As Object
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    prepresentanteLegal = Trim(Me.IClsDevuelveDts.DevuelveValor("CREPRESENTANTELEGAL", "admParametros", "", "S"))
                Else
                    prepresentanteLegal = Trim(Me.IClsDevuelveDts.DevuelveValor("Creprese01", "mgw10000", "", "S"))
                End If

                Dim pcSegmento As String
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' The segment value does not depend on the line, so it is read once and copied
                    ' into every report row.
                    pcSegmento = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "admDatosAddenda", "WHERE idaddenda=30 AND tipocat=1 AND numcampo=4 AND Idcat=2", "S"))
                Else
                    pcSegmento = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "mgw10046", "WHERE idaddenda=30 AND tipocat=1 AND numcampo=4 AND Idcat=2", "S"))
                End If

                ' The last grid row is skipped (RowCount - 2), as with the new-row placeholder of
                ' an editable DataGridView; e.g. 4 rows give indexes 0 to 2.
                For index As Integer = 0 To dgvDocumento.RowCount - 2

                    Dim parte As String
                    Dim oc As String

                    If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        ' Each line costs two more queries: the part number is keyed by the value
                        ' in grid column 0, the OC by the value in column 5.
                        parte = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "admDatosAddenda", "WHERE idaddenda=30 AND tipocat=2 AND numcampo=1 AND Idcat=" & Val(Me.dgvDocumento.Item(0, index).Value), "S"))
                        oc = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "admDatosAddenda", "WHERE idaddenda=30 AND tipocat=5 AND numcampo=1 AND Idcat=" & Val(Me.dgvDocumento.Item(5, index).Value), "S"))
                    Else
                        parte = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "mgw10046", "WHERE idaddenda=30 AND tipocat=2 AND numcampo=1 AND Idcat=" & Val(Me.dgvDocumento.Item(0, index).Value), "S"))
                        oc = Trim(Me.IClsDevuelveDts.DevuelveValor("Valor", "mgw10046", "WHERE idaddenda=30 AND tipocat=5 AND numcampo=1 AND Idcat=" & Val(Me.dgvDocumento.Item(5, index).Value), "S"))
                    End If

                    ' One report row per grid line; the header, client and company fields are
                    ' repeated on every row.
                    dr = reporte.dttReportes.NewdttReportesRow

                    dr.Col1 = Convert.ToString(Me.txtCli.Text)
                    dr.Col2 = Trim(Tdts(0).Item("Cnombrec01").ToString)
                    dr.Col3 = Trim(Tdts(0).Item("Cciudad").ToString) & ", " & Trim(Tdts(0).Item("Cmunicipio").ToString)
                    dr.Col4 = Trim(Tdts(0).Item("Cestado").ToString)
                    dr.Col5 = Trim(Tdts(0).Item("Ccodigop01").ToString)
                    dr.Col7 = Convert.ToString(Me.lblFolio.Text)
                    dr.Col6 = Convert.ToString(Me.txtrfc.Text)
                    ' Only the first 10 characters of fechaFac are kept.
                    dr.Col8 = Convert.ToString(Mid(fechaFac, 1, 10)) 'Fecha
                    dr.Col10 = Convert.ToString(procesadoPor)
                    dr.Col11 = Convert.ToString(prepresentanteLegal)
                    ' decCantidad sets the decimals shown; e.g. "3" with decCantidad 2 becomes
                    ' "3.00".
                    dr.Col12 = FormatNumber(Convert.ToString(Me.dgvDocumento.Item("cant", index).Value), Me.decCantidad, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) 'cantidad
                    dr.Col13 = Convert.ToString(Me.dgvDocumento.Item("descrip", index).Value) 'descripcion
                    dr.Col14 = Convert.ToString(Me.dgvDocumento.Item("precio", index).Value) 'precio
                    dr.Col15 = Convert.ToString(Me.dgvDocumento.Item("importe", index).Value) 'importe
                    dr.Col16 = Convert.ToString(Me.txtSub.Text)
                    dr.Col17 = Convert.ToString(Me.txtIva.Text)
                    ' The round trip through CDbl drops formatting, e.g. "1250.50" becomes
                    ' "1250.5"; an empty or non-numeric total throws into the Catch.
                    dr.Col18 = CDbl(Convert.ToString(Me.txtTotal.Text)).ToString
                    dr.Col19 = Convert.ToString("No de Parte: " & parte)
                    dr.Col20 = Convert.ToString("OC: " & oc)
                    dr.Col21 = Convert.ToString(pcSegmento)
                    dr.Col22 = Convert.ToString(Me.lblGli1.Text) 'lblGli1
                    dr.Col23 = Convert.ToString(Me.lblGli2.Text) 'lblGli2
                    dr.Col24 = Convert.ToString(Me.lblGli3.Text) 'lblGli3
                    dr.Col25 = Convert.ToString(Trim(Me.moneda))
                    dr.Col26 = Convert.ToString(Trim(Me.lblSerie.Text))
                    dr.Col27 = Convert.ToString(Trim(Me.monedaDescrip))
                    dr.Col9 = Convert.ToString(Trim(FrmPrincipal.PNomEmpresa))

                    dr.Col28 = Convert.ToString(Trim(RFC))
                    dr.Col29 = Convert.ToString(Trim(dirEmp))
                    dr.Col30 = Convert.ToString(Trim(telEmp))

                    reporte.dttReportes.AdddttReportesRow(dr)

                Next

                ' The data table is passed by position as reporte.Tables(1), so the order of
                ' tables in DtsReportes matters.
                Dim reportes As New FrmReportes02("rptVts07.rdlc", "dtsReportes_dttReportes", reporte.Tables(1), "DtsReportes_dttImagen", Nothing)

                reportes.addParametros("Total", Convert.ToString(Me.txtTotal.Text))

                ' The DirEmp parameter uses its own address format, separate from dirEmp placed in
                ' the rows.
                Dim direccion As String
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    direccion = IClsDevuelveDts.DevuelveValor("RTRIM(LTRIM(Cnombrecalle)) + ' ' + RTRIM(LTRIM(Cnumeroexterior)) + ', Col ' + RTRIM(LTRIM(Ccolonia)) + ', CP ' + CCODIGOPOSTAL + CHAR(13) + RTRIM(LTRIM(Cmunicipio)) + ', ' + RTRIM(LTRIM(cestado))", "admDomicilios", "WHERE CTIPOCATALOGO=4", "S").Trim
                Else
                    direccion = IClsDevuelveDts.DevuelveValor("ALLTRIM(Cnombrec01) + ' ' + ALLTRIM(Cnumeroe01) + ', Col ' + ALLTRIM(Ccolonia) + ', CP ' + Ccodigop01 + CHR(13) + ALLTRIM(Cmunicipio) + ', ' + ALLTRIM(cestado)", "mgw10011", "WHERE ctipocat01=4", "S").Trim
                End If

                reportes.addParametros("DirEmp", direccion)
                reportes.addParametros("NombreEmp", FrmPrincipal.PNomEmpresa)
                ' Show(Me) opens the report owned by this form without blocking it.
                reportes.Show(Me)

            End If

        Catch ex As Exception
            ' Any failure while building the report only shows its message; nothing is opened.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
End Namespace
