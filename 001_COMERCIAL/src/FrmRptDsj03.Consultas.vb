' Builds a weekly per-operator report grid and the filter controls that feed it. ponerEncabezado
' titles grid columns 6 to 12 with the weekday names of the seven days from dtpFechaI.
' ponerCantidad then fills a row's day cells in sCol by matching each column's title against its
' date's weekday, so the headers must be set first. Each amount comes from devuelveValor, which
' runs a SELECT through devuelveDts on the shared OdbConnection.SQLConnection2 and reduces it to
' one string. The click handlers open a lookup and store a code, description and id for each
' operator and process bound, and the two check boxes switch those controls on or off.
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one grid row's day cells in sCol. The day columns 6 through 12 are walked with the date moving
    ''' ahead one day per column. Only a column whose header equals the weekday name of that date
    ''' gets a queried amount.
    ''' </summary>
    Private Sub ponerCantidad(ByVal iPos As Integer, ByVal idAct As Integer, ByVal dFecha As Date, ByVal iIdOper As Integer, ByVal iTipoMues As Byte, ByVal dgvRep2 As DataGridView)
        ' k runs from 6 to 12, the same seven columns that ponerEncabezado titles as i + 6.
        Dim k As Integer = 6
        Dim cant1 As Double
        Dim iDia As Integer
        Do While (k <= 12)
            ' Weekday with Monday first gives 1..7. Folding 1 to 8 means sDia is read at
            ' indexes 0..6: Tuesday reads sDia(0), Sunday sDia(5) and Monday sDia(6).
            iDia = Weekday(dFecha, FirstDayOfWeek.Monday)
            If iDia = 1 Then
                iDia = 8
            End If
            ' If dFecha is the same start date used for the headers, every column matches. If it
            ' is one day later, say Thursday against headers beginning on Wednesday, every
            ' comparison fails and all seven cells fall to the zero branch.
            If dgvRep2.Columns(k).HeaderText = sDia(iDia - 2) Then
                ' The two queries differ in the date literal, {^yyyy/MM/dd} for AdminPAQ and a
                ' quoted string otherwise, and in the order of the two sums. Both filter on
                ' activity, operator, TD.MUESTRA and concept 'OP', with the values joined straight
                ' into the SQL text.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    cant1 = devuelveValor("sum(CU.Min_CI) + sum(CU.Num_piezas)", "tblcapturaoper CA inner join tblCupones CU on CA.cupones=CU.Id inner join planea_produccion PP on CU.Id_docto=PP.ident inner join transacciodocto TD on PP.orden=TD.folio", "where CU.Id_act=" & idAct & " and fechatra={^" & dFecha.ToString("yyyy/MM/dd") & "} and idoperador=" & iIdOper & " and TD.MUESTRA=" & iTipoMues & " and TD.concep='OP'", "I")
                Else
                    ' Outside AdminPAQ, opcion "I" turns an empty sum or no row into "0", so a day
                    ' with no captures yields cant1 = 0.
                    cant1 = devuelveValor("sum(CU.Num_piezas)+sum(CU.Min_CI)", "tblcapturaoper CA inner join tblCupones CU on CA.cupones=CU.Id inner join planea_produccion PP on CU.Id_docto=PP.ident inner join transacciodocto TD on PP.orden=TD.folio", "where CU.Id_act=" & idAct & " and fechatra='" & dFecha.ToString("yyyy/MM/dd") & "' and idoperador=" & iIdOper & " and TD.MUESTRA=" & iTipoMues & " and TD.concep='OP'", "I")
                End If
                ' When the row's SAM (sCol(5)) is positive, the day's pieces are multiplied by it
                ' into minutes and formatted with digit grouping. Otherwise the amount is taken as
                ' is, without grouping. The row's total (sCol(13)) adds up the days.
                If CDbl(sCol(5)) > 0 Then
                    ' The FormatNumber arguments here ask for a leading digit, parentheses around
                    ' negatives and no digit grouping. Example: cant1 = 12 and sCol(5) = "1.5"
                    ' give 18, shown with iDecimalesUnidades decimals.
                    sCol(k) = FormatNumber(cant1 * CDbl(sCol(5)), OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                Else
                    ' Here the leading digit and parentheses are off and grouping is on, so 1234
                    ' with two decimals reads "1,234.00" in a culture that groups with commas.
                    sCol(k) = FormatNumber(cant1 * 1, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                End If
                ' The total is re-parsed from its own formatted text and the day cell's text on
                ' each match. Example: "1,200.00" plus "18.00" gives "1,218.00". sCol(13) must
                ' already hold number text, since CDbl of an empty string throws.
                sCol(13) = FormatNumber(CDbl(sCol(13)) + CDbl(sCol(k)), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
            Else
                ' A non-matching cell is zeroed only when it is empty, so a value left in sCol by
                ' an earlier pass keeps its content.
                If sCol(k) = "" Then
                    sCol(k) = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                End If
            End If
            ' The date advances on every column, matched or not, so column k always pairs with the
            ' start date plus k - 6 days.
            dFecha = DateAdd(DateInterval.Day, 1, dFecha)
            k += 1
        Loop
    End Sub

    ''' <summary>
    ''' Scans rows in order and returns True for the first row whose column 0 equals sCodOper and
    ''' whose column 18 equals sCodAct, setting iPos to that row. When no row matches, it returns
    ''' False and leaves iPos unchanged.
    ''' </summary>
    Public Function existeCodOper(ByVal sCodOper As String, ByVal sCodAct As String, ByRef iPos As Integer, ByVal dgvRep2 As DataGridView)
        Dim k As Integer
        existeCodOper = False
        For k = 0 To dgvRep2.RowCount - 1
            If sCodOper = dgvRep2.Item(0, k).Value And sCodAct = dgvRep2.Item(18, k).Value Then
                existeCodOper = True
                iPos = k
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Example: if dtpFechaI is a Monday, Weekday gives 1, which folds to 8 and reads sDia(6); the
    ''' next day gives 2 and reads sDia(0). An exception, such as a grid with fewer than 13 columns,
    ''' is shown in a message box, and any headers already set stay in place.
    ''' </summary>
    Private Sub ponerEncabezado()
        Dim i As Integer
        Dim iDia As Integer
        Dim dFecha As Date
        Try
            For i = 0 To 6
                dFecha = DateAdd(DateInterval.Day, i, dtpFechaI.Value)
                iDia = Weekday(dFecha, FirstDayOfWeek.Monday)
                If iDia = 1 Then
                    iDia = 8
                End If
                dgvReporte.Columns(i + 6).HeaderText = sDia(iDia - 2)
            Next i
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the second operator bound. The GCampo and Gtabla values are set before the lookup
    ''' runs, and an empty GCodigo leaves the fields as they were.
    ''' </summary>
    Private Sub btnOper2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOper2.Click
        Try
            GCampo1 = "distinct codoper"
            GCampo2 = "nomoper"
            GCampo3 = "codoper"
            Gtabla = "tbloperarios"
            Dim dtsOperarios As DataTable
            GCondicion = "where "
            dtsOperarios = iCLSdevuelveDts.DevuelveDTS("codoper codigo,nomoper descripcion,idoperario identificador", "tbloperarios", " group by codoper,nomoper,idoperario  ORDER BY idoperario", 1).Tables(0)
            iclsConfiguraControl.BuscaF3(txtCodOpe1, 0, 0, dtsOperarios)
            If My.Forms.FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodOpe2.Text = My.Forms.FrmGen002_Busquedas.GCodigo.Trim
                txtDesOper2.Text = My.Forms.FrmGen002_Busquedas.GDescripcion.Trim
                ' A code can span several idoperario rows because the lookup groups by all three
                ' columns, so the smallest id is kept. Doubling quotes keeps the code inside its
                ' SQL literal. With no row outside AdminPAQ, "NULL" reaches CInt, which throws,
                ' and the Catch shows the message.
                iIdOper2 = CInt(devuelveValor("min(idoperario) idoperario", "tbloperarios", "where codoper='" & txtCodOpe2.Text.Replace("'", "''") & "' ORDER BY idoperario", "S").Trim)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as btnOper2_Click, but for btnOper1, writing the first operator bound and passing
    ''' 0 as the last DevuelveDTS argument.
    ''' </summary>
    Private Sub btnConcep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOper1.Click
        Try
            GCampo1 = "distinct codoper"
            GCampo2 = "nomoper"
            GCampo3 = "codoper"
            Gtabla = "tbloperarios"
            Dim dtsOperarios As DataTable
            GCondicion = "where "
            dtsOperarios = iCLSdevuelveDts.DevuelveDTS("codoper codigo,nomoper descripcion,idoperario identificador", "tbloperarios", " group by codoper,nomoper,idoperario  ORDER BY idoperario", 0).Tables(0)
            iclsConfiguraControl.BuscaF3(txtCodOpe1, 0, 0, dtsOperarios)
            If My.Forms.FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodOpe1.Text = My.Forms.FrmGen002_Busquedas.GCodigo.Trim
                txtDesOper1.Text = My.Forms.FrmGen002_Busquedas.GDescripcion.Trim
                iIdOper1 = CInt(devuelveValor("min(idoperario) idoperario", "tbloperarios", "where codoper='" & txtCodOpe1.Text.Replace("'", "''") & "' ORDER BY idoperario", "S").Trim)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The process id comes straight from the lookup's Gidentificador, with no second query.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProc1.Click
        Try
            Dim dtsProcesos As DataTable
            dtsProcesos = iCLSdevuelveDts.DevuelveDTS("clave codigo,nombre descripcion,id_pross identificador", "procesos", "order by id_pross", 0).Tables(0)
            iclsConfiguraControl.BuscaF3(txtCodProc1, 0, 1, dtsProcesos)
            If My.Forms.FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodProc1.Text = My.Forms.FrmGen002_Busquedas.GCodigo.Trim
                txtDesProc1.Text = My.Forms.FrmGen002_Busquedas.GDescripcion.Trim
                iIdProc1 = CInt(My.Forms.FrmGen002_Busquedas.Gidentificador)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors Button2_Click for the second process bound, passing 4 as the last DevuelveDTS
    ''' argument.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProc2.Click
        Try
            Dim dtsProcesos As DataTable
            dtsProcesos = iCLSdevuelveDts.DevuelveDTS("clave codigo,nombre descripcion,id_pross identificador", "procesos", "order by id_pross", 4).Tables(0)
            iclsConfiguraControl.BuscaF3(txtCodProc2, 0, 1, dtsProcesos)
            If My.Forms.FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodProc2.Text = My.Forms.FrmGen002_Busquedas.GCodigo.Trim
                txtDesProc2.Text = My.Forms.FrmGen002_Busquedas.GDescripcion.Trim
                iIdProc2 = CInt(My.Forms.FrmGen002_Busquedas.Gidentificador)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' All six operator filter controls follow the check box together.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            txtCodOpe1.Enabled = True
            txtCodOpe2.Enabled = True
            txtDesOper1.Enabled = True
            txtDesOper2.Enabled = True
            btnOper1.Enabled = True
            btnOper2.Enabled = True
        Else
            txtCodOpe1.Enabled = False
            txtCodOpe2.Enabled = False
            txtDesOper1.Enabled = False
            txtDesOper2.Enabled = False
            btnOper1.Enabled = False
            btnOper2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' All six process filter controls follow the check box together.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            txtCodProc1.Enabled = True
            txtCodProc2.Enabled = True
            txtDesProc1.Enabled = True
            txtDesProc2.Enabled = True
            btnProc1.Enabled = True
            btnProc2.Enabled = True
        Else
            txtCodProc1.Enabled = False
            txtCodProc2.Enabled = False
            txtDesProc1.Enabled = False
            txtDesProc2.Enabled = False
            btnProc1.Enabled = False
            btnProc2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The form is closed and then disposed.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The query text is "SELECT campos From tabla condicion", so condicion must carry its own
    ''' WHERE or ORDER BY. The shared connection is reassigned from getConnectionSQL2 on each call,
    ''' and a CommandTimeout of 0 lets the command wait without limit. The filled table is named
    ''' "Tabla".
    ''' </summary>
    Private Function devuelveDts(ByVal campos As String, ByVal tabla As String, ByVal condicion As String) As DataSet
        Dim dtsResultado As DataSet
        Dim dtsA As DataSet = New DataSet
        Try
            OdbConnection.SQLConnection2 = OdbConnection.getConnectionSQL2
            If OdbConnection.SQLConnection2.State = ConnectionState.Closed Then
                OdbConnection.SQLConnection2.Open()
            End If
            Dim strSQL As String = "SELECT " & campos & " From " & tabla & " " & condicion
            Dim SQLAdapter As SqlDataAdapter = New SqlDataAdapter
            Dim SQLComm As SqlCommand = New SqlCommand(strSQL, OdbConnection.SQLConnection2)
            SQLComm.CommandTimeout = 0
            SQLAdapter.SelectCommand = SQLComm
            SQLAdapter.Fill(dtsA, "Tabla")
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message)
        Finally
            ' Closing in Finally means each call opens and closes the connection, whether it
            ' succeeds or not.
            OdbConnection.SQLConnection2.Close()
        End Try
        dtsResultado = dtsA
        Return dtsResultado
    End Function

    ''' <summary>
    ''' Returns the first cell of the first row, trimmed. Otherwise it gives a default by opcion:
    ''' "S" gives "NULL", "I" gives "0", "B" gives "False", and "D" gives " / / ", the last only
    ''' when there are no rows. Any other opcion leaves Nothing.
    ''' </summary>
    Private Function devuelveValor(ByVal campos As String, ByVal tabla As String, ByVal condicion As String, Optional ByVal opcion As String = "S") As String
        Dim dtsValores As DataTable = devuelveDts(campos, tabla, condicion).Tables(0)
        Dim resultado As String = Nothing
        If dtsValores.Rows.Count > 0 Then
            ' Under AdminPAQ, an empty first cell is returned as "" with no default applied.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                resultado = Trim(dtsValores.Rows(0).Item(0).ToString)
            Else
                ' A SUM with no matching rows still returns one row holding DBNull, and its
                ' ToString is "". This branch is what turns that into "0" for opcion "I".
                If dtsValores.Rows(0).Item(0).ToString = "" Then
                    If opcion = "S" Then
                        resultado = "NULL"
                    ElseIf opcion = "I" Then
                        resultado = "0"
                    ElseIf opcion = "B" Then
                        resultado = CStr(False)
                    End If
                Else
                    resultado = Trim(dtsValores.Rows(0).Item(0).ToString)
                End If
            End If
        Else
            If opcion = "S" Then
                resultado = "NULL"
            ElseIf opcion = "I" Then
                resultado = "0"
            ElseIf opcion = "B" Then
                resultado = CStr(False)
            ElseIf opcion = "D" Then
                resultado = " / / "
            End If
        End If
        Return resultado
    End Function
End Class
End Namespace
