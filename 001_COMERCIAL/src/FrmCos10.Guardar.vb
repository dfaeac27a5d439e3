' Saves a cost distribution and moves order rows between the source and destination grids. Saving
' walks dgvProrrateo row by row. A row with no value in column 2 only sets the service product id
' that later rows reuse. Each other row writes a tblDistribucion record, pushes its new unit cost
' into the matching entry movements through the SDK, and records the change in tblmovcostos. Every
' query is written twice, once with AdminPAQ table and column names and once for the other system.
' The four transfer buttons copy the label and ident columns between dgvFuente and dgvDestino and
' remove them from the side they came from.
Namespace COMERCIAL
Partial Public Class FrmCos10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns feed the insert by position: column 0 goes to Ordenpro, 3 to costouni, 4 to
    ''' cantidad, 9 to distribu, and 5 to 8 are stored unchanged.
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Dim vl_cadsql As String = Nothing
        ' vl_ordpro lives outside the row loop, so the id set by a row with an empty column 2
        ' carries into every following row until the next such row. That row must therefore come
        ' before the rows it applies to.
        Dim vl_ordpro As String = Nothing
        Dim vl_prodo1 As String = Nothing
        Dim vl_iddocto As String = Nothing
        ' ierror starts at 0, so when no row reaches the SDK call the success message still shows.
        Dim ierror As Integer
        Try

            ' The text "NULL" is taken as no matching row. Any other result means this folio was
            ' already saved, and the whole save is refused before anything is written.
            If iCLSdevuelveDts.DevuelveValor("folio", "tblDistribucion", "where folio=" + txtFolio.Text + " group by folio", "S").Trim() <> "NULL" Then
                MsgBox("El folio ya fue procesado")
                Exit Sub
            End If
            If dgvProrrateo.RowCount > 0 Then
                For X As Integer = 0 To dgvProrrateo.RowCount - 1
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' AdminPAQ gets a FoxPro strict date literal {^yyyy/MM/dd}, and the other
                        ' system gets a quoted string.
                        vl_cadsql = "{^" + dtpFecha.Value.ToString("yyyy/MM/dd") + "}"
                    Else
                        vl_cadsql = "'" + dtpFecha.Value.ToString("yyyy/MM/dd") + "'"
                    End If
                    ' A row with nothing in column 2 writes nothing. It only looks up the integer
                    ' id of the product coded in column 0.
                    If dgvProrrateo.Item(2, X).Value Is Nothing Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            vl_ordpro = iCLSdevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "where ccodigop01='" & dgvProrrateo.Item(0, X).Value & "'", "I").Trim
                        Else
                            vl_ordpro = iCLSdevuelveDts.DevuelveValor("cidproducto", "admproductos", "where ccodigoproducto='" & dgvProrrateo.Item(0, X).Value & "'", "I").Trim
                        End If
                    Else
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            vl_prodo1 = iCLSdevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "where ccodigop01='" & dgvProrrateo.Item(1, X).Value & "'", "S").Trim
                        Else
                            vl_prodo1 = iCLSdevuelveDts.DevuelveValor("cidproducto", "admproductos", "where ccodigoproducto='" & dgvProrrateo.Item(1, X).Value & "'", "S").Trim
                        End If
                        ' The new unit cost is the distributed amount per unit plus the old cost.
                        ' For example, column 9 = 50, column 4 = 10 and column 3 = 12 give 50 / 10
                        ' + 12 = 17, kept as text in vl_nuecos.
                        Dim vl_nuecos As String = CDbl(dgvProrrateo.Item(9, X).Value / CDbl(dgvProrrateo.Item(4, X).Value)) + CDbl(dgvProrrateo.Item(3, X).Value)
                        With iClsManttoTablas
                            ' costonue is rounded to iDecimalesUnidades decimals here. The SDK
                            ' call and tblmovcostos below use the unrounded vl_nuecos.
                            .operacion("INSERT INTO tblDistribucion(folio,fecha,Ordenpro,idprodu01,idservic,cantidad,costouni,costoord,factor,resultad,composic,distribu,costonue) values(" _
                                       + txtFolio.Text + "," + vl_cadsql + ",'" & dgvProrrateo.Item(0, X).Value & "'," & vl_prodo1 & "," & vl_ordpro & "," _
                                       & CDbl(dgvProrrateo.Item(4, X).Value) & "," & CDbl(dgvProrrateo.Item(3, X).Value) & "," & CDbl(dgvProrrateo.Item(5, X).Value) & "," & CDbl(dgvProrrateo.Item(6, X).Value) & "," & CDbl(dgvProrrateo.Item(7, X).Value) & "," & CDbl(dgvProrrateo.Item(8, X).Value) & "," & CDbl(dgvProrrateo.Item(9, X).Value) & "," & CDbl(FormatNumber(vl_nuecos, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)) & ")")
                            Dim ds As DataTable
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Finds entry movements with document type 32 whose extra text
                                ' holds this order code and whose product is vl_prodo1. Column 0
                                ' is the movement id and column 1 its document id. With no match,
                                ' ds(0) throws and the Catch shows the message after the
                                ' tblDistribucion insert has already run.
                                ds = iCLSdevuelveDts.DevuelveDTS("CIDMOVIM01,ciddocum01", "mgw10010", "where CIDDOCUM02=32 and CTEXTOEX01='" & dgvProrrateo.Item(0, X).Value & "' and CIDPRODU01=" & vl_prodo1, 0).Tables(0)
                            Else
                                ds = iCLSdevuelveDts.DevuelveDTS("CIDMOVIMIENTO,ciddocumento", "admMovimientos", "where CIDDOCUMENTODE=32 and CTEXTOEXTRA1='" & dgvProrrateo.Item(0, X).Value & "' and CIDPRODUCTO=" & vl_prodo1, 0).Tables(0)
                            End If
                            ' Only the first movement's document is marked with cimpreso 0 before
                            ' the cost changes.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                iClsManttoTablas.operacion("UPDATE mgw10008 SET cimpreso=0 WHERE ciddocum01=" & ds(0).Item(1))
                            Else
                                iClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=0 WHERE CIDDOCUMENTO=" & ds(0).Item(1))
                            End If
                            For Y As Integer = 0 To ds.Rows.Count - 1
                                vl_iddocto = ds(Y).Item(0)
                                ' The SDK is started and stopped around each single call, so each
                                ' movement gets its own session.
                                iclsFuncionesSDK.iniciaSDK()
                                ierror = SDK_ADMW.fModificaCostoEntrada(vl_iddocto, vl_nuecos)
                                iclsFuncionesSDK.terminaSDK()

                                ' Zero from the SDK means the cost change succeeded. Only then are
                                ' the local cost tables updated.
                                If ierror = 0 Then
                                    'COSTOS
                                    Dim vl_tipmvi As String
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        vl_tipmvi = iCLSdevuelveDts.DevuelveValor("cfolio", "mgw10008", "WHERE ciddocum01=" & ds(Y).Item(1), "S")
                                    Else
                                        vl_tipmvi = iCLSdevuelveDts.DevuelveValor("cfolio", "admDocumentos", "WHERE CIDDOCUMENTO=" & ds(Y).Item(1), "S")
                                    End If
                                    Dim vl_tipmov As String = "SA"

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        vl_cadsql = "{^" + dtpFecha.Value.ToString("MM/dd/yyyy") + "}"
                                    Else
                                        ' Style 101 makes SQL Server read the text as MM/dd/yyyy,
                                        ' matching the format built here.
                                        vl_cadsql = "convert(date,'" + dtpFecha.Value.ToString("MM/dd/yyyy") + "',101)"
                                    End If
                                    Dim vl_newcost As Double
                                    ' Only the added cost is stored. With the figures above that
                                    ' is 17 - 12 = 5, written with concepto '99' and tipo 'SA'.
                                    vl_newcost = CDbl(vl_nuecos) - CDbl(dgvProrrateo.Item(3, X).Value)

                                    iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)VALUES('" & _
                                                               dgvProrrateo.Item(0, X).Value & "'," & vl_newcost & "," & vl_ordpro & "," & _
                                                               ds(0).Item(0) & "," & CDbl(dgvProrrateo.Item(8, X).Value) & "," & _
                                                               ds(Y).Item(0) & "," & vl_cadsql & ",'99','" & vl_tipmov & "')")
                                    Dim Vnprodux As String
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' The product id is read back from the movement itself.
                                        ' Every 'MN' row of this order and product then takes the
                                        ' full new cost.
                                        Vnprodux = iCLSdevuelveDts.DevuelveValor("cidprodu01", "mgw10010", "WHERE cidmovim01=" + vl_iddocto, "S").Trim()
                                    Else
                                        Vnprodux = iCLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admMovimientos", "WHERE CIDMOVIMIENTO=" + vl_iddocto, "S").Trim()
                                    End If
                                    iClsManttoTablas.operacion("UPDATE tblmovcostos SET costo=" + CStr(CDbl(vl_nuecos)) + " WHERE ordprod='" & dgvProrrateo.Item(0, X).Value & "' and idprodu01=" & Vnprodux & " and tipo='MN'")
                                Else
                                    ' Exit For leaves the movement loop and skips the cimpreso=1
                                    ' step below. The check after the With then stops the row loop
                                    ' too.
                                    Funciones_Globales.MensajeError(ierror)
                                    Exit For
                                End If

                                ' Each movement pass sets the same first document back to cimpreso
                                ' 1.
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    iClsManttoTablas.operacion("UPDATE mgw10008 SET cimpreso=1 WHERE ciddocum01=" & ds(0).Item(1))
                                Else
                                    iClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=1 WHERE CIDDOCUMENTO=" & ds(0).Item(1))
                                End If
                            Next
                        End With
                    End If
                    If ierror <> 0 Then
                        Exit For
                    End If

                Next
                If ierror = 0 Then
                    MsgBox("El proceso termino de forma exitosa")
                End If
            Else
                MsgBox("No hay datos existentes para el prorrateo", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        ' Uses the same next-folio rule as on load, the highest saved folio plus one. Column 3 of
        ' every service is reset to 1 with iDecimalesUnidades decimals.
        txtFolio.Text = CInt(iCLSdevuelveDts.DevuelveValor("max (folio)", "tbldistribucion", "", "I").Trim()) + 1
        dtpFecha.Value = Now
        dgvProrrateo.Rows.Clear()
        For X As Integer = 0 To dgvServicios.RowCount - 1
            dgvServicios(3, X).Value = FormatNumber(1, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Next
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FrmCos11.ShowDialog()
    End Sub


    Private Sub dgvServicios_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvServicios.CellContentClick

    End Sub

    Private Sub btnAgregaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 1 Then
            ' Moves the current source row's label and ident to the destination and removes it
            ' from the source. With one row or fewer, nothing moves.
            dgvDestino.Rows.Add(dgvFuente.Item(0, dgvFuente.CurrentRow.Index).Value, dgvFuente.Item(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnAgregaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        ' Copies every source row in order, then empties the source in one step.
        For X As Integer = 0 To dgvFuente.RowCount - 1
            dgvDestino.Rows.Add(dgvFuente.Item(0, X).Value, dgvFuente.Item(1, X).Value)
        Next
        dgvFuente.Rows.Clear()
    End Sub

    Private Sub btnRegresaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        ' Works in reverse of btnAgregaUno: the current destination row goes back to the source
        ' under the same more-than-one-row condition.
        If dgvDestino.RowCount > 1 Then
            dgvFuente.Rows.Add(dgvDestino.Item(0, dgvDestino.CurrentRow.Index).Value, dgvDestino.Item(1, dgvDestino.CurrentRow.Index).Value)
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnRegresaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        ' Works in reverse of btnAgregaTodo: all destination rows return to the source and the
        ' destination is cleared.
        For X As Integer = 0 To dgvDestino.RowCount - 1
            dgvFuente.Rows.Add(dgvDestino.Item(0, X).Value, dgvDestino.Item(1, X).Value)
        Next
        dgvDestino.Rows.Clear()
    End Sub

    Private Sub txtFolio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolio.TextChanged

    End Sub
End Class
End Namespace
