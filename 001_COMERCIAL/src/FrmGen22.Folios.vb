' Loads a saved capture folio back into the assignment form so it can be reviewed or edited.
' obtenFolio lets the user pick a folio through the shared search form. It then reads the folio's
' capture rows and coupon details, refills the header, shift fields and dgvAsignacion, and calls
' calculaValor for each row to rebuild the totals. Afterwards dTotalMinCup and iFR_RegistrosNuevos
' are left set, so later scans add to the loaded total and only loaded rows open the date picker.
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

#Region "Funciones Privadas"

    ''' <summary>
    ''' Clears the folio, its operator and its status before another folio is looked up.
    ''' </summary>
    Private Sub limpiaCampos()
        txtFolio.Text = ""
        txtNomOper.Text = ""
        lblEstatus.Text = ""
    End Sub

    Private Sub obtenFolio()
        ' Clearing first means a search that returns no choice leaves the folio, operator and
        ' status empty.
        Call limpiaCampos()
        Try
            GCampo1 = "folio"
            GCampo2 = "nomoper"
            GCampo3 = "codoper"
            Gtabla = "tblcapturaoper inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario"
            GCondicion = "WHERE "
            Call iclsConfiguraControl.BuscaF3(txtFolio, 0, 0, Nothing)
            ' An empty code means no folio was chosen, so nothing past the cleared fields changes.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                Nuevo()
                ToolStripButton3.Enabled = True
                txtFolio.Text = FrmGen002_Busquedas.GCodigo.Trim
                txtNomOper.Text = FrmGen002_Busquedas.GDescripcion.Trim
                txtCodOper.Text = FrmGen002_Busquedas.Gidentificador.Trim
                iIdOper = iCLSdevuelveDts.DevuelveValor("idoperario", "tblcapturaoper inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario", "where folio=" + txtFolio.Text, "S").Trim
                Dim Dt As DataTable
                Dim Dt2 As DataTable
                Dim Dt3 As DataTable
                ' Only the first capture row feeds the header: idmolde at 0, porceprod at 2, fecha
                ' at 4, horajor at 6, fechatra at 7 and HORAJORF at 8.
                Dt = iCLSdevuelveDts.DevuelveDTS("idmolde,idactivida,porceprod,totalpza,fecha,cupones,horajor,fechatra,HORAJORF", "tblcapturaoper", "where folio=" & txtFolio.Text, 0).Tables(0)

                ' The two queries differ only in how Ord_prod is built, so positions match in
                ' both: 8 minactiv, 10 horacap, 11 cancela, 12 Abrevia, 14 fecha, 15 fechatra, 19
                ' jornamin, 20 comidmin. Rows are limited to this folio and the operator code,
                ' with single quotes doubled.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Dt2 = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,codactiv,nomactiv,Num_piezas,Num_bulto,Cod_barra,IIF(seriedoc='', allTRIM(STR(PP.orden)) + allTRIM(PP.folio) + '->' + PP.tipodoc,allTRIM(STR(PP.orden)) + allTRIM(PP.folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as Ord_prod,Fecha_crea,minactiv,tblCupones.id,horacap,cancela,Abrevia,tblcapturaoper.ident,tblcapturaoper.fecha,tblcapturaoper.fechatra,PP.orden,MINACTIV,min_ci,jornamin,comidmin,cost_act,minu_act,idmolde", "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblcapturaoper on tblcupones.id=tblcapturaoper.cupones inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario inner join tblEtiqueta on tblCupones.Tipo_cupon=tblEtiqueta.Tipo", "where tblcapturaoper.folio=" & txtFolio.Text & " and codoper='" & txtCodOper.Text.Replace("'", "''") & "'", 0).Tables(0)
                Else
                    Dt2 = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,codactiv,nomactiv,Num_piezas,Num_bulto,Cod_barra,CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+pp.folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END Ord_prod,Fecha_crea,minactiv,tblCupones.id,horacap,cancela,Abrevia,tblcapturaoper.ident,tblcapturaoper.fecha,tblcapturaoper.fechatra,PP.orden,MINACTIV,min_ci,jornamin,comidmin,cost_act,minu_act,idmolde", "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblcapturaoper on tblcupones.id=tblcapturaoper.cupones inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario inner join tblEtiqueta on tblCupones.Tipo_cupon=tblEtiqueta.Tipo", "where tblcapturaoper.folio=" & txtFolio.Text & " and codoper='" & txtCodOper.Text.Replace("'", "''") & "'", 0).Tables(0)
                End If

                ' The activity list offers only activities assigned to the mold named in the first
                ' capture row's idmolde.
                Dt3 = iCLSdevuelveDts.DevuelveDTS("distinct nomactiv,idactivid", "tblasignacion inner join tblActividades on tblasignacion.idactivida=tblActividades.idactivid", "where idmolde=" & Dt(0).Item(0), 0).Tables(0)
                cmbActividad.DataSource = Dt3
                GCampo1 = "cve_molde"
                GCampo2 = "nombre"
                GCampo3 = "id_molde"
                Gtabla = "moldes"
                txtCodOpe.Text = iCLSdevuelveDts.DevuelveValor("cve_molde", "moldes", "WHERE id_molde=" & Dt(0).Item(0), "S").Trim
                txtNomOpe.Text = iCLSdevuelveDts.DevuelveValor("nombre", "moldes", "WHERE id_molde=" & Dt(0).Item(0), "S").Trim
                cmbProceso.DataSource = iCLSdevuelveDts.DevuelveDTS("nombre,clave", "tbloperarios inner join procesos on tbloperarios.idproces=procesos.id_pross", "where codoper='" & txtCodOper.Text.Replace("'", "''") & "'", 0).Tables(0)
                txtPorcenProd.Text = FormatNumber(Dt(0).Item(2), iDecimalesUnidades)
                ' horajor is text laid out as hours, a colon, two-digit minutes, a space and a
                ' two-letter suffix. Example: in "08:30 AM" the colon is at 2, so the hour is 8,
                ' the two characters from position 3 give 30, and position 6 gives AM. Any other
                ' layout throws, and the catch shows the message.
                nudHora.Value = CInt(Dt(0).Item(6).ToString.Substring(0, Dt(0).Item(6).ToString.IndexOf(":")))
                nudMin.Value = CInt(Dt(0).Item(6).ToString.Substring(Dt(0).Item(6).ToString.IndexOf(":") + 1, 2))
                dudprefi.Text = Dt(0).Item(6).ToString.Substring(Dt(0).Item(6).ToString.IndexOf(":") + 4, 2)

                ' The end time HORAJORF is split the same way.
                nudHoraF.Value = CInt(Dt(0).Item(8).ToString.Substring(0, Dt(0).Item(8).ToString.IndexOf(":")))
                nudMinF.Value = CInt(Dt(0).Item(8).ToString.Substring(Dt(0).Item(8).ToString.IndexOf(":") + 1, 2))
                dudPrefF.Text = Dt(0).Item(8).ToString.Substring(Dt(0).Item(8).ToString.IndexOf(":") + 4, 2)
                dtpFechaLab.Value = Dt(0).Item(7)
                dtpfechaMov.Value = Dt(0).Item(4)
                txtMinJornadas.Text = FormatNumber(Dt2(0).Item(19), iDecimalesUnidades)
                txtMinComida.Text = FormatNumber(Dt2(0).Item(20), iDecimalesUnidades)
                ' Available shift minutes are shift minus meal, taken from the first coupon row.
                ' Example: 540 and 60 give 480.
                txtTotalJor.Text = FormatNumber(CDbl(txtMinJornadas.Text) - CDbl(txtMinComida.Text),)
                ' Cleared so that rows from a previously loaded folio do not remain.
                dgvAsignacion.Rows.Clear()
                For i2 As Integer = 0 To Dt2.Rows.Count - 1
                    ' Loaded rows carry "1" in the tenth column, where freshly scanned rows carry
                    ' "0".
                    dgvAsignacion.Rows.Add(Dt2(i2).Item(0), Dt2(i2).Item(15), Dt2(i2).Item(2), Dt2(i2).Item(3), Dt2(i2).Item(12), Dt2(i2).Item(5), Dt2(i2).Item(7), Dt2(i2).Item(14), Dt2(i2).Item(13), "1", Dt2(i2).Item(6), Dt2(i2).Item(1), FormatDateTime(CDate(Dt2(i2).Item(14)), DateFormat.ShortDate), FormatDateTime(CDate(Dt2(i2).Item(15)), DateFormat.ShortDate), Dt2(i2).Item(8), Dt2(i2).Item(19), Dt2(i2).Item(21), Dt2(i2).Item(22))
                    txtTotalMin.Text = FormatNumber((CDbl(txtTotalMin.Text) + Dt2(i2).Item(8)),)
                    ' A true cancela shades the row so that cancelled captures stand out.
                    If Dt2(i2).Item(11) Then
                        Dim row As DataGridViewRow = dgvAsignacion.Rows(i2)
                        row.DefaultCellStyle.BackColor = Color.RosyBrown
                    End If
                    ' Each call also raises dTotalMinCup and rewrites the minutes, percentage,
                    ' pieces and production boxes.
                    If Dt2(i2).Item(12).ToString.Trim = "C.I." Then
                        calculaValor(1, CDbl(Dt2(i2).Item(18)), CInt(Dt2(i2).Item(20)), Dt2(i2).Item(23).ToString.Trim)
                    Else
                        calculaValor(CDbl(Dt2(i2).Item(4)), CDbl(Dt2(i2).Item(22)), CInt(Dt2(i2).Item(23)), Dt2(i2).Item(13).ToString.Trim)
                    End If


                Next

                ' Rows with an index below this count are the loaded ones, and
                ' dgvAsignacion_CellClick opens the date picker only for them.
                iFR_RegistrosNuevos = Dt2.Rows.Count
                ' The running total is reset from the box, so the next scanned coupon adds to the
                ' loaded minutes and not to what calculaValor accumulated during the loop.
                dTotalMinCup = CDbl(txtTotalMin.Text)

                ' Status comes from the first coupon row only: a true cancela gives Cancelado,
                ' otherwise a horacap of 1 gives Cerrada, otherwise Activo. Scanning stays off in
                ' all three cases, and only an active folio can be saved.
                If Dt2(0).Item(11) Then
                    txtCodPrin.Enabled = False
                    tsbGrabar.Enabled = False
                    lblEstatus.Text = "Cancelado"
                Else
                    If Dt2(0).Item(10) = 1 Then
                        txtCodPrin.Enabled = False
                        tsbGrabar.Enabled = False
                        lblEstatus.Text = "Cerrada"
                    Else
                        txtCodPrin.Enabled = False
                        tsbGrabar.Enabled = True
                        lblEstatus.Text = "Activo"
                    End If
                End If
            End If
        Catch EX As Exception
            ' A folio with no rows makes the first-row reads throw, so this message appears with
            ' the form partly filled.
            MessageBox.Show(EX.Message)
        End Try
    End Sub

#End Region


End Class
End Namespace
