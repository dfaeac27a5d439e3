Namespace COMERCIAL
''' <summary>
''' The plain finished-goods movement screen that FrmApt04 (transfers), FrmApt05 (administrative
''' entries) and FrmApt06 (by-products) open from the menu: a concept of the movement's document
''' type, the lines typed in DgvEntradas (product, quantity, warehouse, order), saved the way
''' FrmAlm05.Entradas saves finished goods: the pending transaction, then the host document.
''' The grid's column names are the ones ClsFuncionesSDK reads (the hidden ids, lot and
''' external document of a finished-goods line among them).
''' </summary>
Public Class FrmAptMovimientos

    Protected iclsDevuelveDts As New CLSdevuelveDts
    Protected ICLSConfiguraControl As New CLSConfiguraControl
    Protected ICLSLlenaControl As New CLSLlenaControl
    Protected iclsFuncionesSDK As New ClsFuncionesSDK

    ''' <summary>
    ''' Set by each screen: its title, the host document type of its concepts (32 entries, 34
    ''' transfers), and whether a line also takes a destination warehouse.
    ''' </summary>
    Protected sTitulo As String = ""
    Protected iDocumento As Integer = 32
    Protected bTraspaso As Boolean = False

    Private Sub FrmAptMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, sTitulo)
        OdbConnection.tipoMovimiento = "Entrada"
        idalmacenD.Visible = bTraspaso
        tsbNuevo_Click(sender, e)
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        txtConcepto.Clear()
        txtDesConcepto.Clear()
        DgvEntradas.Rows.Clear()
        dtpFecha.Value = Now
        ICLSLlenaControl.Mensaje(lblInfo, picMsg, "", 0)
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F3 over the host's concepts of the screen's document type.
    ''' </summary>
    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigoc01"
            OdbConnection.GCampo2 = "Cnombrec01"
            OdbConnection.GCampo3 = "Cidconce01"
            OdbConnection.Gtabla = "Mgw10006"
            OdbConnection.GCondicion = "WHERE Ciddocum01 = " & iDocumento & " AND "
        Else
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = " & iDocumento & " AND "
        End If
        ICLSConfiguraControl.BuscaF3(txtConcepto, 1, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtConcepto.Text = FrmGen002_Busquedas.GCodigo
            txtDesConcepto.Text = FrmGen002_Busquedas.GDescripcion
        End If
    End Sub

    ''' <summary>
    ''' A product code typed in a line brings its name, unit and id; a warehouse code brings the
    ''' warehouse id. An unknown code is cleared.
    ''' </summary>
    Private Sub DgvEntradas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEntradas.CellEndEdit
        Try
            Dim sValor As String = Convert.ToString(DgvEntradas.Item(e.ColumnIndex, e.RowIndex).Value).Trim
            If e.ColumnIndex = codigo.Index Then
                Dim drProducto As DataRow
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    drProducto = primerRenglon("SELECT p.Cnombrep01, u.Cabrevia01, p.Cidprodu01, p.Cidunida01 FROM Mgw10005 p INNER JOIN Mgw10026 u ON p.Cidunida01 = u.Cidunidad WHERE p.Ccodigop01 = @valor", sValor)
                Else
                    drProducto = primerRenglon("SELECT p.CNOMBREPRODUCTO, u.CABREVIATURA, p.CIDPRODUCTO, p.CIDUNIDADBASE FROM admProductos p INNER JOIN admUnidadesMedidaPeso u ON p.CIDUNIDADBASE = u.CIDUNIDAD WHERE p.CCODIGOPRODUCTO = @valor", sValor)
                End If
                If drProducto Is Nothing Then
                    DgvEntradas.Item(codigo.Index, e.RowIndex).Value = ""
                    ICLSLlenaControl.Mensaje(lblInfo, picMsg, "El producto no existe", 2)
                Else
                    DgvEntradas.Item(descrip.Index, e.RowIndex).Value = drProducto(0).ToString.Trim
                    DgvEntradas.Item(Column18.Index, e.RowIndex).Value = drProducto(1).ToString.Trim
                    DgvEntradas.Item(Column6.Index, e.RowIndex).Value = drProducto(2).ToString.Trim
                    DgvEntradas.Item(Column23.Index, e.RowIndex).Value = "N/A"
                    DgvEntradas.Item(ctipo.Index, e.RowIndex).Value = "1"
                    DgvEntradas.Item(idProd1.Index, e.RowIndex).Value = drProducto(2).ToString.Trim
                    DgvEntradas.Item(idUnidad1.Index, e.RowIndex).Value = drProducto(3).ToString.Trim
                End If
            ElseIf e.ColumnIndex = almacen.Index Then
                Dim drAlmacen As DataRow
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    drAlmacen = primerRenglon("SELECT Cidalmacen FROM Mgw10003 WHERE Ccodigoa01 = @valor", sValor)
                Else
                    drAlmacen = primerRenglon("SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN = @valor", sValor)
                End If
                If drAlmacen Is Nothing Then
                    DgvEntradas.Item(almacen.Index, e.RowIndex).Value = ""
                    ICLSLlenaControl.Mensaje(lblInfo, picMsg, "El almacén no existe", 2)
                Else
                    DgvEntradas.Item(idalmacen.Index, e.RowIndex).Value = drAlmacen(0).ToString.Trim
                    DgvEntradas.Item(idAlm1.Index, e.RowIndex).Value = drAlmacen(0).ToString.Trim
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' First row of a query on the company's connection, with one value as its parameter; Nothing
    ''' when there is none.
    ''' </summary>
    Protected Function primerRenglon(ByVal sSql As String, ByVal sValor As String) As DataRow
        Dim dtDatos As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand(sSql.Replace("@valor", "?"), OdbConnection.getConnection)
            cmd.Parameters.AddWithValue("valor", sValor)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dtDatos)
        Else
            Dim cmd As New SqlClient.SqlCommand(sSql, OdbConnection.getConnectionSQL)
            cmd.Parameters.AddWithValue("@valor", sValor)
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dtDatos)
        End If
        If dtDatos.Rows.Count = 0 Then Return Nothing
        Return dtDatos.Rows(0)
    End Function

    ''' <summary>
    ''' Every line needs a product, a quantity above zero and a warehouse (and a destination on a
    ''' transfer). Returns the first fault, or "" when the lines are complete.
    ''' </summary>
    Public Function validaRenglones() As String
        If txtConcepto.Text = "" Then Return "Falta el concepto"
        Dim iRenglones As Integer = 0
        For Each dr As DataGridViewRow In DgvEntradas.Rows
            If dr.IsNewRow Then Continue For
            iRenglones += 1
            If Convert.ToString(dr.Cells(codigo.Index).Value) = "" Then Return "Falta el producto en el renglón " & iRenglones
            If Val(Convert.ToString(dr.Cells(cant.Index).Value)) <= 0 Then Return "La cantidad debe ser mayor a 0 en el renglón " & iRenglones
            If Convert.ToString(dr.Cells(almacen.Index).Value) = "" Then Return "Falta el almacén en el renglón " & iRenglones
            If bTraspaso And Convert.ToString(dr.Cells(idalmacenD.Index).Value) = "" Then Return "Falta el almacén destino en el renglón " & iRenglones
        Next
        If iRenglones = 0 Then Return "No hay movimientos que guardar"
        Return ""
    End Function

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            Dim sFalta As String = validaRenglones()
            If sFalta <> "" Then
                ICLSLlenaControl.Mensaje(lblInfo, picMsg, sFalta, 1)
                Exit Sub
            End If
            DgvEntradas.AllowUserToAddRows = False
            Dim fecha As Date = dtpFecha.Value
            Dim iTraspaso As Byte = If(bTraspaso, CByte(1), CByte(0))
            iclsFuncionesSDK.guardarTransaccion(fecha.ToString("dd/MM/yyyy"), txtConcepto.Text, DgvEntradas, "Produccion", 3, "(Ninguno)", "", 1, 0, iTraspaso, "", 0, 1, OdbConnection.tipoMovimiento, "PT", 1, "")
            Dim iId As Integer = CInt(iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim)
            iclsFuncionesSDK.iniciaSDK()
            Dim iResultado As Long = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(fecha), txtConcepto.Text, DgvEntradas, "Produccion", 2, "(Ninguno)", "", 1, 1, iTraspaso, "", 0, 1, iId, 0, "", 1)
            iclsFuncionesSDK.terminaSDK()
            If iResultado = 0 Then
                ICLSLlenaControl.Mensaje(lblInfo, picMsg, "Movimiento guardado", 0)
                DgvEntradas.Rows.Clear()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            DgvEntradas.AllowUserToAddRows = True
        End Try
    End Sub

End Class
End Namespace
