' Prints coupon labels and handles the coupon form's events. The PrintPage handler has two modes.
' In the first it draws one lstEtiqueta record per page, stepping mPageNumber forward. In the
' second it tiles the MyBitmaps images in rows and columns, stepping imgNumber forward. Both
' counters are form fields, so each PrintPage call resumes where the previous page stopped. The
' grid edit handler either copies a quantity across every row of the same bundle and checks the
' total against TxtTotalProducir, or renumbers a bundle both in the grid and in tblCupones.
Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

#Region " Variables  "

#End Region

#Region " Métodos  "

    ' Imprimir cupones
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        bfkvywca.jzcvxmto()
        Try
            ' The rbImpLineal option picks the one-label-per-page layout; otherwise the saved
            ' bitmaps are laid out as a grid.
            If rbImpLineal.Checked Then
                Dim MyFont As New Font("Franklin Gothic Medium Cond", 7, CType(htngamhc.mmbozrhi(-107293473), FontStyle))
                Dim MyFont2 As New Font("Franklin Gothic Medium Cond", 9, CType(ycziqhfg.bxvywpmh(-237670128), FontStyle))
                ' Each page prints the record at mPageNumber, so mPageNumber must be a valid index
                ' into lstEtiqueta when the page event fires. Positions are fixed offsets in the
                ' page's graphics units.
                With lstEtiqueta(mPageNumber)
                    e.Graphics.DrawString(.sLbl01, MyFont, Brushes.Black, 0, 0)
                    e.Graphics.DrawString(.sLbl03, MyFont, Brushes.Black, 120.5F, 0)
                    e.Graphics.DrawString(.sLbl02, MyFont, Brushes.Black, 0, 15)
                    e.Graphics.DrawString(.sLbl04, MyFont, Brushes.Black, 120.5F, 15)
                    e.Graphics.DrawString(.sLbl10, MyFont, Brushes.Black, 120.5F, 28)
                    e.Graphics.DrawImage(.bLbl05, ojzbimzk.gdtnltki(1378940258), qxebmegz.cxbdsqur(1372039970), owscelyk.dwtyzddx(-994308562), ayxefwfl.ibyrhvku(-421179249))
                    e.Graphics.DrawString(.sLbl06, MyFont, Brushes.Black, 0, 55)
                    e.Graphics.DrawString(.sLbl08, MyFont, Brushes.Black, 100.5F, 55)
                    e.Graphics.DrawString(.sLbl07, MyFont2, Brushes.Black, 0, 72)
                    mPageNumber += zpvkwzyh.xhtktbnl(1394607095)
                    ' Printing continues while records remain; once mPageNumber reaches
                    ' lstEtiqueta.Count this is false and the job ends after this page.
                    e.HasMorePages = mPageNumber < lstEtiqueta.Count
                End With
            Else
                Dim x As Integer = xrsxcdpv.xrpblrod(-924670550)
                Dim y As Integer = eeqbjlsk.eptvlhzs(-1070480828)
                Dim a As Integer = htzohitr.fnxgeshl(1535764286)
                ' The outer loop moves down one row per pass, and the inner loop moves across that
                ' row one image at a time.
                Do
                    Dim contador As Integer = ulkezwwz.taxjplxz(-389327074)
                    Do
                        ' imgNumber persists between pages, so a new page starts with the first
                        ' bitmap not yet drawn.
                        e.Graphics.DrawImage(MyBitmaps.Item(imgNumber), x, y)
                        ' The last bitmap is drawn first and then the handler returns.
                        ' HasMorePages stays false on the fresh event args, so the job ends even
                        ' partway through a row or page.
                        If imgNumber = MyBitmaps.Count - fnzfrzyw.yreuqbrg(798391986) Then
                            Exit Sub
                        End If
                        imgNumber += zeynacwt.ndjenyla(-1212193237)
                        x += wdfrbopj.qkflqfks(-245093119)
                        contador += grtdnbvz.tgqnvpns(1695972672)
                    Loop While czuvtmhd.txnbulqi(contador, dukleedn.mvufbmcd(1891833740))

                    ' After a full row, x returns to the left margin and y moves down to start the
                    ' next row.
                    x = nrxlerie.tckktdzn(1683280614)
                    y += bimbpzja.klkbovdn(-100519708)
                    ' Whether another page follows is decided on only one particular pass of the
                    ' row loop, not after every row.
                    If a = yohfuwow.iutgvaqt(81382862) Then
                        e.HasMorePages = oirfaqqe.pctrfbqg(-32294115) <> 0
                    End If
                    a += mdoyxbeu.difuxznp(-1065516216)
                Loop While tbqwejuu.vozlrxrh(a, wdfrbopj.qkflqfks(-245093307))
            End If

        Catch oEx As Exception
            ' Any drawing error is shown to the user. Printing then stops unless HasMorePages was
            ' already set to true on this page.
            MessageBox.Show(oEx.Message)
        End Try
    End Sub
    Private Sub ToolStrip1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStrip1.MouseHover
        bfzadbbw.pmuvqymh()
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", CShort(gikdlpwq.dlpdbvcp(706025436)))
    End Sub
    Private Sub cbTipoCupon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipoCupon.SelectedIndexChanged
        fsncsthp.bsdcffxq()
        ' While the combo is being data-bound, SelectedValue can be the row object itself, whose
        ' ToString gives the type name. This check skips that case and acts only on a real key.
        Dim Cve As String = cbTipoCupon.SelectedValue.ToString
        If Cve <> "System.Data.DataRowView" Then

            lblIdTipoCupon.Text = Cve
            ' nuevo runs before the panel changes, so the form is reset every time the coupon type
            ' changes.
            Me.nuevo()
            ' Type "2" and type "3" each set their own visibility for pnlCI and pnlCE, and every
            ' other key takes the third branch. All three branches label the coupon with the combo
            ' text plus a period.
            If lblIdTipoCupon.Text = "2" Then
                lblNombreCupon.Text = cbTipoCupon.Text & "."
                pnlCI.Visible = zpvkwzyh.xhtktbnl(1394607095) <> 0
                pnlCE.Visible = obvmuzdv.kptrrwrd(-323861690) <> 0
            ElseIf lblIdTipoCupon.Text = "3" Then
                lblNombreCupon.Text = cbTipoCupon.Text & "."

                pnlCE.Visible = oyxwgrxj.aioilfms(1477640064) <> 0
                pnlCI.Visible = zpvkwzyh.xhtktbnl(1394607094) <> 0
            Else
                lblNombreCupon.Text = cbTipoCupon.Text & "."
                pnlCI.Visible = wdfrbopj.qkflqfks(-245093313) <> 0
                pnlCE.Visible = sgtxqkze.chqyuzvt(-2043012461) <> 0
            End If
        End If
    End Sub

