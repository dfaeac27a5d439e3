' Holds the worker routines of FrmGen08 that save weekly meal and workday values, delete catalogue
' rows from tblconceptostk, and manage the concept checklist in dgvCatAConcep. Deletions run in
' BackgroundWorker4, chosen by fichaCarga, and both it and BackgroundWorker3 reload the form
' through MandarCargarDatos when they complete. Selecting a row in dgvCatAlmacenes rebinds
' dgvCatAConcep from one of three schemas picked by OdbConnection.sTipoSistema, pre-checks the
' stored codes and sets modoSeleccionGrid. The flags datCargadosConceptos, modoSeleccionGrid,
' saltarEspera and cajaCheckGrid are shared between the grid events and BackgroundWorker5, which
' watches a checkbox edit for a second click.
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

#Region "Funciones / Subs"

    ''' <summary>
    ''' Upserts one ctipodoc 661 row (from txtComidaSem) and one ctipodoc 663 row (from
    ''' txtJornadaSem) per weekday, keyed by descrip = sSemana(i), then updates two fixed settings.
    ''' </summary>
    Private Sub GuardarJornada()

        ' sSemana, txtComidaSem and txtJornadaSem are indexed from 1 to 7 in step, so each needs
        ' seven entries at those indexes.
        For i As Integer = 1 To 7
            ' The code treats the text "NULL" returned here as meaning that no row exists yet for
            ' that day and type.
            Dim lunesDTS As String = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=661 and descrip='" & sSemana(i) & "'", "S").Trim
            Dim jornadaDTS As String = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=663 and descrip='" & sSemana(i) & "'", "S").Trim

            If lunesDTS <> "NULL" Then
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & ValorNumerico(txtComidaSem(i).Text) & " WHERE ctipodoc=661 and descrip='" & sSemana(i) & "'")
            ElseIf lunesDTS = "NULL" Then
                ' The new ident is the table-wide maximum plus one and is read again right before
                ' each insert. For example, with a maximum of 120 the meal row gets 121, and a
                ' jornada insert in the same pass then reads 122.
                Dim ident As String = ICLSDevuelveDts.DevuelveValor("max (ident)+1", "tblconfiguraciontk", "", "S").Trim
                ICLSManttoTablas.operacion("insert into tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc) values(" & ident & "," & ValorNumerico(txtComidaSem(i).Text) & ",'" & sSemana(i) & "',0,661)")
            End If
            If jornadaDTS <> "NULL" Then
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & ValorNumerico(txtJornadaSem(i).Text) & " WHERE ctipodoc=663 and descrip='" & sSemana(i) & "'")
            ElseIf jornadaDTS = "NULL" Then
                Dim ident As String = ICLSDevuelveDts.DevuelveValor("max (ident)+1", "tblconfiguraciontk", "", "S").Trim
                ICLSManttoTablas.operacion("insert into tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc) values(" & ident & "," & ValorNumerico(txtJornadaSem(i).Text) & ",'" & sSemana(i) & "',0,663)")
            End If
        Next

        'Updates CatGenerales
        ICLSManttoTablas.operacion("update tblconfiguraciontk set valor=" & ValorNumerico(txtDiaExpira.Text) & "WHERE ctipodoc=662 and ident=69")
        ' Together with the statement above, writes the settings at ident 69 and 70 of ctipodoc
        ' 662; unlike the per-day rows, these are only updated and never inserted.
        ICLSManttoTablas.operacion("update tblconfiguraciontk set valor=" & ValorNumerico(txtPorcentaje.Text) & "WHERE ctipodoc=662 and ident=70")

    End Sub

    ''' <summary>
    ''' Normalises user text to an invariant-culture decimal for SQL. Surrounding spaces, a sign and
    ''' a '.' decimal point are accepted, so " -12.50 " gives "-12.50". "1,000", empty text or
    ''' letters make Decimal.Parse throw a FormatException.
    ''' </summary>
    Private Function ValorNumerico(texto As String) As String
        Dim estilos As System.Globalization.NumberStyles = System.Globalization.NumberStyles.AllowLeadingWhite Or System.Globalization.NumberStyles.AllowTrailingWhite Or System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint
        Return Decimal.Parse(texto, estilos, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' Reloads the form data once the BackgroundWorker3 job ends.
        MandarCargarDatos()
    End Sub

    ''' <summary>
    ''' Deletes the current row of one of two sales grids, chosen by eliminarVentasGrid.
    ''' </summary>
    Private Sub EliminarCatVentas()
        Try
            ' Flag 0 removes a clave 'V', ctipodoc 40 concept from dgvCatVentas; any other value
            ' removes a clave 'PC - V', ctipodoc 41 concept from dgvCatVCierreP.
            If eliminarVentasGrid = 0 Then
                ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE ident = " & dgvCatVentas.CurrentRow.Cells("Vident").Value & " AND clave = 'V' AND ctipodoc = 40")
            Else
                ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE ident = " & dgvCatVCierreP.CurrentRow.Cells("VCPident").Value & " AND clave = 'PC - V' AND ctipodoc = 41")
            End If
        Catch ex As Exception
            ' Errors are shown instead of rethrown, so the worker still completes and the reload
            ' still runs.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected treasury concept, limited to clave 'T' and ctipodoc 40.
    ''' </summary>
    Private Sub EliminarCatTesoreria()
        Try
            ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE ident = " & dgvCatTesoreria.CurrentRow.Cells("Tident").Value & " AND clave = 'T' AND ctipodoc = 40")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected planning concept, limited to clave 'PNOP' and ctipodoc 70.
    ''' </summary>
    Private Sub EliminarCatPlaneacion()
        Try
            ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE clave='PNOP' and ctipodoc=70 and ident = " & dgvCatPlaneacion.CurrentRow.Cells("Pident").Value)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters only on ident and ctipodoc 80, with no clave condition.
    ''' </summary>
    Private Sub EliminarCatGenerales()
        Try
            ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE ident = " & dgvCatGDNLaborales.CurrentRow.Cells("DNident").Value & " AND  ctipodoc= 80")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the ident from the current row of dgvCatIMoldes and deletes with ctipodoc 91.
    ''' </summary>
    Private Sub EliminarCatIngenieria()
        Try
            ICLSManttoTablas.operacion("DELETE FROM tblconceptostk WHERE ident = " & dgvCatIMoldes.CurrentRow.Cells("IMident").Value & " AND ctipodoc = 91")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the delete routine by fichaCarga. Values other than 0, 1, 2, 4 and 5 delete nothing,
    ''' but the completion handler still reloads.
    ''' </summary>
    Private Sub BackgroundWorker4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        Select Case fichaCarga
            Case 0
                ' A delete runs only when the grid holds more than the stated number of rows; for
                ' example, treasury needs at least 9 rows and planning at least 1.
                If dgvCatVentas.Rows.Count > 1 Or dgvCatVCierreP.Rows.Count > 5 Then
                    EliminarCatVentas()
                End If
            Case 1
                If dgvCatPlaneacion.Rows.Count > 0 Then
                    EliminarCatPlaneacion()
                End If
            Case 2
                If dgvCatIngenieria.Rows.Count > 3 Then
                    EliminarCatIngenieria()
                End If
            Case 4
                If dgvCatTesoreria.Rows.Count > 8 Then
                    EliminarCatTesoreria()
                End If
            Case 5
                If dgvCatGDNLaborales.Rows.Count > 0 Then
                    EliminarCatGenerales()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reloads after a deletion attempt, whether or not a delete actually ran.
    ''' </summary>
    Private Sub BackgroundWorker4_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        MandarCargarDatos()
    End Sub

    ''' <summary>
    ''' Rebinds the concept checklist for the selected warehouse row and picks the click mode used
    ''' by dgvCatAConcep.
    ''' </summary>
    Private Sub dgvCatAlmacenes_SelectionChanged(sender As Object, e As EventArgs) Handles dgvCatAlmacenes.SelectionChanged

        Try

            ' Runs only after the main data has loaded (datCargados = 1), which ignores selection
            ' events raised while the grids are first filled.
            If datCargados = 1 Then
                modoSeleccionGrid = 0
                ' Holding datCargadosConceptos at 0 while rebinding stops
                ' dgvCatAConcep_SelectionChanged from calling AgregarCodigos until it is set to 2
                ' at the end.
                datCargadosConceptos = 0
                Dim concepto As String = dgvCatAlmacenes.Item("Adescrip", dgvCatAlmacenes.CurrentRow.Index).Value
                Dim clave As String
                If dgvCatAlmacenes.Item("Aclave", dgvCatAlmacenes.CurrentRow.Index).Value Is DBNull.Value Then
                    clave = ""
                Else
                    clave = Trim(dgvCatAlmacenes.Item("Aclave", dgvCatAlmacenes.CurrentRow.Index).Value)
                End If
                Dim Aident As String = dgvCatAlmacenes.Item("Aident", dgvCatAlmacenes.CurrentRow.Index).Value
                ' The binary comparison is case-sensitive, so only "Salida" and "Entrada" with
                ' that capitalisation select document types 33 and 32; any other description lists
                ' warehouses instead.
                If InStr(1, concepto, "Salida", CompareMethod.Binary) > 0 Then
                    Dim datos As New DataSet
                    ' Every branch returns the columns codigo, descrip and a literal 'False'
                    ' selec, so the grid columns and ActivarCodigos work the same for all three
                    ' schemas.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        datos = ICLSDevuelveDts.DevuelveDTS("ccodigoc01 AS codigo, cnombrec01 AS descrip, 'False' AS selec", "MGW10006", "WHERE ciddocum01 = 33", 0)
                    Else
                        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            datos = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO AS codigo, CNOMBRECONCEPTO AS descrip, 'False' AS selec", "admConceptos", "WHERE CIDDOCUMENTODE = 33", 0)
                        Else
                            datos = ICLSDevuelveDts.DevuelveDTS("ID AS codigo, Value AS descrip, 'False' AS selec", "vwcboDocumentType", "where Section = 'Productos' and ID = 17", 0)
                        End If
                    End If
                    dgvCatAConcep.DataSource = datos.Tables(0)
                    ' dttCatAConcep keeps the bound table so the click handlers can write
                    ' selections straight into its selec column.
                    dttCatAConcep = datos.Tables(0)
                ElseIf InStr(1, concepto, "Entrada", CompareMethod.Binary) > 0 Then
                    Dim datos As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        datos = ICLSDevuelveDts.DevuelveDTS("ccodigoc01 AS codigo, cnombrec01 AS descrip, 'False' AS selec", "MGW10006", "WHERE ciddocum01 = 32", 0)
                    Else
                        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            datos = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO AS codigo,CNOMBRECONCEPTO AS descrip, 'False' AS selec", "admConceptos", "WHERE CIDDOCUMENTODE=32", 0)
                        Else
                            datos = ICLSDevuelveDts.DevuelveDTS("ID AS codigo, Value AS descrip, 'False' AS selec", "vwcboDocumentType", "where Section = 'Productos' and ID = 16", 0)
                        End If
                    End If
                    dgvCatAConcep.DataSource = datos.Tables(0)
                    dttCatAConcep = datos.Tables(0)
                Else
                    Dim datos As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        datos = ICLSDevuelveDts.DevuelveDTS("ccodigoa01 AS codigo, cnombrea01 AS descrip, 'False' AS selec", "MGW10003", "", 0)
                    Else
                        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            datos = ICLSDevuelveDts.DevuelveDTS("CCODIGOALMACEN AS codigo,CNOMBREALMACEN AS descrip, 'False' AS selec", "admAlmacenes", "", 0)
                        Else
                            datos = ICLSDevuelveDts.DevuelveDTS("DepotID AS codigo,DepotName AS descrip, 'False' AS selec", "orgDepot", "where OwnedBusinessEntityID = 1", 0)
                        End If
                    End If
                    dgvCatAConcep.DataSource = datos.Tables(0)
                    dttCatAConcep = datos.Tables(0)
                End If
                Call ICLSLlenaControl.TrimDataGridView(dgvCatAConcep)
                dgvCatAConcep.Columns("codigo").Visible = False
                ' clave holds the stored selection as comma-separated codes; DBNull becomes empty,
                ' which leaves every box unchecked.
                If clave <> "" Then
                    ActivarCodigos(clave, dgvCatAConcep)
                End If

                ' Compares the row ident with the configured idents; a row that matches none keeps
                ' mode 0, which routes checkbox clicks through BackgroundWorker5.
                Select Case Aident
                    Case CStr(eliminarAlmGrid) 'Eliminar
                        modoSeleccionGrid = 4
                    Case CStr(agregarAlmGrid) 'Agregar
                        modoSeleccionGrid = 1
                    Case CStr(oConcepAlm) 'ConcepAlm
                        modoSeleccionGrid = 5
                    Case CStr(CA_PaqSug) 'Paquetes Sugeridos
                        modoSeleccionGrid = 1
                    Case CStr(CT1_Almacenes) 'CT1
                        modoSeleccionGrid = 20
                    Case CStr(CTM2_Concepto) 'CTM2
                        modoSeleccionGrid = 14
                    Case CStr(PO_AgenNom)
                        modoSeleccionGrid = 1
                    Case CStr(PO_ZonaCam)
                        modoSeleccionGrid = 11
                    Case CStr(VP_MonedaP)
                        modoSeleccionGrid = 13
                    Case CStr(PEV_AOrig)
                        modoSeleccionGrid = 16
                End Select
                datCargadosConceptos = 2
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the ACselec box of every row whose codigo text equals one of the comma-separated
    ''' codes. For example, "3,7" checks the rows with codigo 3 and 7, but "3, 7" does not match 7
    ''' because the space is kept.
    ''' </summary>
    Private Sub ActivarCodigos(codigos As String, ByRef grid As DataGridView)
        For Each i In codigos.Split(",")
            For x = 0 To grid.Rows.Count - 1
                If grid("codigo", x).Value.ToString = i.ToString Then
                    grid.Rows(x).Cells("ACselec").Value = "True"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' In mode 0 a click on the checkbox starts the watcher; a click that arrives while it is still
    ''' running sets saltarEspera so the watcher treats it as a second click.
    ''' </summary>
    Private Sub dgvCatAConcep_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatAConcep.CellContentClick
        If modoSeleccionGrid = 0 Then

            If e.ColumnIndex = dgvCatAConcep.Columns("ACselec").Index Then
                If BackgroundWorker5.IsBusy Then
                    saltarEspera = 1
                Else
                    BackgroundWorker5.RunWorkerAsync()
                End If
            End If

        Else
            If e.ColumnIndex = dgvCatAConcep.Columns("ACselec").Index Then
                ' In the other modes the uncommitted checkbox value is copied straight into the
                ' bound table, and the codes are stored at once.
                Dim valor As String = dgvCatAConcep.CurrentCell.GetEditedFormattedValue(dgvCatAConcep.CurrentRow.Index, DataGridViewDataErrorContexts.Formatting)
                dttCatAConcep.Rows(dgvCatAConcep.CurrentRow.Index).Item("selec") = valor
            End If
            AgregarCodigos()
        End If
    End Sub

    ''' <summary>
    ''' Spins until the edited checkbox value differs from the committed one or a second click
    ''' arrives, then records whether to apply the bulk change.
    ''' </summary>
    Private Sub BackgroundWorker5_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        cajaCheckGrid = 0
        saltarEspera = 0
        Dim valAc As String = ""
        Dim valor As String
        ' A DBNull cell counts as unchecked.
        If IsDBNull(dgvCatAConcep.CurrentCell.Value) Then
            valAc = "False"
        Else
            valAc = dgvCatAConcep.CurrentCell.Value
        End If
        valor = dgvCatAConcep.CurrentCell.GetEditedFormattedValue(dgvCatAConcep.CurrentRow.Index, DataGridViewDataErrorContexts.Formatting)

        If valAc = "False" Then
            ' This busy loop re-reads the edited value with no delay; it ends only on a value
            ' change or when saltarEspera is set.
            Do While valAc = valor And saltarEspera = 0
                valor = dgvCatAConcep.CurrentCell.GetEditedFormattedValue(dgvCatAConcep.CurrentRow.Index, DataGridViewDataErrorContexts.Formatting)
            Loop

            ' For example: the box starts unchecked, a second click arrives, and the edited value
            ' reads "True", so cajaCheckGrid becomes 1.
            If valor = "True" And saltarEspera = 1 Then
                cajaCheckGrid = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' When the watcher saw a second click, this unchecks the current row, checks every other row,
    ''' and keeps the table in step before storing the codes.
    ''' </summary>
    Private Sub BackgroundWorker5_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted

        If cajaCheckGrid = 1 Then
            For i2 As Integer = 0 To dgvCatAConcep.Rows.Count - 1 Step 1
                If i2 = dgvCatAConcep.CurrentRow.Index Then
                    dgvCatAConcep.Rows(i2).Cells("ACselec").Value = False
                    dttCatAConcep.Rows(i2).Item("selec") = "False"
                Else
                    dgvCatAConcep.Rows(i2).Cells("ACselec").Value = True
                    dgvCatAConcep.CurrentRow.Cells("ACselec").Value = False
                    dttCatAConcep.Rows(i2).Item("selec") = "True"
                End If
            Next
            AgregarCodigos()
        End If

        ' Restarts the watcher after a second click unless the form is closing (salirForm), so the
        ' next click is watched too.
        If saltarEspera = 1 And salirForm = 0 Then
            BackgroundWorker5.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Stores the selected codes whenever the checklist loses focus and has rows.
    ''' </summary>
    Private Sub dgvCatAConcep_LostFocus(sender As Object, e As EventArgs) Handles dgvCatAConcep.LostFocus

        If dgvCatAConcep.RowCount > 0 Then
            AgregarCodigos()
        End If

    End Sub

    Private Sub dgvCatAConcep_SelectionChanged(sender As Object, e As EventArgs) Handles dgvCatAConcep.SelectionChanged

        ' Only acts after dgvCatAlmacenes_SelectionChanged has finished rebinding and set the flag
        ' to 2.
        If datCargadosConceptos = 2 Then
            AgregarCodigos()
        End If

    End Sub

#End Region

End Class
End Namespace
