' Lets the order form assign dates to grid rows, list the coupons of a production order and close
' captured work by week or by folio. Shared search fields (GCampo1–3, Gtabla, GCondicion) are
' filled before BuscaF3 is called, and the pick is then read back from FrmGen002_Busquedas. The
' dtpFechaProd picker floats over the "fecha" cell of dgvAsignacion and writes its value back
' through ponerFecha. The coupon and closing panels disable the header and the menu while they are
' open, and their close paths enable both again.
Imports System.Data
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one coupon's minutes to the running total dTotalMinCup and refreshes the total,
    ''' percentage and piece boxes. Example: 5 pieces at 10 minutes with a 20 percent setting on an
    ''' "OP" folio gives 10 + 2 = 12 minutes, so 60 is added.
    ''' </summary>
    Private Sub calculaValor(ByVal dNPzas As Double, ByVal dTiempAct As Double, ByVal iOrdenP As Integer, ByVal sTipoCup As String)
        ' Working minutes are shift minutes less meal minutes, for example 480 - 30 = 450. Both
        ' boxes are converted implicitly, so they must hold numbers.
        Dim dRes As Double = txtMinJornadas.Text - txtMinComida.Text
        ' Zero or negative working time (such as 30 and 30) stops the calculation, clears
        ' txtCodPrin and leaves every total unchanged.
        If dRes = 0 Or (dRes < 0) Then
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Los minutos de jornada no deben ser igual o menor a los minutos de comida!!!")
            txtCodPrin.Text = ""
            PicMsg.Focus()
            Exit Sub
        End If
        ' The extra percentage applies only when the order folio has an "OP" concept match that
        ' returns 1.
        If iCLSdevuelveDts.DevuelveValor("muestra", "transacciodocto", "where folio=" & iOrdenP & " and concep='OP'", "S") = 1 Then
            Dim dPorcACT As Double = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=662 and ident=70", "S").Trim
            ' "C.I." coupons keep their base time; all other types get the configured percentage
            ' added.
            If sTipoCup <> "C.I." Then
                dTiempAct = dTiempAct + (dTiempAct * (dPorcACT / 100))
            Else
            End If
        End If

        ' The total accumulates across calls, so it must be reset elsewhere before a new set of
        ' coupons is added.
        dTotalMinCup += (dNPzas * dTiempAct)
        txtTotalMin.Text = FormatNumber(dTotalMinCup, iDecimalesUnidades,,,TriState.False)
        ' The percentage is total coupon minutes over txtTotalJor times 100, read back from the
        ' formatted text boxes.
        txtPorcenProd.Text = FormatNumber((txtTotalMin.Text / txtTotalJor.Text) * 100, iDecimalesUnidades, , , )
        txtTotPza.Text = FormatNumber(txtTotPza.Text + dNPzas, iDecimalesUnidades, , ,)
        txtMinProd.Text = FormatNumber(txtTotPza.Text * txtTotalMin.Text, , , , )
    End Sub

    ''' <summary>
    ''' Leaving either the meal box or the shift box recomputes the minutes.
    ''' </summary>
    Private Sub txtMinComida_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinComida.LostFocus, txtMinJornadas.LostFocus
        calculaMin()
    End Sub

    ''' <summary>
    ''' Places the date picker over the current cell of dgvAsignacion and loads that cell's date
    ''' into it.
    ''' </summary>
    Private Sub ponerdtpicker()
        Dim iTmp As Integer
        Dim RectCelda As New Rectangle
        ' The picker width is set to the cell width, so iTmp works out to the cell X plus 80. With
        ' a cell at X=200, the picker sits at X=300, one pixel below the cell top.
        RectCelda = dgvAsignacion.GetCellDisplayRectangle(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex, True)
        '//Posicionamos el dtpFechaProd (estaba en invisible)
        dgvAsignacion.GetCellDisplayRectangle(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex, True)
        '//cambiamos el ancho
        dtpFechaProd.Width = RectCelda.Width

        '//Posicionamos el dtpFechaProd (estaba en invisible)
        iTmp = RectCelda.X + 80 + RectCelda.Width - dtpFechaProd.Width
        dtpFechaProd.Location = New Point(iTmp + 20, RectCelda.Y + 1)
        ' The picker must be visible before Focus, or it cannot take focus.
        dtpFechaProd.Visible = True
        '//Traemos la fecha de la celda
        dtpFechaProd.Value = dgvAsignacion(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex).Value
        '//Mandamos el foco al dtpFechaProd
        dtpFechaProd.Focus()
    End Sub

    ''' <summary>
    ''' Only rows below iFR_RegistrosNuevos open the picker, and only for a click in the "fecha"
    ''' column.
    ''' </summary>
    Private Sub dgvAsignacion_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAsignacion.CellClick
        If e.RowIndex < iFR_RegistrosNuevos Then
            If e.ColumnIndex = dgvAsignacion.Columns("fecha").Index Then
                ' Keeps the cell's date from before the edit in sFechaLab.
                sFechaLab = dgvAsignacion(e.ColumnIndex, e.RowIndex).Value
                ponerdtpicker()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the picker value into the "fecha" cell of the current row as a short date string. Any
    ''' error, such as having no current row, is shown in a message box.
    ''' </summary>
    Private Sub ponerFecha()
        Try
            dgvAsignacion.Item(dgvAsignacion.Columns("fecha").Index, dgvAsignacion.CurrentRow.Index).Value = FormatDateTime(dtpFechaProd.Value, DateFormat.ShortDate)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter or Escape commits the picked date to the cell.
    ''' </summary>
    Private Sub dtpFechaProd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFechaProd.KeyUp
        If e.KeyValue = Keys.Enter Or e.KeyValue = Keys.Escape Then
            dtpFechaProd.Visible = True
            ponerFecha()
        End If
    End Sub

    Private Sub dtpFechaProd_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaProd.CloseUp
        dtpFechaProd.Visible = True
        ponerFecha()
    End Sub


    ''' <summary>
    ''' Losing focus hides the picker and commits its value once more, so a date is saved however
    ''' editing ends.
    ''' </summary>
    Private Sub dtpFechaProd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaProd.LostFocus
        dtpFechaProd.Visible = False
        ponerFecha()
    End Sub

    ''' <summary>
    ''' Searches for a production order and fills dgvCupones with its coupons.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '------------------------------------------------------------------------
        'busco una produccion de datamov---PRODUCCION: Folio=CODIGO+Padre
        '------------------------------------------------------------------------
        GCampo1 = "CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END"
        GCampo2 = "cnombrep01"
        GCampo3 = "ident"
        Gtabla = "planea_produccion PP "
        ' The condition ends in "and", so BuscaF3 is expected to append the rest of the filter.
        GCondicion = "where padre='0' and "

        iclsConfiguraControl.BuscaF3(txtOrdProd, 50, 4, Nothing)
        ' An empty code means the search was cancelled. The grid then keeps its current rows.
        If FrmGen002_Busquedas.GCodigo <> "" Then

            txtOrdProd.Text = FrmGen002_Busquedas.GCodigo
            txtNomProd.Text = FrmGen002_Busquedas.GDescripcion
            Dim iOrdProd As Integer = FrmGen002_Busquedas.Gidentificador

            Dim dtcupones As DataTable
            ' Clears the grid before loading, so results from an earlier order do not mix in.
            dgvCupones.Rows.Clear()

            ' Under AdminPAQ, a predefined query is selected by number; otherwise the joined query
            ' is built here, filtered by the chosen order's ident.
            If sTipoSistema = "AdminPAQ" Then
                dtcupones = iCLSdevuelveDts.DevuelveDTS("", "", "", 28).Tables("tblcupones")
            Else
                dtcupones = iCLSdevuelveDts.DevuelveDTS("codoper,nomoper,CCODIGOPRODUCTO,codactiv,nomactiv,Num_piezas," & _
                                         "Num_bulto,Cod_barra,minactiv,Abrevia,tblcapturaoper.fechatra,COSTACTIV, tblcapturaoper.folio as folio_captura", "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblcapturaoper on tblcupones.id=tblcapturaoper.cupones inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario inner join tblEtiqueta on tblCupones.Tipo_cupon=tblEtiqueta.Tipo", "where PP.ident=" & iOrdProd, 22).Tables("tblcupones")
            End If

            For iconta As Integer = 0 To dtcupones.Rows.Count - 1 Step 1
                ' Columns are copied by position, so the grid's column order must match the 13
                ' fields in the select list.
                Me.dgvCupones.Rows.Add(dtcupones(iconta)(0), dtcupones(iconta)(1), dtcupones(iconta)(2), dtcupones(iconta)(3), dtcupones(iconta)(4), dtcupones(iconta)(5), dtcupones(iconta)(6), dtcupones(iconta)(7), dtcupones(iconta)(8), dtcupones(iconta)(9), dtcupones(iconta)(10), dtcupones(iconta)(11), dtcupones(iconta)(12))
            Next
        End If
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        pnlCupones.Visible = False
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the coupon panel and locks the header and menu until ToolStripButton11 closes it.
    ''' </summary>
    Private Sub ToolStripButton9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        'pnl de consultar todos los cupones que pertenecen a un folio
        pnlCupones.Visible = True
        grbEncabezado.Enabled = False
        tstMenu.Enabled = False
    End Sub

    Private Sub dgvAsignacion_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvAsignacion.CellMouseDown
    End Sub

    ''' <summary>
    ''' Loads the current year's weeks into cmbSemanas and preselects the week in progress. An empty
    ''' calendar stops here, and the closing panel does not open.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        cmbSemanas.DataSource = iCLSdevuelveDts.DevuelveDTS("'Semana ' + Ltrim(str(numsemana)) semana,id", "tblcalendario", "where anio=" & Now.Year, OEVARSISTEMA).Tables("tblcalendario")

        If cmbSemanas.Items.Count = 0 Then
            MsgBox("Debe de agregar el calendario de fecchas...")
            Exit Sub
        End If
        Dim fecha As Date = Now
        Dim iDiaActual As Integer
        If sTipoSistema = "AdminPAQ" Then
            ' Both branches pick the highest calendar id whose start date (stored as
            ' day/month/year text) is on or before today. The AdminPAQ branch rebuilds it as
            ' month/day/year for CTOD, while the SQL Server branch uses convert style 103.
            iDiaActual = iCLSdevuelveDts.DevuelveValor("top(1) id", "tblcalendario", "where CTOD(SUBSTR(diaini,4,2)+'/'+SUBSTR(diaini,1,2)+'/'+ SUBSTR(diaini,7)) <= {^" & fecha.ToString("yyyy/MM/dd") & "} and anio=" & Now.Year & " ORDER BY id desc", "I")
        Else
            iDiaActual = iCLSdevuelveDts.DevuelveValor("top(1) id", "tblcalendario", "where convert(date,diaini,103) <= '" & fecha.ToString("yyyy/MM/dd") & "' and anio=" & Now.Year & " ORDER BY id desc", "I")
        End If

        cmbSemanas.SelectedValue = iDiaActual

        pnlCerrar.Visible = True
        grbEncabezado.Enabled = False
        tstMenu.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes captured work after password authorisation: either a whole calendar week or one
    ''' folio.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If txtPwd.Text <> "" Then
            Dim iAuto As Integer = iCLSLlenaControl.AutorizaProceso(txtPwd.Text, 57)
            Select Case iAuto
                Case 1
                    If rdbSemana.Checked = True Then

                        Dim dFechIniCalen As Date = iCLSdevuelveDts.DevuelveValor("diaini", "tblcalendario", "where id=" & cmbSemanas.SelectedValue, "S").Trim
                        Dim dFechFinCalen As Date = iCLSdevuelveDts.DevuelveValor("diafin", "tblcalendario", "where id=" & cmbSemanas.SelectedValue, "S").Trim

                        ' Marks every capture whose fechatra falls inside the week with idmolde=2,
                        ' then flags the week with estado 'F'. The dates are sent as yyyy/MM/dd
                        ' text.
                        iClsManttoTablas.operacion("update tblcapturaoper set idmolde=2 where fechatra between '" & dFechIniCalen.ToString("yyyy/MM/dd") & "' and '" & dFechFinCalen.ToString("yyyy/MM/dd") & "'")
                        iClsManttoTablas.operacion("update tblcalendario set estado='F' where id=" & cmbSemanas.SelectedValue)
                    Else
                        If txtFolCerr.Text <> "" Then
                            If MsgBox("Realmente deseas cerrar este folio... una vez realizada la operación no podras realizar cambios a este folio", vbYesNo + vbDefaultButton2) = vbYes Then
                                Dim lFolCerr As Long
                                ' A folio that is not numeric runs no update and shows no message.
                                If Long.TryParse(txtFolCerr.Text.Trim, lFolCerr) Then
                                    iClsManttoTablas.operacion("update tblcapturaoper set idmolde=2 where folio=" & lFolCerr)
                                End If
                            End If
                        Else
                            MsgBox("Introduce el folio", vbQuestion)
                        End If

                    End If

                    ' The panel closes after any authorised attempt, even when the folio branch
                    ' updated nothing.
                    pnlCerrar.Visible = False
                    grbEncabezado.Enabled = True
                    tstMenu.Enabled = True
                Case USUARIONOAUTORIZADO
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario no tiene privilegios para realizar esta operación")
                    PicMsg.Focus()
                Case Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Contraseña incorrecta")
                    PicMsg.Focus()
            End Select
            ' The password is cleared after every check, whether it passed or not.
            txtPwd.Text = ""
        Else
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Introduzca la contraseña")
            PicMsg.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Searches captured operations joined to operators and fills the folio and operator boxes used
    ''' by the folio close.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GCampo1 = "folio"
        GCampo2 = "nomoper"
        GCampo3 = "codoper"
        Gtabla = "tblcapturaoper inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario"
        GCondicion = "WHERE "
        iclsConfiguraControl.BuscaF3(txtFolCerr, 34, 31, Nothing)

        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtFolCerr.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtOperCerr.Text = FrmGen002_Busquedas.GDescripcion.Trim
        End If
    End Sub

End Class
End Namespace