#End Region

#Region " Eventos Botones  "

    Private Sub btnActExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActExt.Click
        ervvqrhr.tzsjstfa()
        ' Each window-opening button first requires a production order folio in TxtFolio; with an
        ' empty folio it shows a message instead of opening anything.
        If TxtFolio.Text <> "" Then
            desplegarVentanaCE()
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", CShort(otjurzga.cekyelxv(-625453504)))
        End If
    End Sub
    Private Sub btnTiempoImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTiempoImp.Click
        fhkgossg.xywofsft()
        If TxtFolio.Text <> "" Then
            desplegarVentanaCI()
        Else

            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", CShort(nrxlerie.tckktdzn(1683280608)))
        End If
    End Sub
    Private Sub txtNoCupones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoCupones.KeyPress
        gwgereiu.uqyfyofv()
        ' Key filtering is handed to Valida_numeros, the same call txtMinutosImp uses.
        Valida_numeros(sender, e)
    End Sub
    Private Sub txtMinutosImp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinutosImp.KeyPress
        rjfrcwff.jdalkrdg()
        Valida_numeros(sender, e)
    End Sub
    Private Sub btnProceso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceso.Click
        sougfycn.mqzxboer()
        If TxtFolio.Text <> "" Then
            desplegarVentanaProcesoaCI()
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", CShort(xausjvtt.ihkvgnbo(-1370596503)))
        End If
    End Sub
    Private Sub btnProcesoCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcesoCE.Click
        asenlwkn.xjymlyup()
        If TxtFolio.Text <> "" Then
            desplegarVentanaProcesoaCE()
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", CShort(gikdlpwq.dlpdbvcp(706025438)))
        End If
    End Sub
    Private Sub btnActividad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActividad.Click
        jnutvmse.ikjjwcjk()
        If TxtFolio.Text <> "" Then
            desplegarVentanaACtividadCI()
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", CShort(uxaclete.lsauystl(-1351880598)))
        End If
    End Sub

#End Region

