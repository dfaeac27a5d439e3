' Looks up a production order number typed by the user, lists that order's planned products in a
' combo box, and then shows the planning rows for the chosen product and folio in a grid, along
' with mold and machine data for the selected row. On load the form opens the connection and
' starts BackgroundWorker3, which caches the machine and mold join in dtMDMQ. Enter or Tab in
' txtPedido runs BackgroundWorker1, and LLenaProductos binds its result to cbOrdenProd. Picking a
' combo item sets CPRODUCTO and sFolio and runs BackgroundWorker2, which fills dtOrdenesProd and
' Fecha for the grid and lblFE. The form's fields carry data between the UI handlers and the
' workers, and the controls stay locked while each worker runs.
Imports System.Data
Imports System.Linq

Namespace COMERCIAL
Public Class FrmGen13
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim dtOrdenProd As New DataTable
    Dim dtOrdenesProd As New DataTable
    Dim dtOrdenesProdRec As New DataTable
    ''' <summary>
    ''' Filled once by BackgroundWorker3 and only read afterwards; MoldeMaquina filters it in memory
    ''' instead of querying per row.
    ''' </summary>
    Dim dtMDMQ As DataTable
    Dim OrdenP As String = ""
    ''' <summary>
    ''' CIDENT and CPROD hold the values read from grid columns 7 and 8 and are used as the ident
    ''' and idprodu01 filter values in MoldeMaquina.
    ''' </summary>
    Dim CIDENT As String = ""
    Dim CPROD As String = ""

    Dim rutactual As String = ""
    Dim rutatemp As String = ""
    Dim filas() As System.Data.DataRow
    ''' <summary>
    ''' Date read by BackgroundWorker2 for CPRODUCTO and compared with DTPFV before it is shown in
    ''' lblFE.
    ''' </summary>
    Dim Fecha As Date
    Dim CPRODUCTO As String = ""
    ''' <summary>
    ''' Two characters cut from the combo text; they restrict the grid query to one folio.
    ''' </summary>
    Dim sFolio As String = ""
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Try
            ' The workers are disposed before the form closes.
            BackgroundWorker1.Dispose()
            BackgroundWorker2.Dispose()
            BackgroundWorker3.Dispose()
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmNuevo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rutactual = FrmPrincipal.PRutaEmpresa

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Mid keeps the first LastIndexOf characters, which is the text before the last
                ' backslash; for "C:\Empresas\Demo" LastIndexOf is 11, giving "C:\Empresas".
                rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
            Else
                rutatemp = "CompaWAdmin"
            End If

            OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)


            ICLSConfiguraControl.InicializaForm(Me, "Programación de Productos")
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
            ' Controls stay locked until BackgroundWorker3_RunWorkerCompleted unlocks them, so no
            ' order can be typed before dtMDMQ exists.
            ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker3.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Try
            ' No WHERE clause is passed, so every planned row that has both a machine and a mold
            ' is cached.
            dtMDMQ = ICLSDevuelveDts.DevuelveDTS("PP.IDENT, PP.IDPRODU01, PP.MAQUINA, MQ.NOMBRE, PP.MOLDE, MD.NOMBRE, MD.N_CAV", " PLANEA_PRODUCCION PP INNER JOIN MAQUINAS MQ ON PP.MAQUINA=MQ.CLAVE INNER JOIN  MOLDES MD ON PP.MOLDE=MD.CODIGO_M", "", 2).Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 3)
        ICLSLlenaControl.BloqueaControl(Me, False)
        txtPedido.Focus()
    End Sub
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Val reads leading digits and returns 0 for empty text, so "00123" queries order
                ' 123; quotes in sFolio are doubled before it goes into the SQL literal.
                dtOrdenesProd = ICLSDevuelveDts.DevuelveDTS(" M5.CCODIGOP01 AS Codigo, PP.CNOMBREP01 AS Nombre, PP.FINICIAL AS FechaI, PP.TINICIAL AS TurnoI, PP.FFINAL AS FechaF, PP.TFINAL AS TurnoF, PP.IDENT as ident, M5.CIDPRODU01  as cidprodu01, PP.sufijo SUFIJO", " PLANEA_PRODUCCION PP INNER JOIN MGW10005 M5 ON PP.IDPRODU01=M5.CIDPRODU01 ", " WHERE PP.ORDEN=" & Val(txtPedido.Text.Trim()) & " AND PP.SECCION<=2 AND FOLIO='" + sFolio.Replace("'", "''") + "' ORDER BY PP.sufijo ASC", 0).Tables(0)
            Else
                dtOrdenesProd = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS Codigo,PP.CNOMBREP01 AS Nombre,PP.FINICIAL AS FechaI, PP.TINICIAL AS TurnoI,PP.FFINAL AS FechaF,PP.TFINAL AS TurnoF,PP.IDENT as ident,M5.CIDPRODUCTO as cidprodu01, PP.sufijo SUFIJO", "PLANEA_PRODUCCION PP INNER JOIN admProductos M5 ON PP.IDPRODU01=M5.CIDPRODUCTO", "WHERE PP.ORDEN=" & Val(txtPedido.Text.Trim()) & " AND PP.SECCION<=2 AND FOLIO='" + sFolio.Replace("'", "''") + "' ORDER BY PP.sufijo ASC", 4).Tables(0)
            End If

            ' CPRODUCTO is concatenated unquoted, so it must be numeric text for the query to run.
            Fecha = ICLSDevuelveDts.DevuelveValor(" CFECHAEX01 ", " PLANEA_PRODUCCION ", " WHERE IDPRODU01=" & CPRODUCTO, "S")


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker2_RunWorkerCmpleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Try
            dgvOrdenesP.DataSource = dtOrdenesProd
            ICLSLlenaControl.TrimDataGridView(dgvOrdenesP)

            If dgvOrdenesP.RowCount > 0 Then
                For i As Integer = 0 To dgvOrdenesP.RowCount - 1
                    ' Column 4 is FechaF and column 2 is FechaI; a cell whose text equals that of
                    ' 12/30/1899 is replaced by DBNull, so it shows blank instead of that date.
                    If dgvOrdenesP.Item(4, i).Value.ToString() = #12/30/1899#.ToString() = True Then
                        dgvOrdenesP.Item(4, i).Value = DBNull.Value
                    End If
                    If dgvOrdenesP.Item(2, i).Value.ToString() = #12/30/1899#.ToString() = True Then
                        dgvOrdenesP.Item(2, i).Value = DBNull.Value
                    End If
                Next
            End If

            AcomodaColumnas()
            ' The date is shown only when Fecha is not earlier than DTPFV; an equal date is shown,
            ' and an earlier one gives the placeholder.
            Dim b As Date = DTPFV.Value
            If Not (Fecha < b) Then
                lblFE.Text = ""
                lblFE.Text = Fecha
            Else
                lblFE.Text = ""
                lblFE.Text = "__/__/____"
            End If
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 5)
            ICLSLlenaControl.BloqueaControl(Me, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub dgvOrdenesP_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvOrdenesP.SelectionChanged
        Try
            ' Clearing the fields first keeps a previous row's mold and machine from staying on
            ' screen when the new row has no match.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)

            LimpiarCampos()

            If dgvOrdenesP.RowCount > 0 Then

                ' CurrentRow is read only after RowCount is checked, because an empty grid has no
                ' current row.
                CIDENT = dgvOrdenesP.Item(7, dgvOrdenesP.CurrentRow.Index).Value.ToString().Trim
                CPROD = dgvOrdenesP.Item(8, dgvOrdenesP.CurrentRow.Index).Value.ToString().Trim
                MoldeMaquina()

            End If
            AcomodaColumnas()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub MoldeMaquina()

        ' Index 0 is the placeholder row that LLenaProductos inserts, so nothing is looked up
        ' until a real product is chosen.
        If cbOrdenProd.SelectedIndex > 0 Then
            Try
                Dim cols As Integer = dtMDMQ.Rows.Count
                Dim filas() As System.Data.DataRow
                ' The filter is built from unquoted values; non-numeric or empty text makes Select
                ' throw, and the Catch shows the message.
                filas = dtMDMQ.Select("ident=" & CIDENT & " AND idprodu01=" & CPROD)
                ' Only the first matching row is used when several match.
                If filas.Count > 0 Then
                    txtoperacion.Text = filas(0)("molde").ToString.Trim
                    txtoper.Text = filas(0)("nombre").ToString.Trim & "-->Unidades de Procucción  " & filas(0)("n_cav").ToString.Trim
                    txtcentrot.Text = filas(0)("maquina").ToString.Trim
                    txtcentro.Text = filas(0)("nombre").ToString.Trim

                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto se encuentra asignado", 2)

                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto no se encuentra asignado", 4)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


        End If
    End Sub
    ''' <summary>
    ''' Headers are set by position, so the grid needs at least six columns; with fewer, the Catch
    ''' shows the error.
    ''' </summary>
    Private Sub AcomodaColumnas()
        Try
            dgvOrdenesP.Columns(0).HeaderText = "Codigo"
            dgvOrdenesP.Columns(1).HeaderText = "Nombre"
            dgvOrdenesP.Columns(2).HeaderText = "Fecha I"
            dgvOrdenesP.Columns(3).HeaderText = "Ciclo I"
            dgvOrdenesP.Columns(4).HeaderText = "Fecha F"
            dgvOrdenesP.Columns(5).HeaderText = "Ciclo F"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtPedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPedido.KeyPress
        Try
            Dim intKeyAscii As Short
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
            intKeyAscii = Asc(e.KeyChar)
            ' A zero return means the key is rejected, and setting Handled drops the character.
            intKeyAscii = SoloNumeros(intKeyAscii)

            If intKeyAscii = 0 Then
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the key code for digits 0 to 9, Backspace (8) and Enter (13) and returns 0
    ''' otherwise; for 'a' (97) InStr finds nothing and the Case Else keeps 0.
    ''' </summary>
    Public Function SoloNumeros(ByVal Keyascii As Short) As Short
        Try
            If InStr("1234567890", Chr(Keyascii)) = 0 Then
                SoloNumeros = 0
            Else
                SoloNumeros = Keyascii
            End If
            Select Case Keyascii
                Case 8
                    SoloNumeros = Keyascii
                Case 13
                    SoloNumeros = Keyascii
                Case Else

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtOrdenProd = ICLSDevuelveDts.DevuelveDTS(" idprodu01, LTRIM(CCODIGOP01)+ LTRIM(folio)  as producto ", " mgw10005 m5 INNER JOIN planea_produccion pp ON m5.CIDPRODU01=pp.idprodu01 ", " WHERE  pp.padre='0' AND pp.orden=" & Val(txtPedido.Text.Trim()), 0).Tables(0)
            Else
                dtOrdenProd = ICLSDevuelveDts.DevuelveDTS(" idprodu01, LTRIM(CCODIGOPRODUCTO)+ LTRIM(folio)  as producto ", " admProductos m5 INNER JOIN planea_produccion pp ON m5.CIDPRODUCTO=pp.idprodu01 ", " WHERE  pp.padre='0' AND pp.orden=" & Val(txtPedido.Text.Trim()), 4).Tables(0)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try

            LLenaProductos()
            AcomodaColumnas()
            ' The count includes the placeholder, so at least two products must be found; with
            ' zero or one product the order is treated as not found and the text box is cleared.
            If Me.cbOrdenProd.Items.Count > 2 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione una orden de producción", 5)
                ICLSLlenaControl.BloqueaControl(Me, False)
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Folio no encontrado", 6)
                ICLSLlenaControl.BloqueaControl(Me, False)

                txtPedido.Text = ""
                txtPedido.Focus()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LLenaProductos()
        Try
            Dim dtr As DataRow
            ' A placeholder row is inserted at position 0 of the loaded table, so every real
            ' product sits at index 1 or above.
            dtr = dtOrdenProd.NewRow
            dtr("producto") = "Seleccione una opción."
            dtr("idprodu01") = "1"
            dtOrdenProd.Rows.InsertAt(dtr, 0)
            cbOrdenProd.DataSource = dtOrdenProd
            cbOrdenProd.DisplayMember = "producto"
            cbOrdenProd.ValueMember = "idprodu01"
            cbOrdenProd.Sorted = False
            ' Leaving the placeholder selected makes the SelectedValueChanged handler take its
            ' no-selection branch and empty the grid.
            cbOrdenProd.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPedido.KeyDown
        Try
            Dim dt = New DataTable
            dt = Nothing
            ' Backspace or Delete resets the combo, fields, date label and grid, so stale results
            ' never stay next to an edited order number.
            If e.KeyCode = 8 Or e.KeyCode = Keys.Delete Then
                If Me.cbOrdenProd.Items.Count > 0 Then
                    ICLSLlenaControl.LimpiaCombo(Me.cbOrdenProd, dtOrdenProd)
                End If
                Me.LimpiarCampos()
                Me.lblFE.Text = "__/__/____"
                Me.dtOrdenesProd.Clear()
                Me.dgvOrdenesP.DataSource = Me.dtOrdenesProd
            ElseIf e.KeyCode = 13 Or e.KeyCode = 9 Then
                If CStr(txtPedido.Text) <> "" Or CStr(txtPedido.Text) <> Nothing Then

                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 6)
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    BackgroundWorker1.RunWorkerAsync()

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub LimpiarCampos()
        Try
            ' The edit boxes are cleared only when the grid has rows.
            If Me.dgvOrdenesP.RowCount > 0 Then

                Me.txtcentro.Text = ""
                Me.txtcentrot.Text = ""
                Me.txtoper.Text = ""
                Me.txtoperacion.Text = ""

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cbOrdenProd_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrdenProd.SelectedValueChanged
        ' Clone copies the columns without rows, so binding it empties the grid while keeping its
        ' column layout.
        Dim dt = dtOrdenesProd.Clone()
        Try

            ' And evaluates both sides, and SelectedIndex 0 (the placeholder) falls through to the
            ' branch that empties the grid.
            If Me.cbOrdenProd.Items.Count > 0 And Me.cbOrdenProd.SelectedIndex > 0 Then

                CPRODUCTO = Me.cbOrdenProd.SelectedValue.ToString.Trim
                If cbOrdenProd.Items.Count > 2 Then

                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 7)
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    LimpiarCampos()

                    OrdenP = Me.cbOrdenProd.SelectedValue.ToString.Trim
                    ' Takes the third- and second-to-last characters of the display text; for
                    ' "X1234" that is Substring(2, 2) = "23". Text shorter than three characters
                    ' throws, and the Catch shows the message.
                    sFolio = Me.cbOrdenProd.Text.Substring(Me.cbOrdenProd.Text.Length - 3, 2)

                    BackgroundWorker2.RunWorkerAsync()

                Else
                    ' Shows the prompt only when the order box is empty but the combo still has
                    ' items.
                    If txtPedido.Text = "" And cbOrdenProd.Items.Count > 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escriba la orden de produccion y seleccione el producto", 8)
                    End If
                End If

            Else
                dt.Clear()
                dgvOrdenesP.DataSource = dt
                lblFE.Text = "__/__/____"
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
