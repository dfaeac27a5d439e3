' Lets the user pick a parent product and keep a list of substitute products for it, stored as
' sustitucionmulti rows that pair idprodp with idprodh. Choosing the parent through the search
' dialog fills sIdProd, and when links already exist desplegar loads them into DgvPedidos, whose
' columns 0 to 3 hold code, name, substitute id and idmulti. Codes entered in the grid, whether
' typed or chosen through btnGrid or F10, pass through obtenerPrd, which sets bExisProd; callers
' check it before moving to a new row. Saving inserts rows that have no idmulti and updates the
' rest, while Delete and tsbEliminar remove links directly in the database. Table and column names
' switch on OdbConnection.sTipoSistema, and the search dialog is configured through shared
' OdbConnection fields set just before it opens.
Namespace COMERCIAL
Public Class FrmAmp05

    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim iClsDevuelveDts As New CLSdevuelveDts
    Dim iClsManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' Id of the parent product chosen in catProducto. It is concatenated into every
    ''' sustitucionmulti statement, so it must be set before desplegar, saving or deleting run.
    ''' </summary>
    Dim sIdProd As String = Nothing
    Dim ultimaCol As Integer = 0
    ''' <summary>
    ''' Column and row of the cell last clicked or reached by keys. CellEndEdit and desplegarVentana
    ''' test columna rather than the event's own column, so every navigation handler keeps it
    ''' current.
    ''' </summary>
    Dim columna As Integer = 0, renglon As Integer = 1
    ''' <summary>
    ''' Outcome of the last obtenerPrd call: 1 means the code was accepted and written to the row, 0
    ''' means it was rejected as the parent itself or as a duplicate, and 3 means it was not found.
    ''' Callers move to a new row only on 1.
    ''' </summary>
    Dim bExisProd As Byte = 0
    ''' <summary>
    ''' Code being validated. obtenerPrd reads it from this field, so callers store the code here
    ''' before calling.
    ''' </summary>
    Dim sCodProd As String = Nothing

    ''' <summary>
    ''' Display rectangle of the current cell, saved by ponerboton. catalogoF3 reuses it to place
    ''' the search dialog next to that cell.
    ''' </summary>
    Dim r As Rectangle = New Rectangle

    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        Try
            Call catProducto()

            ' Nothing or an empty id fails this string comparison, so a cancelled search loads
            ' nothing.
            If sIdProd > "" Then
                ' Existing links are loaded only when the idmulti lookup for this parent returns
                ' something other than the text NULL. Otherwise the grid keeps whatever blank row
                ' catProducto added.
                If iClsDevuelveDts.DevuelveValor("idmulti", "sustitucionmulti", "WHERE idprodp=" & sIdProd, "S").Trim <> "NULL" Then Call desplegar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub catProducto()
        Try
            ' Both branches fill the same shared OdbConnection fields that BuscaF3 reads. Only the
            ' table and column names differ between the AdminPAQ schema and the other one.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "Mgw10005"
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and "
            Else
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos"
                OdbConnection.GCondicion = "Where CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 and "
            End If

            ' The current text seeds the search and is cleared right afterwards, so later searches
            ' do not inherit it.
            OdbConnection.sTextoF3 = txtCodigoP.Text
            ICLSConfiguraControl.BuscaF3(txtCodigoP, 1, 0, Nothing)
            OdbConnection.sTextoF3 = ""

            ' Results come back through fields of FrmGen002_Busquedas. An empty GCodigo means
            ' nothing was chosen, and the form is left unchanged.
            If FrmGen002_Busquedas.GCodigo > "" Then
                txtCodigoP.Text = FrmGen002_Busquedas.GCodigo
                txtNombreP.Text = FrmGen002_Busquedas.GDescripcion
                sIdProd = FrmGen002_Busquedas.Gidentificador

                ' A first blank row gives the user a place to type or search a substitute code.
                If DgvPedidos.Rows.Count = 0 Then
                    agregarRenglon()
                    ubicarCelda(0, 0)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmAmp05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSConfiguraControl.InicializaForm(Me, "Sustitución multiple de materia prima")
            BackColor = System.Drawing.SystemColors.Control
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")

            ultimaCol = 3
            lblEstado.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyDown

    End Sub

    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus

    End Sub

    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
    End Sub
    Private Sub ponerboton()
        Try
            ' The rectangle is stored in r rather than a local because catalogoF3 later positions
            ' the dialog from it.
            r = DgvPedidos.GetCellDisplayRectangle(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentCell.RowIndex, True)
            Dim r1 As Rectangle = DgvPedidos.GetCellDisplayRectangle(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentCell.RowIndex, True)

            ' Right-aligns the button inside the cell. For example, with r.X = 100, r.Width = 80
            ' and a 20-wide button, xx = 163.
            Dim xx As Int32 = r.X + 3 + r.Width - btnGrid.Width
            Dim yy As Double = r.Y + 24.55

            ' yy is a Double, so it is converted implicitly to an integer for the Point.
            btnGrid.Location = New Point(xx, yy)
            btnGrid.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ubicarCelda(ByVal col1 As Integer, ByVal ren1 As Integer)

        ' The search button shows only over the code column when that column is editable; any
        ' other column hides it.
        If col1 = Ccodigo.Index Then
            If Ccodigo.ReadOnly = False Then
                Call ponerboton()
            End If
        Else
            btnGrid.Visible = False
        End If

    End Sub

    Private Sub agregarRenglon() 'Agregamos fila en el grid
        ' Keeps one trailing row for entry. A row is added only when the grid is empty or the
        ' cursor is on the last row, never from a middle row.
        If DgvPedidos.Rows.Count = 0 Then
            DgvPedidos.Rows.Add()
        Else
            If DgvPedidos.CurrentRow.Index = (DgvPedidos.RowCount - 1) Then DgvPedidos.Rows.Add()
        End If
    End Sub
    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click
        Try
            Call desplegarVentana()

            ' Only an accepted code advances the cursor. On a rejection it stays on the same cell
            ' so the user can try again.
            If bExisProd = 1 Then
                Call agregarRenglon()

                ' If agregarRenglon added nothing because the row was not the last, this moves to
                ' the existing next row.
                DgvPedidos.CurrentCell = DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index + 1)
                columna = DgvPedidos.CurrentCell.ColumnIndex
                Call ubicarCelda(0, DgvPedidos.CurrentRow.Index + 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub desplegarVentana()
        Try
            ' Acts only for the code column (index 0); in any other column the call does nothing.
            If columna = 0 Then
                ' This local shadows the field. It is copied to Me.sCodProd below because
                ' obtenerPrd reads the field, not this variable.
                Dim sCodProd As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    sCodProd = catalogoF3("Ccodigop01", "Cnombrep01", "Cidprodu01", "Mgw10005", "WHERE CSTATUSP01 = 1 AND Ccodigop01 <> '(Ninguno)' AND ", FrmGen002_Busquedas)
                Else
                    sCodProd = catalogoF3("CCODIGOPRODUCTO", "CNOMBREPRODUCTO", "CIDPRODUCTO", "admProductos", "WHERE CSTATUSPRODUCTO = 1 AND CCODIGOPRODUCTO <> '(Ninguno)' AND ", FrmGen002_Busquedas)
                End If
                Me.sCodProd = sCodProd

                If sCodProd > "" Then
                    Call obtenerPrd()

                    ' The chosen code is written to the cell only after obtenerPrd accepts it;
                    ' obtenerPrd has already filled the name and id of the same row.
                    If bExisProd = 1 Then DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value = sCodProd
                End If

                ' Leaves focus in the name column, when that column is visible, instead of on the
                ' code cell.
                If Cnombre.Visible = True Then DgvPedidos.CurrentCell = DgvPedidos.Item(Cnombre.Index, DgvPedidos.CurrentRow.Index)
                DgvPedidos.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens f as a modal dialog near the cell saved in r and returns the code chosen in
    ''' FrmGen002_Busquedas, or an empty string when columna is neither 0 nor 6. If ponerboton has
    ''' not set r yet, the dialog is placed from the grid's top-left corner.
    ''' </summary>
    Public Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As System.Windows.Forms.Form) As String
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
        Dim pPantalla As Point
        Dim sCodProd As String

        ' r is relative to the grid, so it is converted to screen coordinates.
        ' StartPosition.Manual makes the form use the Left and Top set below.
        pPantalla.X = Me.r.X
        pPantalla.Y = Me.r.Y
        pPantalla = DgvPedidos.PointToScreen(pPantalla)
        sCodProd = ""

        f.StartPosition = FormStartPosition.Manual

        ' For the product search, the shared OdbConnection fields come from the arguments. Any
        ' other form gets the current row's code in GCampo1 instead.
        If f.Name = "FrmGen002_Busquedas" Then
            OdbConnection.GCampo1 = cmp1
            OdbConnection.GCampo2 = cmp2
            OdbConnection.GCampo3 = cmp3
            OdbConnection.Gtabla = tbl
            OdbConnection.GCondicion = cond

            f.Left = pPantalla.X

            ' Cells low on the screen get a larger offset. A cell at screen Y 600 puts the dialog
            ' top at 690; one at Y 300 puts it at 310.
            If pPantalla.Y > 573 Then
                f.Top = pPantalla.Y + 200 - 110
            Else
                f.Top = pPantalla.Y + 10
            End If
        Else
            f.Left = pPantalla.X + 60
            f.Top = pPantalla.Y + 20
            OdbConnection.GCampo1 = DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value.ToString.Trim
        End If

        f.ShowDialog()

        btnGrid.Visible = False
        ' The result is always read from FrmGen002_Busquedas, whichever form f was.
        If columna = 0 Or columna = 6 Then sCodProd = FrmGen002_Busquedas.GCodigo

        Return sCodProd
    End Function
    Private Sub obtenerPrd()
        Try
            ' A product cannot substitute itself, so the parent's code in txtCodigoP is compared
            ' with the candidate first.
            If txtCodigoP.Text = sCodProd Then
                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Este código no puede ser sustituto de el mismo!!!", 4)
                picMensajes.Focus()
                bExisProd = 0
            Else
                Dim dt1 As DataTable
                Dim renglon As Integer = DgvPedidos.CurrentRow.Index

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Single quotes in the code are doubled so the code stays inside the SQL
                    ' literal. From the joined result, only column 1 (name) and column 4 (product
                    ' id) are used below.
                    dt1 = (iClsDevuelveDts.DevuelveDTS("M5.Ccodigop01,M5.Cnombrep01,M26.Cnombreu01,M5.Cprecio1,M5.Cidprodu01", "mgw10005 as M5 INNER JOIN Mgw10026 as M26 ON M5.Cidunida01=M26.Cidunidad", "WHERE Ccodigop01='" & Replace(sCodProd, "'", "''") & "'", 0)).Tables(0)
                Else
                    dt1 = (iClsDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M26.CNOMBREUNIDAD,M5.Cprecio1,M5.CIDPRODUCTO", "admProductos as M5 INNER JOIN admUnidadesMedidaPeso as M26 ON M5.CIDUNIDADBASE=M26.Cidunidad", "WHERE CCODIGOPRODUCTO='" & Replace(sCodProd, "'", "''") & "'", 0)).Tables(0)
                End If

                ' When the product exists and no other row holds it, its name and product id go
                ' into the current row.
                If dt1.Rows.Count > 0 Then
                    If bBuscar(sCodProd) = 0 Then
                        Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")

                        DgvPedidos.Item(Cnombre.Index, renglon).Value = dt1.AsEnumerable.ElementAtOrDefault(0).Item(1).ToString.Trim
                        DgvPedidos.Item(idprod.Index, renglon).Value = dt1.AsEnumerable.ElementAtOrDefault(0).Item(4).ToString.Trim
                        bExisProd = 1
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código ya está dentro de la colección!!!", 3)
                        picMensajes.Focus()
                        bExisProd = 0
                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de producto no existe!!!", 5)
                    picMensajes.Focus()
                    ' An unknown code is cleared from the code cell. The value 3 tells this case
                    ' apart from the rejections above, although callers only test for 1.
                    DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index).Value = ""
                    bExisProd = 3
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when any row other than the current one already holds sCodProd in column 0,
    ''' otherwise 0; the scan stops at the first match. Cell values are compared as Object, so an
    ''' empty cell equals an empty code.
    ''' </summary>
    Public Function bBuscar(ByRef sCodProd As String) As Byte
        bBuscar = 0

        For i = 0 To DgvPedidos.Rows.Count - 1 Step 1
            If i <> DgvPedidos.CurrentRow.Index AndAlso sCodProd = DgvPedidos.Item(0, i).Value Then
                bBuscar = 1

                Dim renglon As String = DgvPedidos.Item(0, i).Value
                Exit For
            End If
        Next
    End Function
    Private Sub DgvPedidos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellClick
        Try
            ' RowIndex -1 is the header row, which is ignored.
            If e.RowIndex > -1 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")

                Me.columna = e.ColumnIndex
                Me.renglon = e.RowIndex

                Call ubicarCelda(e.ColumnIndex, e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvPedidos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellEndEdit
        Try
            ' The column is taken from columna, as set by the click and key handlers, not from
            ' e.ColumnIndex.
            If columna = Ccodigo.Index Then
                ' Convert.ToString turns an empty cell's Nothing into an empty string before Trim
                ' runs.
                sCodProd = Convert.ToString(DgvPedidos.Item(Ccodigo.Index, e.RowIndex).Value).Trim
                Call obtenerPrd()

                If bExisProd = 1 Then
                    Call agregarRenglon()

                    DgvPedidos.CurrentCell = DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index + 1)
                    columna = DgvPedidos.CurrentCell.ColumnIndex
                    Call ubicarCelda(Ccodigo.Index, DgvPedidos.CurrentRow.Index + 1)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvPedidos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPedidos.KeyUp
        Try
            ' Navigation keys only refresh the tracked column and the button position.
            If e.KeyValue = Keys.Down Or e.KeyValue = Keys.Up Or e.KeyValue = Keys.Right Or e.KeyValue = Keys.Left Or e.KeyValue = Keys.Tab Then
                columna = DgvPedidos.CurrentCell.ColumnIndex

                Call ubicarCelda(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentRow.Index)
            Else
                ' F10 opens the search and then moves to the next row whether or not a code was
                ' accepted.
                If e.KeyCode = Keys.F10 Then
                    Call desplegarVentana()
                    Call agregarRenglon()

                    DgvPedidos.CurrentCell = DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index + 1)
                    Me.columna = DgvPedidos.CurrentCell.ColumnIndex
                    Call ubicarCelda(0, DgvPedidos.CurrentRow.Index + 1)
                Else
                    If e.KeyCode = Keys.Delete Then
                        If DgvPedidos.RowCount > 0 Then
                            ' MsgBox returns 1 for OK.
                            If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = 1 Then
                                ' Column 3 holds idmulti. A row loaded from the database is
                                ' deleted there first, while a row that was never saved is only
                                ' removed from the grid.
                                If DgvPedidos.Item(0, DgvPedidos.CurrentCell.RowIndex).Value <> "" Then
                                    If DgvPedidos.Item(3, DgvPedidos.CurrentCell.RowIndex).Value <> "" Then
                                        iClsManttoTablas.operacion("DELETE FROM sustitucionmulti WHERE idmulti=" & DgvPedidos.Item(3, DgvPedidos.CurrentCell.RowIndex).Value)
                                    End If

                                    DgvPedidos.Rows.Remove(DgvPedidos.CurrentRow)
                                End If
                            Else
                                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay registros por eliminar", 8)
                                picMensajes.Focus()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            Dim bTrans As Byte = 0

            ' Rows without a product id, such as the trailing blank row, are skipped. An empty
            ' idmulti in column 3 marks an unsaved row, which is inserted; otherwise the row is
            ' updated with the substitute id from column 2.
            For i As Integer = 0 To DgvPedidos.RowCount - 1 Step 1
                If DgvPedidos.Item(idprod.Index, i).Value <> "" Then
                    If DgvPedidos.Item(3, i).Value = "" Then
                        iClsManttoTablas.operacion("INSERT INTO sustitucionmulti(idprodp,idprodh)VALUES(" & sIdProd & "," & DgvPedidos.Item(2, i).Value & ")")
                        bTrans = 1
                    Else
                        iClsManttoTablas.operacion("UPDATE sustitucionmulti SET idprodh=" & DgvPedidos.Item(2, i).Value & " WHERE idmulti=" & DgvPedidos.Item(3, i).Value)
                        bTrans = 2
                    End If
                End If
            Next

            ' bTrans holds the kind of the last row written: 1 for an insert, 2 for an update.
            ' Reloading with desplegar brings back the new idmulti values, so a second save
            ' updates those rows instead of inserting them again.
            If bTrans = 1 Then 'SI AGREGO NUEVOS
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "La transacción se realizo de forma correcta", 1)
                picMensajes.Focus()
                Call desplegar()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNuevo.Click
        Call nuevo()
    End Sub
    Private Sub nuevo()
        ' Empties the parent fields, message area and grid, and hides the search button, so a new
        ' parent can be chosen.
        txtCodigoP.Text = ""
        txtNombreP.Text = ""

        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
        DgvPedidos.Rows.Clear()
        btnGrid.Visible = False
    End Sub
    Private Sub TsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSalir.Click
        Close()
        Dispose()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database for the current sIdProd, one row per link, in the order
    ''' code, name, substitute id, idmulti. It then appends an empty row for entering a new
    ''' substitute.
    ''' </summary>
    Private Sub desplegar()
        Dim dt As DataTable

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Joining on idprodh gives each substitute's code and name from the product table of
            ' the active schema.
            dt = (iClsDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,idprodh,idmulti", "sustitucionmulti INNER JOIN mgw10005 ON sustitucionmulti.idprodh = mgw10005.cidprodu01", "WHERE idprodp=" & sIdProd, 0)).Tables(0)
        Else
            dt = (iClsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,idprodh,idmulti", "sustitucionmulti INNER JOIN admProductos ON sustitucionmulti.idprodh = admProductos.CIDPRODUCTO", "WHERE idprodp=" & sIdProd, 0)).Tables(0)
        End If

        DgvPedidos.Rows.Clear()
        btnGrid.Visible = False

        For i = 0 To dt.Rows.Count - 1
            DgvPedidos.Rows.Add(dt.AsEnumerable.ElementAtOrDefault(i).Item(0).ToString.Trim, dt.AsEnumerable.ElementAtOrDefault(i).Item(1).ToString.Trim, dt.AsEnumerable.ElementAtOrDefault(i).Item(2).ToString.Trim, dt.AsEnumerable.ElementAtOrDefault(i).Item(3).ToString.Trim)
        Next

        DgvPedidos.Rows.Add()
    End Sub
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If txtCodigoP.Text > "" Then
                If MsgBox("Desea eliminar este registro", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = 1 Then
                    ' Removes every link of this parent at once, then clears the form through
                    ' nuevo.
                    iClsManttoTablas.operacion("DELETE FROM sustitucionmulti WHERE idprodp=" & sIdProd)

                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "La operación se realizo con exito", 0)
                    picMensajes.Focus()
                    Call nuevo()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay elementos que eliminar", 1)
                picMensajes.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCodigoP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyUp
        ' And binds tighter than Or, so this reacts to F3 or to any key value from 65 to 90 (the
        ' letter keys A to Z), each of which reopens the search.
        If e.KeyCode = Keys.F3 Or e.KeyValue < 91 And e.KeyValue > 64 Then
            Call catProducto()
        End If
    End Sub
    Private Sub txtCodigoP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.TextChanged

    End Sub
End Class
End Namespace
