' Shows a searchable grid of product substitutions, each row a product, a raw material and its
' substitute, read from cat_sustitutos joined three times to the product table of whichever system
' type OdbConnection reports. Load opens the connection, locks the form and starts
' BackgroundWorker1, whose DoWork runs CargarDatosCS to fill bsDatos off the UI thread.
' RunWorkerCompleted then binds the grid, hides the id columns and unlocks the form. Typing in
' txtConProducto filters the same BindingSource. Deleting removes the matching cat_sustitutos row
' by its three ids and drops the grid row without requerying. datCargados tells SelectionChanged
' when to refresh the detail boxes.
Imports System.Data.SqlClient
Imports System.Data.Sql

Namespace COMERCIAL
Public Class FrmIng07
    'Instancia nuestras clases 
    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl

    Private ICLSManttoTablas As New ClsManttoTablas

    Private WithEvents bsDatos As New BindingSource

    ''' <summary>
    ''' State flag read by SelectionChanged: 0 after destroy or while filtering, 1 after a filter or
    ''' delete picks a row, 2 after the first load, 5 from the start of a delete until the next
    ''' filter.
    ''' </summary>
    Dim datCargados As Byte = 0
    Dim rutactual As String
    Dim rutatemp As String


    ''' <summary>
    ''' Resets the flag so nothing treats the grid as loaded once the window handle is gone.
    ''' </summary>
    Private Sub FRMING07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

        Me.BackgroundWorker1.Dispose()
        datCargados = 0
    End Sub

    Private Sub FRMING07_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rutactual = FrmPrincipal.PRutaEmpresa
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Keeps the path up to the last backslash, since Mid is 1-based and LastIndexOf is
                ' 0-based: "C:\Data\Emp" gives index 7 and Mid(…,1,7) = "C:\Data". A path with no
                ' backslash gives -1, so Mid throws and the catch shows the message before the
                ' worker starts.
                rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                rutatemp = "CompacWAdmin"
            Else
                rutatemp = rutactual
            End If


            ' The connection must exist before the worker runs the query in CargarDatosCS.
            OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
            ICLSConfiguraControl.InicializaForm(Me, "Consulta de Materia Prima Sustituta")
            'Mandamos los mensajes de Cargando Informacion 
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 1)
            'Bloqueamos los controles mientras se realizan las consultas
            ICLSLlenaControl.BloqueaControl(Me, True)
            ' The worker's completion handler unlocks the controls and clears the message set just
            ' above.
            Me.BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each branch aliases the three product code and name pairs to
    ''' codigop1..3 and nombrep1..3, so the grid, the filter and the delete use the same column
    ''' names whatever the system type. The hidden cidprodu01..03 ids are kept for the delete.
    ''' </summary>
    Private Sub CargarDatosCS()
        Try
            Dim DtsDatos As New DataSet
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                DtsDatos = ICLSDevuelveDts.DevuelveDTS("PRO.ccodigop01 AS codigop1, PRO.cnombrep01 AS nombrep1, MP.ccodigop01 AS codigop2, MP.cnombrep01 AS nombrep2, SUS.ccodigop01 AS codigop3, SUS.cnombrep01 AS nombrep3, CS.cidprodu01, CS.cidprodu02, CS.cidprodu03", "mgw10005 PRO, mgw10005 MP, mgw10005 SUS, cat_sustitutos CS", "WHERE PRO.cidprodu01 = CS.cidprodu01 AND MP.cidprodu01 = CS.cidprodu02 AND SUS.cidprodu01 = CS.cidprodu03 ORDER BY PRO.ccodigop01", 0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                DtsDatos = ICLSDevuelveDts.DevuelveDTS("PRO.CCODIGOPRODUCTO AS codigop1, PRO.CNOMBREPRODUCTO AS nombrep1," & _
                                                       "MP.CCODIGOPRODUCTO AS codigop2, MP.CNOMBREPRODUCTO AS nombrep2," & _
                                                       "SUS.CCODIGOPRODUCTO AS codigop3, SUS.CNOMBREPRODUCTO AS nombrep3," & _
                                                       "CS.cidprodu01, CS.cidprodu02, CS.cidprodu03", "admProductos PRO, admProductos MP, admProductos SUS, cat_sustitutos CS", _
                                                       "WHERE PRO.CIDPRODUCTO = CS.cidprodu01 AND MP.CIDPRODUCTO = CS.cidprodu02 AND SUS.CIDPRODUCTO = CS.cidprodu03 ORDER BY PRO.CCODIGOPRODUCTO", 0)
            Else
                DtsDatos = ICLSDevuelveDts.DevuelveDTS("PRO.ProductKey AS codigop1, PRO.ProductName AS nombrep1," & _
                                                       "MP.ProductKey AS codigop2, MP.ProductName AS nombrep2," & _
                                                       "SUS.ProductKey AS codigop3, SUS.ProductName AS nombrep3," & _
                                                       "CS.cidprodu01, CS.cidprodu02, CS.cidprodu03", "orgProduct PRO, orgProduct MP, orgProduct SUS, cat_sustitutos CS", _
                                                       "WHERE PRO.ProductID = CS.cidprodu01 AND MP.ProductID = CS.cidprodu02 AND SUS.ProductID = CS.cidprodu03 ORDER BY PRO.ProductKey", 5)
            End If

            ' Only the DataSource is set here. The grid is bound on the UI thread in
            ' RunWorkerCompleted. If the query fails and the DataSet has no table, Tables(0)
            ' throws and the catch reports it.
            bsDatos.DataSource = DtsDatos.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each trimmed value back into its cell, so the bound DataTable itself holds the
    ''' trimmed text. This is why the search compares against unpadded codes and names.
    ''' </summary>
    Private Sub TrimDataGridView(ByRef miDataGrid As DataGridView)
        'rutina de Limpieza de Fila
        Dim idx_r, idx_c As Integer
        With miDataGrid
            For idx_r = 0 To .Rows.Count - 1
                For idx_c = 0 To .Columns.Count - 1
                    .Rows(idx_r).Cells(idx_c).Value = Trim(.Rows(idx_r).Cells(idx_c).Value)
                Next
            Next
        End With
    End Sub


    ''' <summary>
    ''' Fires only when a cell's content is clicked, not on every selection change.
    ''' </summary>
    Private Sub dgvCSustituto_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCSustituto.CellContentClick
        MostrarDatos(Trim(dgvCSustituto.CurrentRow.Cells("nombrep1").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep2").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep3").Value))
    End Sub

    Private Sub MostrarDatos(ByVal producto As String, ByVal materiaP As String, ByVal sustituto As String)
        txtProducto.Text = producto
        txtMateriaP.Text = materiaP
        txtSustituto.Text = sustituto
    End Sub

    Private Sub txtConProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConProducto.TextChanged
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 2)
        datCargados = 0
        Dim filtro As String = ""
        ' Single quotes are doubled so the text stays inside the RowFilter literal: typing O'Ne
        ' gives "codigop1 like '%O''Ne%' Or nombrep1 like '%O''Ne%'". Empty text gives like '%%',
        ' which matches every row with non-null values.
        filtro = "codigop1 like '%" & Replace(txtConProducto.Text, "'", "''") & "%' Or nombrep1 like '%" & Replace(txtConProducto.Text, "'", "''") & "%'"
        FiltrarDGV(filtro, Me.dgvCSustituto, Me.bsDatos)
        ' The first match is selected and shown. With no match the detail boxes are cleared.
        If Me.dgvCSustituto.Rows.Count > 0 Then
            Me.dgvCSustituto.Rows(0).Selected = True
            datCargados = 1
            MostrarDatos(Trim(dgvCSustituto.CurrentRow.Cells("nombrep1").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep2").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep3").Value))
        Else
            MostrarDatos("", "", "")
        End If

    End Sub

    Private Sub FiltrarDGV(ByVal filtro As String, ByRef GridV As DataGridView, ByRef bs As BindingSource)
        Try
            ' A BindingSource over a DataTable filters the table's DefaultView, so rebinding the
            ' grid to the table still shows only the filtered rows. An invalid filter expression
            ' is caught and shown.
            bs.Filter = filtro
            GridV.DataSource = bs.DataSource
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Try
            If Me.dgvCSustituto.Rows.Count > 0 Then
                If MessageBox.Show("¿Desea eliminar este registro?", "LORLEREL i® Producción", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 4)
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    ' Flag 5 lets SelectionChanged refresh the details when removing the row below
                    ' moves the current row.
                    datCargados = 5
                    ' The hidden id columns identify the row, so all three ids must be present in
                    ' the loaded data.
                    ICLSManttoTablas.operacion("DELETE FROM cat_sustitutos WHERE cidprodu01=" & Trim(Me.dgvCSustituto.CurrentRow.Cells("cidprodu01").Value) & " AND cidprodu02=" & Trim(Me.dgvCSustituto.CurrentRow.Cells("cidprodu02").Value) & " AND cidprodu03=" & Trim(Me.dgvCSustituto.CurrentRow.Cells("cidprodu03").Value))
                    Me.txtConProducto.SelectAll()
                    ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 1)
                    ' Removes the row from the grid and its bound view instead of reloading the
                    ' query.
                    Me.dgvCSustituto.Rows.Remove(Me.dgvCSustituto.CurrentRow)
                    If Me.dgvCSustituto.Rows.Count > 1 Then
                        datCargados = 1
                        MostrarDatos(Trim(dgvCSustituto.CurrentRow.Cells("nombrep1").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep2").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep3").Value))
                        ICLSLlenaControl.BloqueaControl(Me, False)
                    Else
                        MostrarDatos("", "", "")
                        ICLSLlenaControl.BloqueaControl(Me, False)
                    End If
                    Me.txtConProducto.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvCSustituto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCSustituto.SelectionChanged
        ' Only during or after a delete does a selection change update the detail boxes. After a
        ' filter or the first load, the handlers show the details themselves.
        If datCargados = 5 Then
            MostrarDatos(Trim(dgvCSustituto.CurrentRow.Cells("nombrep1").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep2").Value), Trim(dgvCSustituto.CurrentRow.Cells("nombrep3").Value))
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' CargarDatosCS catches its own errors, so the completion handler always runs, even after
        ' a failed load.
        CargarDatosCS()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.dgvCSustituto.DataSource = bsDatos
        ' The ids stay in the data for the delete but are hidden from the user.
        Me.dgvCSustituto.Columns("cidprodu01").Visible = False
        Me.dgvCSustituto.Columns("cidprodu02").Visible = False
        Me.dgvCSustituto.Columns("cidprodu03").Visible = False
        If Me.dgvCSustituto.Rows.Count > 0 Then
            datCargados = 2
            ' Trimming happens once per load here, before the first row's details are shown.
            TrimDataGridView(Me.dgvCSustituto)
            MostrarDatos(Me.dgvCSustituto.CurrentRow.Cells("nombrep1").Value.ToString.Trim, Me.dgvCSustituto.CurrentRow.Cells("nombrep2").Value.ToString.Trim, Me.dgvCSustituto.CurrentRow.Cells("nombrep3").Value.ToString.Trim)
        End If
        'Liberamos el Formulario
        ICLSLlenaControl.BloqueaControl(Me, False)
        ' Mode 0 clears the "Proceso activo" message shown during Load.
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 0)
        Me.txtConProducto.Focus()
    End Sub


End Class
End Namespace
