' Fills the explosion grid one row at a time from a late-bound row object and adds two grid event
' handlers. agregaElementoGrid picks a branch from the SERVICIO text: PROD services, COM services,
' or ordinary products. It reads codes, names and unit abbreviations through
' ICLSDevuelveDts.DevuelveValor, using SQL filters built by string concatenation, and then fills
' the quantity, saldo and hidden bookkeeping columns. Saldo for service rows is taken from the
' current row of grdPartidas, so a partida row must be selected before a service row is added.
' Double-clicking a row looks up its parent row, and leaving a cell copies the reserved value into
' txtReservado.
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    '###################################################################
    '#####################Proceso de explocion Padre####################

    Public Sub agregaElementoGrid(ByVal lq As Object)

        grdExplosion.Rows.Add()
        ' Index of the row just appended; every later write in this method goes to it.
        Dim REGISTRO As Integer = grdExplosion.RowCount - 1

        grdExplosion.Rows(REGISTRO).Cells("grdProceso").Value = Trim(Trim(lq.PROCESO))
        ' For PROD services, code and name come from tblgextras keyed by IDPRODU01, and the unit
        ' is fixed to SERV.
        If (lq.SERVICIO.ToString.Trim = "PROD-1" Or lq.SERVICIO.ToString.Trim = "PROD-2") Then
            grdExplosion.Rows(REGISTRO).Cells("grdCodigo2").Value = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & lq.IDPRODU01.ToString.Trim, "S")
            grdExplosion.Rows(REGISTRO).Cells("grdNombreP").Value = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & lq.IDPRODU01.ToString.Trim, "S")

            grdExplosion.Rows(REGISTRO).Cells("cTipoServ").Value = lq.SERVICIO.ToString.Trim
            grdExplosion.Rows(REGISTRO).Cells("grdUnidad").Value = "SERV"

            Dim cserv As String = lq.SERVICIO.ToString.Trim
            ' The text after the hyphen chooses the multiplier. "PROD-1" multiplies CANTIDAD by
            ' column 4 of the current partida, so CANTIDAD 2 with a column value of 5 gives a
            ' saldo of 10. "PROD-2" keeps CANTIDAD as it is.
            If cserv.Substring(cserv.IndexOf("-") + 1) = "1" Then
                grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = (CDbl(lq.CANTIDAD) * CDbl(grdPartidas(4, grdPartidas.CurrentRow.Index).Value))
            Else
                grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = (CDbl(lq.CANTIDAD) * 1.0)
            End If
            ' Service rows are tinted SteelBlue to set them apart from product rows.
            grdExplosion.Rows(REGISTRO).DefaultCellStyle.BackColor = Color.SteelBlue

        ElseIf (lq.SERVICIO.ToString.Trim = "COM-1" Or lq.SERVICIO.ToString.Trim = "COM-2") Then
            ' For COM services, code and name come straight from the row object with no lookup.
            grdExplosion.Rows(REGISTRO).Cells("grdCodigo2").Value = Trim(lq.CCODIGOP01)
            grdExplosion.Rows(REGISTRO).Cells("grdNombreP").Value = Trim(lq.CNOMBREP01)
            grdExplosion.Rows(REGISTRO).Cells("cTipoServ").Value = lq.SERVICIO.ToString.Trim
            grdExplosion.Rows(REGISTRO).Cells("grdUnidad").Value = "SERV"
            Dim cserv As String = lq.SERVICIO.ToString.Trim
            If cserv.Substring(cserv.IndexOf("-") + 1) = "1" Then
                ' "COM-1" uses column 17 of the current partida instead of column 4.
                grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = (CDbl(lq.CANTIDAD) * CDbl(grdPartidas(17, grdPartidas.CurrentRow.Index).Value))
            Else
                grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = (CDbl(lq.CANTIDAD) * 1.0)
            End If
            grdExplosion.Rows(REGISTRO).DefaultCellStyle.BackColor = Color.SteelBlue

        Else

            grdExplosion.Rows(REGISTRO).Cells("grdCodigo2").Value = Trim(lq.CCODIGOP01)
            grdExplosion.Rows(REGISTRO).Cells("grdNombreP").Value = Trim(lq.CNOMBREP01)

            Dim cUnidadMinimaVentaAdmin As String = ""
            Dim cUnidadMinimaVentaComercial As String = ""

            ' The base unit abbreviation is read from the AdminPAQ tables or from the adm tables,
            ' depending on sTipoSistema.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cUnidadMinimaVentaAdmin = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE CIDPRODU01=" & lq.IDPRODU01.ToString.Trim, "S")
            Else
                cUnidadMinimaVentaAdmin = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad", "WHERE CIDPRODUCTO=" & lq.IDPRODU01.ToString.Trim, "S")
            End If

            ' A FactConv of zero means no conversion unit exists, so only the base abbreviation is
            ' shown. Otherwise both abbreviations are shown, joined by " / ".
            If CDbl(ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & lq.IDPRODU01.ToString.Trim, "I")) = 0 Then
                grdExplosion.Rows(REGISTRO).Cells("grdUnidad").Value = Trim(cUnidadMinimaVentaAdmin)
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    cUnidadMinimaVentaComercial = ICLSDevuelveDts.DevuelveValor("um.CABREVIA01", "mgw10026 um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & lq.IDPRODU01.ToString.Trim, "S")
                Else
                    cUnidadMinimaVentaComercial = ICLSDevuelveDts.DevuelveValor("um.CABREVIATURA", "admUnidadesMedidaPeso um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & lq.IDPRODU01.ToString.Trim, "S")
                End If

                grdExplosion.Rows(REGISTRO).Cells("grdUnidad").Value = (Trim(cUnidadMinimaVentaAdmin) & " / " & Trim(cUnidadMinimaVentaComercial))
            End If

            ' Formats with iDecimalesUnidades decimals and a leading digit, shows negatives
            ' without parentheses, and groups thousands.
            grdExplosion.Rows(REGISTRO).Cells("grdCantidad").Value = FormatNumber(CDbl(lq.CANTIDAD), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
            grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = CDbl(lq.SALDO)
        End If


        ' When FACTORBAN is not 1, the quantity is reformatted and GrdSaldo is reset to SALDO.
        ' This also replaces the saldo worked out for service rows in the first two branches.
        Dim FACTORBAN As Double = lq.FACTORBAN
        If FACTORBAN = 1 Then
            Dim UNIDADFACT As Double = CDbl(ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & lq.IDPRODU01, "I"))
        Else
            ' A TriState.False leading digit shows 0.5 as ".5", and thousands grouping is turned
            ' off.
            grdExplosion.Rows(REGISTRO).Cells("grdCantidad").Value = FormatNumber(CDbl(lq.CANTIDAD), OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.False)
            grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = CDbl(lq.SALDO)
        End If

        ' Reserved and available quantities use the same decimal count as the quantity column.
        grdExplosion.Rows(REGISTRO).Cells("GrdReservado").Value = FormatNumber(CDbl(lq.RESERVADO), OdbConnection.iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.UseDefault)
        grdExplosion.Rows(REGISTRO).Cells("GrdDisponible").Value = FormatNumber(CDbl(lq.DISPONIBLE), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' These hidden columns are copied with CInt and CDbl, which throw if a property holds
        ' non-numeric text.
        grdExplosion.Rows(REGISTRO).Cells("GrdIdprodu01").Value = CInt(lq.IDPRODU01)
        grdExplosion.Rows(REGISTRO).Cells("GrdPadre").Value = Trim(lq.PADRE)
        grdExplosion.Rows(REGISTRO).Cells("Grd_Codigo").Value = Trim(lq.CODIGO)
        grdExplosion.Rows(REGISTRO).Cells("GrdCantidad_u").Value = CDbl(lq.CANTIDAD_U)
        grdExplosion.Rows(REGISTRO).Cells("GrdComp_mt").Value = Trim(lq.COMP_MT)
        grdExplosion.Rows(REGISTRO).Cells("Grd_unidad").Value = CDbl(lq.UNIDAD)
        grdExplosion.Rows(REGISTRO).Cells("GrdRH").Value = CDbl(lq.RH)
        grdExplosion.Rows(REGISTRO).Cells("GrdSufijo").Value = CInt(lq.SUFIJO)
        grdExplosion.Rows(REGISTRO).Cells("GrdProducto").Value = CInt(lq.PRODUCTO)
        grdExplosion.Rows(REGISTRO).Cells("GrdCimporte02").Value = CDbl(lq.Cimporte02)
        ' Each new row starts with no reservation marked.
        grdExplosion.Rows(REGISTRO).Cells("MPRESERVA").Value = "0"
        grdExplosion.Rows(REGISTRO).Cells("SALIDA_ACT").Value = CDbl(lq.SALIDA_ACT)

        grdExplosion.Rows(REGISTRO).Cells("ident").Value = CInt(lq.IDENT)
        grdExplosion.Rows(REGISTRO).Cells("UNIDADADMIN").Value = CInt(lq.UNIDADADMIN)
        grdExplosion.Rows(REGISTRO).Cells("cContSecuencia").Value = CInt(lq.grupo)
        grdExplosion.Rows(REGISTRO).Cells("cSubSec").Value = CInt(lq.subgrupo)

        ' This runs last, so it has the final say on saldo. Top-level rows (PADRE "0") with zero
        ' SALDO show their cantidad as saldo instead.
        If Trim(lq.PADRE) = "0" And CDbl(lq.SALDO) = 0 Then
            grdExplosion.Rows(REGISTRO).Cells("GrdSaldo").Value = FormatNumber(CDbl(lq.CANTIDAD), OdbConnection.iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.False)
        End If

    End Sub

    Private Sub grdExplosion_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellDoubleClick
        Try
            With grdExplosion
                ' The parent is found by matching its Grd_Codigo against this row's GrdPadre. The
                ' scan stops at the first match, and nothing is shown if no row matches.
                Dim cPadre As String = .CurrentRow.Cells("GrdPadre").Value

                Dim cCodigo, cClave, cNombre As String
                For r As Integer = 0 To .Rows.Count - 1
                    ' Clave and name are read on every pass so the message can use the values of
                    ' the matching row.
                    cCodigo = Trim(.Rows(r).Cells("Grd_Codigo").Value) : cClave = Trim(.Rows(r).Cells("grdCodigo2").Value) : cNombre = Trim(.Rows(r).Cells("grdNombreP").Value)
                    If Trim(.Rows(r).Cells("Grd_Codigo").Value) = Trim(cPadre) Then
                        MessageBox.Show("El padre de este producto es: " & vbCr & vbCr & cClave & " -> " & cNombre)
                        Exit For
                    End If
                Next

            End With

        Catch ex As Exception
            ' Any failure, such as a null cell value, is reported in a message box instead of
            ' being thrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub grdExplosion_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellLeave
        Try
            With grdExplosion
                ' Leaving any cell copies the current row's reserved value, the formatted text
                ' written when the row was added, into txtReservado.
                txtReservado.Text = .CurrentRow.Cells("GrdReservado").Value
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
