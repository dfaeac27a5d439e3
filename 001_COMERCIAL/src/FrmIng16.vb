' Maintains a characteristic record (code and description) with its list of values, shown in a
' grid whose columns hold the short text, long text, value id and a flag set to "1" for rows read
' from the database. The field estatus decides what Save does: 1 after New calls agregar, 4 after
' a record is found calls actualiza, and any other value makes Save write nothing. Stored rows are
' written as soon as a cell edit ends and are removed one at a time through elimina. Only
' unflagged rows travel through the shared valores list on Save, and llenarGrid is the one place
' that reloads the grid and marks stored rows.
Imports System.Data
Imports CLSLlenacontrol
Imports CLSConfiguracontrol
Imports System.Data.SqlClient
Namespace COMERCIAL
Public Class FrmIng16
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenacontrol As New CLSLlenaControl
    Private ICLSdevuelveDts As New CLSdevuelveDts

    ''' <summary>
    ''' Buffer of value rows passed to agregar or actualiza; Save refills it on each call and
    ''' llenarGrid clears it on each reload.
    ''' </summary>
    Dim valores As List(Of ClsEnt_ValorCaracteristicas) = New List(Of ClsEnt_ValorCaracteristicas)
    ''' <summary>
    ''' Database id of the characteristic on screen, set by the lookup or by typing a known code;
    ''' Save in mode 4, elimina and the delete button send it.
    ''' </summary>
    Dim idCaract As Integer
    ''' <summary>
    ''' Mode: 0 idle, 1 new record, 2 after deleting, 4 editing a loaded record; only 1 and 4 let
    ''' Save write.
    ''' </summary>
    Dim estatus As Integer
    Dim totalCol As Integer
    Dim totalRen As Integer

    Private Sub FrmIng16_HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmCaract_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", 4)

        IClsConfiguraControl.InicializaForm(Me, "Catálogo de Características")
        Me.BackColor = SystemColors.Control
        ' Starting in mode 0 means Save writes nothing until New or a lookup sets the mode.
        estatus = 0
        totalRen = 2
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbGuardar.Click
        Try
            ' A cell still in edit mode has not committed its value to the grid, so saving now
            ' would lose it; the user must leave the cell first.
            If DgvComponente.IsCurrentCellInEditMode Then
                MsgBox("No se concluido de dar de alta toda la informacion", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim objE_caract As New ClsEnt_Caracteristicas

            Dim objD_caract As New clsCLogCaracteristicas

            Dim mensaje As String = Nothing

            objE_caract.Codigo_caracteristicas = Me.TxtCodigo.Text.Trim
            objE_caract.Descrip_Caracteristica = Me.txtDescrip.Text.Trim
            objE_caract.Orden_Caracteristicas = 0
            ' Cleared first so that pressing Save twice does not send the same rows twice.
            valores.Clear()

            For i As Integer = 0 To Me.DgvComponente.RowCount - 1
                ' Only rows with a short text and without the stored flag are collected; Nothing
                ' cells compare equal to an empty string. E.g. after loading two stored values and
                ' typing one more, plus the trailing blank row, just the typed row is sent.
                Dim cond As Boolean = Me.DgvComponente(0, i).Value <> "" And Me.DgvComponente(3, i).Value <> "1"
                If cond = True Then
                    Dim ent As New ClsEnt_ValorCaracteristicas
                    ent.DescripCor_ValorCaracteristicas = Me.DgvComponente(0, i).Value.ToString.Trim
                    ' Convert.ToString turns a Nothing long text into an empty string, so Trim
                    ' cannot fail on it.
                    ent.DescripLarg_ValorCaracteristicas = Convert.ToString(Me.DgvComponente(1, i).Value).Trim
                    valores.Add(ent)
                End If
            Next i

            Dim cond1 As Boolean = estatus = 1
            If cond1 = True Then
                objD_caract.agregar(objE_caract, mensaje, valores)
                ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, mensaje, 3)
                PictureBox2.Focus()
            Else
                ' Mode 4 updates the record found by idCaract, then reloads the grid so the new
                ' rows come back flagged as stored and are not sent again on the next Save.
                Dim cond2 As Boolean = estatus = 4
                If cond2 = True Then
                    objE_caract.IdCaract_Caracteristica = idCaract
                    objD_caract.actualiza(objE_caract, mensaje, valores)
                    ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, mensaje, 3)
                    llenarGrid(idCaract)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbNuevo.Click
        Me.TxtCodigo.Text = ""
        Me.txtDescrip.Text = ""
        Me.DgvComponente.Rows.Clear()

        valores.Clear()
        limpiar()
        ' Mode 1 makes the next Save call agregar; limpiar repeats the clearing of the three
        ' controls done above.
        estatus = 1
        totalRen = 0
    End Sub

    Private Sub txtDescrip_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescrip.KeyPress
        ' Enter moves focus on as Tab would, which leads into txtDescrip_LostFocus.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")

        End If
    End Sub

    Private Sub txtDescrip_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrip.LostFocus
        Me.DgvComponente.Focus()
        ' Adds a first editable row so the grid is never entered empty after the description.
        If Me.DgvComponente.RowCount = 0 Then
            Me.DgvComponente.Rows.Add()
        End If
    End Sub

    Private Sub DgvComponente_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponente.CellEndEdit
        Try
            ' A Nothing or empty long text fails the string comparison below, so no update is
            ' made.
            Dim str As String = Me.DgvComponente(1, Me.DgvComponente.CurrentRow.Index).Value
            If str > "" Then
                ' Only stored rows (flag "1") of a loaded record are written right away, using the
                ' id in column 2; new rows wait for Save.
                If estatus = 4 And Me.DgvComponente(3, Me.DgvComponente.CurrentRow.Index).Value = "1" Then
                    Dim x As New ClsEnt_ValorCaracteristicas
                    x.DescripCor_ValorCaracteristicas = Me.DgvComponente(0, Me.DgvComponente.CurrentRow.Index).Value
                    x.DescripLarg_ValorCaracteristicas = Me.DgvComponente(1, Me.DgvComponente.CurrentRow.Index).Value
                    x.IdValor_ValorCaracteristicas = Me.DgvComponente(2, Me.DgvComponente.CurrentRow.Index).Value
                    Dim objvalor As New ClsCDatValorCaracteristicas
                    objvalor.actualizaValor(x)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvComponente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvComponente.DoubleClick
        elimina()
    End Sub


    Private Sub DgvComponente_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvComponente.KeyUp
        Try
            ' Enter or the other listed key in the long-text column confirms the row; any other
            ' key falls to the Delete check below.
            If DgvComponente.CurrentCell.ColumnIndex = 1 And (e.KeyCode = 13 Or e.KeyValue = 188) Then
                Dim str As String = Me.DgvComponente(1, Me.DgvComponente.CurrentRow.Index).Value
                If str <> "" Then
                    ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", 1)

                    ' A row is appended only when the user is on the row just above the last one
                    ' and both texts are filled; e.g. with 4 rows, confirming row 2 adds a fifth
                    ' row, while confirming row 0 adds none.
                    If Me.DgvComponente.CurrentRow.Index = Me.DgvComponente.RowCount - 2 Then
                        If Me.DgvComponente(0, Me.DgvComponente.CurrentRow.Index).Value <> "" And Me.DgvComponente(1, Me.DgvComponente.CurrentRow.Index).Value <> "" Then
                            Me.DgvComponente.Rows.Add()
                        End If
                    End If
                End If
            Else
                ' Key code 46 is Delete, which asks to remove the current row.
                If CInt(e.KeyCode) = 46 Then
                    elimina()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub elimina()
        ' Style 36 shows Yes/No with a question icon, and 6 is the Yes result.
        If MsgBox("Deseas borrar el elemento seleccionado", 36) = 6 Then
            Dim objD_caract As New clsCLogCaracteristicas
            Dim grid_Valor As New ClsEnt_ValorCaracteristicas
            Dim barras As New ClsEnt_Caracteristicas
            Dim ObjCaract As New ClsEnt_Caracteristicas
            ' Column 2 holds the stored value id; for a row typed but not yet saved it is empty.
            grid_Valor.IdValor_ValorCaracteristicas = Me.DgvComponente(2, Me.DgvComponente.CurrentRow.Index).Value
            ObjCaract.IdCaract_Caracteristica = idCaract
            Dim mensaje As String = Nothing
            objD_caract.eliminaValor(grid_Valor, mensaje, ObjCaract)
            ' A returned message leaves the row on screen; a Nothing or empty message means the
            ' removal went through and the row is taken off the grid.
            If mensaje <> Nothing Then
                ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, mensaje, 3)
            Else
                Me.DgvComponente.Rows.RemoveAt(Me.DgvComponente.CurrentRow.Index)

            End If
        End If
    End Sub

    Private Sub TxtCodigo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCodigo.GotFocus
        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", 5)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click

        ' Opens FrmIng17 modally through its default instance, so this form waits until it closes.
        FrmIng17.ShowDialog()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click

        ' Both code and description must be filled, as they are after a lookup or a typed known
        ' code.
        If Me.TxtCodigo.Text = "" Or Me.txtDescrip.Text = "" Then
            MsgBox("No hay elementos para borrar")
            Exit Sub

        End If
        If MsgBox("Desea eliminar la característica con todo y sus valores", 36) = 6 Then
            Dim objE_caract As New ClsEnt_Caracteristicas
            objE_caract.Codigo_caracteristicas = Me.TxtCodigo.Text.Trim
            objE_caract.Descrip_Caracteristica = Me.txtDescrip.Text.Trim
            objE_caract.IdCaract_Caracteristica = idCaract
            Dim mensaje As String = Nothing

            Dim objD_caract As New clsCLogCaracteristicas

            ' The grid is passed along with the record so eliminar also receives the value rows;
            ' the returned message is shown whatever it says.
            objD_caract.eliminar(objE_caract, mensaje, Me.DgvComponente)
            ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, mensaje, 1)
            PictureBox2.Focus()
            limpiar()
            ' Mode 2 makes Save do nothing until New or another lookup.
            estatus = 2
        End If
    End Sub

    Private Sub limpiar()
        Me.TxtCodigo.Text = ""
        Me.txtDescrip.Text = ""
        Me.DgvComponente.Rows.Clear()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        Me.Close()
        Call Me.Dispose()
    End Sub

    ''' <summary>
    ''' Starts a fresh lookup: the form is cleared and set to mode 0, so a cancelled search leaves
    ''' nothing to save.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncaract.Click
        limpiar()
        estatus = 0
        caracteristicas()
        totalCol = DgvComponente.RowCount - 2
    End Sub

    Private Sub caracteristicas()

        Try
            ' The lookup reads its columns, table and filter from these shared OdbConnection
            ' fields, so they must be set before BuscaF3 runs.
            OdbConnection.GCampo1 = "Codigo"
            OdbConnection.GCampo2 = "Descrip"
            OdbConnection.GCampo3 = "idcaract"
            OdbConnection.Gtabla = "tkscaracteristicas"
            OdbConnection.GCondicion = "WHERE "

            IClsConfiguraControl.BuscaF3(TxtCodigo, 0, 0, Nothing)

            ' The chosen row comes back through shared fields of FrmGen002_Busquedas; an empty
            ' code means nothing was chosen and the form stays as it was.
            If FrmGen002_Busquedas.GCodigo > "" Then
                idCaract = FrmGen002_Busquedas.Gidentificador
                Me.TxtCodigo.Text = FrmGen002_Busquedas.GCodigo.Trim
                Me.txtDescrip.Text = FrmGen002_Busquedas.GDescripcion.Trim
                llenarGrid(idCaract)
                totalRen = DgvComponente.RowCount
                ' Mode 4 makes Save update this record.
                estatus = 4
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenarGrid(ByRef gIdentificador As Integer)

        Try
            Dim DtsPedido As DataTable
            ' Selects short text, long text and id of every value whose Idcaract equals the given
            ' id, joined into the filter text.
            DtsPedido = ICLSdevuelveDts.DevuelveDTS("Descripcor,Descriplar,idvalor", "tksvalorcaracteristicas", "Where Idcaract=" & gIdentificador, 0).Tables(0)
            ' Both grid and valores are cleared so leftover rows do not mix with the reloaded
            ' ones.
            Me.DgvComponente.Rows.Clear()
            valores.Clear()
            For row As Integer = 0 To DtsPedido.Rows.Count - 1
                Me.DgvComponente.Rows.Add()
                Me.DgvComponente(0, row).Value = DtsPedido.Rows(row).Item(0).ToString.Trim
                Me.DgvComponente(1, row).Value = DtsPedido.Rows(row).Item(1).ToString.Trim
                Me.DgvComponente(2, row).Value = DtsPedido.Rows(row).Item(2).ToString.Trim
                ' Flag "1" marks stored rows: Save skips them and CellEndEdit updates them
                ' directly.
                Me.DgvComponente(3, row).Value = "1"

            Next
            ' One blank row at the end for entering a new value.
            Me.DgvComponente.Rows.Add()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TxtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        ' F3 runs the same lookup as the button, but without clearing the form or resetting the
        ' mode first.
        If e.KeyCode = Keys.F3 Then
            Btncaract.Focus()
            caracteristicas()
        End If
    End Sub

    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
    End Sub

    Private Sub TxtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus
        If Me.TxtCodigo.Text > "" Then
            ' Single quotes are doubled because the code is embedded in an SQL string literal.
            Dim codigo As String = Me.TxtCodigo.Text.Replace("'", "''")
            ' Any result other than the text NULL is taken as the code existing; the id,
            ' description and values are then read with further queries.
            If ICLSdevuelveDts.DevuelveValor("Codigo", "tkscaracteristicas", "WHERE Codigo='" & codigo & "'", "S").Trim() <> "NULL" Then
                ' The returned text is converted to Integer on assignment to idCaract.
                idCaract = ICLSdevuelveDts.DevuelveValor("idcaract", "tkscaracteristicas", "WHERE Codigo='" & codigo & "'", "S").Trim()
                Me.txtDescrip.Text = ICLSdevuelveDts.DevuelveValor("Descrip", "tkscaracteristicas", "WHERE Codigo='" & codigo & "'", "S").Trim()
                llenarGrid(idCaract)
                DgvComponente.Focus()

            End If
        End If
    End Sub
End Class
End Namespace
