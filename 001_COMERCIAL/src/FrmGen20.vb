' Maintains the activity catalog stored in tblactividades through text fields, a grid, toolbar
' actions, a code lookup and an Excel import and export. Two form-level values steer every write:
' sOperacion ("Nuevo" or "Modifica") decides whether saving inserts or updates, and sIdAct names
' the row that an update or delete targets. Grid selection, the F3 lookup and leaving the code box
' each load a record and switch to "Modifica", while the new button switches back. After each
' database write, llenaGrid reloads the grid so that it mirrors the table again. The import reads
' the first worksheet from row 4, taking one record every third row.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
Public Class FrmGen20
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iCLSdevuelveDts As New CLSdevuelveDts

    ''' <summary>
    ''' sOperacion holds "Nuevo" or "Modifica", and sIdAct holds idactivid as text because it is
    ''' concatenated straight into the SQL of the update, delete and lookup queries.
    ''' </summary>
    Dim sOperacion, sIdAct As String
    ''' <summary>
    ''' This is a second result of validaExistenciaExcel, which the import reads right after each
    ''' call. It is True only when the code is absent from the grid but present in the table.
    ''' </summary>
    Dim validaExistencia As Boolean

    ''' <summary>
    ''' Loading sets the caption, clears the message area, starts in insert mode, fills the grid and
    ''' binds cmbProceso to the id_pross and nombre columns of procesos.
    ''' </summary>
    Private Sub FrmGen20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Catálogo de actividades")
            Me.BackColor = System.Drawing.SystemColors.Control

            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", CLSLlenaControl.OK)

            sOperacion = "Nuevo"
            ' Rows added here can raise DgvActividades_SelectionChanged, which loads a row into
            ' the fields and switches sOperacion to "Modifica".
            llenaGrid()
            cmbProceso.DataSource = (iCLSdevuelveDts.DevuelveDTS("id_pross,nombre", "procesos", "", OpcionOrder.ASC).Tables(0))

        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the fields does not clear sIdAct. This causes no harm, because in "Nuevo" mode a
    ''' save inserts and a delete is refused. Checking the productive option also makes the process
    ''' combo visible through rbProductivo_CheckedChanged.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        txtCodActiv.Text = ""
        txtNomActiv.Text = ""
        txtCosto.Text = ""
        txtMinutos.Text = ""
        rbProductivo.Checked = True

        sOperacion = "Nuevo"
        txtCodActiv.Focus()

    End Sub

    ''' <summary>
    ''' A delete runs only after a record has been loaded. It removes the row whose id is sIdAct,
    ''' which is the record last loaded, even if the code text has since been edited.
    ''' </summary>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If txtCodActiv.Text <> "" And sOperacion = "Modifica" Then
                iClsManttoTablas.operacion("Delete from tblactividades where idactivid=" & sIdAct)
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro solicitado se eliminó de forma correcta", CLSLlenaControl.OK)
                PicMsg.Focus()

                ' The form returns to insert mode and the grid is reloaded, so the deleted row
                ' disappears from the grid.
                sOperacion = "Nuevo"
                txtCodActiv.Text = ""
                txtNomActiv.Text = ""
                txtCosto.Text = ""
                txtMinutos.Text = ""
                llenaGrid()
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen datos para borrar", CLSLlenaControl.TipoError)
                PicMsg.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try

    End Sub


    ''' <summary>
    ''' All four text fields must be filled. The activity type then fixes three stored values:
    ''' productive gives tipo_act 1, minactiv from txtMinutos and idproce from the combo;
    ''' unproductive gives 2, 0 and 0; extraordinary gives 3, minactiv from txtMinutos and idproce
    ''' -2. For example, a productive record with cost "12.5", minutes "30" and process 4 inserts
    ''' the values ('A1','Name',12.5,30,1,4).
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try

            Dim mensaje As String
            Dim idValid As Boolean
            Dim stipoact As Integer, duraact As Integer
            Dim icosto As Double
            Dim iproceso As Integer

            ' Text that cannot convert to a number makes the conversions below throw, and the
            ' Catch block shows the message. The KeyPress handlers limit what can be typed into
            ' these two boxes.
            If txtCodActiv.Text <> "" And txtNomActiv.Text <> "" And txtCosto.Text <> "" And txtMinutos.Text <> "" Then

                If rbProductivo.Checked = True Then
                    stipoact = 1
                    icosto = txtMinutos.Text
                    iproceso = cmbProceso.SelectedValue

                ElseIf rbImproductivo.Checked = True Then
                    stipoact = 2
                    icosto = 0
                    iproceso = 0
                ElseIf rbExtraordinario.Checked = True Then
                    stipoact = 3
                    icosto = txtMinutos.Text
                    iproceso = -2

                End If

                ' The mode is set by lookup, grid selection or code focus loss, not by checking
                ' the table here. "Nuevo" therefore always attempts an insert.
                If sOperacion = "Nuevo" Then

                    iClsManttoTablas.operacion("INSERT INTO tblactividades(codactiv,nomactiv,costactiv,minactiv,tipo_act,idproce)values('" & EscapaComillas(txtCodActiv.Text.Trim) & "','" & EscapaComillas(txtNomActiv.Text.Trim) & "'," & CDbl(txtCosto.Text) & "," & icosto & ", " & stipoact & "," & iproceso & ")")
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Transacción exitosa!!!", CLSLlenaControl.OK)
                    PicMsg.Focus()
                    ' The id of the new row is read back by its code, so that a second save
                    ' updates this row instead of inserting it again, and so that delete can
                    ' target it.
                    sIdAct = iCLSdevuelveDts.DevuelveValor("idactivid", "tblactividades", "where codactiv='" & EscapaComillas(txtCodActiv.Text) & "'", "S").Trim
                    sOperacion = "Modifica"
                Else

                    ' The update matches on idactivid rather than codactiv, which lets the code
                    ' itself be changed.
                    iClsManttoTablas.operacion("UPDATE tblactividades SET codactiv='" & EscapaComillas(txtCodActiv.Text.Trim) & "',nomactiv='" & EscapaComillas(txtNomActiv.Text.Trim) & "',costactiv=" & CDbl(txtCosto.Text) & ",minactiv=" & icosto & ", tipo_act = " & stipoact & ",idproce=" & iproceso & " WHERE idactivid=" & sIdAct)
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro fue actualizado!!!", CLSLlenaControl.OK)
                    PicMsg.Focus()

                End If

                llenaGrid()

            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Datos insuficientes para realizar la operación", CLSLlenaControl.TipoError)
                PicMsg.Focus()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Although named as a close handler, this is wired to the export button. It exports whatever
    ''' the grid currently shows, and the status messages frame a call that runs synchronously.
    ''' </summary>
    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExports.Click
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Exportando... Por favor espere.", CLSLlenaControl.Complete)
        Dim excel As New ClsAutomatizacionOffice
        excel.ExportarGridAExcel(DgvActividades, "LISTADO DE ACTIVIDADES", "", "Para la importación utiliza este formato...", "")
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Exportación finalizada", CLSLlenaControl.OK)
    End Sub


    Private Sub FrmGen20_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' The button and the F3 key in the code box both lead to the same lookup.
    ''' </summary>
    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        buscarActividad(txtCodActiv)
    End Sub

    ''' <summary>
    ''' The search settings are passed through shared fields on OdbConnection: the code, name and id
    ''' columns, the table and a bare "WHERE " condition. After BuscaF3 returns, the chosen row is
    ''' read from the shared fields of FrmGen002_Busquedas, and an empty GCodigo means nothing was
    ''' chosen.
    ''' </summary>
    Private Sub buscarActividad(ByVal txtCodigo As TextBox)
        OdbConnection.GCampo1 = "codactiv"
        OdbConnection.GCampo2 = "nomactiv"
        OdbConnection.GCampo3 = "idactivid"
        OdbConnection.Gtabla = "tblactividades"
        OdbConnection.GCondicion = "WHERE "

        iclsConfiguraControl.BuscaF3(txtCodigo, Keys.F3, 0, Nothing)

        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodActiv.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtNomActiv.Text = FrmGen002_Busquedas.GDescripcion.Trim
            ' Cost, minutes and type are fetched with three separate queries by id. Unlike grid
            ' selection, this path leaves cmbProceso unchanged.
            sIdAct = FrmGen002_Busquedas.Gidentificador.Trim

            txtCosto.Text = iCLSdevuelveDts.DevuelveValor("costactiv", "tblactividades", "WHERE idactivid=" & sIdAct & "", "S")
            txtMinutos.Text = iCLSdevuelveDts.DevuelveValor("minactiv", "tblactividades", "WHERE idactivid=" & sIdAct & "", "S")
            Dim val As String = iCLSdevuelveDts.DevuelveValor("tipo_act", "tblactividades", "WHERE idactivid=" & sIdAct & "", "S")
            ' The type text is converted to a number for the comparison. A value of 1 selects
            ' productive and 3 selects extraordinary; any other value, including 2, selects
            ' unproductive.
            If val = 1 Then
                rbProductivo.Checked = True
            ElseIf val = 3 Then
                rbExtraordinario.Checked = True
            Else
                rbImproductivo.Checked = True
            End If
            sOperacion = "Modifica"

        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab, and the resulting focus loss triggers the code lookup in
    ''' txtCodActiv_LostFocus.
    ''' </summary>
    Private Sub txtCodActiv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodActiv.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub txtCodActiv_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodActiv.KeyUp
        If (e.KeyCode = Keys.F3) Then
            buscarActividad(txtCodActiv)

        End If
    End Sub

    ''' <summary>
    ''' The code typed in decides the mode. The shown code treats the text "NULL" from DevuelveValor
    ''' as "not found", which gives insert mode with an empty name. A match loads the name and id
    ''' and gives update mode. Cost, minutes and type are not loaded on this path.
    ''' </summary>
    Private Sub txtCodActiv_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodActiv.LostFocus
        If txtCodActiv.Text <> "" Then
            txtNomActiv.Text = iCLSdevuelveDts.DevuelveValor("nomactiv", "tblactividades", "WHERE codactiv='" & EscapaComillas(txtCodActiv.Text) & "'", "S")
            If txtNomActiv.Text = "NULL" Then
                txtNomActiv.Text = ""
                sOperacion = "Nuevo"
            Else
                sIdAct = iCLSdevuelveDts.DevuelveValor("idactivid", "tblactividades", "WHERE codactiv='" & EscapaComillas(txtCodActiv.Text) & "'", "S")
                sOperacion = "Modifica"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handlers focus PicMsg after showing a message, so the message stays visible until focus
    ''' moves elsewhere.
    ''' </summary>
    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", CLSLlenaControl.TipoMensaje)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCosto.TextChanged

    End Sub
    ''' <summary>
    ''' Typing is filtered to numbers, with as many decimals as OdbConnection.iDecimalesUnidades
    ''' allows. txtMinutos uses the same filter.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCosto.KeyPress
        iCLSLlenaControl.numeros(e, txtCosto, nDecimales:=OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub txtMinutos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinutos.TextChanged

    End Sub

    Private Sub txtMinutos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinutos.KeyPress
        iCLSLlenaControl.numeros(e, txtMinutos, nDecimales:=OdbConnection.iDecimalesUnidades)
    End Sub

    ''' <summary>
    ''' The current row is copied into the fields by column name. llenaGrid adds values by position,
    ''' so these named columns must sit at the positions it writes: code, name, cost, minutes, id,
    ''' type, letter, process name and process id.
    ''' </summary>
    Private Sub DgvActividades_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvActividades.SelectionChanged
        Try
            ' Mono adds a row before it puts its values in, and the first row added selects itself.
            If DgvActividades.RowCount > 0 AndAlso DgvActividades.Item("cCodigoAc", DgvActividades.CurrentRow.Index).Value IsNot Nothing Then
                txtCodActiv.Text = DgvActividades.Item("cCodigoAc", DgvActividades.CurrentRow.Index).Value.ToString.Trim
                txtNomActiv.Text = DgvActividades.Item("cNombreAc", DgvActividades.CurrentRow.Index).Value.ToString.Trim
                ' Empty cost and minute cells become empty text rather than "0".
                If IsDBNull(DgvActividades.Item("cCostoAc", DgvActividades.CurrentRow.Index).Value) = False Then
                    txtCosto.Text = CStr(DgvActividades.Item("cCostoAc", DgvActividades.CurrentRow.Index).Value)
                Else
                    txtCosto.Text = ""
                End If

                If IsDBNull(DgvActividades.Item("cMinutosAc", DgvActividades.CurrentRow.Index).Value) = False Then
                    txtMinutos.Text = CStr(DgvActividades.Item("cMinutosAc", DgvActividades.CurrentRow.Index).Value)
                Else
                    txtMinutos.Text = ""
                End If

                ' The type mapping matches the lookup: 1 is productive, 3 is extraordinary and
                ' anything else is unproductive.
                If DgvActividades.Item("tipo_act", DgvActividades.CurrentRow.Index).Value = 1 Then
                    rbProductivo.Checked = True
                ElseIf DgvActividades.Item("tipo_act", DgvActividades.CurrentRow.Index).Value = 3 Then
                    rbExtraordinario.Checked = True
                Else
                    rbImproductivo.Checked = True
                End If
                sIdAct = CStr(DgvActividades.Item("cIdentAct", DgvActividades.CurrentRow.Index).Value)

                ' A null process id leaves the combo on its previous selection.
                If IsDBNull(DgvActividades.Item("cIdProAc", DgvActividades.CurrentRow.Index).Value) = False Then
                    cmbProceso.SelectedValue = DgvActividades.Item("cIdProAc", DgvActividades.CurrentRow.Index).Value
                End If

                sOperacion = "Modifica"

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub
    ''' <summary>
    ''' The two queries differ only in how they turn a null cost or minutes value into 0. The choice
    ''' depends on OdbConnection.sTipoSistema.
    ''' </summary>
    Private Sub llenaGrid()
        Dim iDta As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            iDta = iCLSdevuelveDts.DevuelveDTS("idactivid,codactiv,nomactiv,IIF(ISNULL(costactiv),0,costactiv) costactiv,IIF(ISNULL(minactiv),0,minactiv) minactiv,tipo_act,idproce", "tblactividades", "order by idactivid", OpcionOrder.ASC).Tables(0)
        Else
            ' The rows are read by position, in the AdminPAQ branch's order (the table's own order differs).
            iDta = iCLSdevuelveDts.DevuelveDTS("idactivid,codactiv,nomactiv,ISNULL(costactiv,0) costactiv,ISNULL(minactiv,0) minactiv,tipo_act,idproce", "tblactividades", "order by idactivid", OpcionOrder.ASC).Tables(0)
        End If

        DgvActividades.Rows.Clear()
        DgvActividades.Refresh()

        ' The loop adds one grid row per record. Cost and minutes are formatted with
        ' iDecimalesUnidades decimals and no digit grouping, so 1234.5 with 2 decimals shows as
        ' "1234.50".
        For i As Integer = 0.0 To iDta.Rows.Count - 1
            Dim pro As String = Nothing
            ' The process name comes from a separate query for each row. A null or 0 idproce shows
            ' an empty name.
            If iDta(i).Item(6) Is DBNull.Value Then
                pro = ""
            Else
                If iDta(i).Item(6) = 0 Then
                    pro = ""
                Else
                    pro = iCLSdevuelveDts.DevuelveValor("nombre", "procesos", "where id_pross=" & iDta(i).Item(6).ToString.Trim, "S").Trim
                End If
            End If

            If iDta(i).Item(5) = 1 Then
                DgvActividades.Rows.Add(New Object() {iDta(i).Item(1), iDta(i).Item(2), FormatNumber(iDta(i).Item(3), OdbConnection.iDecimalesUnidades, , , False), FormatNumber(iDta(i).Item(4), OdbConnection.iDecimalesUnidades, , , False), iDta(i).Item(0), iDta(i).Item(5), "P", pro, iDta(i).Item(6)})
            ElseIf iDta(i).Item(5) = 2 Then
                DgvActividades.Rows.Add(New Object() {iDta(i).Item(1), iDta(i).Item(2), FormatNumber(iDta(i).Item(3), OdbConnection.iDecimalesUnidades, , , False), FormatNumber(iDta(i).Item(4), OdbConnection.iDecimalesUnidades, , , False), iDta(i).Item(0), iDta(i).Item(5), "I", pro, iDta(i).Item(6)})
            ElseIf iDta(i).Item(5) = 3 Then
                DgvActividades.Rows.Add(New Object() {iDta(i).Item(1), iDta(i).Item(2), FormatNumber(iDta(i).Item(3), OdbConnection.iDecimalesUnidades, , , False), FormatNumber(iDta(i).Item(4), OdbConnection.iDecimalesUnidades, , , False), iDta(i).Item(0), iDta(i).Item(5), "E", pro, iDta(i).Item(6)})
            End If

        Next
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty, so nothing is read and only the grid reload
    ''' runs. The workbook is opened through Excel automation, and only its first worksheet is used.
    ''' </summary>
    Private Sub tsbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        Try
            Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog()
            Dim PathExc As String
            PathExc = ""
            With OpenFileDialog
                .Filter = "Excel Files |*.xlsx"
                .Title = "Open File"
                .ShowDialog()
            End With

            If OpenFileDialog.FileName.ToString <> "" Then

                Dim pathFile As String = OpenFileDialog.FileName.ToString
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Obteniendo datos", CLSLlenaControl.Information)

                Dim app As New Excel.Application()   '-----> Objeto EXCEL
                Dim book As Excel.Workbook = app.Workbooks.Open(pathFile) '-----> Objeto Libro de Excel
                Dim hoja As Excel.Worksheet = book.Worksheets(1) '-----> Con la propiedad Worksheets accedemos a la hoja de excel.
                Try

                Dim filas As Integer = 4 '-----> Fila inicial para leer datos
                Dim columnas As Integer = 1
                Dim iValidaImportacion As Integer

                ' Records start at row 4 and sit three rows apart. Reading stops at the first
                ' checked row whose column A is empty, and a cell reading "ELABORÓ" is skipped.
                While Not IsNothing(hoja.Cells(filas, columnas).value) '-----> Este while se repetira hasta que no existan mas datos

                    If hoja.Cells(filas, columnas).value.ToString() = "ELABORÓ" Then

                    Else
                        Console.WriteLine("VALOR: " & hoja.Cells(filas, columnas).Value.ToString())
                        Dim iCodProceso As String

                        ' Column A is compared with the codes already in the grid. A code not in
                        ' the grid reads columns B to J and may be inserted or updated. A code
                        ' already in the grid reads columns B to H and is only updated.
                        If validaExistenciaExcel(Trim(hoja.Cells(filas, columnas).value.ToString())) = True Then
                            Dim cadena(8) As String

                            Dim Visualcadena As String
                            For columnas = 2 To 10 Step 1
                                If IsNothing(hoja.Cells(filas, columnas).value) = False Then
                                    ' cadena holds the values from column B onward: 0 is the code,
                                    ' 1 the name, 2 the cost, 3 the minutes, 4 the type letter and
                                    ' 5 the process name.
                                    cadena(columnas - 2) = hoja.Cells(filas, columnas).value.ToString().TrimEnd()
                                    Console.WriteLine("CADENA-1-: " & hoja.Cells(filas, columnas).value.ToString())
                                End If
                            Next

                            Dim itipoact As Integer

                            If cadena(4) = "P" Or cadena(4) = "p" Then
                                itipoact = 1
                                iCodProceso = iCLSdevuelveDts.DevuelveValor("id_pross", "procesos", "where nombre = '" & EscapaComillas(cadena(5)) & "'", "S")
                                Visualcadena = "P"
                            ElseIf cadena(4) = "I" Or cadena(4) = "i" Then
                                itipoact = 2
                                iCodProceso = "0"
                                Visualcadena = "I"
                            ElseIf cadena(4) = "E" Or cadena(4) = "e" Then
                                itipoact = 3
                                iCodProceso = "0"
                                Visualcadena = "E"

                            End If

                            Dim idactiv As String = Trim(cadena(0))

                            If iCodProceso <> "NULL" Then
                                If validaExistencia = True Then
                                    iClsManttoTablas.operacion("UPDATE tblactividades SET codactiv='" & EscapaComillas(cadena(0)) & "',nomactiv='" & EscapaComillas(cadena(1)) & "',costactiv=" & CDbl(cadena(2)) & ",minactiv=" & CDbl(cadena(3)) & ",tipo_act=" & itipoact & ",idproce='" & EscapaComillas(iCodProceso) & "' WHERE codactiv='" & EscapaComillas(cadena(0)) & "'")
                                    Console.WriteLine("Existe")
                                Else
                                    ' Adding the new code to the grid means that a later record
                                    ' whose column A holds the same code takes the update-only
                                    ' branch instead of inserting a second time.
                                    DgvActividades.Rows.Add(New Object() {cadena(0), cadena(1), cadena(2), cadena(3)})
                                    iClsManttoTablas.operacion("insert into tblactividades(codactiv,nomactiv,costactiv,minactiv,tipo_act,idproce) values(  '" & EscapaComillas(cadena(0)) & "','" & EscapaComillas(cadena(1)) & "'," & CDbl(cadena(2)) & "," & CDbl(cadena(3)) & "," & itipoact & ",'" & EscapaComillas(iCodProceso) & "')")
                                    Console.WriteLine("NO Existe")
                                End If
                            End If
                        Else
                            Dim cadena(6) As String
                            Dim Visualcadena As String
                            For columnas = 2 To 8 Step 1
                                If IsNothing(hoja.Cells(filas, columnas).value) = False Then
                                    cadena(columnas - 2) = hoja.Cells(filas, columnas).value.ToString().TrimEnd()
                                    Console.WriteLine("CADENA-2-: " & hoja.Cells(filas, columnas).value.ToString())
                                Else
                                    cadena(columnas - 2) = ""
                                    iCodProceso = "0"
                                End If
                            Next

                            ' Only a P record, or one with another letter, needs a process lookup.
                            ' An unmatched name ("NULL") skips the update.
                            If cadena(4) = "I" Or cadena(4) = "i" Or cadena(4) = "E" Or cadena(4) = "e" Then
                                iCodProceso = "0"
                            Else
                                iCodProceso = iCLSdevuelveDts.DevuelveValor("id_pross", "procesos", "where nombre = '" & EscapaComillas(cadena(5)) & "'", "S")
                            End If

                            If iCodProceso <> "NULL" Then
                                Dim itipoact As Integer
                                If cadena(4) = "P" Or cadena(4) = "p" Then
                                    itipoact = 1
                                    Visualcadena = "P"
                                ElseIf cadena(4) = "I" Or cadena(4) = "i" Then
                                    itipoact = 2
                                    Visualcadena = "I"
                                ElseIf cadena(4) = "E" Or cadena(4) = "e" Then
                                    itipoact = 3
                                    Visualcadena = "E"

                                End If

                                Dim idOrigProd As String = Trim(cadena(0))
                                Dim idactiv As String = Nothing

                                ' This update matches on codactiv, so a code that is not yet in
                                ' the table changes no rows.
                                iClsManttoTablas.operacion("UPDATE tblactividades SET codactiv='" & EscapaComillas(cadena(0)) & "',nomactiv='" & EscapaComillas(cadena(1)) & "',costactiv=" & CDbl(cadena(2)) & ",minactiv=" & CDbl(cadena(3)) & ",tipo_act=" & itipoact & ",idproce='" & EscapaComillas(iCodProceso) & "' WHERE codactiv='" & EscapaComillas(cadena(0)) & "'")


                            End If

                        End If

                    End If

                    ' Records are three rows apart. Column resets to A, where the next record's
                    ' presence is checked.
                    filas = filas + 3
                    columnas = 1

                End While

                DgvActividades.Update()
                DgvActividades.Refresh()
                Finally
                app.Visible = False
                book.Close(False)
                app.Quit()

                GC.Collect()
                GC.WaitForPendingFinalizers()

                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(app)
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(book)
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(hoja)
                End Try
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Datos cargados y guardados", CLSLlenaControl.Information)

            End If
            PicMsg.Focus()

            ' Reloading replaces the partial rows added during the import with the table's current
            ' content.
            llenaGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message())

        End Try
    End Sub

    ''' <summary>
    ''' The function returns False when any non-new grid row's trimmed first cell equals the code,
    ''' and leaves validaExistencia False. Otherwise it returns True and sets validaExistencia from
    ''' a table query. For example, a code shown in the grid gives False/False; a code absent from
    ''' the grid but in the table (such as one with tipo_act outside 1 to 3) gives True/True; a code
    ''' absent from both gives True/False, which leads to an insert.
    ''' </summary>
    Private Function validaExistenciaExcel(ByVal actividad As String) As Boolean
        Dim bValida As Boolean = True
        Dim iIndex As Integer = 2
        Dim iCount As Integer = DgvActividades.Rows.Count

        iIndex = 0
        validaExistencia = False
        While iIndex < iCount
            If Not DgvActividades.Rows(iIndex).IsNewRow AndAlso actividad = DgvActividades.Item(0, iIndex).Value.ToString().Trim() Then
                bValida = False
                Exit While
            End If
            iIndex = iIndex + 1
        End While
        If bValida = True Then
            validaExistencia = (iCLSdevuelveDts.DevuelveValor("*", "tblActividades", "where codactiv='" & EscapaComillas(actividad) & "'", "S").Trim <> "NULL")
        End If

        validaExistenciaExcel = bValida
    End Function

    ''' <summary>
    ''' Each single quote is doubled so the text can sit inside a SQL string literal: ab'c becomes
    ''' ab''c.
    ''' </summary>
    Private Function EscapaComillas(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Private Sub tsbSalir_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub grbEncabezado_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbEncabezado.Enter

    End Sub

    ''' <summary>
    ''' The process combo is shown only for productive activities, which matches tsbGuardar_Click
    ''' reading cmbProceso only in that case.
    ''' </summary>
    Private Sub rbProductivo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProductivo.CheckedChanged
        If rbProductivo.Checked = True Then
            cmbProceso.Visible = True
        Else
            cmbProceso.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The form closes first and is then disposed.
    ''' </summary>
    Private Sub tsbSalir_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
