' Updates a purchase document that was saved earlier, found by concept id 2 and the folio in
' txtFolio, from the rows of DgvCompras. A row with a product code but no movement id is added as
' a new movement through the SDK. A row that has a movement id is found with fBuscarIdMovimiento
' and its fields are rewritten one by one. The first tax in the parameters table is zeroed before
' the loop and set back from iva both on a normal end and in the Catch. The header's extra fields,
' totals and dates, and the Afecta call through the shared LlaveDocto, run only when res ends the
' loop as 1007.
Imports LORLEREL.Distribuidores
Imports System.Math
Imports System.Text

Namespace COMERCIAL
    Partial Public Class FrmCmp01
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' folio is not changed here. It is only written into the fecha_cliente inserts and into
        ''' the key's aFolio.
        ''' </summary>
        Private Sub gravarMov(ByRef folio As Integer)
            Try
                Dim encoding As New UTF8Encoding
                Dim res As Integer
                Dim NumArt As Double
                Dim codart As String

                Dim idDoc As Integer
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The folio text goes into the WHERE clause without quotes, so it has to be a
                    ' number for the lookup to match.
                    idDoc = CInt(ICLSdevuelveDts.DevuelveValor("Ciddocum01", "Mgw10008", "WHERE cidconce01=2 and Cfolio=" & txtFolio.Text, "I"))
                Else
                    idDoc = CInt(ICLSdevuelveDts.DevuelveValor("CIDDOCUMENTO ", "admDocumentos", "WHERE CIDCONCEPTODOCUMENTO =2 and Cfolio=" & txtFolio.Text, "I"))
                End If

                'Activamos la cuenta impuesto1 para que se cargue el impuesto del Documento
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Set back from iva at the end of the Try and again in the Catch, so the
                    ' restore happens whether or not a step throws.
                    IClsManttoTablas.operacion("UPDATE Mgw10000 SET Cimpuesto1=0")
                Else
                    IClsManttoTablas.operacion("UPDATE admParametros SET CIMPUESTO1=0")
                End If


                For Contador = 0 To DgvCompras.RowCount - 1

                    ' A CidMov cell holding Nothing compares equal to "", so that row is treated
                    ' as new. A row with an empty product code matches neither branch and is
                    ' skipped.
                    If DgvCompras(CidMov.Index, Contador).Value = "" And DgvCompras(Ccodigo.Index, Contador).Value <> "" Then
                        codart = Trim(DgvCompras(Ccodigo.Index, Contador).Value)
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The standard cost read here becomes the movement's aCosto through
                            ' caprecio. The price comes from the grid.
                            NumArt = ICLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Ccodigop01 = '" & codart.Replace("'", "''") & "'", "S")
                        Else
                            NumArt = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR ", "admProductos", "WHERE CCODIGOPRODUCTO  = '" & codart.Replace("'", "''") & "'", "S")
                        End If
                        Dim Movimiento As New SDK_ADMW.tMovimiento
                        Dim cod_almac As String = DgvCompras(Calmacen.Index, Contador).Value
                        Dim ccodigoconcepto01 = ""
                        Dim ccodigoproducto = codart
                        Dim creserva01 As String = ""
                        ' Numbered as in gravar. Row 0 gets 100 and row 3 gets 400, and skipped
                        ' rows still advance the number.
                        Dim cconsecutivo As Integer = (Contador + 1) * iValCuenta
                        Dim caprecio As Double = NumArt

                        ' Warehouse and product codes are padded to 10 and 20 characters here, not
                        ' to the 30 used in gravar.
                        cod_almac = f_RellenaConBlancos(cod_almac, 10)
                        ccodigoconcepto01 = f_RellenaConBlancos(ccodigoconcepto01, 3)
                        ccodigoproducto = f_RellenaConBlancos(ccodigoproducto, 20)
                        creserva01 = f_RellenaConBlancos(creserva01, 30)
                        Movimiento.aCodAlmacen = cod_almac
                        Movimiento.aCodProdSer = ccodigoproducto
                        Movimiento.aConsecutivo = cconsecutivo
                        Movimiento.aCosto = caprecio
                        ' Price and units go in from the grid cells as they are. Unlike gravar,
                        ' units are not zeroed when lstCaracteristicas has entries.
                        Movimiento.aPrecio = DgvCompras(Cprecio.Index, Contador).Value
                        Movimiento.aUnidades = DgvCompras(Ccantidad.Index, Contador).Value
                        ' Starts at 0. After fAltaMovimiento it serves as the movement id in the
                        ' fecha_cliente insert and the observation update.
                        Dim iCuentaMov As Integer = 0
                        res = SDK_ADMW.fAltaMovimiento(idDoc, iCuentaMov, Movimiento)
                        If res = 0 Then
                            If DgvCompras(Cfechaext.Index, Contador).Value <> "" Then
                                ' Edit, set and save must run in this order on the movement just
                                ' added. Each call overwrites res, so only the save's result is
                                ' kept.
                                res = SDK_ADMW.fEditarMovimiento()
                                Dim fechaext As Date = DgvCompras(Cfechaext.Index, Contador).Value
                                ' The server date is stored as Fechaplan in fecha_cliente, next to
                                ' the extra date from the grid.
                                Dim fechaexart As Date = ICLSLlenaControl.FechaServer()
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    res = SDK_ADMW.fSetDatoMovimiento("Cfechaex01", fechaext.ToString("MM/dd/yyyy"))
                                Else
                                    res = SDK_ADMW.fSetDatoMovimiento("CFECHAEXTRA", fechaext.ToString("MM/dd/yyyy"))
                                End If
                                res = SDK_ADMW.fGuardaMovimiento()
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' AdminPAQ takes FoxPro date literals and .F. for Tipo. The
                                    ' other system gets quoted date strings and 0.
                                    IClsManttoTablas.operacion("INSERT INTO fecha_cliente(Cfolio,Cidmovim01,Cfechaex01,Nummovfc,Fechaplan,Movplan,Tipo)value(" & folio & "," & iCuentaMov & "," & fechaext.ToString("{^yyyy/MM/dd}") & ",0," & fechaexart.ToString("{^yyyy/MM/dd}") & ",0,.F.)")
                                Else
                                    IClsManttoTablas.operacion("INSERT INTO fecha_cliente(Cfolio,Cidmovim01,Cfechaex01,Nummovfc,Fechaplan,Movplan,Tipo)value(" & folio & "," & iCuentaMov & ",'" & fechaext.ToString("yyyy/MM/dd") & "',0,'" & fechaexart.ToString("yyyy/MM/dd") & "',0,0)")
                                End If
                            End If

                            ' A cell holding Nothing compares equal to "", so it ends up as ''. A
                            ' non-empty text is passed to campoMemo and then wrapped in quotes.
                            Dim observaMov As String = DgvCompras(Cobserv.Index, Contador).Value
                            If observaMov <> "" Then
                                campoMemo(observaMov)
                                observaMov = "'" & observaMov & "'"
                            Else
                                observaMov = "''"
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                IClsManttoTablas.operacion("UPDATE MGW10010 SET COBSERVA01=" & observaMov & " WHERE Cidmovim01=" & iCuentaMov)
                            Else
                                IClsManttoTablas.operacion("UPDATE admMovimientos SET COBSERVAMOV  =" & observaMov & " WHERE CIDMOVIMIENTO =" & iCuentaMov)
                            End If

                        Else
                            ' The first failed add stops the loop. Movements added before it stay
                            ' on the document, and res keeps the failure code.
                            MensajeError(res)
                            f_Termina(0)
                            Exit For
                        End If
                    Else
                        If DgvCompras(Ccodigo.Index, Contador).Value <> "" Then
                            ' A CidMov cell that is not numeric makes CInt throw, which sends
                            ' control to the Catch.
                            Dim conse As Integer = CInt(DgvCompras(CidMov.Index, Contador).Value)
                            Dim fechaExtra As Date
                            ' fechaExtra keeps its default value when the cell is empty, but in
                            ' that case it is never read.
                            If DgvCompras(Cfechaext.Index, Contador).Value <> "" Then
                                fechaExtra = DgvCompras(Cfechaext.Index, Contador).Value
                            End If
                            Dim folioprov As Integer = CInt(txtFolio.Text)
                            Dim catxc As String = cmbConceptoCom.SelectedValue.ToString().Trim()
                            Dim situacemb As String = ""
                            Dim concepcemb As String = folioprov
                            ' Its result is overwritten by the calls below and is never checked.
                            res = SDK_ADMW.fBuscarDocumento(catxc, situacemb, concepcemb)

                            ' If the movement id is not found, the row gets no edit and no SQL
                            ' update.
                            If SDK_ADMW.fBuscarIdMovimiento(conse) = 0 Then
                                SDK_ADMW.fEditarMovimiento()
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    res = SDK_ADMW.fSetDatoMovimiento("Cunidades", CDbl(DgvCompras(Ccantidad.Index, Contador).Value.ToString.Trim()))
                                Else
                                    res = SDK_ADMW.fSetDatoMovimiento("CUNIDADESCAPTURADAS", CDbl(DgvCompras(Ccantidad.Index, Contador).Value.ToString.Trim()))
                                End If

                                If res <> 0 Then
                                    MensajeError(res)
                                End If

                                res = SDK_ADMW.fSetDatoMovimiento("Cprecio", CDbl(DgvCompras(Cprecio.Index, Contador).Value.ToString.Trim()))
                                If res <> 0 Then
                                    MensajeError(res)
                                End If

                                If DgvCompras(Cfechaext.Index, Contador).Value <> "" Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        res = SDK_ADMW.fSetDatoMovimiento("Cfechaex01", fechaExtra.ToString("MM/dd/yyyy"))
                                    Else
                                        res = SDK_ADMW.fSetDatoMovimiento("CFECHAEXTRA", fechaExtra.ToString("MM/dd/yyyy"))
                                    End If
                                End If

                                ' When no extra date was set, res here still holds the price
                                ' result already checked above.
                                If res <> 0 Then
                                    MensajeError(res)
                                End If

                                Dim refkit As String = DgvCompras(CReferencia.Index, Contador).Value

                                ' In VB a String equals Nothing also when it is "", so an empty
                                ' reference is passed as "".
                                If refkit = Nothing Then
                                    refkit = ""
                                End If

                                ' Only AdminPAQ sets the reference. On the other system res keeps
                                ' the earlier result for the check below.
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    res = SDK_ADMW.fSetDatoMovimiento("Creferen01", refkit)
                                Else
                                End If

                                If res <> 0 Then
                                    MensajeError(res)
                                End If


                                Dim iimpuesto As String = DgvCompras(CporcenIva.Index, Contador).Value
                                ' An empty or Nothing tax cell becomes "0%", which gives 0 below.
                                If iimpuesto = Nothing Then
                                    iimpuesto = "0%"
                                End If

                                ' Keeps the text before "%". For "16%", IndexOf gives 2 and Mid
                                ' returns "16". A value without "%" gives a length of -1, which
                                ' makes Mid throw into the Catch.
                                iimpuesto = Mid(iimpuesto, 1, iimpuesto.IndexOf("%"))
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    res = SDK_ADMW.fSetDatoMovimiento("Cporcent01", CDbl(iimpuesto))
                                Else
                                    res = SDK_ADMW.fSetDatoMovimiento("CPORCENTAJEIMPUESTO1", CDbl(iimpuesto))
                                End If

                                If res <> 0 Then
                                    MensajeError(res)
                                End If

                                ' The save's result is not stored, so res leaves this branch with
                                ' the tax-percentage result.
                                SDK_ADMW.fGuardaMovimiento()

                                Dim observaMov As String = DgvCompras(Cobserv.Index, Contador).Value
                                If observaMov <> "" Then
                                    campoMemo(observaMov)
                                    observaMov = "'" & observaMov & "'"
                                Else
                                    observaMov = "''"
                                End If
                                Dim codAlmacen As String
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' Turns the warehouse code in the grid into the warehouse id.
                                    ' That id is written together with the observation after the
                                    ' SDK save.
                                    codAlmacen = ICLSdevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE ccodigoa01='" & DgvCompras(Calmacen.Index, Contador).Value & "'", "S").Trim()
                                Else
                                    codAlmacen = ICLSdevuelveDts.DevuelveValor("CIDALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & DgvCompras(Calmacen.Index, Contador).Value & "'", "S").Trim()
                                End If

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    IClsManttoTablas.operacion("UPDATE MGW10010 SET COBSERVA01=" & observaMov & ",cidalmacen=" & codAlmacen & " WHERE Cidmovim01=" & conse)
                                Else
                                    IClsManttoTablas.operacion("UPDATE admMovimientos SET COBSERVAMOV=" & observaMov & ",CIDALMACEN=" & codAlmacen & " WHERE CIDMOVIMIENTO=" & conse)
                                End If


                            End If

                        End If

                    End If

                Next


                ' res holds the last stored SDK result of the loop. With an empty grid it stays 0
                ' and this block is skipped. If the last row was an existing movement, res is the
                ' tax-percentage result.
                If res = 1007 Then
                    Dim cuenta As String
                    cuenta = cmbConceptoCom.SelectedValue
                    Dim serie As String
                    serie = Txtserie.Text
                    ' Three bytes for the concept and twelve for the serie. GetBytes throws if the
                    ' UTF-8 text does not fit, and the serie is not padded here as it is in
                    ' gravar.
                    Dim aCodConcepto(0 To 2) As Byte
                    Dim aSerie(0 To 11) As Byte
                    Dim aFolio As Double
                    encoding.GetBytes(cuenta, 0, cuenta.Length, aCodConcepto, 0)
                    encoding.GetBytes(serie, 0, serie.Length, aSerie, 0)
                    aFolio = folio
                    LlaveDocto.aCodConcepto = aCodConcepto
                    LlaveDocto.aSerie = aSerie
                    LlaveDocto.aFolio = aFolio
                    ' Only AdminPAQ calls Afecta. The key is kept in the form's LlaveDocto field.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        Afecta(LlaveDocto)
                    End If

                    ' Going through a short-date string drops the time of day before the dates are
                    ' formatted into SQL.
                    Dim fechavenc As Date = FormatDateTime(dtpfechaVen.Value, DateFormat.ShortDate)
                    TxtCodigo.Focus()
                    Dim fechaentrecepcion As Date = FormatDateTime(dtpFechaEnt.Value, DateFormat.ShortDate)
                    Dim obserdocto As String = txtobserv.Text
                    If obserdocto <> "" Then
                        campoMemo(obserdocto)
                        obserdocto = "'" & obserdocto & "'"
                    Else
                        obserdocto = "''"
                    End If
                    ' The second extra amount is always written as 0, whatever txtImp2 holds.
                    Dim CImporte2 As Byte = 0

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' txtImp1 and txtImp3 go into the SQL exactly as typed. IVA and total pass
                        ' through CDbl and are formatted with the current culture.
                        IClsManttoTablas.operacion("UPDATE Mgw10008 SET Creferen01='" & txtRef.Text.Replace("'", "''") & "',Ctextoex01='" & txtExt1.Text.Replace("'", "''") & "',Ctextoex02='" & txtExt2.Text.Replace("'", "''") & "',Cobserva01=" & obserdocto & ",Ctextoex03='" & txtExt3.Text.Replace("'", "''") & "',CIMPORTE01=" & txtImp1.Text & ",CIMPORTE02=" & CImporte2 & ",CIMPORTE03=" & txtImp3.Text & ",CIMPUESTO1=" & CDbl(txtIva.Text) & ",CTOTAL=" & CDbl(txtTotal.Text) & ",CPENDIENTE=" & CDbl(txtTotal.Text) & ",Cfechave01={^" & fechavenc.ToString("yyyy/MM/dd") & "},Cfechaen01={^" & fechaentrecepcion.ToString("yyyy/MM/dd") & "} WHERE Ciddocum01=" & idDoc)
                    Else
                        ' On this system the dates are written as yyyyMMdd strings, not as FoxPro
                        ' literals.
                        IClsManttoTablas.operacion("UPDATE admDocumentos SET CREFERENCIA='" & txtRef.Text.Replace("'", "''") & "',CTEXTOEXTRA1='" & txtExt1.Text.Replace("'", "''") & "',CTEXTOEXTRA2='" & txtExt2.Text.Replace("'", "''") & "',COBSERVACIONES=" & obserdocto & ",CTEXTOEXTRA3='" & txtExt3.Text.Replace("'", "''") & "',CIMPORTEEXTRA1=" & txtImp1.Text & ",CIMPORTEEXTRA2=" & CImporte2 & ",CIMPORTEEXTRA3=" & txtImp3.Text & ",Cimpuesto1=" & CDbl(txtIva.Text) & ",Ctotal=" & CDbl(txtTotal.Text) & ",Cpendiente=" & CDbl(txtTotal.Text) & ",CFECHAVENCIMIENTO='" & fechavenc.ToString("yyyyMMdd") & "',CFECHAENTREGARECEPCION='" & fechaentrecepcion.ToString("yyyyMMdd") & "' WHERE CIDDOCUMENTO=" & idDoc)
                    End If
                End If

                'Restauramos valor del impuesto
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Restores the first tax after the zeroing above. This runs whether or not the
                    ' header block ran.
                    IClsManttoTablas.operacion("UPDATE Mgw10000 SET Cimpuesto1=" & iva)
                Else
                    IClsManttoTablas.operacion("UPDATE admParametros SET CIMPUESTO1=" & iva)
                End If

            Catch ex As Exception
                ' Movements already added or edited stay saved. Only the tax value is put back.
                MessageBox.Show(ex.Message)
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    IClsManttoTablas.operacion("UPDATE Mgw10000 SET Cimpuesto1=" & iva)
                Else
                    IClsManttoTablas.operacion("UPDATE admParametros SET CIMPUESTO1=" & iva)
                End If
            End Try
        End Sub


    End Class
End Namespace
