' Reschedules the production-plan entries of one order after the user picks a new end date and end
' cycle in the date-assignment panel. After a password check and range checks, it loads the
' order's plan rows up to the selected component and updates that component's end date and cycle.
' It then asks whether to carry the same cycle shift to the components above it in the grid. If
' so, it walks up the grid one row per loaded record and reprograms each one from its stored end
' date. Each query is built in one of two SQL dialects, chosen by OdbConnection.sTipoSistema. The
' form is reloaded and the main date and cycle fields are refreshed when the run ends.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Outlook
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

#Region "Objetos"
#End Region

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim sfinTemp As String
        Dim contrasena As String
        ' Assigning Nothing to a Byte gives 0, so any result of ValidaUsuario other than 1 leaves
        ' the handler doing nothing, with no message.
        Dim id_respon_modif As Byte = Nothing
        Dim dtPFin As System.Data.DataTable
        Dim existe As Byte
        Dim pos_aux As Integer
        Try
            ' The selected row's sufijo is kept as text and concatenated into the query below as
            ' the upper bound on sufijo.
            sfinTemp = ICLSDevuelveDts.DevuelveValor("sufijo", "planea_produccion", "where ident=" & grdPartidas.CurrentRow.Cells("IDENT").Value, "S").Trim
            contrasena = Trim(mskAcceso.Text)

            id_respon_modif = ValidaUsuario(contrasena)

            If id_respon_modif = 1 Then
                ' If the final cycle equals iTurnoAnt, nothing is rescheduled and no message is
                ' shown.
                If iTurnoAnt <> CInt(txtTurnF2.Text) Then
                    ' The range passes when the final cycle is above the initial one or the two
                    ' dates differ. For example, on the same date with initial 3 and final 2, the
                    ' user gets the message at the Else branch.
                    If CInt(txtTurnI2.Text) < CInt(txtTurnF2.Text) Or Me.dtpFechI2.Value <> Me.dtpFechF2.Value Then

                        If CInt(txtTurnF2.Text) <= CInt(txtturnos.Text) Then
                            ' Both branches match the combo text against a key built as
                            ' orden+folio+'->'+tipodoc, with '_'+seriedoc appended when a series
                            ' exists. Quotes in the text are doubled. Rows come back by sufijo
                            ' descending, so row 0 holds the highest sufijo not above the selected
                            ' one.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dtPFin = ICLSDevuelveDts.DevuelveDts("finicial,ffinal,idprodu01,maquina,molde,tinicial,tfinal,pxhora,sufijo,ident", "planea_produccion ", "where IIF(seriedoc='', LTRIM(RTRIM(str(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)), LTRIM(RTRIM(str(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))='" & cboOrdenP.Text.Replace("'", "''") & "' and sufijo<=" & sfinTemp & " and seccion<3 order by sufijo desc").Tables(0)
                            Else
                                dtPFin = ICLSDevuelveDts.DevuelveDTS("finicial,ffinal,idprodu01,maquina,molde,tinicial,tfinal,pxhora,sufijo,ident", "planea_produccion", "where CASE WHEN (seriedoc IS NULL or SERIEDOC='')  THEN LTRIM(RTRIM(str(orden)+folio+'->'+tipodoc)) ELSE LTRIM(RTRIM(str(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END ='" & cboOrdenP.Text.Replace("'", "''") & "' and sufijo<=" & sfinTemp & " and seccion<3 order by sufijo desc").Tables(0)
                            End If
                            ' The flag passed to reprograma is 1 when the final cycle moved later
                            ' than iTurnoAnt, and 0 when it moved earlier.
                            If iTurnoAnt < txtTurnF2.Text Then
                                existe = 1
                            Else
                                existe = 0
                            End If
                            For i As Integer = 0 To dtPFin.Rows.Count - 1
                                If i = 0 Then
                                    Dim finit As Date = dtPFin(0).Item("FINICIAL")
                                    Dim ffint As Date = Me.dtpFechF2.Value
                                    Dim finit_s As String
                                    Dim ffint_s As String
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' The AdminPAQ dialect takes {^yyyy/MM/dd} date literals,
                                        ' while the other dialect takes quoted yyyy/MM/dd strings.
                                        finit_s = "{^" + finit.ToString("yyyy/MM/dd") + "}"
                                        ffint_s = "{^" + ffint.ToString("yyyy/MM/dd") + "}"
                                    Else
                                        finit_s = "'" + finit.ToString("yyyy/MM/dd") + "'"
                                        ffint_s = "'" + ffint.ToString("yyyy/MM/dd") + "'"
                                    End If

                                    ' Only ffinal and tfinal change on the first row, and finicial
                                    ' is kept as stored.
                                    IClsManttoTablas.operacion("UPDATE planea_produccion set ffinal=" & ffint_s & ",tfinal=" & CInt(txtTurnF2.Text) & " WHERE ident=" & dtPFin(i).Item("ident"))
                                    IClsFuncionesTK.reprograma(dtPFin(0).Item("finicial"), dtPFin(0).Item("idprodu01"), dtPFin(0).Item("maquina"), dtPFin(0).Item("molde"), txtturnos.Text, CInt(txtTurnF2.Text), Me.dtpFechF2.Value, 0, existe)
                                    ' The grid index is remembered so that each later loop pass
                                    ' can step one grid row upward from the selected component.
                                    pos_aux = Me.grdPartidas.CurrentRow.Index

                                    ' Style 1 is OK/Cancel. Cancel ends after this component
                                    ' only. OK returns 1 and continues the loop with the remaining
                                    ' rows.
                                    If MsgBox("Deseas reprogramar los componentes superiores al componente seleccionado", 1) <> 1 Then

                                        MsgBox("El proceso terminó de forma satisfactoria!!!", 64)

                                        pnlAsigFech.Visible = False
                                        tabprincipal.Enabled = True
                                        ToolStrip1.Enabled = True

                                        Call cargarDatos()
                                        Call SeleccionaOrden()
                                        Me.dtpFechaI.Value = Me.dtpFechI2.Value
                                        Me.dtpFechaF.Value = Me.dtpFechF2.Value
                                        Me.txtTurnoI.Text = Me.txtTurnI2.Text
                                        Me.txtTurnoF.Text = Me.txtTurnF2.Text

                                        Exit Sub
                                    End If
                                Else
                                    ' This branch reads IDENT and IDPRODU01 from the grid row
                                    ' above, but reads maquina, molde and FFINAL from dtPFin(i).
                                    ' The two must therefore list the components in the same
                                    ' order.
                                    pos_aux = pos_aux - 1
                                    Me.grdPartidas.Rows(pos_aux).Selected = True
                                    Me.grdPartidas.CurrentCell = Me.grdPartidas.Rows(pos_aux).Cells(0)
                                    ' The component's new start is its stored end date, and its
                                    ' start cycle is shifted by the same amount the final cycle
                                    ' moved.
                                    Dim ffin As Date = ICLSDevuelveDts.DevuelveValor("ffinal", "planea_produccion", "WHERE ident=" & Me.grdPartidas.Item("IDENT", pos_aux).Value, "S")
                                    Dim ti As Integer = ICLSDevuelveDts.DevuelveValor("tinicial", "planea_produccion", "WHERE ident=" & Me.grdPartidas.Item("IDENT", pos_aux).Value, "S")
                                    If iTurnoAnt < txtTurnF2.Text Then
                                        ' Both branches add txtTurnF2 minus iTurnoAnt. For
                                        ' example, with iTurnoAnt 4 and final 6, a tinicial of 1
                                        ' becomes 3. With final 2 instead, it becomes -1.
                                        ti += CInt(txtTurnF2.Text) - iTurnoAnt
                                    Else
                                        ti -= (iTurnoAnt - CInt(txtTurnF2.Text))
                                    End If

                                    Dim ident As String = Nothing
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ident = ICLSDevuelveDts.DevuelveValor("ident", "planea_produccion", "WHERE finicial={^" & ffin.ToString("yyyy/MM/dd") & "} and tinicial=" & ti, "S").Trim
                                    Else
                                        ident = ICLSDevuelveDts.DevuelveValor("ident", "planea_produccion", "WHERE finicial='" & ffin.ToString("yyyy/MM/dd") & "' and tinicial=" & ti, "S").Trim
                                    End If

                                    ' A result other than the text "NULL" means some plan entry
                                    ' already starts on that date and cycle. The loop stops there,
                                    ' and components already reprogrammed stay changed.
                                    If ident <> "NULL" Then
                                        MsgBox("Existe una orden programada en en esta fecha y en esté ciclo. Programe de forma manual", 16)
                                        Exit Sub
                                    End If

                                    Me.dtpFechaI.Value = ffin.ToString("dd/MM/yyyy")
                                    Me.txtTurnoI.Text = ti
                                    ' The start date is passed as the row's FFINAL, and ffin, read
                                    ' from the same record by ident, is passed as the date
                                    ' argument.
                                    IClsFuncionesTK.reprograma(dtPFin(i).Item("FFINAL"), Me.grdPartidas.Item("IDPRODU01", pos_aux).Value, dtPFin(i).Item("maquina"), dtPFin(i).Item("molde"), txtturnos.Text, ti, ffin, 0, existe)

                                End If
                            Next
                            MsgBox("El proceso terminó de forma satisfactoria!!!", 0)

                            pnlAsigFech.Visible = False

                            tabprincipal.Enabled = True

                            ToolStrip1.Enabled = True
                            ' The dialog values are copied to the main fields after cargarDatos
                            ' and SeleccionaOrden, so they are written last.
                            Call cargarDatos()
                            Call SeleccionaOrden()
                            Me.dtpFechaI.Value = Me.dtpFechI2.Value
                            Me.dtpFechaF.Value = Me.dtpFechF2.Value
                            Me.txtTurnoI.Text = Me.txtTurnI2.Text
                            Me.txtTurnoF.Text = Me.txtTurnF2.Text

                        Else
                            ' The final cycle is capped at the value in txtturnos.
                            MsgBox("El ciclo final no debe ser mayor a: " & txtturnos.Text, 16)
                        End If
                    Else
                        MsgBox("El ciclo final no puede ser menor al ciclo inicial", 0)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception only shows its message. Nothing here undoes updates issued before the
            ' failure.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtTurnF2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTurnF2.TextChanged
    End Sub

    Private Sub txtTurnF2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnF2.KeyPress
        ' Keystrokes are filtered by ICLSLlenaControl.numeros, and the same call with 2 is used on
        ' the initial-cycle box below.
        ICLSLlenaControl.numeros(e, txtTurnF2, 2)
    End Sub

    Private Sub txtTurnI2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTurnI2.TextChanged
    End Sub

    Private Sub txtTurnI2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnI2.KeyPress
        ICLSLlenaControl.numeros(e, txtTurnI2, 2)
    End Sub

    Private Sub lblEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEstado.Click

    End Sub
End Class
End Namespace
