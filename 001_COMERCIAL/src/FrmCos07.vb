' Maintains extra production expense records in tblgextras and keeps a history of their amounts in
' tblmonext, one row per saved change. A record becomes current through the F3 search (codGasto)
' or by typing a code and leaving the field (TxtCodigo_LostFocus). Either path fills the boxes and
' sets the shared fields iIdTransac, sIdUnid and sOperacion. Saving reads sOperacion to choose
' between insert and update, so a lookup or a fresh insert must come before any update or delete
' that relies on iIdTransac. Unit lookups and date literals switch on OdbConnection.sTipoSistema
' between two database schemas.
Namespace COMERCIAL
Public Class FrmCos07

    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iCLSLlenaControl As New CLSLlenaControl
    Private iClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Holds "Nuevo" or "Actualiza"; tsbGuardar_Click inserts when it is "Nuevo" and runs an UPDATE
    ''' for any other value.
    ''' </summary>
    Dim sOperacion As String = Nothing
    ''' <summary>
    ''' Id of the current tblgextras row, kept as text because it is concatenated into SQL. It is
    ''' set by the lookups and after an insert, and used by update, delete and amount rows.
    ''' </summary>
    Dim iIdTransac As String = 0
    ''' <summary>
    ''' Unit id placed unquoted into the INSERT and UPDATE statements, so it must be numeric text.
    ''' </summary>
    Dim sIdUnid As String = Nothing

    Private Sub FrmCos07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Starts in "Nuevo" mode, so a save before any lookup inserts a new record.
    ''' </summary>
    Private Sub FrmCos07_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Gastos Extras Producción")
            BackColor = SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "")
            sOperacion = "Nuevo"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        nuevo()
    End Sub

    ''' <summary>
    ''' Clears only the visible boxes and the mode; iIdTransac and sIdUnid keep their previous
    ''' values, so a unit chosen earlier carries into the next insert unless another is picked.
    ''' </summary>
    Private Sub nuevo()
        TxtCodigo.Text = ""
        TxtDescrip.Text = ""
        TxtUnidMed.Text = ""
        txtMonto.Text = "0.00"
        sOperacion = "Nuevo"

    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        codGasto()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        codUnid()
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try

            ' Converted before the mode check, so non-numeric amount text throws here and the
            ' Catch shows the message before any SQL runs.
            Dim dMonto As Double = CDbl(txtMonto.Text)
            If sOperacion = "Nuevo" Then
                If TxtCodigo.Text = "" Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Faltan datos Obligatorios", 2)
                    LblInfo.Focus()
                Else
                    ' In VB a Nothing string also compares equal to "", so a unit never chosen is
                    ' stored as 0 and the INSERT stays valid SQL.
                    If sIdUnid = "" Then sIdUnid = 0

                    iClsManttoTablas.operacion("INSERT INTO tblgextras(codgtoext,nomgtoext,iunigtoext)values('" & TxtCodigo.Text.Replace("'", "''") & "','" & TxtDescrip.Text.Replace("'", "''") & "'," & sIdUnid & ")")
                    ' Takes the highest id in the table as the id of the row just inserted and
                    ' switches to update mode, so a second save updates this row.
                    iIdTransac = iCLSdevuelveDts.DevuelveValor("max(idgtoext)", "tblgextras", "", "S")
                    sOperacion = "Actualiza"

                    Dim iIdGasto As Integer = CInt(iCLSdevuelveDts.DevuelveValor("idgtoext", "tblgextras", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S"))

                    ' Keeps only the date part of the current time for the amount row.
                    Dim dtfecha As Date = FormatDateTime(Now, DateFormat.ShortDate)

                    Dim sNumeroCopias As String = iCLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & iIdTransac & "order by idMonto desc", "S").Trim

                    ' A new amount row is written only when the latest stored amount, compared as
                    ' text, differs from the box, so the history grows only on changes.
                    If sNumeroCopias <> txtMonto.Text Then
                        ' The first system type takes a braces-and-caret date literal; the other
                        ' takes a quoted yyyyMMdd string.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iClsManttoTablas.operacion("INSERT INTO tblmonext(monto,fecha,idgtoext)values(" & dMonto & "," & dtfecha.ToString("{^yyyy/MM/dd}") & "," & iIdTransac & ")")
                        Else
                            iClsManttoTablas.operacion("INSERT INTO tblmonext(monto,fecha,idgtoext)values(" & dMonto & ",'" & dtfecha.ToString("yyyyMMdd") & "'," & iIdTransac & ")")
                        End If
                    End If
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Transacción realizada de forma exitosa", 4)
                    LblInfo.Focus()
                End If
            Else

                ' Update mode relies on iIdTransac from the last lookup or insert; the code and
                ' description may be changed freely because the row is matched by id.
                iClsManttoTablas.operacion("UPDATE tblgextras SET codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "',nomgtoext='" & TxtDescrip.Text.Replace("'", "''") & "',iunigtoext=" & sIdUnid & " WHERE idgtoext=" & iIdTransac)
                Dim iIdGasto As Integer = CInt(iCLSdevuelveDts.DevuelveValor("idgtoext", "tblgextras", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S"))

                Dim dtfecha As Date = FormatDateTime(Now, DateFormat.ShortDate)

                Dim sNumeroCopias As String = iCLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & iIdTransac & "order by idMonto desc", "S").Trim

                If sNumeroCopias <> txtMonto.Text Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        iClsManttoTablas.operacion("INSERT INTO tblmonext(monto,fecha,idgtoext)values(" & dMonto & "," & dtfecha.ToString("{^yyyy/MM/dd}") & "," & iIdTransac & ")")
                    Else
                        iClsManttoTablas.operacion("INSERT INTO tblmonext(monto,fecha,idgtoext)values(" & dMonto & ",'" & dtfecha.ToString("yyyyMMdd") & "'," & iIdTransac & ")")
                    End If
                    ' In update mode the confirmation is shown only when an amount row was added.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "¡Transacción realizada con éxito!", 4)
                    LblInfo.Focus()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LblInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInfo.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "")
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        If TxtCodigo.Text <> "" Then
            ' 4 + 256 asks Yes/No with No as the default button; 6 is the Yes result.
            If MsgBox("¿Deseas eliminar la información seleccionada?", 4 + 256) = 6 Then
                ' Both id and code must match, so if the code box was edited after the lookup no
                ' row is deleted. The nuevo call and success message run either way.
                iClsManttoTablas.operacion("DELETE FROM tblgextras WHERE idgtoext=" & iIdTransac & " AND codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'")
                nuevo()
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro se eliminó correctamente", 3)
                LblInfo.Focus()
            End If
        Else
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existe elementos para eliminar", 5)
            LblInfo.Focus()
        End If
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        ' Dispose after Close releases the form's resources.
        Me.Dispose()
    End Sub

#Region "CODIGO GASTO"

    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
        ' Enter is turned into Tab so the user moves to the next field.
        If e.KeyChar = Chr(13) Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub TxtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyUp
        If e.KeyCode = Keys.F3 Then
            codGasto()
        End If
    End Sub

    ''' <summary>
    ''' Search settings go through shared OdbConnection fields that BuscaF3 reads; results come back
    ''' through shared fields of FrmGen002_Busquedas. An empty code afterwards means nothing was
    ''' chosen, and the record fields are left unchanged.
    ''' </summary>
    Private Sub codGasto()
        Try
            OdbConnection.GCampo1 = "codgtoext"
            OdbConnection.GCampo2 = "nomgtoext"
            OdbConnection.GCampo3 = "idgtoext"
            OdbConnection.Gtabla = "tblgextras"
            OdbConnection.GCondicion = "where "
            iclsConfiguraControl.BuscaF3(TxtCodigo)
            TxtCodigo.Text = FrmGen002_Busquedas.GCodigo
            TxtDescrip.Text = FrmGen002_Busquedas.GDescripcion
            If TxtCodigo.Text <> "" Then
                iIdTransac = FrmGen002_Busquedas.Gidentificador
                sIdUnid = iCLSdevuelveDts.DevuelveValor("iunigtoext", "tblgextras", "WHERE idgtoext=" & iIdTransac, "S")

                ' The unit name is read through a join to whichever unit table the system type
                ' uses.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    TxtUnidMed.Text = iCLSdevuelveDts.DevuelveValor("CNOMBREU01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext = mgw10026.cidunidad", "WHERE idgtoext=" & iIdTransac, "S").Trim
                Else
                    TxtUnidMed.Text = iCLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext = admUnidadesMedidaPeso.CIDUNIDAD", "WHERE idgtoext=" & iIdTransac, "S").Trim
                End If

                Dim sNumeroCopias As String = iCLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & iIdTransac & "order by idMonto desc", "S").Trim

                ' The literal text "NULL" marks a record with no amount rows, shown as 0.00.
                If sNumeroCopias = "NULL" Then
                    txtMonto.Text = "0.00"
                Else
                    ' Parentheses for negatives and no digit grouping: -1500 shows as (1500.00)
                    ' when the regional setting uses two decimals.
                    txtMonto.Text = FormatNumber(sNumeroCopias, , TriState.UseDefault, TriState.True, TriState.False)
                End If

                sOperacion = "Actualiza"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "CODIGO UNIDAD DE MEDIDA"

    ''' <summary>
    ''' Points the shared search settings at the unit table of the active schema, then stores the
    ''' chosen name and id. The id is saved only on the next Guardar.
    ''' </summary>
    Private Sub codUnid()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "CABREVIA01"
                OdbConnection.GCampo2 = "CNOMBREU01"
                OdbConnection.GCampo3 = "CIDUNIDAD"
                OdbConnection.Gtabla = "MGW10026"
            Else
                OdbConnection.GCampo1 = "CABREVIATURA"
                OdbConnection.GCampo2 = "CNOMBREUNIDAD"
                OdbConnection.GCampo3 = "CIDUNIDAD"
                OdbConnection.Gtabla = "admUnidadesMedidaPeso"
            End If

            OdbConnection.GCondicion = "where "
            iclsConfiguraControl.BuscaF3(TxtCodigo)
            TxtUnidMed.Text = FrmGen002_Busquedas.GDescripcion
            sIdUnid = FrmGen002_Busquedas.Gidentificador

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TxtUnidMed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnidMed.KeyPress
        If e.KeyChar = Chr(13) Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub TxtUnidMed_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUnidMed.KeyUp
        If e.KeyCode = Keys.F3 Then
            codUnid()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A code that exists loads the record and switches to update mode. An unknown code switches to
    ''' new mode and moves focus to the description so the record can be typed in.
    ''' </summary>
    Private Sub TxtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus
        Try
            If TxtCodigo.Text <> "" Then

                Dim sIdGasto As String = iCLSdevuelveDts.DevuelveValor("idgtoext", "tblgextras", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                If sIdGasto <> "NULL" Then
                    iIdTransac = sIdGasto
                    TxtDescrip.Text = iCLSdevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                    sIdUnid = iCLSdevuelveDts.DevuelveValor("iunigtoext", "tblgextras", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S")

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        TxtUnidMed.Text = iCLSdevuelveDts.DevuelveValor("CNOMBREU01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext = mgw10026.cidunidad", "WHERE codgtoext='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                    Else
                        TxtUnidMed.Text = iCLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext = admUnidadesMedidaPeso.CIDUNIDAD", "WHERE idgtoext=" & iIdTransac, "S").Trim
                    End If

                    Dim sNumeroCopias As String = iCLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & iIdTransac & "order by idMonto desc", "S").Trim

                    If sNumeroCopias = "NULL" Then
                        txtMonto.Text = "0.00"
                    Else
                        ' This formatting groups digits and uses a minus sign, so 1500 shows as
                        ' 1,500.00 with comma grouping and two decimals, unlike the search path.
                        txtMonto.Text = FormatNumber(sNumeroCopias, , TriState.True, TriState.False, TriState.True)
                    End If

                    sOperacion = "Actualiza"
                Else
                    TxtDescrip.Focus()
                    sOperacion = "Nuevo"
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonto.KeyPress
        ' Key filtering for the amount box is delegated to the shared numeros helper.
        iCLSLlenaControl.numeros(e, txtMonto, 13)
    End Sub

    ''' <summary>
    ''' Exports the amount history of the current code: the join gives one line per tblmonext row
    ''' with code, name, date and amount.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If TxtCodigo.Text <> "" Then

                Dim Reporte As New DtsReportes
                Dim dtsReporte As DataTable = iCLSdevuelveDts.DevuelveDTS("codgtoext,nomgtoext,fecha,monto ", "tblgextras INNER JOIN tblmonext on tblgextras.idgtoext = tblmonext.idgtoext", "where codgtoext = '" & TxtCodigo.Text.Replace("'", "''") & "'").Tables(0)
                For i As Integer = 0 To dtsReporte.Rows.Count - 1 Step 1
                    Dim rowReporte As DtsReportes.dttReportesRow = Reporte.dttReportes.NewdttReportesRow
                    rowReporte.Col1 = Convert.ToString(dtsReporte(i).Item(0).ToString)
                    rowReporte.Col2 = Convert.ToString(dtsReporte(i).Item(1).ToString)
                    rowReporte.Col3 = Convert.ToString(FormatDateTime(dtsReporte(i).Item(2).ToString, DateFormat.ShortDate))
                    ' Two decimals with grouping, so 1234.5 becomes 1,234.50 in a culture that
                    ' groups with commas.
                    rowReporte.Col4 = Convert.ToString(FormatNumber(dtsReporte(i).Item(3).ToString, 2, TriState.UseDefault, TriState.False, TriState.True))
                    Reporte.dttReportes.AdddttReportesRow(rowReporte)
                Next

                Dim dtgReporte As DataTable = Reporte.Tables(0)

                ' The grid is bound to the raw query result, and that grid is what gets exported.
                dgv1.DataSource = dtsReporte

                Dim cls As New ClsAutomatizacionOffice
                Dim salida As Integer = cls.ExportarGridAExcel(Me.dgv1, "Gastos Extras", "", "", "")


                ' 0 means success, 2 an export error; any other nonzero value is reported as Excel
                ' not being installed.
                If salida <> 0 Then
                    If salida = 2 Then
                        MsgBox("Error al tratar de exportar a MS Excel")
                    Else
                        MsgBox("Esta computadora no tiene instalado MS Excel", MsgBoxStyle.Information)
                    End If
                End If

            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se ha introducido el código del gasto a consultar", 3)
                LblInfo.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus

    End Sub
End Class
End Namespace
