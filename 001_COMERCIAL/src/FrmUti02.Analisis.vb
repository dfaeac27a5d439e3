' Copies rows from a list of source tables into a second store, one statement per row. Each source
' table is read whole through an OLE DB connection built from the folder in txtRuta. sTablas
' gives, per row index, the source table name in column 0 and a statement prefix in column 1.
' bOpcChk decides per table whether its rows are copied, and iClsManttoTablas.operacion runs every
' reseed and row statement. Two progress bars follow the work: pgbProceso per table and pgbTablas
' per row.
Imports VELRILOR_SDK
Namespace COMERCIAL
Partial Public Class FrmUti02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each listed table in order and, for the ones marked in bOpcChk, may reseed an identity
    ''' first. It then sends each row as the prefix from sTablas(c, 1) followed by that row's
    ''' values. An empty path only shows a message. CierraArchivos runs before anything is opened
    ''' and again in Finally, so it also runs after a failure.
    ''' </summary>
    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Call CierraArchivos()
        Try
            If txtRuta.Text <> "" Then
                Dim s2 As String
                s2 = txtRuta.Text
                ' The overall bar always spans 0 to 12, whatever the number of tables; the value
                ' set at 453 scales the table index into that range.
                pgbProceso.Maximum = 12
                pgbProceso.Minimum = 0

                ' Length counts every element of the two-dimensional array, and / divides as
                ' floating point. Assigning to Integer rounds halves to even, so a Length of 40
                ' gives 18.5 and stores 18.
                Dim lnNumFilas As Integer = (sTablas.Length - 3) / 2
                ' Drops one trailing backslash so the folder is passed to CreaConnection without
                ' it; an empty path never reaches this line because of the check above.
                If s2.Chars(s2.Length - 1) = "\" Then
                    s2 = s2.Substring(0, (s2.Length) - 1)
                End If
                For c As Integer = 0 To lnNumFilas - 1
                    Dim strConsulta As String = "Select * from " & sTablas(c, 0)
                    ' A connection is created and opened for every table and closed right after
                    ' the fill, so the source stays open only while one table is read.
                    ODBConnectionAdm = OdbConnection.CreaConnection(s2, "AdminPAQ")
                    ODBConnectionAdm.Open()

                    Dim Dtbdatos As New DataTable
                    Dim AdpDatos As New OleDb.OleDbDataAdapter(strConsulta, ODBConnectionAdm)
                    AdpDatos.Fill(Dtbdatos)
                    ODBConnectionAdm.Close()

                    ' The per-row bar spans 0 to 2 and is reset for each table; the value set at
                    ' 449 reaches 2 on the table's last row.
                    pgbTablas.Maximum = 2
                    pgbTablas.Minimum = 0
                    Label1.Text = sTablas(c, 0)
                    ' Only tables whose bOpcChk entry is positive are reseeded and copied; the
                    ' others are still read above but send nothing.
                    If bOpcChk(c) > 0 Then

                        ' For the seven tables named in this chain, the identity of the target is
                        ' reseeded before any row is sent. Names must match exactly, and tables
                        ' not in the chain keep their current seed.
                        If sTablas(c, 0) = "procesos" Then
                            ' Ascending order makes TOP 1 return the smallest id, and only a
                            ' positive value leads to a reseed.
                            Dim strUltimoID As String = "select TOP 1 id_pross from " & sTablas(c, 0) & " ORDER BY id_pross"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                ' The reseed value is one less than that id, so a smallest id of 5
                                ' reseeds to 4.
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "moldes" Then
                            Dim strUltimoID As String = "select TOP 1 id_molde from " & sTablas(c, 0) & " ORDER BY id_molde"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "tblturnos" Then
                            Dim strUltimoID As String = "select TOP 1 idturno from " & sTablas(c, 0) & " ORDER BY idturno"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "UNIDAD_CONVERSION" Then
                            Dim strUltimoID As String = "select TOP 1 ident from " & sTablas(c, 0) & " ORDER BY ident"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "tbloperarios" Then
                            Dim strUltimoID As String = "select TOP 1 idoperario from " & sTablas(c, 0) & " ORDER BY idoperario"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "tblactividades" Then
                            Dim strUltimoID As String = "select TOP 1 idactivid from " & sTablas(c, 0) & " ORDER BY idactivid"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "tblasignacion" Then
                            Dim strUltimoID As String = "select TOP 1 idasig from " & sTablas(c, 0) & " ORDER BY idasig"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        ElseIf sTablas(c, 0) = "tblcostosetks" Then
                            Dim strUltimoID As String = "select TOP 1 idcostoe from " & sTablas(c, 0) & " ORDER BY idcostoe"
                            Dim iUltimoID As Integer = devuelveValor(strUltimoID)
                            If iUltimoID > 0 Then
                                iClsManttoTablas.operacion("dbcc checkident(" & sTablas(c, 0) & ",reseed," & iUltimoID - 1 & ")")
                            End If
                        End If

                        ' Each source row becomes one statement sent on its own, so an exception
                        ' part way leaves the rows before it already sent.
                        For cont As Integer = 0 To Dtbdatos.Rows.Count - 1

                            ' Every case below appends the row's values and the closing
                            ' parenthesis to this prefix. Text values are quoted and passed
                            ' through TextoSql, and other values are appended in their default
                            ' string form.
                            Dim sSQL As String = sTablas(c, 1)
                            Dim digito As Integer
                            Dim dato As String = sTablas(c, 0)
                            ' Table names are compared exactly, so a table with no matching case
                            ' sends no statements, yet the progress bars still advance for its
                            ' rows.
                            Select Case dato
                                ' Values start at column 1, so source column 0 is not copied;
                                ' quoted text and bare values alternate in the order the prefix
                                ' expects.
                                Case "procesos"
                                    ' .\procesos
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(3) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(4).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(5) & "," & Dtbdatos.Rows(cont).Item(6) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(7).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(8) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(9).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(10) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                ' Built the same way as procesos, column 1 through column 10 with
                                ' the same quoting pattern.
                                Case "moldes"
                                    ' .\moldes
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(3) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(4).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(5) & "," & Dtbdatos.Rows(cont).Item(6) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(7).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(8) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(9).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(10) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                ' Unlike the tables around it, this one copies from column 0, with
                                ' two text columns followed by four bare values.
                                Case "maquinas"
                                    ' .\maquinas
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(0).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(2) & "," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & "," & Dtbdatos.Rows(cont).Item(5) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                ' Column 1 is the only quoted value; columns 2 to 30 are appended
                                ' bare, so each must already be in a form the statement accepts.
                                Case "tblturnos"
                                    ' .\tblturnos
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(2) & "," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & "," & Dtbdatos.Rows(cont).Item(5) & "," & Dtbdatos.Rows(cont).Item(6) & "," & Dtbdatos.Rows(cont).Item(7) & "," & Dtbdatos.Rows(cont).Item(8) & "," & Dtbdatos.Rows(cont).Item(9) & "," & Dtbdatos.Rows(cont).Item(10) & "," & Dtbdatos.Rows(cont).Item(11) & "," & Dtbdatos.Rows(cont).Item(12) & "," & Dtbdatos.Rows(cont).Item(13) & "," & Dtbdatos.Rows(cont).Item(14) & "," & Dtbdatos.Rows(cont).Item(15) & "," & Dtbdatos.Rows(cont).Item(16) & "," & Dtbdatos.Rows(cont).Item(17) & "," & Dtbdatos.Rows(cont).Item(18) & "," & Dtbdatos.Rows(cont).Item(19) & "," & Dtbdatos.Rows(cont).Item(20) & "," & Dtbdatos.Rows(cont).Item(21) & "," & Dtbdatos.Rows(cont).Item(22) & "," & Dtbdatos.Rows(cont).Item(23) & "," & Dtbdatos.Rows(cont).Item(24) & "," & Dtbdatos.Rows(cont).Item(25) & "," & Dtbdatos.Rows(cont).Item(26) & "," & Dtbdatos.Rows(cont).Item(27) & "," & Dtbdatos.Rows(cont).Item(28) & "," & Dtbdatos.Rows(cont).Item(29) & "," & Dtbdatos.Rows(cont).Item(30) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "grupos"
                                    ' .\grupos
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(1) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(3).ToString.Trim) & "')"
                                    iClsManttoTablas.operacion(sSQL)
                                ' All four columns, 0 to 3, are appended bare with no quoting.
                                Case "cat_sustitutos"
                                    ' .\cat_sustitutos
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(0) & ", " & Dtbdatos.Rows(cont).Item(1) & ", " & Dtbdatos.Rows(cont).Item(2) & ", " & Dtbdatos.Rows(cont).Item(3) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "UNIDAD_CONVERSION"
                                    ' .\unidad_conversion
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(1) & ", '" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "', '" & TextoSql(Dtbdatos.Rows(cont).Item(3).ToString.Trim) & "'" & ", '" & TextoSql(Dtbdatos.Rows(cont).Item(4).ToString.Trim) & "', '" & TextoSql(Dtbdatos.Rows(cont).Item(5).ToString.Trim) & "', " & Dtbdatos.Rows(cont).Item(6) & ", " & Dtbdatos.Rows(cont).Item(7) & ", " & Dtbdatos.Rows(cont).Item(8) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                ' These two text columns are not trimmed, so any padding in the
                                ' source is kept.
                                Case "tbloperarios"
                                    ' .\tbloperarios
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString) & "')"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "tblactividades"
                                    ' .\tblactividades
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "')"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "tblasignacion"
                                    ' .\tblasignacion
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(1) & "," & Dtbdatos.Rows(cont).Item(2) & "," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "dias_no_laborales"
                                    ' .\dias_no_laborales
                                    Dim dt2 As Date = Dtbdatos.Rows(cont).Item(0).ToString.Trim
                                    sSQL = sSQL & "'" & dt2.ToString("yyyyMMdd") & "', " & Dtbdatos.Rows(cont).Item(1) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(3).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(4) & "," & Dtbdatos.Rows(cont).Item(5) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "LISTA_v2"
                                    ' .\LISTA_v2
                                    Dim rLaborado, rProgramado, rVacaciones, rDobleTc As Byte
                                    ' These four flags read columns 19, 13, 18 and 20 as Boolean
                                    ' and write them as 1 or 0.
                                    If Dtbdatos.Rows(cont).Item(19) Then rLaborado = 1 Else rLaborado = 0
                                    If Dtbdatos.Rows(cont).Item(13) Then rProgramado = 1 Else rProgramado = 0
                                    If Dtbdatos.Rows(cont).Item(18) Then rVacaciones = 1 Else rVacaciones = 0
                                    If Dtbdatos.Rows(cont).Item(20) Then rDobleTc = 1 Else rDobleTc = 0
                                    ' Column 35 is written with its time of day, using the 24-hour
                                    ' HH pattern.
                                    Dim dtFecha As Date = Dtbdatos.Rows(cont).Item(35).ToString.Trim
                                    ' Values do not follow source order: columns 0, 1 and 2 come
                                    ' first, then the date and columns 16 and 4. A literal NULL
                                    ' fills the eighth position and column 39 closes the list;
                                    ' columns 0, 2 and 39 are trimmed but not quoted.
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(0).ToString.Trim & "," & Dtbdatos.Rows(cont).Item(1) & "," & Dtbdatos.Rows(cont).Item(2).ToString.Trim & ",'" & _
                                            dtFecha.ToString("yyyyMMdd HH:mm:ss") & "','" & _
                                            TextoSql(Dtbdatos.Rows(cont).Item(16).ToString.Trim) & "'," & rLaborado & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(4).ToString.Trim) & "',NULL," & rProgramado & "," & rVacaciones & "," & rDobleTc & "," & Dtbdatos.Rows(cont).Item(39).ToString.Trim & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "cat_unidades"
                                    ' .\cat_unidades
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(0) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString) & "'," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "Estruc_Producto"
                                    ' .\Estruc_Producto
                                    Dim rActivo, rStatus As Byte
                                    ' Columns 5 and 0 become 1 or 0, and rStatus is placed seventh
                                    ' while rActivo closes the list. Column 16 is written first,
                                    ' ahead of columns 1 to 15.
                                    If Dtbdatos.Rows(cont).Item(5) Then rActivo = 1 Else rActivo = 0
                                    If Dtbdatos.Rows(cont).Item(0) Then rStatus = 1 Else rStatus = 0
                                    sSQL = sSQL & "'" & TextoSql(Dtbdatos.Rows(cont).Item(16).ToString) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(1).ToString.Trim) & "','" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(6).ToString.Trim) & "'," & rStatus & "," & Dtbdatos.Rows(cont).Item(7) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(8).ToString.ToString) & "'," & Dtbdatos.Rows(cont).Item(9) & "," & Dtbdatos.Rows(cont).Item(10) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(11).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(12) & "," & Dtbdatos.Rows(cont).Item(13) & "," & Dtbdatos.Rows(cont).Item(14) & "," & Dtbdatos.Rows(cont).Item(15) & "," & rActivo & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "tblcostosetks"
                                    ' .\tblcostosetks
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(1) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString.Trim) & "'," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & ")"
                                    iClsManttoTablas.operacion(sSQL)
                                Case "moldes_maquina"
                                    ' .\moldes_maquina
                                    Dim rMalla, rStatus As Byte
                                    ' Columns 8 and 6 become 1 or 0; column 13 follows column 7,
                                    ' so columns 9 to 12 are not copied.
                                    If Dtbdatos.Rows(cont).Item(8) Then rMalla = 1 Else rMalla = 0
                                    If Dtbdatos.Rows(cont).Item(6) Then rStatus = 1 Else rStatus = 0
                                    sSQL = sSQL & Dtbdatos.Rows(cont).Item(0) & "," & Dtbdatos.Rows(cont).Item(1) & ",'" & TextoSql(Dtbdatos.Rows(cont).Item(2).ToString) & "'" & "," & Dtbdatos.Rows(cont).Item(3) & "," & Dtbdatos.Rows(cont).Item(4) & "," & Dtbdatos.Rows(cont).Item(5) & "," & rStatus & "," & Dtbdatos.Rows(cont).Item(7) & "," & Dtbdatos.Rows(cont).Item(13) & "," & rMalla & ")"
                                    iClsManttoTablas.operacion(sSQL)
                            End Select
                            ' The row position is scaled to the 0 to 2 bar and rounded on
                            ' assignment. With 3 rows, the rows give 0.67, 1.33 and 2, which store
                            ' 1, 1 and 2. Rows.Count is at least 1 inside this loop.
                            digito = (cont + 1) * 2 / Dtbdatos.Rows.Count
                            pgbTablas.Value = digito
                        Next
                    End If
                    ' With 5 tables, the first gives 2.4, stored as 2, and the fifth gives exactly
                    ' 12, the bar's maximum.
                    Dim barra1 As Integer = (c + 1) * 12 / lnNumFilas
                    pgbProceso.Value = barra1
                Next
                MsgBox("El proceso de importación ha concluido de forma satisfactoria...", MsgBoxStyle.OkOnly)
                Label1.Text = ""
                pgbProceso.Value = 0
                pgbTablas.Value = 0
                ' The button is disabled only after the loop finishes; a failure goes to Catch and
                ' leaves it enabled.
                tstAnalizar.Enabled = False
            Else
                MsgBox("No ha seleccionado la empresa a importar", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' The message is the only report; statements already sent before the exception are not
            ' undone here.
            MessageBox.Show(ex.Message)
        Finally
            Call CierraArchivos()
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a text value stays inside its quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Return valor.Replace("'", "''")
    End Function

End Class
End Namespace
