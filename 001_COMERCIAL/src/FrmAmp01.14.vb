Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports AdvancedDataGridView

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    Private Sub dgvDevCapas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDevCapas.CurrentCellDirtyStateChanged

    End Sub

    Private Sub dgvCapas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvCapas.KeyPress

    End Sub

    Private Sub dgvCapas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCapas.KeyDown
        ' This parses as (sMovimiento = "Entrada") = False, so Delete can remove a row only when
        ' the movement is not an entry.
        If sMovimiento = "Entrada" = False Then
            ' Key code 46 is Delete.
            If e.KeyCode = 46 Then
                If MsgBox("Realmente deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dgvCapas.Rows.Remove(dgvCapas.CurrentRow)
                End If
            End If
        End If

        ' Key code 13 is Enter. The line's data is copied only when the component's stock in
        ' column 4 covers the quantity in column 3.
        If e.KeyCode = 13 Then
            If (DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value >= dgvCapas.Item(3, dgvCapas.CurrentRow.Index).Value) = True Then
                ' Copies component column 9 into column 19 of the current line.
                dgvCapas.Item(19, dgvCapas.CurrentRow.Index).Value = DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value
            Else
                MsgBox("La cantidad no debe ser mayor a las existencias")
            End If
        End If
    End Sub

    Private Sub TxtTipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTipo.KeyDown
        ' And binds before Or, so this is F3 (114) or any key code from 58 to 122, which covers
        ' letters as well as function keys.
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            buscaTipo()
        End If
    End Sub

    Private Sub txtCodConcep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodConcep.KeyDown
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            buscarConcepto()
        End If
    End Sub

    Private Sub TxtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            Call Button3_Click(sender, e)
        End If
    End Sub

    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlanea.Click
        If CmbOrdPro.Text <> "" Then
            ' The flag in configuration row 44 for document type 102 decides whether planned
            ' produced quantities are filled in. The tracking panel still toggles when the flag is
            ' off.
            If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S").Trim) = True Then
                Dim sCad As String
                Dim sEntrada As String
                ' The order text puts "_" before the series only when a series exists. sCad adds
                ' the same separator so the SQL key matches the text, e.g. order 3, folio A12,
                ' type OP, series X gives "3A12->OP_X".
                If CmbOrdPro.Text.Contains("_") = True Then
                    sCad = "'_'"
                Else
                    sCad = "''"
                End If

                sEntrada = iclsDevuelveDts.DevuelveValor("sum(totalprod)", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden))) +LTRIM(RTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" + sCad + "+RTRIM(LTRIM(seriedoc)) = '" + CmbOrdPro.Text.Replace("'", "''") + "'", "S")
                ' A sum over no rows comes back as the text "NULL", which is treated as nothing
                ' produced.
                If sEntrada = "NULL" Then
                    sEntrada = "0"
                End If

                ' Seeds totalprod from cantidad only while the order's total is zero. Once any
                ' quantity is recorded, this no longer overwrites it.
                If CDbl(sEntrada) = 0 Then
                    Dim dtDatosEnt As DataTable = iclsDevuelveDts.DevuelveDTS("ident,cantidad", "planea_produccion", "WHERE LTRIM(STR(orden)) + RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" + sCad + "+RTRIM(LTRIM(seriedoc)) = '" + CmbOrdPro.Text.Replace("'", "''") + "'", 0).Tables(0)
                    For i2 As Integer = 0 To dtDatosEnt.Rows.Count - 1
                        iclsManttoTablas.operacion("UPDATE planea_produccion SET totalprod=" & dtDatosEnt(i2)(1) & " WHERE ident=" & dtDatosEnt(i2)(0))
                    Next
                End If
            End If

            seguimiento(btnPlanea, "General")
        Else
            MsgBox("Debes elegir una orden de producción", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub seguimiento(ByVal btnSegui As Button, ByVal sTipo As String)
        ' The button text holds the state: ">>" opens and loads the panel, and "<<" hides it.
        If btnSegui.Text = ">>" Then
            btnSegui.Text = "<<"

            If sTipo = "General" Then
                pnlSeguimiento.Location = New System.Drawing.Point(411, 93)
            Else
                pnlSeguimiento.Location = New System.Drawing.Point(111, 210)
            End If

            pnlSeguimiento.Visible = True
            TreeGridView1.Nodes.Clear()

            Dim dtDatosEnt As DataTable
            If sTipo = "General" Then
                ' AdminPAQ data uses mgw10005 and IIF. Other systems use admProductos and CASE, so
                ' both branches must keep the same order-key expression.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The general view starts from root rows (padre='0'), and on AdminPAQ only
                    ' from sections 1 and 2.
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,salida_act,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0' and (seccion = 1 or seccion = 2)", 1).Tables(0)
                Else
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,salida_act,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC=NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0'", 2).Tables(0)
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The individual view starts from the row of the typed component code.
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,salida_act,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigop01='" & TxtCodigo.Text.Replace("'", "''") & "'", 0).Tables(0)
                Else
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,salida_act,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC=NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigoproducto='" & TxtCodigo.Text.Replace("'", "''") & "'", 3).Tables(0)
                End If
            End If

            ' Only the first row becomes the root node. With no rows, the panel shows an empty
            ' tree.
            If dtDatosEnt.Rows.Count > 0 Then
                AgregarNodo("", dtDatosEnt(0).Item(0), dtDatosEnt(0).Item(1), CDbl(dtDatosEnt(0).Item(2)), CDbl(dtDatosEnt(0).Item(3)), sTipo)
            End If
        Else
            btnSegui.Text = ">>"
            pnlSeguimiento.Visible = False
        End If
    End Sub


    Private Sub pnlMovCapas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseMove
        Me.Cursor = Cursors.Arrow
        If dragging = True Then
            ' e.X and e.Y are relative to the panel, so it moves by the offset from the grab
            ' point. Grabbing at x=10 and moving to x=25 shifts it 15 pixels right.
            Me.pnlMovCapas.Location = New System.Drawing.Point(Me.pnlMovCapas.Location.X + e.X - Me.posicionX, Me.pnlMovCapas.Location.Y + e.Y - Me.posicionY)
            Me.Refresh()
        End If
    End Sub

    Private Sub pnlMovCapas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseDown
        dragging = True
        posicionX = e.X
        posicionY = e.Y
    End Sub

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub TreeGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TreeGridView1.CellContentClick

    End Sub

    Private Sub btnPlanea2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlanea2.Click
        ' Both the order and the component code are needed to filter the individual view.
        If CmbOrdPro.Text <> "" And TxtCodigo.Text <> "" Then
            seguimiento(btnPlanea2, "Individual")
        Else
            MsgBox("Debes elegir una orden de producción y el componente", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both buttons share one panel, so both reset to ">>" and the next click on either reopens
        ' it.
        btnPlanea.Text = ">>"
        btnPlanea2.Text = ">>"

        pnlSeguimiento.Visible = False
    End Sub

    Private Sub TxtTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTipo.TextChanged

    End Sub

    Private Sub pnlMovCapas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseUp
        dragging = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dtpFechaDev_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaDev.LostFocus

    End Sub

    Private Sub dgvDevCapas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDevCapas.GotFocus

    End Sub
End Class
End Namespace
