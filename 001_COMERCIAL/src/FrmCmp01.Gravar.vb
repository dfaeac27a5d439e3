' Saves the form's purchase document and its grid lines through the SDK_ADMW layer, choosing
' tables, field padding and SQL date syntax by OdbConnection.sTipoSistema ("AdminPAQ" or the other
' system). gravar creates the document header first, then one movement per filled grid row, and
' then writes discounts, observations and expiry dates straight to the tables. Last it updates the
' header's extra texts, amounts, totals and due date. Around the save it zeroes the company's
' first tax parameter and writes the read value back in Finally, so exits through the Catch, the
' error branches and the code-104 retry all restore it.
Imports System.Text
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

#Region "Gravar"
    Private Sub gravar()
        ' The first tax of the parameters as it was before the save zeroed it; put back at the end.
        Dim mImpuesto1 As DataTable = Nothing
        Try
            ' mKey is only filled and used on the AdminPAQ path, where Afecta receives it after
            ' all lines are saved. mRespuesta starts at 0.
            Dim mDocto As New SDK_ADMW.tDocumento
            Dim mKey As New SDK_ADMW.tLlaveDocto
            Dim mRespuesta As Integer
            Dim conversor_a_utf8 As New System.Text.UTF8Encoding()
            Dim mFolio As Double = 0
            ' Currency 1 unless the lookup below replaces it.
            Dim Moneda As Integer = 1
            Dim mTipoCambio As Double
            Dim vAfecta As Integer = 0

            ' The client code has its single quotes doubled before it is concatenated into the
            ' WHERE clause. CInt throws on an empty or non-numeric result, and that exception ends
            ' in the Catch.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Moneda = CInt(ICLSdevuelveDts.DevuelveValor("CIDMONEDA2", "mgw10002", "WHERE Ccodigoc01='" & Replace(TxtCodigo.Text, "'", "''") & "'", "S"))
            Else
                Moneda = CInt(ICLSdevuelveDts.DevuelveValor("CIDMONEDA2", "admClientes", "WHERE CCODIGOCLIENTE='" & Replace(TxtCodigo.Text, "'", "''") & "'", "S"))

            End If

            Dim mSistemaOrigen As Integer = 205


            ' A non-numeric exchange rate makes CDbl throw here, before the tax parameter is
            ' zeroed, so Finally has nothing to restore.
            mTipoCambio = CDbl(txtTipo.Text.Trim)
            Dim mImporte As Double = 0
            Dim mCodConcepto As String = cmbConceptoCom.SelectedValue.ToString.Trim
            Dim mCodCteProv As String = TxtCodigo.Text.Trim
            Dim mCodigoAgente As String = "(Ninguno)"
            Dim mReferencia As String = txtRef.Text.Trim
            ' FormatDateTime returns a short-date string, and converting it back to Date drops the
            ' time of day, so mFecha is the picked day at midnight.
            Dim mFecha As Date = FormatDateTime(dtpFechaPed.Value, DateFormat.ShortDate)
            Dim mSerie As String = Txtserie.Text.Trim
            Dim mSerieCapturada As String = mSerie
            Dim mIdDocumento As Integer = 0

            Dim mSFecha As String = mFecha.ToString("MM/dd/yyyy")

            If mRespuesta > 0 Then
                MensajeError(mRespuesta)
            Else
                'guardando inf medimas

                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' New Byte(30) holds 31 bytes and New Byte(11) holds 12. GetBytes throws if
                    ' the UTF-8 bytes of the code or the padded series don't fit from index 0, and
                    ' non-ASCII characters take more than one byte each.
                    mKey.aCodConcepto = New Byte(30) {}
                    mKey.aSerie = New Byte(11) {}

                    Dim vLen As Int16 = 11

                    mSerie = f_RellenaConBlancos(mSerie, vLen)

                    conversor_a_utf8.GetBytes(mCodConcepto, 0, mCodConcepto.Length, mKey.aCodConcepto, 0)
                    conversor_a_utf8.GetBytes(mSerie, 0, mSerie.Length, mKey.aSerie, 0)

                    ' The next folio is asked for with the series as typed, not the padded one.
                    ' The value written into mFolio is used for the header, the key, the
                    ' fecha_cliente rows and the final message.
                    mRespuesta = SDK_ADMW.fSiguienteFolio(mCodConcepto, mSerieCapturada, mFolio)


                    mDocto.aCodConcepto = mCodConcepto
                    mDocto.aCodigoAgente = mCodigoAgente
                    mDocto.aCodigoCteProv = mCodCteProv
                    mDocto.aReferencia = mReferencia
                    mDocto.aFecha = mSFecha
                    mDocto.aSerie = mSerie
                    mDocto.aFolio = mFolio
                    mDocto.aNumMoneda = Moneda
                    mDocto.aTipoCambio = mTipoCambio
                    mDocto.aImporte = mImporte
                    mDocto.aDescuentoDoc1 = 0
                    mDocto.aDescuentoDoc2 = 0
                    mDocto.aSistemaOrigen = mSistemaOrigen
                    mDocto.aAfecta = vAfecta
                    mDocto.aGasto1 = 0
                    mDocto.aGasto2 = 0
                    mDocto.aGasto3 = 0


                    ' The key carries the same concept, series and folio as the header, so Afecta
                    ' later acts on this document.
                    mKey.aFolio = mFolio

                    ' The read must come before the UPDATE. Read afterwards, it would hold 0, and
                    ' Finally would write 0 back.
                    mImpuesto1 = ConsultaParametros.Consulta("SELECT Cimpuesto1 FROM Mgw10000")
                    IClsManttoTablas.operacion("UPDATE Mgw10000 SET Cimpuesto1=0")
                    ' On success mIdDocumento receives the new document's id, which every later
                    ' WHERE clause on the header uses.
                    mRespuesta = SDK_ADMW.fAltaDocumento(mIdDocumento, mDocto)

                Else
                    ' This branch sets no folio, agent or reference, so mFolio stays 0 unless it
                    ' is read back from admDocumentos at the end.
                    mImpuesto1 = ConsultaParametros.Consulta("SELECT CIMPUESTO1 FROM admParametros")
                    IClsManttoTablas.operacion("UPDATE admParametros SET CIMPUESTO1=0")
                    Dim Serie As String = Txtserie.Text
                    mDocto.aCodConcepto = mCodConcepto
                    mDocto.aSerie = Serie.ToString
                    mDocto.aFecha = mSFecha
                    mDocto.aCodigoCteProv = TxtCodigo.Text
                    mDocto.aSistemaOrigen = 205
                    mDocto.aAfecta = 0
                    mDocto.aNumMoneda = Moneda
                    mDocto.aTipoCambio = mTipoCambio

                    mRespuesta = SDK_ADMW.fAltaDocumento(mIdDocumento, mDocto)

                End If


                ' A nonzero result from fAltaDocumento skips all lines and goes to the error
                ' branch near the end.
                If mRespuesta = 0 Then

                    Dim mIDMOVIMIENT As Integer = 0
                    ' Rows with an empty code cell are skipped, but i still advances, so their
                    ' consecutive numbers are left unused.
                    For i As Integer = 0 To DgvCompras.RowCount - 1
                        If DgvCompras.Item(Ccodigo.Index, i).Value <> "" Then
                            Dim mCodproducto As String = Trim(DgvCompras.Item(Ccodigo.Index, i).Value)
                            Dim mMovimiento As New SDK_ADMW.tMovimiento

                            Dim mCodAlmacen As String = DgvCompras.Item(Calmacen.Index, i).Value
                            Dim mCodClasificacion As String = ""
                            Dim mCodProdSer As String = mCodproducto
                            Dim mRefMovimiento As String = ""
                            ' Rows 0, 1 and 3 with row 2 empty get 100, 200 and 400.
                            Dim mConsecutivo As Integer = (i + 1) * 100
                            Dim mCosto As Double = 0
                            Dim mPrecio As Double = CDbl(DgvCompras.Item(Cprecio.Index, i).Value)
                            Dim mUnidades As Double = CDbl(DgvCompras.Item(Ccantidad.Index, i).Value)
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                                ' Widths used for padding: 30 for warehouse, classification and
                                ' product, and 20 for the reference.
                                Dim vLen As Int16 = 30
                                mCodAlmacen = f_RellenaConBlancos(mCodAlmacen, vLen)

                                vLen = 30
                                mCodClasificacion = f_RellenaConBlancos(mCodClasificacion, vLen)

                                vLen = 30
                                mCodProdSer = f_RellenaConBlancos(mCodProdSer, vLen)

                                vLen = 20
                                mRefMovimiento = f_RellenaConBlancos(mRefMovimiento, vLen)

                                mMovimiento.aCodAlmacen = mCodAlmacen
                                mMovimiento.aCodClasificacion = mCodClasificacion
                                mMovimiento.aCodProdSer = mCodProdSer
                                mMovimiento.aReferencia = mRefMovimiento
                                mMovimiento.aConsecutivo = mConsecutivo
                                mMovimiento.aCosto = mCosto
                                mMovimiento.aPrecio = mPrecio
                                ' While lstCaracteristicas has any entries, each movement is
                                ' created with zero units, whatever the quantity cell holds.
                                If OdbConnection.lstCaracteristicas.Count > 0 Then
                                    mMovimiento.aUnidades = 0
                                Else
                                    mMovimiento.aUnidades = mUnidades
                                End If


                                'Ver que producto se va a agregar
                                'recuperar el costo del 
                                mCosto = ICLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Ccodigop01 = '" & Replace(Trim(DgvCompras.Item(Ccodigo.Index, i).Value), "'", "''") & "'", "S")
                                ' fAltaMovimiento writes the new movement id into mIDMOVIMIENT.
                                ' The direct UPDATEs and the fecha_cliente insert below use that
                                ' id as their key.
                                mRespuesta = SDK_ADMW.fAltaMovimiento(mIdDocumento, mIDMOVIMIENT, mMovimiento)
                            Else

                                mMovimiento.aCodAlmacen = DgvCompras.Item(Calmacen.Index, i).Value.ToString.Trim
                                mMovimiento.aConsecutivo = mConsecutivo
                                mMovimiento.aCodProdSer = DgvCompras.Item(Ccodigo.Index, i).Value.ToString.Trim
                                If OdbConnection.lstCaracteristicas.Count > 0 Then
                                    mMovimiento.aUnidades = 0
                                Else
                                    mMovimiento.aUnidades = mUnidades
                                End If
                                mMovimiento.aPrecio = mPrecio
                                'Ver que producto se va a agregar
                                'recuperar el costo del 
                                mCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE Ccodigoproducto = '" & Replace(Trim(DgvCompras.Item(Ccodigo.Index, i).Value), "'", "''") & "'", "S")

                                mRespuesta = SDK_ADMW.fAltaMovimiento(mIdDocumento, mIDMOVIMIENT, mMovimiento)

                            End If
                            If mRespuesta = 0 Then

                                If DgvCompras.Item(Cfechaext.Index, i).Value <> "" Then

                                    Dim mfechaEx As Date = CDate(DgvCompras.Item(Cfechaext.Index, i).Value)
                                    ' These three calls take no movement id and run as edit, set,
                                    ' save. Each result replaces mRespuesta, so only the
                                    ' fGuardaMovimiento result is kept.
                                    mRespuesta = SDK_ADMW.fEditarMovimiento()
                                    mRespuesta = SDK_ADMW.fSetDatoMovimiento("Cfechaex01", mfechaEx.ToString("MM/dd/yyyy"))
                                    mRespuesta = SDK_ADMW.fGuardaMovimiento()
                                    ' FoxPro's {^yyyy/MM/dd} date literal is AdminPAQ's alone (its "/" is the
                                    ' culture's date separator); the host system's company takes parameters.
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    IClsManttoTablas.operacion("INSERT INTO fecha_cliente(Cfolio,Cidmovim01,Cfechaex01,Nummovfc,Fechaplan,Movplan,Tipo)value(" & mFolio & "," & mIDMOVIMIENT & "," & mfechaEx.ToString("{^yyyy/MM/dd}") & ",0," & mFecha.ToString("{^yyyy/MM/dd}") & ",0,.F.)")
                                    Else
                                        ConsultaParametros.Ejecuta("INSERT INTO fecha_cliente (CIDMOVIM01, CFECHAEX01, NUMMOVFC, fechaplan) VALUES (?, ?, 0, ?)", mIDMOVIMIENT, mfechaEx, mFecha)
                                    End If

                                End If


                                ' Drops a trailing "%" from the first discount cell, so "10%"
                                ' becomes "10". An empty cell counts as 0.
                                Dim cadena As String = Convert.ToString(DgvCompras.Item(Cdescuento1.Index, i).Value).Trim.TrimEnd("%"c)
                                If cadena = "" Then cadena = "0"
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' The second discount cell is written as the amount and the
                                    ' cleaned first cell as the percentage. InvariantCulture keeps
                                    ' the decimal point a "." inside the SQL text, and an empty or
                                    ' non-numeric second cell makes CDbl throw into the Catch.
                                    IClsManttoTablas.operacion("UPDATE MGw10010 SET cdescuen01=" & CDbl(DgvCompras.Item(Cdescuento2.Index, i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",Cporcent06=" & CDbl(cadena).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE Cidmovim01=" & mIDMOVIMIENT)

                                Else

                                    IClsManttoTablas.operacion("UPDATE admMovimientos SET CDESCUENTO1=" & CDbl(DgvCompras.Item(Cdescuento2.Index, i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",CPORCENTAJEDESCUENTO1=" & CDbl(cadena).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE CIDMOVIMIENTO=" & mIDMOVIMIENT)
                                End If

                                If DgvCompras.Item("Cobserv", i).Value <> "" Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' Observations are written only when the cell is
                                        ' non-empty, with quotes doubled.
                                        IClsManttoTablas.operacion("UPDATE MGW10010 SET COBSERVA01='" & Replace(DgvCompras.Item("Cobserv", i).Value.ToString, "'", "''") & "' WHERE Cidmovim01=" & mIDMOVIMIENT)
                                    Else
                                        IClsManttoTablas.operacion("UPDATE admMovimientos SET COBSERVAMOV='" & Replace(DgvCompras.Item("Cobserv", i).Value.ToString, "'", "''") & "' WHERE CIDMOVIMIENTO=" & mIDMOVIMIENT)
                                    End If
                                End If
                            Else
                                ' After the error is shown and f_Termina runs, the loop stops.
                                ' mRespuesta stays nonzero, so the header update below is skipped,
                                ' while earlier rows stay saved.
                                MensajeError(mRespuesta)
                                Dim mTermina As Int16 = 0
                                f_Termina(mTermina)
                                Exit For
                            End If
                        End If
                    Next

                    If mRespuesta = 0 Then

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Only the AdminPAQ path calls Afecta, using the key built before the
                            ' header was saved.
                            Afecta(mKey)
                        End If

                        ' As with mFecha, the round trip through a short-date string strips the
                        ' time. The second call repeats the same truncation.
                        Dim mFechaVen As Date = FormatDateTime(dtpfechaVen.Value, DateFormat.ShortDate)
                        mFechaVen = FormatDateTime(mFechaVen, DateFormat.ShortDate)

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then

                            ' Cpendiente gets the same value as Ctotal. The quoted '/' in the
                            ' format gives literal slashes inside the FoxPro {^...} date whatever
                            ' the culture's separator.
                            IClsManttoTablas.operacion("UPDATE Mgw10008 SET Ctextoex01='" & Replace(txtExt1.Text, "'", "''") & "',Cobserva01='" & Replace(txtobserv.Text, "'", "''") & "',Ctextoex03='" & Replace(txtExt3.Text, "'", "''") & "',Cimporte01=" & CDbl(txtImp1.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",Cimporte02=" & CDbl(txtImp2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",Cimporte03=" & CDbl(txtImp3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",Cimpuesto1=" & CDbl(txtIva.Text) & ",Ctotal=" & CDbl(txtTotal.Text) & ",Cpendiente=" & CDbl(txtTotal.Text) & ",Cfechave01={^" & mFechaVen.ToString("yyyy'/'MM'/'dd") & "} WHERE Ciddocum01=" & mIdDocumento)
                        Else
                            ' Here the due date goes in as a quoted yyyy/MM/dd string, with no
                            ' FoxPro braces.
                            IClsManttoTablas.operacion("UPDATE admDocumentos SET CTEXTOEXTRA1='" & Replace(txtExt1.Text, "'", "''") & "',COBSERVACIONES='" & Replace(txtobserv.Text, "'", "''") & "',CTEXTOEXTRA3='" & Replace(txtExt3.Text, "'", "''") & "',CIMPORTEEXTRA1=" & CDbl(txtImp1.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",CIMPORTEEXTRA2=" & CDbl(txtImp2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",CIMPORTEEXTRA3=" & CDbl(txtImp3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",CIMPUESTO1=" & CDbl(txtIva.Text) & ",CTOTAL=" & CDbl(txtTotal.Text) & ",CPENDIENTE=" & CDbl(txtTotal.Text) & ",CFECHAVENCIMIENTO='" & mFechaVen.ToString("yyyy/MM/dd") & "' WHERE CIDDOCUMENTO=" & mIdDocumento)
                        End If

                        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            ' On this system name the folio is read back from the saved header. On
                            ' any other non-AdminPAQ name the message shows 0.
                            mFolio = ICLSdevuelveDts.DevuelveValor("CFOLIO", "admDocumentos", "WHERE CIDDOCUMENTO=" & mIdDocumento, "S")
                        End If

                        MsgBox("El documento: " & mFolio & " se cargo correctamente")
                        txtFolio.Text = mFolio

                        Dim CDepto As String = Trim(ICLSdevuelveDts.DevuelveValor("Depto", "tblconceptostk", "WHERE Ident=0 AND ctipodoc=10", "S"))

                    End If
                Else
                    MensajeError(mRespuesta)
                    ' On code 104 the whole save runs again after one second, with a new folio
                    ' lookup and header, and it keeps retrying for as long as 104 comes back. The
                    ' nested call reads the tax already zeroed, so it restores 0. This call's
                    ' Finally runs after it and restores the value read first.
                    If mRespuesta = 104 Then
                        System.Threading.Thread.Sleep(1000)
                        gravar()
                    Else
                        Dim mTermina As Int16 = 0
                        f_Termina(mTermina)
                    End If

                End If
            End If
        Catch ex As Exception
            ' Only the message is shown. Headers and movements already created through the SDK
            ' stay as they are.
            MessageBox.Show(ex.Message)
        Finally
            ' The first cell of the first row goes back as a parameter. If the query returned no
            ' rows, nothing is written.
            If mImpuesto1 IsNot Nothing AndAlso mImpuesto1.Rows.Count > 0 Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ConsultaParametros.Ejecuta("UPDATE Mgw10000 SET Cimpuesto1=?", mImpuesto1.Rows(0)(0))
                Else
                    ConsultaParametros.Ejecuta("UPDATE admParametros SET CIMPUESTO1=?", mImpuesto1.Rows(0)(0))
                End If
            End If
        End Try
    End Sub
#End Region

End Class
End Namespace
