' Builds product variants of a model. The user picks a model by code and marks characteristics in
' DgvCaracteristicas; each DgvValores row then becomes one variant with one ticked value per
' characteristic. A model lookup (producto or TxtCodigo_LostFocus) first calls nuevo, then either
' desplegar rebuilds the columns and rows from saved links, or the characteristic group is enabled
' so btnCarac can build new columns. ColumHeader maps column positions to characteristics for
' every grid method, and iPosIni marks the first row that saving treats as new. dgvEncabezado
' holds one wide header above each characteristic's group of value columns and follows the
' horizontal scroll of DgvValores.
Imports System.Data.SqlClient
Namespace COMERCIAL
Public Class FrmIng17
    Dim iclsDevuelveDts As New CLSdevuelveDts
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenacontrol As New CLSLlenaControl
    ''' <summary>
    ''' Links gathered by one save. The list is cleared at the start of tsbGuardar_Click and handed
    ''' to agregarValor in a single call after the loop.
    ''' </summary>
    Private productoModelo As New List(Of ClsEnt_CaractValor)
    ''' <summary>
    ''' Index of the first DgvValores row that tsbGuardar_Click saves. It is 0 after a
    ''' characteristic build or Nuevo, and equals the row count after desplegar, so loaded rows are
    ''' not created again.
    ''' </summary>
    Private iPosIni As Integer
    ''' <summary>
    ''' One row per chosen characteristic. Column 0 holds the running total of value columns up to
    ''' and including that characteristic, and column 1 holds its id. For characteristics with 3 and
    ''' 2 values it holds (3,id1) and (5,id2), so value columns 1-3 and 4-5 belong to them. Length
    ''' counts all three columns, so with two rows Length is 6 and Length / 2 is 3.
    ''' </summary>
    Private ColumHeader(,) As Integer

    Private Sub FrmAltaProd_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted literal in the WHERE text
    ''' sent to DevuelveValor or DevuelveDTS. For example, O'Neil becomes O''Neil. Convert.ToString
    ''' turns Nothing into an empty string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns a variant name without its row-number suffix, the text from its last dash on.
    ''' </summary>
    Private Function SinSufijo(ByVal nombre As Object) As String
        ' Example: "Camisa -CH-Rojo-01" gives "Camisa -CH-Rojo". Text with no dash is returned
        ' whole.
        Dim texto As String = Convert.ToString(nombre)
        If texto.LastIndexOf("-") < 0 Then Return texto
        Return texto.Substring(0, texto.LastIndexOf("-"))
    End Function
