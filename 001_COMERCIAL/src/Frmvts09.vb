' Lets the user spread a product's quantity over its characteristic values, with one grid column
' per value, and hands the result back through shared state. On load it reads the characteristic
' ids for the product code in OdbConnection.GCampo1. It builds one value column per characteristic
' value in DgvValores and name headers above them in dgvEncabezado. It then fills rows from
' OdbConnection.lstCaracteristicas or, when sTipo is "ALMACEN", from the units still open for
' movement iIdMov. Each query branches on OdbConnection.sTipoSistema between the mgw tables and
' the adm-prefixed tables. Amounts are filtered key by key in Valid and reformatted on
' CellEndEdit; accepting rewrites lstCaracteristicas and stores the grand total in
' FrmGen002_Busquedas.GCodigo.
Imports System.Data.SqlClient
Namespace COMERCIAL
Public Class Frmvts09
    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim iClsFuncionesTK As New ClsFuncionesTK
    Public columna As Integer
    Public maxA As Integer
    Public maxB As Integer
    Public maxC As Integer
    Public renglonGrid As Integer
    Public banderaG As Byte

    Private ColCantidad As New DataGridViewTextBoxColumn
    Public textGrid As String = Nothing
    Const anchoCol As Integer = 50
    ''' <summary>
    ''' Read by ponSelec as rows of two integers; the first entry of each row is compared against a
    ''' grid column index.
    ''' </summary>
    Private ColumHeader(,) As Integer
    ''' <summary>
    ''' One "start,end" column range per characteristic slot, filled in Load and parsed in
    ''' DgvValores_CellEndEdit.
    ''' </summary>
    Private iPosCar() As String = New String(2) {}
    Private caracteristicas As New List(Of ClsCaracteristicas)
    Public Property DRenglonGrid() As Integer
        Get
            Return renglonGrid
        End Get
        Set(ByVal value As Integer)
            renglonGrid = value
        End Set
    End Property

    Public Property DBanderaG() As Byte
        Get
            Return banderaG
        End Get
        Set(ByVal value As Byte)
            banderaG = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the list object itself, so callers can change its contents.
    ''' </summary>
    Public ReadOnly Property _caracteristicas() As List(Of ClsCaracteristicas)
        Get
            Return caracteristicas
        End Get
    End Property
    ''' <summary>
    ''' The cancel path leaves GCodigo at 0 and leaves lstCaracteristicas untouched, unlike
    ''' ToolStripButton5_Click, which stores the summed amounts.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        FrmGen002_Busquedas.GCodigo = 0
        cerrar()
    End Sub
    Private Sub cerrar()
        Me.Close()
    End Sub


    Private Sub Frmvts09_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim sCaracteristicas As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Both branches return the product's three parent-characteristic ids joined as
                ' "id,id,id". Single quotes in the product code are doubled so they stay inside
                ' the SQL literal.
                sCaracteristicas = IClsDevuelveDts.DevuelveValor("ALLTRIM (str(CIDPADRE01))+','+ alltrim(str(CIDPADRE02))+','+ Alltrim(str(CIDPADRE03)) caracteristicas", "mgw10005", "WHERE CCODIGOP01 ='" & Replace(OdbConnection.GCampo1, "'", "''") & "'", "S").Trim()
            Else
                sCaracteristicas = IClsDevuelveDts.DevuelveValor("LTRIM (rtrim( str(CIDPADRECARACTERISTICA1)))+','+ ltrim(rtrim(str(CIDPADRECARACTERISTICA2)))+','+ ltrim(rtrim(str(CIDPADRECARACTERISTICA3))) caracteristicas", "admProductos", "WHERE CCODIGOPRODUCTO='" & Replace(OdbConnection.GCampo1, "'", "''") & "'", "S").Trim()
            End If

            Dim sPosCar() As String = sCaracteristicas.Split(",")
            ' Each slot starts as the range "0,0", so CellEndEdit can parse all three even when a
            ' characteristic is absent.
            iPosCar(0) = "0,0"
            iPosCar(1) = "0,0"
            iPosCar(2) = "0,0"
            DgvValores.Rows.Clear()
            Dim iCol As Integer = 1
            ' Removing at index 1 shifts the next column into that index, so this loop drops every
            ' column but column 0 (the product code) without advancing iCol.
            While iCol < DgvValores.ColumnCount
                DgvValores.Columns.RemoveAt(iCol)
            End While
            iCol = 1
            While iCol < dgvEncabezado.ColumnCount
                dgvEncabezado.Columns.RemoveAt(iCol)
            End While

            Dim columna As Integer = 1
            Dim ini As Integer = 1
            Dim indice As Integer = 0

            ' Each part is compared numerically, so zero ids are skipped. indice still advances
            ' for them, which keeps iPosCar(0..2) aligned with the first, second and third slot.
            For Each caracteristica As String In sPosCar
                If caracteristica <> 0 Then

                    Dim dtCaracteristica As DataTable
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtCaracteristica = IClsDevuelveDts.DevuelveDTS("CNEMOCAR01,CVALORCA01", "mgw10022", "where CIDPADRE01=" & caracteristica, 0).Tables(0)
                    Else
                        dtCaracteristica = IClsDevuelveDts.DevuelveDTS("CNEMOCARACTERISTICA,CVALORCARACTERISTICA", "admCaracteristicasValores", "where CIDPADRECARACTERISTICA=" & caracteristica, 0).Tables(0)
                    End If

                    Dim subIndice As Integer = 0
                    columna = ini + 1
                    For Each row As DataRow In dtCaracteristica.Rows

                        Dim dgvcoly1 As New DataGridViewTextBoxColumn()
                        ' The value text plus a running suffix keeps column names distinct. The
                        ' header carries the mnemonic, and the later code matches saved pairs by
                        ' that header text.
                        dgvcoly1.Name = row(1).ToString().Trim() & subIndice
                        dgvcoly1.ToolTipText = row(1).ToString().Trim()
                        dgvcoly1.Width = 70
                        dgvcoly1.HeaderText = row(0).ToString().Trim()
                        dgvcoly1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DgvValores.Columns.Add(dgvcoly1)
                        subIndice += 1
                    Next

                    ' ini is the running count of value columns. Example: three values for the
                    ' first characteristic give columna 2 and ini 4, stored as "2,4"; two values
                    ' for the next give "5,6".
                    ini += subIndice
                    Dim dgvcoly As New DataGridViewTextBoxColumn
                    Dim NCarct As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        NCarct = IClsDevuelveDts.DevuelveValor("CNOMBREC01", "mgw10021", "where CIDPADRE01=" & caracteristica, "S").Trim()
                    Else
                        NCarct = IClsDevuelveDts.DevuelveValor("CNOMBRECARACTERISTICA", "admCaracteristicas", "where CIDPADRECARACTERISTICA=" & caracteristica, "S").Trim()
                    End If

                    If NCarct <> vbNullString Then
                        dgvcoly.Name = NCarct

                        ' The name column is as wide as its value columns together (70 each).
                        ' DgvValores_Scroll keeps both grids at the same horizontal offset, so the
                        ' name stays above its values.
                        dgvcoly.Width = 70 * subIndice
                        dgvcoly.HeaderText = NCarct
                        dgvEncabezado.Columns.Add(dgvcoly)

                    End If
                    iPosCar(indice) = columna & "," & ini
                End If
                indice += 1
            Next

            ' Entries have the form "code,mnemonic=amount,...". Each entry for the current product
            ' becomes a new row, and its amounts go to the columns whose header equals the
            ' mnemonic; pairs with no matching header are dropped.
            If OdbConnection.lstCaracteristicas.Count > 0 Then
                For Each r As String In OdbConnection.lstCaracteristicas
                    Dim Caract As String() = r.Split(",")
                    If Caract(0) = OdbConnection.GCampo1 Then
                        DgvValores.Rows.Add()
                        For i As Integer = 1 To Caract.Length - 1

                            Dim lstCaract As String() = Caract(i).Split("=")
                            Dim rr As Integer = DgvValores.Rows.Count - 1
                            For j As Integer = 1 To DgvValores.Columns.Count - 1
                                If lstCaract(0) = DgvValores.Columns(j).HeaderText Then
                                    DgvValores.Item(j, rr).Value = lstCaract(1)
                                End If
                            Next
                        Next
                    End If
                Next
            End If


            textGrid = ""
            ' In ALMACEN mode an extra row is added, and row 0 gets the amounts still open for
            ' movement iIdMov.
            If OdbConnection.sTipo = "ALMACEN" Then
                Dim sCveCaracteristica As String
                DgvValores.Rows.Add()
                Dim Caract, vict, RecepCent As DataTable
                Dim campoCaracte As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Caract holds each movement line's units and up to three value ids. Only the
                    ' first value id, column 1, is used below.
                    Caract = IClsDevuelveDts.DevuelveDTS("cunidades,mgw10004.cidvalor01,cidvalor02,cidvalor03", "mgw10010 INNER JOIN mgw10004 ON mgw10010.cidprodu01=mgw10004.cidprodu01 INNER JOIN mgw10022 ON mgw10004.cidvalor01=mgw10022.cidvalor01", "WHERE cidmovto01=" & OdbConnection.iIdMov, 0).Tables(0)
                Else
                    Caract = IClsDevuelveDts.DevuelveDTS("cunidades,admProductosDetalles.cidvalorCaracteristica1,cidvalorCaracteristica2,cidvalorCaracteristica3", "admMovimientos INNER JOIN admProductosDetalles ON admMovimientos.cidproducto=admProductosDetalles.cidproducto INNER JOIN admcaracteristicasValores ON admProductosDetalles.cidvalorcaracteristica1=admcaracteristicasValores.cidvalorcaracteristica", "WHERE cidmovtoowner=" & OdbConnection.iIdMov, 0).Tables(0)
                End If

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' RecepCent lists movements of document type 32 whose extra text equals Label2
                    ' and whose product code equals Label1; their units are subtracted below.
                    RecepCent = IClsDevuelveDts.DevuelveDTS("cidmovim01", "mgw10010", "WHERE ciddocum02=32 AND ctextoex01='" & Replace(Label2.Text, "'", "''") & "' and cidprodu01=(select cidprodu01 from mgw10005 WHERE ccodigop01='" & Replace(Label1.Text, "'", "''") & "')", 0).Tables(0)
                Else
                    RecepCent = IClsDevuelveDts.DevuelveDTS("cidmovimiento", "admMovimientos", "WHERE ciddocumentode=32 AND ctextoextra1='" & Replace(Label2.Text, "'", "''") & "' and cidproducto=(select cidproducto from admproductos WHERE ccodigoproducto='" & Replace(Label1.Text, "'", "''") & "')", 5).Tables(0)

                End If
                Dim condMov As String = Nothing
                ' Builds an OR list of movement ids and trims the trailing " OR " (4 characters).
                ' Example: ids 10 and 11 give "cidmovtoowner=10 OR cidmovtoowner=11". With no rows
                ' condMov stays Nothing, and every total below falls to 0.
                For i As Integer = 0 To RecepCent.Rows.Count - 1
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        condMov &= "cidmovto01=" & RecepCent(i)(0) & " OR "
                    Else
                        condMov &= "cidmovtoowner=" & RecepCent(i)(0) & " OR "
                    End If
                Next
                If condMov <> vbNullString Then
                    condMov = condMov.Substring(0, condMov.Length - 4)
                End If


                ' Row 0 gets the product code and the remaining amounts, whichever row was added
                ' first.
                DgvValores.Item(0, 0).Value = Label1.Text
                For i As Integer = 0 To Caract.Rows.Count - 1

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCveCaracteristica = IClsDevuelveDts.DevuelveValor("cnemocar01", "mgw10022", "WHERE cidvalor01=" & Caract(i)(1), "S").Trim()
                    Else
                        sCveCaracteristica = IClsDevuelveDts.DevuelveValor("cnemocaracteristica", "admcaracteristicasValores", "WHERE cidvalorcaracteristica=" & Caract(i)(1), "S").Trim()

                    End If

                    ' The mnemonic of each line's first value id picks the grid column by header
                    ' text, and the loop stops at the first match.
                    For j As Integer = 0 To DgvValores.ColumnCount - 1

                        If sCveCaracteristica = DgvValores.Columns(j).HeaderText.Trim() Then

                            Dim TotCar As String

                            If condMov <> vbNullString Then
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    TotCar = IClsDevuelveDts.DevuelveValor("sum(cunidades)", "mgw10010 INNER JOIN mgw10004 ON mgw10010.cidprodu01=mgw10004.cidprodu01 INNER JOIN mgw10022 ON mgw10004.cidvalor01=mgw10022.cidvalor01", "WHERE cnemocar01='" & Replace(sCveCaracteristica, "'", "''") & "' and (" & condMov & ")", "S")
                                Else
                                    TotCar = IClsDevuelveDts.DevuelveValor("sum(cunidades)", "admMovimientos INNER JOIN admProductosDetalles ON admMovimientos.cidproducto=admProductosDetalles.cidproducto INNER JOIN admcaracteristicasValores ON admProductosDetalles.cidvalorcaracteristica1=admcaracteristicasValores.cidvalorcaracteristica", "WHERE cnemocaracteristica='" & Replace(sCveCaracteristica, "'", "''") & "' AND (" & condMov & ")", "S")
                                End If
                                ' A sum over no matching rows comes back as the text "NULL" and is
                                ' treated as 0.
                                If TotCar = "NULL" Then
                                    TotCar = "0"
                                End If
                            Else
                                TotCar = "0"
                            End If
                            ' The remaining amount is the line's units minus the units already
                            ' recorded for that mnemonic. Example: 10 units with 4 recorded shows
                            ' 6.
                            DgvValores.Item(j, 0).Value = Caract(i)(0) - CDbl(TotCar)
                            Exit For
                        End If
                    Next
                Next

            Else
                ' Outside ALMACEN every saved entry gets a row, for any product. ind counts from
                ' row 0, and amounts are shown with two decimals, a leading zero and no grouping.
                Dim ind As Integer = 0
                Dim bandera As Byte
                For i As Integer = 0 To OdbConnection.lstCaracteristicas.Count - 1
                    DgvValores.Rows.Add()
                    Dim tb As String = OdbConnection.lstCaracteristicas(i)
                    Dim caract As String() = tb.Split(",")
                    DgvValores.Item(0, ind).Value = caract(0)

                    For iRow As Integer = 1 To caract.Length - 1
                        Dim tb1 As String = caract(iRow)
                        Dim caract1 As String() = tb1.Split("=")

                        For iColum As Integer = 1 To DgvValores.ColumnCount - 1
                            If DgvValores.Columns(iColum).HeaderText.Trim() = caract1(0) Then
                                DgvValores.Item(iColum, ind).Value = FormatNumber(caract1(1), 2, TriState.True, TriState.False, TriState.False)
                            End If
                        Next

                    Next

                    ind += 1
                Next
                bandera = 0
                ' Makes sure the product in Label1 has a row, appending one at index ind when no
                ' first-column cell holds its code.
                If DgvValores.RowCount > 0 Then
                    For i As Integer = 0 To DgvValores.RowCount - 1
                        If DgvValores.Item(0, i).Value = Label1.Text Then
                            bandera = 1
                            Exit For
                        End If
                    Next
                    If bandera = 0 Then
                        DgvValores.Rows.Add()
                        DgvValores.Item(0, ind).Value = Label1.Text
                    End If
                Else
                    DgvValores.Rows.Add()
                    DgvValores.Item(0, ind).Value = Label1.Text
                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    Private Sub dgvprocesos_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DgvValores_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvValores.CellContentClick
        If e.RowIndex >= 0 Then
            ponSelec(e.ColumnIndex, e.RowIndex)
        End If

    End Sub

    Private Sub DgvValores_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DgvValores.KeyDown
        If e.KeyCode = Keys.F2 Then
            ponSelec(DgvValores.CurrentCell.ColumnIndex, DgvValores.CurrentCell.RowIndex)
        ElseIf e.KeyCode = Keys.F5 Then
            insertaColumna()
        ElseIf e.KeyCode = Keys.Delete Then
            eliminarRegistro()
        End If

    End Sub

    ''' <summary>
    ''' Walks ColumHeader (Length / 2 assumes two entries per row) to the first row whose boundary
    ''' is below the given column. inicio..fin runs from the previous boundary plus one up to that
    ''' boundary, and columnaL is the row found.
    ''' </summary>
    Private Sub ponSelec(ByRef columna As Integer, ByRef renglon As Integer)

        Try
            Dim inicio As Integer = Nothing
            Dim fin As Integer = Nothing

            Dim Celdainicio As String = Nothing
            Dim Celdafin As String = Nothing

            Dim columnaL As Integer = 0
            Dim renglonL As Integer = 0
            If ColumHeader IsNot Nothing Then
                For i As Integer = 0 To (ColumHeader.Length / 2) - 1
                    If columna > ColumHeader(i, 0) Then
                        If i = 0 Then
                            inicio = 1
                        Else
                            inicio = ColumHeader(i - 1, 0) + 1
                        End If
                        fin = ColumHeader(i, 0)
                        columnaL = i
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub insertaColumna()
        Try

            ' Adds a row with an empty code. ToolStripButton5_Click skips rows whose code is
            ' empty, so the row is saved only once a code is typed.
            DgvValores.Rows.Add()
            DgvValores.Item(0, DgvValores.RowCount - 1).Value = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub eliminarRegistro()
        Try
            ' 6 is the Yes result of a YesNo MsgBox; any other answer keeps the row.
            If MsgBox("Desea eliminar el registro seleccionado", MsgBoxStyle.YesNo, Nothing) = 6 Then
                DgvValores.Rows.RemoveAt(DgvValores.CurrentRow.Index)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Public Function agregarRenglon() As Byte


    End Function
    Private Sub desactivaCelda(ByRef inicio As Integer, ByRef fin As Integer)

    End Sub

    Private Sub dgvprocesos_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    End Sub


    Private Sub sumaCantidad()

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DgvValores_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvValores.CellEndEdit
        Dim inicio As Integer = 0
        Dim fin As Integer = 0
        If DgvValores.CurrentCell.ColumnIndex >= 1 Then


            ' Finds the iPosCar range that contains the edited column. If none matches, inicio and
            ' fin keep the last slot's values.
            For i As Integer = 0 To iPosCar.Length - 1
                Dim tb As String = iPosCar(i)
                Dim caracteristica() As String = tb.Split(",")
                inicio = CInt(caracteristica(0))
                fin = CInt(caracteristica(1))
                If e.ColumnIndex >= inicio And e.ColumnIndex <= fin Then
                    Exit For
                End If
            Next
            For j As Integer = inicio To fin
                If j = e.ColumnIndex Then

                End If
            Next

            ' Reformats the edited amount with two decimals, no forced leading zero and digit
            ' grouping. Example: 1234.5 shows as 1,234.50 under a culture that groups with commas.
            DgvValores.Item(e.ColumnIndex, e.RowIndex).Value = FormatNumber(DgvValores.Item(e.ColumnIndex, e.RowIndex).Value, 2, TriState.False, TriState.UseDefault, TriState.True)

        End If
    End Sub

    Private Sub DgvValores_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DgvValores.EditingControlShowing
        ' The editing control can be reused between cells, so removing the handler first keeps
        ' Valid attached once. textGrid restarts empty for each edit and so counts only newly
        ' typed characters, not the cell's existing text.
        RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
        AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
        textGrid = ""
    End Sub

    Private Sub DgvValores_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles DgvValores.Scroll
        Try
            ' Keeps the characteristic-name headers over their value columns during horizontal
            ' scrolling.
            dgvEncabezado.HorizontalScrollingOffset = DgvValores.HorizontalScrollingOffset
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            Dim SumaCantidades As Double = 0
            ' The shared list is rebuilt from the grid, so rows deleted here disappear from it.
            OdbConnection.lstCaracteristicas.Clear()

            For i As Integer = 0 To DgvValores.RowCount - 1
                Dim CaracteristicasPiv As String = Nothing
                ' Only rows with a code are saved. Each positive amount becomes a "header=value,"
                ' pair and adds to a total taken over all rows.
                If DgvValores.Item(0, i).Value <> "" Then

                    For j As Integer = 1 To DgvValores.ColumnCount - 1
                        Dim valor As String = DgvValores.Item(j, i).Value
                        If valor <> "" Then
                            If CDbl(valor) > 0 Then
                                CaracteristicasPiv = CaracteristicasPiv & DgvValores.Columns(j).HeaderText.Trim() & "=" & DgvValores.Item(j, i).Value & ","
                                If j > 0 Then SumaCantidades += CDbl(DgvValores.Item(j, i).Value)
                            End If
                        End If
                    Next
                    ' Puts the code in front and drops the final comma. Example: code A1 with S=2
                    ' and M=3 gives "A1,S=2,M=3"; a row with no positive amounts becomes just
                    ' "A1".
                    CaracteristicasPiv = DgvValores.Item(0, i).Value.ToString.Trim() & "," & CaracteristicasPiv
                    CaracteristicasPiv = CaracteristicasPiv.Substring(0, CaracteristicasPiv.Length - 1)
                    OdbConnection.lstCaracteristicas.Add(CaracteristicasPiv)
                    CaracteristicasPiv = ""
                End If
            Next

            ' The caller receives the sum of all saved amounts, for example 5 for the A1 row
            ' alone.
            FrmGen002_Busquedas.GCodigo = SumaCantidades

            cerrar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmbAlmacen_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' KeyPress filter for amount cells: only digits, backspace (Chr(8)) and '.' pass. textGrid
    ''' mirrors the typed text so the length limits can be checked before the key reaches the
    ''' control.
    ''' </summary>
    Private Sub Valid(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim caracter As Char
            caracter = e.KeyChar
            Const cantDecimales As Integer = 2
            Const cantEnteros As Integer = 4
            If Char.IsDigit(caracter) Or caracter = Chr(8) Or caracter = "." Then
                If caracter <> Chr(8) Then
                    If textGrid.Contains(".") Then
                        Dim NEnteros As Integer = textGrid.Split(".")(0).ToString.Length
                        Dim NDecimales As Integer = textGrid.Split(".")(1).ToString.Length

                        ' With a dot present, a key is accepted only while there are fewer than
                        ' two decimals and the text has at most 6 characters (2 + 4 + 1 - 1). The
                        ' longest result is therefore 7 characters, e.g. "1234.56".
                        If NDecimales < cantDecimales And textGrid.Length <= cantDecimales + cantEnteros + 1 - 1 Then
                            textGrid = textGrid & caracter
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If
                    Else
                        ' Without a dot the same 6-character check applies, so up to seven
                        ' characters can be typed before input stops.
                        If textGrid.Length <= cantDecimales + cantEnteros + 1 - 1 Then
                            textGrid = textGrid & caracter
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If

                    End If

                Else
                    ' Backspace is never marked handled, so the control deletes the character
                    ' itself. textGrid drops its last character whatever the caret position.
                    If textGrid.Length > 0 Then
                        textGrid = textGrid.Substring(0, textGrid.Length - 1)
                    End If

                End If
            Else
                e.Handled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
