' Manages per-user permission settings on this form: a user search loads the user's stored keys,
' ticks the matching rows in each permission grid, and fills the entry and exit concept and
' warehouse boxes with their codes and descriptions. The concept and warehouse pickers, and the
' user search, fill the shared OdbConnection search fields and then call
' ICLSConfiguraControl.BuscaF3. Each then copies the code and description left in
' FrmGen002_Busquedas back into the text boxes. Table and column names switch on
' OdbConnection.sTipoSistema, so every query has an AdminPAQ form and another form. Choosing a
' classification radio button reloads dgvValorClasif and merges in labels from a configuration
' string.
Imports Comercial.DatosGenerales
Imports Comercial.Controles
Imports Comercial.Validacion
Imports System.Data.SqlClient
Imports SDK_XEngine
Imports System.Security.Cryptography
Imports System.Data.OleDb


Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

#Region "Buscar usuario"

    ''' <summary>
    ''' Runs the user search, then rebuilds the permission grids and the entry and exit defaults for
    ''' the chosen user. Also runs from every key press in txtCodUser. Any exception ends up in one
    ''' message box.
    ''' </summary>
    Private Sub btnUsuario_Click(sender As Object, e As EventArgs) Handles btnUsuario.Click

        Try

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)

            Dim sRutaOrigen As String = FrmPrincipal.PRutaEmpresa
            Dim sRutaDestino As String

            ' Each position pairs the permission grid with the same index in lDgvPermisos with the
            ' ctipodoc value used to read that grid's keys.
            Dim lAbsoluta As String() = {"1001", "1002", "1003", "1004"}

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Mid is 1-based and takes LastIndexOf characters, which keeps everything before
                ' the last backslash. For example, "C:\A\B" gives LastIndexOf 4, so the result is
                ' "C:\A".
                sRutaDestino = Mid(sRutaOrigen, 1, sRutaOrigen.LastIndexOf("\"))
            Else
                sRutaDestino = "CompacWAdmin"
            End If

            ' The user search runs against sRutaDestino. The connection is reset to sRutaOrigen
            ' right after the search, before the permission queries.
            OdbConnection.CreaConnection(sRutaDestino, OdbConnection.sTipoSistema)


            OdbConnection.GCampo1 = "STR(iduser)"

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Builds the full name as name, paternal and maternal parts joined by spaces. The
                ' other branch wraps each part in ISNULL, so a missing part becomes empty instead
                ' of making the whole SQL Server concatenation NULL.
                OdbConnection.GCampo2 = "RTRIM(LTRIM(nombre)) + ' ' + RTRIM(LTRIM(paterno)) + ' ' + RTRIM(LTRIM(materno))"
            Else
                OdbConnection.GCampo2 = "RTRIM(LTRIM(ISNULL(nombre, ''))) + ' ' + RTRIM(LTRIM(ISNULL(paterno, ''))) + ' ' + RTRIM(LTRIM(ISNULL(materno, '')))"
            End If


            OdbConnection.GCampo3 = "iduser"
            OdbConnection.Gtabla = "tbl00001tk"
            ' The condition is left as a bare "WHERE " so that any further search condition text
            ' can follow it.
            OdbConnection.GCondicion = "WHERE "

            ' Any previous selection is overwritten by whatever the search leaves in
            ' FrmGen002_Busquedas, including empty values.
            ICLSConfiguraControl.BuscaF3(txtCodUser, 0, 15, Nothing)

            txtCodUser.Text = FrmGen002_Busquedas.GCodigo
            txtDesUser.Text = FrmGen002_Busquedas.GDescripcion
            sIdUser = FrmGen002_Busquedas.Gidentificador

            'Reseteamos la vista de los ckeck
            OdbConnection.CreaConnection(sRutaOrigen, OdbConnection.sTipoSistema)

            ' Clears every row of every grid to the nada image and flag "0" first, so ticks from a
            ' previously loaded user never carry over.
            For i = 0 To lDgvPermisos.Count - 1

                For u = 0 To lDgvPermisos.Item(i).RowCount - 1

                    lDgvPermisos.Item(i).Item(0, u).Value = My.Resources.nada
                    lDgvPermisos.Item(i).Item(1, u).Value = "0"

                Next

            Next


            'Proceso

            If txtCodUser.Text <> "" Then


                'Recorremos lds
                For i = 0 To lDgvPermisos.Count - 1

                    'Obtenemos la clave del usuario
                    Dim sClave As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=" & lAbsoluta(i), "S").Trim

                    ' The code treats the text "NULL" from DevuelveValor as no stored keys, and
                    ' that grid stays cleared.
                    If sClave <> "NULL" Then

                        'Segrnmos clases
                        Dim textClase As String = sClave

                        ' The stored keys are comma separated. For example, "A,B" ticks the rows
                        ' whose column 9 holds "A" and the row whose column 9 holds "B".
                        Dim values As String() = textClase.Split(",")

                        'Recorremos claves
                        For u = 0 To values.Length - 1

                            'DEfinimos clave
                            Dim cClave As String = values(u)

                            'Recorremos datagrid
                            For x = 0 To lDgvPermisos.Item(i).RowCount - 1

                                'Comparamos valor
                                If cClave = lDgvPermisos.Item(i).Item(9, x).Value Then

                                    'Asignamos el check
                                    lDgvPermisos.Item(i).Item(0, x).Value = My.Resources.tick
                                    ' Column 1 keeps the flag as text ("1" or "0") next to the
                                    ' tick image in column 0. Exit For stops only the row scan, so
                                    ' the next key is still checked.
                                    lDgvPermisos.Item(i).Item(1, x).Value = "1"

                                    'salimos del for
                                    Exit For

                                End If

                            Next

                        Next

                    End If


                Next

            End If

            'Ahora buscamos los conceptos
            If sIdUser = "" Or sIdUser = "NULL" Then
                ' The concept and warehouse lookups below need a real user id, because sIdUser is
                ' concatenated into the WHERE clause.
                Exit Sub
            End If

            ' The stored value holds the concept code first and the warehouse code second,
            ' separated by a comma. For example, "C1,A2" puts "C1" in the concept box and "A2" in
            ' the warehouse box.
            Dim concepEnt As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=1005", "S").Trim

            If concepEnt = "NULL" Or concepEnt = "" Then

                txtCodConcepEnt.Text = ""
                txtDesConcepEnt.Text = ""

                'almacen
                txtCodAlmEnt.Text = ""
                txtDesAlmEnt.Text = ""

            Else

                'Recogemos claves
                Dim values As String() = concepEnt.Split(",")

                ' The code shows before its description is looked up, so the code box is filled
                ' even when no description is found.
                txtCodConcepEnt.Text = values(0)

                'buscamos descripcion del concepto
                Dim valor As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The code is passed through EscapaLiteral because it is placed inside a
                    ' quoted SQL literal.
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREC01", "mgw10006", "WHERE CCODIGOC01='" & EscapaLiteral(values(0)) & "'", "S").Trim
                Else
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBRECONCEPTO", "admConceptos", "WHERE CCODIGOCONCEPTO='" & EscapaLiteral(values(0)) & "'", "S").Trim
                End If


                'Validamos valor
                If valor = "NULL" Then
                    ' A lookup that finds nothing comes back as "NULL" and is shown as a blank
                    ' description rather than that text.
                    valor = ""
                End If

                txtDesConcepEnt.Text = valor

                'Almacen
                txtCodAlmEnt.Text = values(1)


                'buscamos descripcion del almacen
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREA01", "MGW10003", "WHERE CCODIGOA01='" & EscapaLiteral(values(1)) & "'", "S").Trim
                Else
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & EscapaLiteral(values(1)) & "'", "S").Trim
                End If


                'Validamos valor
                If valor = "NULL" Then
                    valor = ""
                End If

                txtDesAlmEnt.Text = valor

            End If

            ' Repeats the entry logic for the exit defaults, reading the row whose ctipodoc is
            ' 1006 into the Sal boxes.
            concepEnt = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=1006", "S").Trim

            If concepEnt = "NULL" Or concepEnt = "" Then

                txtCodConcepSal.Text = ""
                txtDesConcepSal.Text = ""

                'almacen
                txtCodAlmSal.Text = ""
                txtDesAlmSal.Text = ""

            Else

                'Recogemos claves
                Dim values As String() = concepEnt.Split(",")

                txtCodConcepSal.Text = values(0)

                'buscamos descripcion del concepto
                Dim valor As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREC01", "mgw10006", "WHERE CCODIGOC01='" & EscapaLiteral(values(0)) & "'", "S").Trim
                Else
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBRECONCEPTO", "admConceptos", "WHERE CCODIGOCONCEPTO='" & EscapaLiteral(values(0)) & "'", "S").Trim
                End If

                'Validamos valor
                If valor = "NULL" Then
                    valor = ""
                End If

                txtDesConcepSal.Text = valor

                'Almacen
                txtCodAlmSal.Text = values(1)


                'buscamos descripcion del almacen
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREA01", "MGW10003", "WHERE CCODIGOA01='" & EscapaLiteral(values(1)) & "'", "S").Trim
                Else
                    valor = ICLSDevuelveDts.DevuelveValor("CNOMBREALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & EscapaLiteral(values(1)) & "'", "S").Trim
                End If

                'Validamos valor
                If valor = "NULL" Then
                    valor = ""
                End If

                txtDesAlmSal.Text = valor

            End If

        Catch ex As Exception
            ' Covers any failure in the steps above, such as a bad path or a failed query, by
            ' showing only the exception message.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal. For example,
    ''' "O'B" becomes "O''B", and Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function EscapaLiteral(ByVal texto As String) As String
        If texto Is Nothing Then
            Return texto
        End If
        Return texto.Replace("'", "''")
    End Function

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles txtDesConcepEnt.TextChanged

    End Sub


    ''' <summary>
    ''' Concept picker shared by Button5 (entry) and Button6 (exit), told apart by the sender's
    ''' Name. The Name selects the configuration ident (11 or 12), the document filter (32 or 33)
    ''' and the target text boxes.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button6.Click, Button5.Click
        Dim calt As Button

        calt = CType(sender, Button)

        If txtCodUser.Text <> "" Then

            Dim extractoClases As String

            If calt.Name = "Button5" Then

                ' The configuration row holds the comma-separated list of concept codes that this
                ' picker may offer.
                extractoClases = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=11", "S").Trim

            Else

                extractoClases = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=12", "S").Trim

            End If


            extractoClases = extractoClases.Substring(0, extractoClases.Length)

            ' Turns the list into the inside of a SQL IN list. For example, "A,B" becomes "A','B",
            ' and wrapping it in ('...') gives ('A','B'). Quotes are doubled before the commas are
            ' replaced, so the added quotes are not escaped.
            extractoClases = EscapaLiteral(extractoClases).Replace(",", "','")


            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                OdbConnection.GCampo1 = "CCODIGOC01"
                OdbConnection.GCampo2 = "CNOMBREC01"
                OdbConnection.GCampo3 = "CIDCONCE01"
                OdbConnection.Gtabla = "mgw10006"

                If calt.Name = "Button5" Then

                    ' The condition ends with "and " so that further search condition text can
                    ' follow it.
                    OdbConnection.GCondicion = "where ciddocum01=32 and CCODIGOC01 in ('" & extractoClases & "') and "
                Else

                    OdbConnection.GCondicion = "where ciddocum01=33 and CCODIGOC01 in ('" & extractoClases & "') and "

                End If


            Else

                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
                OdbConnection.Gtabla = "admConceptos"

                If calt.Name = "Button5" Then

                    OdbConnection.GCondicion = "where CIDDOCUMENTODE=32 and CCODIGOCONCEPTO in ('" & extractoClases & "') and "

                Else

                    OdbConnection.GCondicion = "where CIDDOCUMENTODE=33 and CCODIGOCONCEPTO in ('" & extractoClases & "') and "


                End If

            End If

            If calt.Name = "Button5" Then

                ' The two numeric arguments differ between the entry and exit calls and are passed
                ' to BuscaF3 as they stand.
                ICLSConfiguraControl.BuscaF3(txtCodConcepEnt, 11, 18, Nothing)

                txtCodConcepEnt.Text = FrmGen002_Busquedas.GCodigo
                txtDesConcepEnt.Text = FrmGen002_Busquedas.GDescripcion

            Else

                ICLSConfiguraControl.BuscaF3(txtCodConcepSal, 14, 25, Nothing)

                txtCodConcepSal.Text = FrmGen002_Busquedas.GCodigo
                txtDesConcepSal.Text = FrmGen002_Busquedas.GDescripcion

            End If


        Else
            MsgBox("Introduce el usuario", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Warehouse picker shared by Button8 (entry) and Button7 (exit). It is guarded by sIdUser,
    ''' which only a user search sets, rather than by the user text box.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button7.Click, Button8.Click
        Dim calt As Button

        calt = CType(sender, Button)

        If sIdUser <> "" Then

            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                OdbConnection.GCampo1 = "CCODIGOA01"
                OdbConnection.GCampo2 = "CNOMBREA01"
                OdbConnection.GCampo3 = "CIDALMACEN"
                OdbConnection.Gtabla = "mgw10003"
                ' Both systems use the same filter, which keeps only warehouses with an id above
                ' zero.
                OdbConnection.GCondicion = "where CIDALMACEN>0 and "


            Else

                OdbConnection.GCampo1 = "CCODIGOALMACEN"
                OdbConnection.GCampo2 = "CNOMBREALMACEN"
                OdbConnection.GCampo3 = "CIDALMACEN"
                OdbConnection.Gtabla = "admAlmacenes"
                OdbConnection.GCondicion = "where CIDALMACEN>0 and "

            End If

            ' Only the sender's Name decides whether the pick goes to the entry boxes or the exit
            ' boxes.
            If calt.Name = "Button8" Then

                ICLSConfiguraControl.BuscaF3(txtCodAlmEnt, 13, 15, Nothing)

                txtCodAlmEnt.Text = FrmGen002_Busquedas.GCodigo
                txtDesAlmEnt.Text = FrmGen002_Busquedas.GDescripcion


            Else

                ICLSConfiguraControl.BuscaF3(txtCodAlmSal, 0, 14, Nothing)

                txtCodAlmSal.Text = FrmGen002_Busquedas.GCodigo
                txtDesAlmSal.Text = FrmGen002_Busquedas.GDescripcion

            End If


        Else
            MsgBox("Introduce el usuario", MsgBoxStyle.Information)
        End If

    End Sub


    ''' <summary>
    ''' CheckState above zero covers both Checked and Indeterminate, so either one enables the
    ''' permission panel and the user controls.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkActPermisos.CheckedChanged

        If chkActPermisos.CheckState > 0 Then

            Me.FlowLayoutPanel1.Enabled = True

            Me.btnUsuario.Enabled = True
            Me.txtCodUser.Enabled = True
            Me.txtDesUser.Enabled = True

        Else

            Me.FlowLayoutPanel1.Enabled = False

            Me.btnUsuario.Enabled = False
            Me.txtCodUser.Enabled = False
            Me.txtDesUser.Enabled = False

        End If

    End Sub

    Private Sub txtJornadaLun_TextChanged(sender As Object, e As EventArgs) Handles txtJornadaLun.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles txtDiaExpira.TextChanged

    End Sub

    Private Sub dgvCatIMoldes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCatIMoldes.CellClick

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)

        ' Keeps the clicked row index in Tupla. A header click gives -1.
        Tupla = e.RowIndex

    End Sub

    Private Sub dgvCatIngenieria_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCatIngenieria.CellContentClick
        ' Only clicks in column 1 toggle the row. Column 2 holds the flag and column 1 holds the
        ' matching image.
        If e.ColumnIndex = 1 Then

            ' The flag is stored as text, and it is compared with 0 through VB conversion. A "0"
            ' flag becomes tick with "1", and anything else becomes cross with "0".
            If Me.dgvCatIngenieria(2, e.RowIndex).Value = 0 Then

                Me.dgvCatIngenieria(1, e.RowIndex).Value = My.Resources.tick
                Me.dgvCatIngenieria(2, e.RowIndex).Value = "1"

            Else

                Me.dgvCatIngenieria(1, e.RowIndex).Value = My.Resources.cross
                Me.dgvCatIngenieria(2, e.RowIndex).Value = "0"

            End If

        End If

    End Sub

    Private Sub txtCodUser_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodUser.KeyDown

        ' Every key press, not only a specific key, runs the full user search again.
        btnUsuario_Click(Me.btnUsuario, New EventArgs)

    End Sub

    Private Sub txtCodConcepEnt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodConcepEnt.KeyDown
        ' Routes through the shared handler with Button5 as sender so that the entry branch is
        ' taken.
        Button5_Click(Me.Button5, New EventArgs)
    End Sub

    Private Sub txtCodAlmEnt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodAlmEnt.KeyDown

        Button8_Click(Me.Button8, New EventArgs)
    End Sub

    Private Sub txtCodConcepSal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodConcepSal.KeyDown

        ' Passes Button6 as sender so that the shared concept handler fills the exit boxes.
        Button5_Click(Me.Button6, New EventArgs)
    End Sub

    Private Sub txtCodAlmSal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodAlmSal.KeyDown

        ' Passes Button7 as sender so that the shared warehouse handler fills the exit boxes.
        Button8_Click(Me.Button7, New EventArgs)
    End Sub

    ''' <summary>
    ''' All six radio buttons share this handler. Changing the selection raises CheckedChanged on
    ''' both the old and new button, and each run reloads from whichever button is currently
    ''' checked.
    ''' </summary>
    Private Sub rdbClasif1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbClasif6.CheckedChanged, rdbClasif5.CheckedChanged, rdbClasif4.CheckedChanged, rdbClasif3.CheckedChanged, rdbClasif2.CheckedChanged, rdbClasif1.CheckedChanged

        Try

            Dim Tabla As DataTable
            Dim Clasif As String

            'Validamos los datos
            Clasif = Nothing

            If rdbClasif1.Checked Then
                ' The radio buttons map in order to classification ids 25 through 30, which feed
                ' the WHERE clause below.
                Clasif = "25"
            Else
                If rdbClasif2.Checked Then
                    Clasif = "26"
                Else
                    If rdbClasif3.Checked Then
                        Clasif = "27"
                    Else
                        If rdbClasif4.Checked Then
                            Clasif = "28"
                        Else
                            If rdbClasif5.Checked Then
                                Clasif = "29"
                            Else
                                If rdbClasif6.Checked Then
                                    Clasif = "30"
                                End If
                            End If
                        End If
                    End If
                End If

            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The two systems use different tables and columns. The last argument passed to
                ' DevuelveDTS also differs (32 versus 0).
                Tabla = ICLSDevuelveDts.DevuelveDTS("ccodigov01,cvalorcl01,cidvalor01", "mgw10020", "WHERE cidclasi01=" & Clasif, 32).Tables(0)
            Else
                Tabla = ICLSDevuelveDts.DevuelveDTS("CCODIGOVALORCLASIFICACION,CVALORCLASIFICACION,CIDVALORCLASIFICACION", "admClasificacionesValores", "where CIDCLASIFICACION=" & Clasif, 0).Tables(0)
            End If

            ' Clears the grid before refilling it, so rows from the previously selected
            ' classification never remain.
            Me.dgvValorClasif.Rows.Clear()

            For i = 0 To Tabla.Rows.Count - 1

                ' Column 0 gets a 1-based sequence number, followed by the value text, the code
                ' and the id. The configuration entries below are matched against that sequence
                ' number.
                Me.dgvValorClasif.Rows.Add(i + 1, Tabla(i)(1), Tabla(i)(0), Tabla(i)(2))

            Next

            'Desbloqueamos la livacion
            Dim clasifi As String = Nothing
            ' Reads a configuration string of entries separated by ";", each in the form
            ' text-number.
            clasifi = ICLSDevuelveDts.DevuelveValor("descrip", "tblconfiguraciontk", "where ident=72 and ctipodoc=102 and validar=99", "S").Trim

            If clasifi <> "" And clasifi <> "NULL" Then


                Dim textClase As String = clasifi

                Dim values As String() = textClase.Split(";")

                For i = 0 To values.Length - 1

                    Dim cadtmp As String = values(i)
                    ' The number after the first "-" selects the grid row by its column 0
                    ' sequence. For example, "Lote-2" gives 2.
                    Dim cant As Int32 = values(i).Substring(cadtmp.IndexOf("-") + 1)


                    For t = 0 To Me.dgvValorClasif.RowCount - 1

                        If cant = Me.dgvValorClasif.Item(0, t).Value Then
                            ' Writes the text before the last "-" into column 4 of the matching
                            ' row. For example, "Lote-2" puts "Lote" in row 2. Exit For stops at
                            ' the first matching row.
                            Me.dgvValorClasif.Item(4, t).Value = values(i).Substring(0, values(i).LastIndexOf("-"))
                            Exit For
                        End If

                    Next

                Next


            End If

        Catch ex As Exception
            ' Errors from the queries or from converting a configuration entry are shown as a
            ' message and leave the grid partly filled.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
End Namespace