#Region "Load"
    ''' <summary>
    ''' Clears the message area, sets up the form, and fills the characteristic grid. Freezing the
    ''' first column of both value grids keeps the variant name and the first header in view while
    ''' the value columns scroll.
    ''' </summary>
    Private Sub FrmAltaProd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", mensajeUsuario.sinMensaje)

        IClsConfiguraControl.InicializaForm(Me, "Catálogo de Características")

        Me.BackColor = SystemColors.Control
        ' The query adds a constant 0 as estatus, so every characteristic starts unselected until
        ' seleccion or a key sets it to 1.
        DgvCaracteristicas.DataSource = iclsDevuelveDts.DevuelveDTS("descrip,0 as estatus,idcaract", "tkscaracteristicas", "", 0).Tables(0)
        DgvValores.Columns(0).Frozen = True
        dgvEncabezado.Columns(0).Frozen = True
        iPosIni = Nothing

    End Sub

#End Region
    ''' <summary>
    ''' Rebuilds the variant layout from the characteristics whose Cestatus is 1, in the order their
    ''' rows appear in the grid. For each one it adds an image column per value to DgvValores and a
    ''' spanning header to dgvEncabezado. It then adds the hidden work columns and the Estatus
    ''' column, and finally asks insertaColumna for the first blank row.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarac.Click


        Try
            ' No rows exist yet, so the save must start at row 0.
            iPosIni = 0
            DgvValores.Rows.Clear()
            Dim indice As Integer = 1
            ' indice stays 1, so column 1 is removed again and again until only the name column is
            ' left. The same holds for the header grid below.
            While indice < DgvValores.ColumnCount
                DgvValores.Columns.RemoveAt(indice)
            End While
            indice = 1
            While indice < dgvEncabezado.ColumnCount
                dgvEncabezado.Columns.RemoveAt(indice)
            End While

            Dim rowVal As Integer = 0

            ' Counts the selected characteristics so ColumHeader gets one row for each.
            For i = 0 To DgvCaracteristicas.RowCount - 1
                If DgvCaracteristicas("Cestatus", i).Value = 1 Then
                    rowVal = rowVal + 1
                End If
            Next


            ReDim ColumHeader(rowVal - 1, 2)

            Dim j As Integer = 0
            Dim acumula As Integer = 0
            Dim bac As Color = Color.Wheat
            ' This loop leaves out the grid's last row, which the counting loop above includes.
            For i = 0 To DgvCaracteristicas.RowCount - 2
                Dim rtn As String = DgvCaracteristicas("Cestatus", i).Value


                If DgvCaracteristicas("Cestatus", i).Value = 1 Then

                    Dim cod As String = DgvCaracteristicas("Ccodigo", i).Value.ToString.Trim

                    ' The id is taken from the row and placed unquoted in the condition, so it
                    ' must be numeric. The join returns one row per value of this characteristic,
                    ' with the characteristic description, the short description and the long
                    ' description.
                    Dim TblValor As DataTable = iclsDevuelveDts.DevuelveDTS("prinovioC.descrip,prinovioV.descripcor,prinovioV.descriplar", "tkscaracteristicas as prinovioC INNER JOIN tksvalorcaracteristicas as prinovioV ON prinovioC.idcaract = prinovioV.idcaract", "WHERE prinovioC.idcaract=" & cod, 0).Tables(0)


                    Dim band As Integer = 0
                    acumula = acumula + TblValor.Rows.Count

                    ' Running total example: the first characteristic with 3 values stores 3, and
                    ' a second with 2 values stores 5. ponSelec uses these totals to find which
                    ' group a clicked column belongs to.
                    ColumHeader(j, 0) = acumula
                    ColumHeader(j, 1) = DgvCaracteristicas("Ccodigo", i).Value
                    For Each drow As DataRow In TblValor.Rows

                        Dim Col As New DataGridViewImageColumn
                        ' The band counter is appended so two values with the same short text
                        ' still get distinct column names. The header shows the short text.
                        Col.Name = drow(1).ToString.Trim & band
                        Col.ToolTipText = drow(1).ToString.Trim
                        Col.Width = 30
                        Col.HeaderText = drow(1).ToString.Trim
                        Col.HeaderCell.Style.BackColor = bac
                        Col.ReadOnly = True
                        DgvValores.Columns.Add(Col)
                        band = band + 1

                    Next
                    Dim Val As New DataGridViewTextBoxColumn
                    Val.Name = TblValor(0)(0).ToString.Trim & i
                    ' Each value column is 30 wide, so a header 30 times the value count spans
                    ' exactly the group beneath it.
                    Val.Width = 30 * band
                    Val.HeaderText = TblValor(0)(0).ToString.Trim
                    Val.HeaderCell.Style.BackColor = bac
                    dgvEncabezado.Columns.Add(Val)
                    j = j + 1

                    ' Alternating colours make neighbouring characteristic groups easy to tell
                    ' apart in both grids.
                    If bac = Color.Wheat Then
                        bac = Color.PapayaWhip
                    Else
                        bac = Color.Wheat
                    End If
                End If
            Next


            ' Adds hidden pairs of columns, from 0 through Length / 2. With two characteristics
            ' that is four columns per grid. From the left, the first ones hold each
            ' characteristic's chosen short value, and the column three from the end holds the
            ' encoded id text that ponSelec writes and the save reads.
            For i As Integer = 0 To ColumHeader.Length / 2

                Dim Col As New DataGridViewTextBoxColumn
                Col.Name = "descrip" & i + 20
                Col.Width = 5
                Col.HeaderText = "descrip" & i + 1
                Col.Visible = False
                DgvValores.Columns.Add(Col)

                Dim ColEnca As New DataGridViewTextBoxColumn
                ColEnca.Name = "descrip" & i + 21
                ColEnca.Width = 10
                ColEnca.HeaderText = "descrip" & i + 2
                ColEnca.Visible = False
                dgvEncabezado.Columns.Add(ColEnca)

            Next


            ' Estatus is always the last column. desplegar sets it to 1 on loaded rows, and
            ' ponSelec refuses to edit such rows.
            Dim colE As New DataGridViewTextBoxColumn
            colE.Name = "Estatus"
            colE.Width = 5
            colE.HeaderText = "Estatus"
            colE.Visible = False
            DgvValores.Columns.Add(colE)

            Dim Enca As New DataGridViewTextBoxColumn
            Enca.Name = "Estatus"
            Enca.Width = 5
            Enca.HeaderText = "Estatus"
            Enca.Visible = False

            dgvEncabezado.Columns.Add(Enca)


            insertaColumna()

            DgvValores.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only data cells count. Clicks on the header row have index -1 and are ignored.
    ''' </summary>
    Private Sub DgvValores_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvValores.CellContentClick
        If e.RowIndex >= 0 Then
            ponSelec(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Records the value chosen in a clicked column. It blocks loaded rows, finds the
    ''' characteristic group of the column, writes the value's short text to that characteristic's
    ''' hidden column, and clears the group so only the clicked cell stays ticked. It then rebuilds
    ''' the row's name and encoded id text from all hidden value columns.
    ''' </summary>
    Private Sub ponSelec(ByRef columna As Integer, ByRef renglon As Integer)
        Try
            Dim posIni As Integer
            Dim posFin As Integer
            Dim valor As String
            Dim encabezado As String
            Dim celdaRef As Integer
            posIni = Nothing
            posFin = Nothing
            valor = Nothing
            encabezado = Nothing

            Dim filaRef As Integer = 0


            ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", mensajeUsuario.sinMensaje)

            Dim estatus As String = DgvValores(DgvValores.ColumnCount - 1, DgvValores.CurrentRow.Index).Value

            ' Estatus 1 marks a row loaded from saved links by desplegar. Those variants are not
            ' edited here.
            If DgvValores(DgvValores.ColumnCount - 1, DgvValores.CurrentRow.Index).Value = 1 Then
                ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "No se puede hacer modificaciones al producto", mensajeUsuario.Informativo)
                Return
            End If

            ' Picks the first group whose running total reaches the column. With totals 3 and 5,
            ' column 4 gives posIni 4, posFin 5 and celdaRef 1.
            For i As Integer = 0 To (ColumHeader.Length / 2) - 1
                If columna <= ColumHeader(i, 0) Then
                    If i = 0 Then
                        posIni = 1
                    Else

                        posIni = ColumHeader(i - 1, 0) + 1

                    End If
                    posFin = ColumHeader(i, 0)
                    celdaRef = i
                    Exit For

                End If
            Next

            ' With two characteristics and V value columns there are V + 6 columns in all. This
            ' gives V + 1 + celdaRef, the hidden column that holds this characteristic's chosen
            ' value.
            Dim pos As Integer = (DgvValores.ColumnCount - (ColumHeader.Length / 2)) + celdaRef - 2

            DgvValores(pos, DgvValores.CurrentRow.Index).Value = DgvValores.Columns(columna).HeaderText

            ' Resets every cell of the group to the blank image. The clicked cell is ticked at the
            ' end, so at most one value per characteristic is shown as chosen.
            desactivaCelda(posIni, posFin)

            Dim name As String = Nothing
            Dim corto As String = Nothing

            Dim fila As Integer = DgvValores.CurrentRow.Index
            Dim filaSiguiente As String = Nothing
            ' Zero-pads the row number to two digits: row 0 gives "01" and row 9 gives "10".
            If fila < 9 Then
                filaSiguiente = "0" & fila + 1
            Else
                filaSiguiente = fila + 1
            End If


            Dim inicio As Integer = 0
            Dim fin As Integer = DgvValores.ColumnCount - ((ColumHeader.Length / 2) + 2)
            Dim inicioWhile As Integer = DgvValores.ColumnCount - ((ColumHeader.Length / 2) + 2)
            ' Walks the hidden value columns, one per characteristic. name becomes "-CH-Rojo", and
            ' corto becomes "id1-idvalor1,id2-idvalor2,", with each value id looked up from the
            ' characteristic id and short text. inicio advances only on filled cells, so the
            ' ColumHeader row used is the count of values already found.
            For i = inicioWhile To DgvValores.ColumnCount - 4
                If DgvValores(i, DgvValores.CurrentRow.Index).Value <> "" Then
                    name = name & "-" & DgvValores(i, DgvValores.CurrentRow.Index).Value
                    filaRef = ColumHeader(inicio, 1)
                    corto = corto & filaRef & "-" & iclsDevuelveDts.DevuelveValor("Idvalor", "tksvalorcaracteristicas", "WHERE Idcaract=" & filaRef & " AND Descripcor='" & TextoSql(DgvValores(i, DgvValores.CurrentRow.Index).Value) & "'", "S") & ","
                    inicio = inicio + 1
                End If
            Next

            ' Example: model description "Camisa", values CH and Rojo, first row give "Camisa
            ' -CH-Rojo-01".
            valor = txtDescrip.Text & " " & name & "-" & filaSiguiente
            encabezado = corto


            DgvValores(columna, renglon).Value = New Bitmap(My.Resources.tick)
            DgvValores(0, renglon).Value = valor
            ' The encoded text goes to the column three from the end. tsbGuardar_Click saves it as
            ' the link's characteristic values and also uses it to decide whether a row has any
            ' selection.
            DgvValores(DgvValores.ColumnCount - 3, renglon).Value = encabezado
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the blank image on the current row from inicio to fin inclusive.
    ''' </summary>
    Private Sub desactivaCelda(ByRef inicio As Integer, ByRef fin As Integer)
        For i = inicio To fin
            DgvValores(i, DgvValores.CurrentRow.Index).Value = New Bitmap(My.Resources.nada)
        Next
    End Sub

    Private Sub DgvValores_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvValores.CellFormatting

    End Sub

    Private Sub dgvEncabezado_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvEncabezado.CellPainting

    End Sub

    ''' <summary>
    ''' Enter (13) selects the current cell as a click would, Insert (45) adds a variant row, and
    ''' Delete (46) removes the current one.
    ''' </summary>
    Private Sub DgvValores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvValores.KeyDown
        Select Case e.KeyCode
            Case 13
                ponSelec(DgvValores.CurrentCell.ColumnIndex, DgvValores.CurrentCell.RowIndex)

            Case 45
                insertaColumna()
            Case 46
                eliminarRegistro()
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the current variant row after confirmation. If the row's name matches a saved
    ''' product, that product is deleted through SDK_ADMW and its link record is removed. A row
    ''' never saved is only dropped from the grid, and the remaining names are renumbered.
    ''' </summary>
    Private Sub eliminarRegistro()
        Try
            If MsgBox("Desea eliminar el registro seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The product is found by its name in column 0. DevuelveValor results are compared
                ' with the text "NULL" throughout this form to mean that no row was found.
                Dim Codigop As String = iclsDevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Cnombrep01='" & TextoSql(DgvValores(0, DgvValores.CurrentRow.Index).Value) & "'", "S").Trim()
                Dim idProducto As String = iclsDevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Cnombrep01='" & TextoSql(DgvValores(0, DgvValores.CurrentRow.Index).Value) & "'", "S").Trim()
                ' Any row in mgw10010 for this product id blocks the delete, and the message says
                ' related movements exist.
                If iclsDevuelveDts.DevuelveValor("Cidprodu01", "mgw10010", "WHERE Cidprodu01=" & idProducto, "S").Trim <> "NULL" Then
                    MsgBox("existen movimientos relacionados con el producto", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                If Codigop <> "NULL" Then


                    ' fBuscaProducto must return 0 for the product to be located before
                    ' fBorraProducto runs. A positive code from the delete is shown through
                    ' MensajeError, and the grid row is kept.
                    If SDK_ADMW.fBuscaProducto(Codigop) = 0 Then

                        Dim Rc As Integer = SDK_ADMW.fBorraProducto()

                        If Rc > 0 Then
                            Call MensajeError(Rc)
                        Else

                            Dim BCaract_Valor As New ClsEnt_CaractValor

                            Dim valorCarac As String = DgvValores(0, DgvValores.CurrentRow.Index).Value

                            ' The link is identified by the model id, looked up from the code in
                            ' TxtCodigo, and by the variant's product id found above.
                            BCaract_Valor.cidmodel01_caractvalor = iclsDevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text) & "'", "S").Trim()
                            BCaract_Valor.cidprodu_caractvalor = CInt(idProducto)

                            Dim iclsCDatCaractValor As New ClsCDatCaractValor
                            iclsCDatCaractValor.eliminaRegistro(BCaract_Valor)
                            DgvValores.Rows.RemoveAt(DgvValores.CurrentRow.Index)

                        End If

                    End If
                Else
                    DgvValores.Rows.RemoveAt(DgvValores.CurrentRow.Index)


                    ' Renumbers every row but the last to its position. For example, after
                    ' deleting the second of three rows, the old "-03" name becomes "-02".
                    For i = 0 To DgvValores.RowCount - 2
                        ' Keeps the name up to and including its last dash before the new
                        ' number is appended.
                        Dim valor As String = Mid(DgvValores(0, i).Value, 1, DgvValores(0, i).Value.ToString.LastIndexOf("-") + 1)

                        If i + 1 < 10 Then
                            valor = valor & "0" & i + 1
                        Else
                            valor = valor & i + 1
                        End If
                        DgvValores(0, i).Value = valor

                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvValores_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DgvValores.Scroll
        Try

            ' Keeps the header grid's horizontal position equal to the value grid's, so each
            ' spanning header stays above its columns.
            dgvEncabezado.HorizontalScrollingOffset = DgvValores.HorizontalScrollingOffset

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub DgvCaracteristicas_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvCaracteristicas.CellContentClick
        seleccion()

    End Sub
    ''' <summary>
    ''' Toggles the current characteristic between selected and unselected. Cestatus holds the state
    ''' that btnCarac reads, and Cselect shows the matching tick or blank image.
    ''' </summary>
    Private Sub seleccion()
        If DgvCaracteristicas("Cestatus", DgvCaracteristicas.CurrentRow.Index).Value = 1 Then

            DgvCaracteristicas("Cselect", DgvCaracteristicas.CurrentRow.Index).Value = New Bitmap(My.Resources.nada)
            DgvCaracteristicas("Cestatus", DgvCaracteristicas.CurrentRow.Index).Value = 0

        Else
            DgvCaracteristicas("Cselect", DgvCaracteristicas.CurrentRow.Index).Value = New Bitmap(My.Resources.tick)
            DgvCaracteristicas("Cestatus", DgvCaracteristicas.CurrentRow.Index).Value = 1

        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnModelo.Click
        producto()
    End Sub
    ''' <summary>
    ''' Opens the model search and loads the chosen model. The search columns and table are set on
    ''' the shared OdbConnection fields, BuscaF3 runs, and the chosen code, description and id are
    ''' read back from FrmGen002_Busquedas. An empty code after the search leaves the grids
    ''' untouched.
    ''' </summary>
    Private Sub producto()


        Try
            OdbConnection.GCampo1 = "Ccodigop01"
            OdbConnection.GCampo2 = "Cnombrep01"
            OdbConnection.GCampo3 = "Cidprodu01"
            OdbConnection.Gtabla = "mgw10005"
            OdbConnection.GCondicion = "WHERE "
            IClsConfiguraControl.BuscaF3(Me.TxtCodigo, 0, 0, Nothing)

            TxtCodigo.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtDescrip.Text = FrmGen002_Busquedas.GDescripcion.Trim

            If TxtCodigo.Text <> "" Then
                nuevo()

                ' A model with rows in prinovioCaract_valor shows its saved variants and keeps
                ' characteristic selection locked. Otherwise selection opens for a new layout.
                If iclsDevuelveDts.DevuelveValor("Cidmodel01", "prinovioCaract_valor", "WHERE Cidmodel01=" & FrmGen002_Busquedas.Gidentificador, "S").Trim <> "NULL" Then


                    desplegar(FrmGen002_Busquedas.GCodigo.Trim)

                    ' Assigning 0 or 1 to Enabled converts to False or True.
                    grbCaracteristicas.Enabled = 0

                Else
                    grbCaracteristicas.Enabled = 1
                    DgvCaracteristicas.Focus()


                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds both grids from the saved links of the model whose code is given, one row per
    ''' linked variant, ordered by variant id. Each saved text is split into entries of the form
    ''' characteristicId-valueId. The first row's entries define the columns and tick the matching
    ''' characteristics. Each row then gets ticks in the columns whose header matches a saved
    ''' value's short text.
    ''' </summary>
    Private Sub desplegar(ByRef codigo As String)
        Try
            Dim NumCol As Integer = 0
            Dim tabla As DataTable = iclsDevuelveDts.DevuelveDTS("Valorcarac,prinovioCaract_valor.cidprodu01", "prinovioCaract_valor INNER JOIN Mgw10005 ON prinovioCaract_valor.cidmodel01 = mgw10005.cidprodu01", "WHERE Ccodigop01='" & TextoSql(codigo) & "' order by prinovioCaract_valor.cidprodu01", 0).Tables(0)
            DgvValores.Rows.Clear()
            For j = 0 To tabla.Rows.Count - 1

                Dim arr As String = tabla(j)(0).ToString.Trim

                Dim arr1() As String = arr.Split(vbCrLf)
                ' NumCol is one less than the number of pieces, and the column loop below runs
                ' over the first NumCol pieces only.
                NumCol = arr1.Length - 1


                ' Sized from the first variant only. Every later row is assumed to use the same
                ' characteristics.
                If j = 0 Then ReDim ColumHeader(NumCol + 1, 2)

                If j = 0 Then
                    Dim indice As Integer = 1
                    While indice < DgvValores.ColumnCount
                        DgvValores.Columns.RemoveAt(indice)
                    End While
                    indice = 1
                    While indice < dgvEncabezado.ColumnCount
                        dgvEncabezado.Columns.RemoveAt(indice)
                    End While

                    Dim j1 As Integer = 0
                    Dim acumula As Integer = 0
                    Dim bac As Color = Color.Wheat
                    For i = 0 To NumCol - 1
                        Dim car As String = arr1(i)
                        ' The text before the last dash is the characteristic id. For "12-40" that
                        ' gives "12".
                        car = Mid(car, 1, car.LastIndexOf("-"))

                        Dim TblValor As DataTable = iclsDevuelveDts.DevuelveDTS("prinovioC.descrip,prinovioV.descripcor,prinovioV.descriplar", "tkscaracteristicas as prinovioC INNER JOIN tksvalorcaracteristicas as prinovioV ON prinovioC.idcaract = prinovioV.idcaract", "WHERE prinovioC.idcaract=" & car, 0).Tables(0)


                        Dim band As Integer = 0
                        acumula = acumula + TblValor.Rows.Count

                        ColumHeader(j1, 0) = acumula
                        ColumHeader(j1, 1) = CInt(car.Trim())
                        For Each drow As DataRow In TblValor.Rows

                            Dim Col As New DataGridViewImageColumn
                            Col.Name = drow(2).ToString.Trim & band
                            Col.ToolTipText = drow(1).ToString.Trim
                            Col.Width = 20
                            Col.HeaderText = drow(1).ToString.Trim
                            Col.HeaderCell.Style.BackColor = bac

                            Dim descripcion As String = drow(0).ToString.Trim

                            DgvValores.Columns.Add(Col)
                            band = band + 1

                        Next

                        Dim Val As New DataGridViewTextBoxColumn
                        Val.Name = TblValor(0)(0).ToString.Trim & i
                        Val.Width = 30 * band
                        Val.HeaderText = TblValor(0)(0).ToString.Trim
                        Val.HeaderCell.Style.BackColor = bac
                        Dim caracteristica As String = TblValor(0)(0).ToString.Trim

                        ' Marks the characteristic with a tick image only; Cestatus is not changed
                        ' here.
                        For i1 = 0 To DgvCaracteristicas.RowCount - 1

                            If DgvCaracteristicas("Ccaract", i1).Value.ToString.Trim = caracteristica.Trim Then
                                DgvCaracteristicas("Cselect", i1).Value = New Bitmap(My.Resources.tick)
                                Exit For
                            End If
                        Next


                        If bac = Color.Wheat Then
                            bac = Color.PapayaWhip
                        Else
                            bac = Color.Wheat
                        End If
                        dgvEncabezado.Columns.Add(Val)
                        j1 = j1 + 1

                    Next


                    For i As Integer = 0 To ColumHeader.Length / 2

                        Dim Col As New DataGridViewTextBoxColumn
                        Col.Name = "descrip" & i + 1
                        Col.Width = 5
                        Col.HeaderText = "descrip" & i + 1
                        Col.Visible = False
                        DgvValores.Columns.Add(Col)

                        Dim col1 As New DataGridViewTextBoxColumn
                        col1.Name = "descrip" & i + 1
                        col1.Width = 20
                        col1.HeaderText = "descrip" & i + 2
                        col1.Visible = False
                        dgvEncabezado.Columns.Add(col1)

                    Next


                    Dim colE As New DataGridViewTextBoxColumn
                    colE.Name = "Estatus"
                    colE.Width = 5
                    colE.HeaderText = "Estatus"
                    colE.Visible = False
                    DgvValores.Columns.Add(colE)

                    Dim Enca As New DataGridViewTextBoxColumn
                    Enca.Name = "Estatus"
                    Enca.Width = 7
                    Enca.HeaderText = "Estatus"
                    Enca.Visible = False
                    dgvEncabezado.Columns.Add(Enca)

                End If
                DgvValores.Rows.Add()
                ' The row name is the variant's own product name, fetched by its product id.
                DgvValores(0, j).Value = iclsDevuelveDts.DevuelveValor("Cnombrep01", "Mgw10005", "WHERE Cidprodu01=" & tabla(j)(1), "S").Trim
                Dim car2 As String = tabla(j)(0).ToString.Trim

                Dim datos As String = car2
                Dim arr2() As String = datos.Split(vbCrLf)

                ' Blanks the value columns before the saved values are ticked.
                For i = 1 To DgvValores.ColumnCount - (NumCol + 6)

                    DgvValores(i, j).Value = New Bitmap(My.Resources.nada)
                Next

                Dim inicio As Integer = 1
                Dim inicioWhile As Integer = DgvValores.ColumnCount - (NumCol + 4)
                For i = 0 To arr2.Length - 1
                    ' The text after the last dash is the value id. For "12-40", car2 becomes "40"
                    ' and idCaracteristica "12".
                    car2 = Mid(arr2(i), arr2(i).LastIndexOf("-") + 2)
                    Dim idCaracteristica As String = Mid(arr2(i), 1, arr2(i).LastIndexOf("-"))
                    ' Ticks the first column whose header equals the value's short text, copies
                    ' that text into the next hidden value column, and stores the full saved text
                    ' in the column five from the end.
                    For k = 1 To DgvValores.ColumnCount - 3
                        Dim valor As String = DgvValores.Columns(k).HeaderText

                        Dim valor2 As String = iclsDevuelveDts.DevuelveValor("Descripcor", "tksvalorcaracteristicas", "WHERE idcaract=" & idCaracteristica & "AND idvalor=" & car2, "S").Trim
                        If valor = valor2 Then
                            DgvValores(k, j).Value = New Bitmap(My.Resources.tick)
                            DgvValores(inicioWhile + inicio, j).Value = valor
                            DgvValores(DgvValores.ColumnCount - 5, j).Value = datos
                            inicio = inicio + 1
                            Exit For
                        End If
                    Next
                    ' Marks the row as loaded, so ponSelec will not let it be changed.
                    DgvValores(DgvValores.ColumnCount - 1, j).Value = "1"
                Next
            Next
            ' Rows loaded here are skipped by the next save.
            iPosIni = DgvValores.RowCount

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        insertar()
    End Sub
    ''' <summary>
    ''' Adds a variant row only when a model code is entered and the value columns have been built.
    ''' Otherwise an explanatory message is shown.
    ''' </summary>
    Private Sub insertar()
        If TxtCodigo.Text <> "" Then
            If DgvValores.ColumnCount > 1 Then
                insertaColumna()
            Else

                ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "No ha seleccionado caracteristicas", mensajeUsuario.Alerta)
            End If
        Else

            ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "No hay modelo seleccionado", mensajeUsuario.Informativo)
        End If

        PictureBox2.Focus()
    End Sub
    ''' <summary>
    ''' Adds a blank variant row, but only if the last existing row is complete. Its name must
    ''' differ from every earlier row once the number suffix is removed, and every characteristic
    ''' must have a chosen value. With no rows, the checks are skipped and the first row is added at
    ''' once.
    ''' </summary>
    Private Sub insertaColumna()
        Try
            If DgvValores.RowCount > 0 Then

                ' Compares the last row's name, without its row-number suffix, with every earlier
                ' row. A match stops the add.
                Dim RegMod As String = SinSufijo(DgvValores(0, DgvValores.RowCount - 1).Value)


                For i = 0 To DgvValores.RowCount - 2

                    If RegMod = SinSufijo(DgvValores(0, i).Value) Then
                        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "Ya existe código de producto... intenta otra combinación", mensajeUsuario.Alerta)
                        Return
                    End If

                Next
                Dim ink As Integer = 1
                Dim inicioCar As Integer = DgvValores.ColumnCount - ((ColumHeader.Length / 2) + 2)
                ' Reads each characteristic's hidden value cell in the last row. ink starts at 1
                ' because column 0 of the header grid sits above the name column, so ink names the
                ' characteristic that is missing a value.
                For i As Integer = inicioCar To inicioCar + ColumHeader.GetLength(0) - 1
                    Dim valor As String = DgvValores(i, DgvValores.RowCount - 1).Value
                    If DgvValores(i, DgvValores.RowCount - 1).Value = "" Then
                        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "Falta seleccionar un valor de la caracteristica " & dgvEncabezado.Columns(ink).HeaderText, mensajeUsuario.Omision)
                        Return
                    End If
                    ink = ink + 1
                Next
            End If
            DgvValores.Rows.Add()
            ' The new row starts with the model description alone. ponSelec adds the values and
            ' number once a cell is clicked.
            DgvValores(0, DgvValores.RowCount - 1).Value = txtDescrip.Text
            ' Blanks only the value columns. With two characteristics and V value columns this
            ' runs from 1 to V.
            For i As Integer = 1 To DgvValores.Columns.Count - 2 - (ColumHeader.Length / 2) - 1
                DgvValores(i, DgvValores.RowCount - 1).Value = New Bitmap(My.Resources.nada)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the current characteristic one row up, if it is not already first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DgvCaracteristicas.CurrentRow.Index > 0 Then
                despliega(DgvCaracteristicas.CurrentRow.Index, DgvCaracteristicas.CurrentRow.Index - 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current characteristic one row down, if it is not already last.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DgvCaracteristicas.CurrentRow.Index < DgvCaracteristicas.RowCount - 1 Then
                despliega(DgvCaracteristicas.CurrentRow.Index, DgvCaracteristicas.CurrentRow.Index + 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Swaps the name, status and id of two characteristic rows. It redraws each row's tick from
    ''' the swapped status and moves the current cell so the moved row stays selected. Row order
    ''' matters because btnCarac builds the column groups from top to bottom.
    ''' </summary>
    Sub despliega(ByRef actual As Integer, ByRef anterior As Integer)
        Dim caracterist As String = DgvCaracteristicas("Ccaract", actual).Value
        Dim estatus As Byte = DgvCaracteristicas("Cestatus", actual).Value
        Dim codigo As String = DgvCaracteristicas("Ccodigo", actual).Value


        DgvCaracteristicas("Ccaract", actual).Value = DgvCaracteristicas("Ccaract", anterior).Value
        DgvCaracteristicas("Cestatus", actual).Value = DgvCaracteristicas("Cestatus", anterior).Value
        DgvCaracteristicas("Ccodigo", actual).Value = DgvCaracteristicas("Ccodigo", anterior).Value

        If DgvCaracteristicas("Cestatus", anterior).Value = 1 Then
            DgvCaracteristicas("Cselect", actual).Value = New Bitmap(My.Resources.tick)
        Else
            DgvCaracteristicas("Cselect", actual).Value = New Bitmap(My.Resources.nada)
        End If


        DgvCaracteristicas("Ccaract", anterior).Value = caracterist
        DgvCaracteristicas("Cestatus", anterior).Value = estatus
        DgvCaracteristicas("Ccodigo", anterior).Value = codigo
        If estatus = 1 Then
            DgvCaracteristicas("Cselect", anterior).Value = New Bitmap(My.Resources.tick)
        Else
            DgvCaracteristicas("Cselect", anterior).Value = New Bitmap(My.Resources.nada)
        End If
        DgvCaracteristicas.CurrentCell = DgvCaracteristicas(0, anterior)
    End Sub

    ''' <summary>
    ''' Saves the new variant rows. The last row is checked for a duplicate name and for missing
    ''' values, as in insertaColumna. Each row from iPosIni on that has encoded id text is created
    ''' as a product coded with the model code plus its row number. The links for the products
    ''' created are then stored in a single call.
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        If DgvValores.RowCount > 0 Then
            ' Same duplicate check as insertaColumna, on the names without their row-number suffix.
            Dim RegMod As String = SinSufijo(DgvValores(0, DgvValores.RowCount - 1).Value)

            For i = 0 To DgvValores.RowCount - 2
                If RegMod = SinSufijo(DgvValores(0, i).Value) Then
                    ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "Ya existe código de producto... intenta otra combinación", mensajeUsuario.Error)
                    Return
                End If

            Next

            Dim ink As Integer = 1
            ' Same hidden-column check as in insertaColumna. A missing value stops the whole save
            ' before any product is created.
            Dim inicioCar As Integer = DgvValores.ColumnCount - ((ColumHeader.Length / 2) + 2)
            For i As Integer = inicioCar To inicioCar + ColumHeader.GetLength(0) - 1
                Dim valor As String = DgvValores(i, DgvValores.RowCount - 1).Value
                If DgvValores(i, DgvValores.RowCount - 1).Value = "" Then
                    ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "Falta seleccionar un valor de la caracteristica " & dgvEncabezado.Columns(ink).HeaderText, mensajeUsuario.Omision)
                    Return
                End If
                ink = ink + 1
            Next


            Dim hayError As Boolean = False
            productoModelo.Clear()
            For i = iPosIni To DgvValores.RowCount - 1

                Dim separador As String = Nothing

                ' Rows with no value chosen have empty encoded text and are skipped.
                If DgvValores(DgvValores.ColumnCount - 3, i).Value <> "" Then

                    ' Builds the variant code suffix from the row position. Row 0 gives "-01" and
                    ' row 11 gives "-12", so model code M001 becomes M001-01.
                    If i + 1 < 10 Then
                        separador = "-0" & i + 1
                    Else
                        separador = "-" & i + 1
                    End If
                    Dim unidad As String = iclsDevuelveDts.DevuelveValor("Cidunida01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text.Trim) & "'", "S")

                    ' 0 means saved. On any other code the error is shown and no link record is
                    ' made. Tax is passed as "0" and the unit is copied from the model.
                    Dim ret As Integer = AltaProd(TxtCodigo.Text & separador, DgvValores(0, i).Value, "" & 0, unidad)
                    If ret = 0 Then
                        Dim icls As New ClsEnt_CaractValor
                        ' The model id and the new variant's id are both looked up by code, so the
                        ' variant must already have been saved under that code by AltaProd.
                        icls.cidmodel01_caractvalor = iclsDevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text) & "'", "S")
                        icls.cidprodu_caractvalor = iclsDevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text & separador) & "'", "S")
                        icls.valorcarac_caractvalor = DgvValores(DgvValores.ColumnCount - 3, i).Value
                        productoModelo.Add(icls)
                    Else
                        Call MensajeError(ret)
                        hayError = True

                    End If

                End If
            Next

            Dim iclsCDatCaractValor As New ClsCDatCaractValor
            ' All collected links are written in one call after the loop. The success message
            ' shows only when every product was created.
            iclsCDatCaractValor.agregarValor(productoModelo)
            If Not hayError Then
                ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "Operación satisfactoria", mensajeUsuario.correcto)
            End If
        Else

            ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "No existe ningún elemento para guardar", mensajeUsuario.Alerta)
        End If
    End Sub

    ''' <summary>
    ''' Creates one product through SDK_ADMW. It opens a new record, sets each field by name, and
    ''' saves it. Only the code from fGuardaProducto is returned, because each earlier Rc is
    ''' replaced by the next call. The registration date is written as month/day/year from the
    ''' current time.
    ''' </summary>
    Private Function AltaProd(ByRef codigoP As String, ByRef descrip As String, ByRef iva As String, ByRef idUnidad As String) As Integer

        Dim fecha As Date = Now
        Dim Rc As Integer = SDK_ADMW.fInsertaProducto()

        Rc = SDK_ADMW.fSetDatoProducto("CCODIGOP01", codigoP)
        Rc = SDK_ADMW.fSetDatoProducto("CNOMBREP01", descrip)
        Rc = SDK_ADMW.fSetDatoProducto("CFECHAAL01", fecha.ToString("MM/dd/yyyy"))
        Rc = SDK_ADMW.fSetDatoProducto("CTIPOPRO01", "1")
        Rc = SDK_ADMW.fSetDatoProducto("CMETODOC01", "7")
        Rc = SDK_ADMW.fSetDatoProducto("CSTATUSP01", "1")
        Rc = SDK_ADMW.fSetDatoProducto("CIMPUESTO1", iva)
        Rc = SDK_ADMW.fSetDatoProducto("Cidunida01", idUnidad)

        Rc = SDK_ADMW.fGuardaProducto()
        AltaProd = Rc
    End Function

    Private Sub TxtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.GotFocus
        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", mensajeUsuario.siguiente)
    End Sub

    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
        ' Enter moves focus on with a Tab, which raises LostFocus and so runs the code check and
        ' model load.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TxtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyUp
        ' Key code 114 is F3, which opens the same model search as the button.
        If e.KeyCode = 114 Then
            BtnModelo.Focus()
            producto()
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed model code when leaving the field. An unknown code shows an error. A known
    ''' code fills the description, clears the grids, and then either loads the saved variants or
    ''' enables characteristic selection.
    ''' </summary>
    Private Sub TxtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus
        Try
            If TxtCodigo.Text <> "" Then
                Dim desc As String = iclsDevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text) & "'", "S").Trim()
                If desc = "NULL" Then
                    ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "el código de producto no existe... intenta de nuevo", mensajeUsuario.Error)
                    PictureBox2.Focus()

                Else

                    txtDescrip.Text = iclsDevuelveDts.DevuelveValor("Cnombrep01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text) & "'", "S").Trim()
                    Dim idProducto As String = iclsDevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & TextoSql(TxtCodigo.Text) & "'", "S").Trim()

                    nuevo()

                    If iclsDevuelveDts.DevuelveValor("Cidmodel01", "prinovioCaract_valor", "WHERE Cidmodel01=" & idProducto, "S").Trim <> "NULL" Then
                        desplegar(TxtCodigo.Text.Trim)
                        grbCaracteristicas.Enabled = 0

                    Else
                        grbCaracteristicas.Enabled = 1
                        DgvCaracteristicas.Focus()

                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the model fields and grids for a new model. Resetting iPosIni lets the next save
    ''' start from row 0.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        TxtCodigo.Text = ""
        txtDescrip.Text = ""
        iPosIni = 0

        nuevo()
        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", mensajeUsuario.sinMensaje)
    End Sub

    ''' <summary>
    ''' Disables characteristic selection, removes all rows and every column but the first from both
    ''' grids, and blanks each Cselect image. Cestatus values are left as they were, so btnCarac
    ''' still sees earlier selections until they are toggled.
    ''' </summary>
    Private Sub nuevo()

        grbCaracteristicas.Enabled = 0
        DgvValores.Rows.Clear()

        Dim indice As Integer = 1
        While indice < DgvValores.ColumnCount
            DgvValores.Columns.RemoveAt(indice)
        End While

        indice = 1
        While indice < dgvEncabezado.ColumnCount
            dgvEncabezado.Columns.RemoveAt(indice)
        End While

        For i = 0 To DgvCaracteristicas.RowCount - 1
            DgvCaracteristicas("Cselect", i).Value = New Bitmap(My.Resources.nada)
        Next

    End Sub

    Private Sub DgvCaracteristicas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvCaracteristicas.KeyDown
        ' Delete unselects the current characteristic, clearing both its image and its status.
        If e.KeyCode = Keys.Delete Then


            DgvCaracteristicas("Cselect", DgvCaracteristicas.CurrentRow.Index).Value = New Bitmap(My.Resources.nada)
            DgvCaracteristicas("Cestatus", DgvCaracteristicas.CurrentRow.Index).Value = 0
        End If
    End Sub

    Private Sub DgvCaracteristicas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvCaracteristicas.KeyPress
        ' Marks the row above the current one, because the grid's Enter handling has already moved
        ' the current cell down a row by the time KeyPress runs.
        If e.KeyChar = Chr(13) Then
            DgvCaracteristicas("Cselect", DgvCaracteristicas.CurrentRow.Index - 1).Value = New Bitmap(My.Resources.tick)
            DgvCaracteristicas("Cestatus", DgvCaracteristicas.CurrentRow.Index - 1).Value = 1
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub


End Class
End Namespace