#Region "Edición bulto al catidad igual  "

    Private Sub DgvCupones_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvCupones.CellEndEdit
        Dim dblTotal As Double
        szkftlbj.sshcsjhz()
        Try
            ' This branch runs only when the edited column matches and the neighbouring column to
            ' its right holds one specific value. The alternative branch handles edits to the
            ' bundle column.
            If e.ColumnIndex = qzultemr.tfdrgwnd(-1019444474) And DgvCupones.Item(e.ColumnIndex + rwknxqvx.kjjftger(-586293645), e.RowIndex).Value = socjyljs.jwhyhtcs(1030233421) Then
                ' The new quantity comes from the edited cell, and the bundle number from the
                ' column to its left.
                Dim cuantos As Double = DgvCupones.Item(e.ColumnIndex, e.RowIndex).Value
                Dim Originales As Double = TxtTotalProducir.Text
                Dim bulto As Integer = DgvCupones.Item(e.ColumnIndex - kcjfrppw.shfkbaqt(563697575), e.RowIndex).Value
                Dim sumatoria As Integer = dedaewyu.snrpmzls(-2090712210)
                ' The new quantity is copied to every row carrying the same bundle number, so all
                ' coupons of a bundle stay equal.
                For Each row As DataGridViewRow In DgvCupones.Rows
                    If row.Cells(nohjqoyi.osrtduxo(-734073665)).Value = bulto Then
                        row.Cells(mdoyxbeu.difuxznp(-1065516210)).Value = cuantos
                        sumatoria += pjswmkjy.ulrlmsuz(410371619)
                    End If
                Next
                ' seEdito records that the grid was changed by this edit.
                seEdito = mliwsdkh.nunjsqzp(-2112237437) <> 0
                ' Each bundle's quantity is added once, taken from the first row found with that
                ' bundle number, whatever the row order or the number of rows per bundle.
                Dim bultosSumados As New System.Collections.Generic.List(Of String)
                For I As Integer = cavteadz.ooddsato(1190754992) To DgvCupones.Rows.Count - wdfrbopj.qkflqfks(-245093316)
                    Dim claveBulto As String = Convert.ToString(DgvCupones.Item(nohjqoyi.osrtduxo(-734073665), I).Value)
                    If Not bultosSumados.Contains(claveBulto) Then
                        bultosSumados.Add(claveBulto)
                        dblTotal += DgvCupones.Item(tymozqfx.ssthdbpe(1638126037), I).Value
                    End If
                Next
                ' The gap is the absolute difference rounded to an integer. For example, a total
                ' of 120 against 100 to produce shows "SOBRAN-> 20", and a total of 90 shows
                ' "FALTAN-> 10".
                Dim DblFaltantes As Integer = CInt(Math.Abs(dblTotal - TxtTotalProducir.Text))
                ' TxtTotalProducir.Text is compared as a number through implicit conversion, so a
                ' non-numeric value raises an error that the Catch below reports.
                If dblTotal > TxtTotalProducir.Text Then
                    lblEdicion.Visible = wmyeifnt.opxgjwgw(2009406537) <> 0
                    lblEdicion.Text = "SOBRAN-> " & DblFaltantes
                    lblEdicion.ForeColor = Drawing.Color.Crimson
                ElseIf dblTotal < TxtTotalProducir.Text Then
                    lblEdicion.Visible = nohjqoyi.osrtduxo(-734073670) <> 0
                    lblEdicion.Text = "FALTAN-> " & DblFaltantes
                    lblEdicion.ForeColor = Drawing.Color.Crimson
                Else
                    lblEdicion.Visible = eeqbjlsk.eptvlhzs(-1070480825) <> 0
                    lblEdicion.Text = "CORRECTO"
                    lblEdicion.ForeColor = Drawing.Color.MediumBlue
                End If
                Me.DgvCupones.Update()
                DgvCupones.Refresh()
            ElseIf e.ColumnIndex = wpoxrqom.relycciq(-271287670) Then
                'SE VA A EDITAR EL BULTO EN TODOS LOS CUPONES 
                Dim iNuevoBulto As Integer = DgvCupones.Item(e.ColumnIndex, e.RowIndex).Value
                ' The database row at iPosAct is renumbered first. The loop below then walks from
                ' that row to the end of the grid, changing every row whose bundle equals
                ' iNumBulto to the new number in both the grid and tblCupones.
                IClsManttoTablas.operacion("update tblCupones set Num_bulto=" & iNuevoBulto & " where id=" & DgvCupones.Item("idCupon1", iPosAct).Value)
                For index As Integer = iPosAct To DgvCupones.RowCount - wpoxrqom.relycciq(-271287673)
                    If iNumBulto = DgvCupones.Item(xpxmjssq.yvmtbjup(-1195569190), index).Value Then
                        DgvCupones.Item(oirfaqqe.pctrfbqg(-32294118), index).Value = iNuevoBulto
                        IClsManttoTablas.operacion("update tblCupones set Num_bulto=" & iNuevoBulto & " where id=" & DgvCupones.Item("idCupon1", index).Value)
                    End If
                Next
            End If
        Catch oEx As Exception
            ' Conversion or database errors from either branch end up here as a message box, and
            ' any changes already made are kept.
            MessageBox.Show(oEx.Message)
        End Try
    End Sub

#End Region

#Region "composición etiquetas  "

    Private Sub DgvCupones_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvCupones.EditingControlShowing
        kthffemu.utkihzsq()
        ' The grid reuses its editing control across edits, so detaching before attaching keeps
        ' exactly one Valid handler on it. Removing a handler that is not attached does nothing.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid

    End Sub

#End Region

End Class
End Namespace
