' Prints production coupon labels and an order report for one captured operation folio. The button
' handler reads a label layout from tblEtiqueta and fills the label controls for each coupon row.
' It copies each filled label into one of three slots on pnlEtiContent, and snapshots the panel
' into dttImagen whenever all three slots are full, plus once more for any remainder. It then
' loads the production order, its customer and the product characteristics, and passes both tables
' and the parameters to FrmReportes02. limpiaPanel empties the slots after each snapshot. Every
' query has one form for AdminPAQ tables and another for the adm tables, chosen by
' OdbConnection.sTipoSistema.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math

Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the label images and the order rows in a local DtsReportes, then opens the report.
    ''' Any exception from a query, a conversion or a missing row stops the whole print and is shown
    ''' as a message.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Dim Imagen As Image
            Dim dtsRpt As New DtsReportes
            Dim dttFrm05 As New DataTable
            Dim arrBytImg As Byte()
            ' i counts the slots used on the current sheet, 0 to 2. Starting at 0 sends the first
            ' record to the first slot, and the panel is then rendered when the fourth record
            ' arrives.
            Dim i As Integer = 0
            limpiaPanel()

            ' Reads the layout row with Id 1. Column j of that row holds the caption of the field
            ' that label lblCol j shows, matched against the coupon column names below.
            dttFrm05 = iCLSdevuelveDts.DevuelveDTS("*", "tblEtiqueta", "Where Id = 1").Tables(0)

            Dim M As Double
            Dim dttDatos As DataTable
            ' Both queries return the same columns in the same order, so positions such as index 6
            ' (the order string) work for either system. Only the second query aliases the columns
            ' to caption-like names such as Piezas or Fecha.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttDatos = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,codactiv,nomactiv,Num_piezas,Num_bulto,Cod_barra,IIF(seriedoc='', allTRIM(STR(PP.orden)) + allTRIM(PP.folio) + '->' + PP.tipodoc,allTRIM(STR(PP.orden)) + allTRIM(PP.folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as Ord_prod,Fecha_crea,minactiv,id,horacap,cancela", "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblcapturaoper on tblcupones.id=tblcapturaoper.cupones", "where tblcapturaoper.folio=" & CLng(Val(txtFolio.Text))).Tables(0)
            Else
                dttDatos = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO as Codigo_del_producto,codactiv as Codigo_actividad,nomactiv as Nombre_actividad,Num_piezas as Piezas,Num_bulto as Bultos,Cod_barra as Codigo_de_barras,CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as Orden_de_produccion,Fecha_crea as Fecha,minactiv,id,horacap,cancela", "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblcapturaoper on tblcupones.id=tblcapturaoper.cupones", "where tblcapturaoper.folio=" & CLng(Val(txtFolio.Text))).Tables(0)
            End If

            For k As Integer = 0 To dttDatos.Rows.Count - 1

                ' M is reset for each coupon, so the barcode value never carries over from the
                ' previous record.
                M = 0

                For j As Integer = 0 To dttFrm05.Columns.Count - 1

                    ' Searches pnlEti0 and its child controls for lblCol j. A layout column with
                    ' no matching label is skipped.
                    Dim valorLabel As System.Windows.Forms.Label = CType(Me.pnlEti0.Controls.Find("lblCol" & j, True).FirstOrDefault(), System.Windows.Forms.Label)
                    If Not IsNothing(valorLabel) Then

                        arrBytImg = System.Text.Encoding.GetEncoding("ISO-8859-8").GetBytes(dttFrm05(0).Item(j).ToString.Trim)
                        Dim iRetVal As String = System.Text.Encoding.UTF8.GetString(arrBytImg)

                        ' count ends as the index of the first column whose name, with underscores
                        ' read as spaces, equals the caption. For example, "Piezas" in the aliased
                        ' query stops at index 3. An empty caption stops at 0, and an unmatched
                        ' caption leaves count equal to Columns.Count.
                        Dim count = 0
                        For Each Fila As DataColumn In dttDatos.Columns
                            Dim valor As String = Fila.ColumnName.Trim
                            valor = valor.Replace("_", " ")
                            If iRetVal.Equals(valor) Or iRetVal = "" Then
                                Exit For
                            End If
                            count = count + 1
                        Next

                        If iRetVal = "Codigo de barras" Then
                            ' The cell is converted implicitly to Double, so a barcode that is not
                            ' numeric raises an exception.
                            M = dttDatos(k)(count)
                        End If
                        ' lblCol5 always receives the barcode, whatever its caption. M only holds
                        ' the coupon's value if the barcode caption sits at layout index 5 or
                        ' lower; otherwise it is still 0.
                        If valorLabel.Name = "lblCol5" Then
                            convert_barcode(M)
                        ElseIf iRetVal = "" Or count = dttDatos.Columns.Count Then
                            valorLabel.Text = ""
                            'Determinar Dato según el valor del campo
                        ElseIf iRetVal = "Bultos" Then
                            valorLabel.Text = "Bulto: " & dttDatos(k)(count).ToString.Trim

                        ElseIf iRetVal = "Piezas" Then
                            valorLabel.Text = "PZAS : " & dttDatos(k)(count).ToString.Trim
                        ElseIf iRetVal = "Fecha" Then

                            ' The text is converted to a date for FormatDateTime, so an unparsable
                            ' value throws.
                            valorLabel.Text = FormatDateTime(dttDatos(k)(count).ToString.Trim, DateFormat.ShortDate)

                        Else
                            valorLabel.Text = dttDatos(k)(count).ToString.Trim

                        End If

                    End If

                Next

                ' Slots are full, so the current sheet is captured before this record is placed.
                ' With 7 coupons, records 4 and 7 each trigger a capture and the final block
                ' captures the sheet holding record 7, giving 3 images.
                If i > 2 Then
                    Dim row As DtsReportes.dttImagenRow = dtsRpt.dttImagen.NewdttImagenRow()
                    i = 0

                    Imagen = New Bitmap(pnlEtiContent.Width, pnlEtiContent.Height)
                    Dim Bm As Graphics = Graphics.FromImage(Imagen)
                    ' The panel is drawn as it currently appears, so the slot labels must already
                    ' hold the three records.
                    pnlEtiContent.DrawToBitmap(CType(Imagen, Bitmap), pnlEtiContent.ClientRectangle)

                    Bm.Dispose()

                    row.cImagen = ImageToByte(Imagen)
                    Imagen.Dispose()
                    dtsRpt.dttImagen.AdddttImagenRow(row)
                    ' Clears the slots so that leftovers from this sheet cannot appear on the next
                    ' one.
                    limpiaPanel()

                End If

                ' Copies entries 0 to 2 of lblFte1 into the slot chosen by i. Only entry 0 carries
                ' an image as well as text.
                For j As Integer = 0 To 2
                    If i = 0 Then
                        If j = 0 Then
                            lblDst1(j).Text = lblFte1(j).Text
                            lblDst1(j).Image = lblFte1(j).Image
                        Else
                            lblDst1(j).Text = lblFte1(j).Text
                        End If

                    ElseIf i = 1 Then
                        If j = 0 Then
                            lblDst2(j).Text = lblFte1(j).Text
                            lblDst2(j).Image = lblFte1(j).Image
                        Else
                            lblDst2(j).Text = lblFte1(j).Text
                        End If
                    ElseIf i = 2 Then
                        If j = 0 Then
                            lblDst3(j).Text = lblFte1(j).Text
                            lblDst3(j).Image = lblFte1(j).Image
                        Else
                            lblDst3(j).Text = lblFte1(j).Text


                        End If
                    End If
                Next

                i = i + 1

            Next
            ' Captures a sheet that was only partly filled. With no coupons, i stays 0 and no
            ' image is added.
            If i > 0 Then
                Dim row As DtsReportes.dttImagenRow = dtsRpt.dttImagen.NewdttImagenRow()
                i = 10
                Imagen = New Bitmap(pnlEtiContent.Width, pnlEtiContent.Height)
                Dim Bm As Graphics = Graphics.FromImage(Imagen)
                pnlEtiContent.DrawToBitmap(CType(Imagen, Bitmap), pnlEtiContent.ClientRectangle)
                Bm.Dispose()

                row.cImagen = ImageToByte(Imagen)
                Imagen.Dispose()
                dtsRpt.dttImagen.AdddttImagenRow(row)
                limpiaPanel()

            End If

            Dim dttFrm03 As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Finds the plan rows whose order string, built with the same expression as column
                ' 6 of the coupon query, equals the first coupon's. Quotes are doubled to keep the
                ' value a valid SQL literal. With no coupons, row 0 does not exist and the Catch
                ' reports it.
                dttFrm03 = iCLSdevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,CNOMBREU01,cantidad,producir,cidmovim01,tipodoc,orden,seriedoc", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01 inner join mgw10026 on planea_produccion.unidad=mgw10026.CIDUNIDAD", "where IIF(seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + tipodoc,allTRIM(STR(orden)) + allTRIM(folio) + '->' + allTRIM(tipodoc)+'_'+allTRIM(seriedoc))='" & dttDatos(0).Item(6).ToString.Trim.Replace("'", "''") & "'").Tables(0)
            Else
                dttFrm03 = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,CNOMBREUNIDAD,cantidad,producir,cidmovim01,tipodoc,orden,seriedoc", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO inner join admUnidadesMedidaPeso on planea_produccion.unidad=admUnidadesMedidaPeso.CIDUNIDAD", "where CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END = '" & dttDatos(0).Item(6).ToString.Trim.Replace("'", "''") & "'").Tables(0)

            End If

            For r As Integer = 0 To dttFrm03.Rows.Count - 1
                Dim row As DtsReportes.dttReportesRow = dtsRpt.dttReportes.NewdttReportesRow

                row.Col1 = Convert.ToString(dttFrm03(r).Item(0).ToString.Trim)
                row.Col2 = Convert.ToString(dttFrm03(r).Item(1))
                Dim ValidarSerie As Boolean
                ' The configuration text is converted implicitly to Boolean. "True", "False" or a
                ' numeric string converts; other text throws. It decides whether Col3 gets
                ' cidmovim01 or tipodoc.
                ValidarSerie = iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim
                If ValidarSerie Then
                    row.Col3 = Convert.ToString(dttFrm03(r)(5))
                Else
                    row.Col3 = Convert.ToString(dttFrm03(r).Item(6))
                End If

                row.Col4 = Convert.ToString(dttFrm03(r).Item(7))
                dtsRpt.dttReportes.AdddttReportesRow(row)

            Next

            Dim DttClientes As String
            ' Column 3 of the first plan row selects the customer source: the document tables when
            ' it is "P", the transaction tables otherwise. Each query returns the name and tax ID
            ' joined by "$".
            If dttFrm03(0).Item(3).ToString.Trim = "P" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    DttClientes = iCLSdevuelveDts.DevuelveValor("ALLTRIM(crazonso01)+'$'+ALLTRIM(crfc)", "mgw10008 inner join mgw10010 on mgw10008.CIDDOCUM01=mgw10010.CIDDOCUM01 inner join planea_produccion on mgw10010.CIDMOVIM01=planea_produccion.cidmovim01", "where planea_produccion.cidmovim01=" & dttFrm03(0).Item(5).ToString.Trim & " and mgw10010.CIDDOCUM02=2 and padre='0'", "S").Trim
                Else
                    DttClientes = iCLSdevuelveDts.DevuelveValor("Rtrim(CRAZONSOCIAL)+'$'+Rtrim(CRFC)", "admDocumentos inner join admMovimientos on admDocumentos.CIDDOCUMENTO=admMovimientos.CIDDOCUMENTO inner join planea_produccion on admMovimientos.CIDMOVIMIENTO=planea_produccion.cidmovim01", "where cidmovim01=" & dttFrm03(0).Item(5).ToString.Trim & " and admDocumentos.CIDDOCUMENTODE=2 and padre='0'", "S").Trim
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    DttClientes = iCLSdevuelveDts.DevuelveValor("trim(CRAZONSO01)+'$'+trim(CRFC)", "transacciodocto inner join transacciomovi on transacciodocto.iddocto=transacciomovi.iddocto inner join planea_produccion on transacciomovi.idmovi=planea_produccion.cidmovim01 inner join mgw10002 on transacciodocto.codcteprov=mgw10002.ccodigoc01", "where idmovi=" & dttFrm03(0).Item(5).ToString.Trim & " and tipomov='OrdProd' and concep='OP' and padre='0'", "S").Trim
                Else
                    DttClientes = iCLSdevuelveDts.DevuelveValor("Rtrim(CRAZONSOCIAL)+'$'+Rtrim(CRFC)", "transacciodocto inner join transacciomovi on transacciodocto.iddocto=transacciomovi.iddocto inner join planea_produccion on transacciomovi.idmovi=planea_produccion.cidmovim01 inner join admClientes on transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", "where idmovi=" & dttFrm03(0).Item(5).ToString.Trim & " and tipomov='OrdProd' and concep='OP' and padre='0'", "S").Trim
                End If
            End If

            Dim dttfrm05_1 As DataTable = Nothing
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Characteristics are only loaded when the product's characteristics flag is "1"
                ' and column 3 is "P". Otherwise dttfrm05_1 stays Nothing and the parameter is
                ' empty.
                If iCLSdevuelveDts.DevuelveValor("CBANCARA01", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where cidmovim01=" & dttFrm03(0).Item(5).ToString.Trim & " and padre='0'", "S").Trim = "1" Then
                    If dttFrm03(0).Item(3).ToString.Trim = "P" Then
                        dttfrm05_1 = iCLSdevuelveDts.DevuelveDTS("CVALORCA01 + ' = ' + ltrim(str(CUNIDADES))", "mgw10010 inner join MGW10004 on mgw10010.CIDPRODU01=Mgw10004.cidprodu01 inner join MGW10022 on MGW10004.cidvalor01=MGW10022.cidvalor01", "where CIDMOVTO02=" & dttFrm03(0).Item(5).ToString.Trim).Tables(0)
                    End If
                End If
            Else
                If iCLSdevuelveDts.DevuelveValor("CBANCARACTERISTICAS", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where cidmovim01=" & dttFrm03(0).Item(5).ToString.Trim & " and padre='0'", "S").Trim = "1" Then
                    If dttFrm03(0).Item(3).ToString.Trim = "P" Then
                        dttfrm05_1 = iCLSdevuelveDts.DevuelveDTS("CVALORCARACTERISTICA + ' = ' + ltrim(str(CUNIDADES))", "admMovimientos inner join admProductosDetalles on admMovimientos.CIDPRODUCTO=admProductosDetalles.CIDPRODUCTO inner join admCaracteristicasValores on admProductosDetalles.CIDVALORCARACTERISTICA1=admCaracteristicasValores.CIDVALORCARACTERISTICA", "WHERE CIDMOVTOOWNER=" & dttFrm03(0)(5).ToString.Trim).Tables(0)
                    End If
                End If
            End If


            Dim caracteristicasCad As String = ""
            If Not dttfrm05_1 Is Nothing Then
                For l As Integer = 0 To dttfrm05_1.Rows.Count - 1
                    ' Each value = units pair is followed by two spaces, giving a single line of
                    ' text.
                    caracteristicasCad = caracteristicasCad & dttfrm05_1(l)(0).ToString.Trim & "  "
                Next
            End If

            ' Passes Tables(1) as the report rows and Tables(0) as the images, which depends on
            ' the table order inside DtsReportes.
            Dim frmRpt05_1 As New FrmReportes02("RptOrdCup.rdlc", "DtsReportes_dttReportes", dtsRpt.Tables(1), "DtsReportes_dttImagen", dtsRpt.Tables(0))

            frmRpt05_1.addParametros("NombreEmp", FrmPrincipal.PNomEmpresa)

            frmRpt05_1.addParametros("Lote", dttDatos(0).Item(2).ToString.Trim)

            ' Splits the customer text at the first "$". Text without "$" makes IndexOf return -1,
            ' and Substring then throws.
            frmRpt05_1.addParametros("Cliente", DttClientes.Substring(0, DttClientes.IndexOf("$")))
            frmRpt05_1.addParametros("Rfc", DttClientes.Substring(DttClientes.IndexOf("$") + 1))
            frmRpt05_1.addParametros("Nombre", txtNomOper.Text)
            frmRpt05_1.addParametros("Caracteristica", caracteristicasCad)

            ' Repeats activaReporte while it leaves bErrorRep at 1, resetting the flag before each
            ' retry. Any other value ends the loop.
            Do
                iCLSdevuelveDts.activaReporte(frmRpt05_1)
                If OdbConnection.bErrorRep <> 1 Then
                    Exit Do
                End If
                OdbConnection.bErrorRep = 0
            Loop


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the three slot label arrays at indexes 0 to 3. Only index 0 holds an image, matching
    ''' the way slots are filled.
    ''' </summary>
    Private Sub limpiaPanel()
        ' Processes pending window messages before the labels are reset, so earlier label changes
        ' are handled first.
        Application.DoEvents()
        For i As Integer = 0 To 3
            If i = 0 Then
                lblDst1(i).Image = Nothing
                lblDst2(i).Image = Nothing
                lblDst3(i).Image = Nothing
            End If
            lblDst1(i).Text = ""
            lblDst2(i).Text = ""
            lblDst3(i).Text = ""

        Next
    End Sub

End Class
End Namespace
