' Lets the user search an order's planning rows in sections 3 to 6, pick one, see the substitutes
' sustitucionmulti lists for its product, and overwrite that row's product with the chosen one.
' Searching fills dgvMateriales and clears dgvSustitutos, and moving the selection in
' dgvMateriales refills dgvSustitutos through consulta. btnSustituir needs a current row in both
' grids; it calls sustituye and then reruns the search so the grid shows the new product. Every
' read and the write switch between an OLE DB connection and a SQL Server connection on
' OdbConnection.sTipoSistema.
Namespace COMERCIAL
''' <summary>
''' Menu M41001 "Sustitución de materia prima": on one order, replaces a raw material of its
''' planning (planea_produccion rows of sections 3 to 6) by one of the substitutes the multiple
''' substitutes catalogue (FrmAmp05, table sustitucionmulti) authorizes for it.
''' </summary>
Public Class FrmAmp02

    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenaControl As New CLSLlenaControl

    ''' <summary>
    ''' SQL expression that builds the order key from the trimmed orden, folio and tipodoc. For
    ''' example, orden 15, folio 'A ' and tipodoc 'PT' give '15A-&gt;PT'. It is spliced into both
    ''' the select list and the WHERE, so both query dialects must accept RTRIM, LTRIM, STR and + on
    ''' strings, and the query must use the pp alias.
    ''' </summary>
    Private Const sClaveOrden As String = "RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))"

    Private Sub FrmAmp02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Sustitución de materia prima")
    End Sub

    ''' <summary>
    ''' The raw materials of the order whose key (orden+folio->tipodoc) starts with the text typed.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' The substitutes are cleared first so they cannot stay on screen for a material from
            ' a previous search.
            dgvSustitutos.DataSource = Nothing
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The typed text gets a trailing %, so LIKE matches every key that starts with it,
                ' and empty text matches every order. The ident and idprodu01 columns are read by
                ' name in the selection and substitution handlers, so those aliases must stay.
                dgvMateriales.DataSource = consulta("SELECT pp.ident, " & sClaveOrden & " AS orden, p.Ccodigop01 AS codigo, p.Cnombrep01 AS nombre, pp.cantidad, pp.idprodu01 FROM planea_produccion pp INNER JOIN Mgw10005 p ON pp.idprodu01 = p.Cidprodu01 WHERE pp.seccion BETWEEN 3 AND 6 AND " & sClaveOrden & " LIKE @valor ORDER BY pp.ident", txtOrden.Text.Trim & "%")
            Else
                dgvMateriales.DataSource = consulta("SELECT pp.ident, " & sClaveOrden & " AS orden, p.CCODIGOPRODUCTO AS codigo, p.CNOMBREPRODUCTO AS nombre, pp.cantidad, pp.idprodu01 FROM planea_produccion pp INNER JOIN admProductos p ON pp.idprodu01 = p.CIDPRODUCTO WHERE pp.seccion BETWEEN 3 AND 6 AND " & sClaveOrden & " LIKE @valor ORDER BY pp.ident", txtOrden.Text.Trim & "%")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The substitutes sustitucionmulti holds for the chosen material.
    ''' </summary>
    Private Sub dgvMateriales_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMateriales.SelectionChanged
        Try
            ' Rebinding or clearing dgvMateriales can raise SelectionChanged while there is no
            ' current row, and the handler then does nothing.
            If dgvMateriales.CurrentRow Is Nothing Then Exit Sub
            ' The product id is read as text and converted with CInt below. A non-numeric value
            ' throws, and the Catch shows the message.
            Dim sIdProd As String = dgvMateriales.CurrentRow.Cells("idprodu01").Value.ToString
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dgvSustitutos.DataSource = consulta("SELECT sm.idprodh, p.Ccodigop01 AS codigo, p.Cnombrep01 AS nombre FROM sustitucionmulti sm INNER JOIN Mgw10005 p ON sm.idprodh = p.Cidprodu01 WHERE sm.idprodp = @valor", CInt(sIdProd))
            Else
                dgvSustitutos.DataSource = consulta("SELECT sm.idprodh, p.CCODIGOPRODUCTO AS codigo, p.CNOMBREPRODUCTO AS nombre FROM sustitucionmulti sm INNER JOIN admProductos p ON sm.idprodh = p.CIDPRODUCTO WHERE sm.idprodp = @valor", CInt(sIdProd))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen planning row takes the chosen substitute as its product.
    ''' </summary>
    Private Sub btnSustituir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSustituir.Click
        Try
            ' Or evaluates both sides. If either grid lacks a current row, the handler stops with
            ' a message and writes nothing.
            If dgvMateriales.CurrentRow Is Nothing Or dgvSustitutos.CurrentRow Is Nothing Then
                ICLSLlenaControl.Mensaje(lblInfo, picMsg, "Elija la materia prima y su sustituto", 1)
                Exit Sub
            End If
            sustituye(CInt(dgvMateriales.CurrentRow.Cells("ident").Value), CInt(dgvSustitutos.CurrentRow.Cells("idprodh").Value))
            ICLSLlenaControl.Mensaje(lblInfo, picMsg, "Materia prima sustituida", 0)
            ' Reruns the search with the same text. This rebinds dgvMateriales with the changed
            ' product and clears dgvSustitutos.
            btnBuscar_Click(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the substitute id into idprodu01 of the single planning row with the given ident; the
    ''' quantity and other columns stay as they are. OLE DB parameters are positional, so the two
    ''' AddWithValue calls must stay in the order of the ? marks.
    ''' </summary>
    Public Sub sustituye(ByVal iIdent As Integer, ByVal iIdSustituto As Integer)
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand("UPDATE planea_produccion SET idprodu01 = ? WHERE ident = ?", OdbConnection.getConnection)
            cmd.Parameters.AddWithValue("idprodu01", iIdSustituto)
            cmd.Parameters.AddWithValue("ident", iIdent)
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            cmd.ExecuteNonQuery()
            ' The shared connection is closed after the update even if it was already open on
            ' entry.
            cmd.Connection.Close()
        Else
            Dim cmd As New SqlClient.SqlCommand("UPDATE planea_produccion SET idprodu01 = @idprodu01 WHERE ident = @ident", OdbConnection.getConnectionSQL)
            cmd.Parameters.AddWithValue("@idprodu01", iIdSustituto)
            cmd.Parameters.AddWithValue("@ident", iIdent)
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' A query on the company's connection with one value as its parameter.
    ''' </summary>
    Public Function consulta(ByVal sSql As String, ByVal oValor As Object) As DataTable
        ' Runs sSql with @valor bound to oValor and returns the filled table. Under OLE DB every
        ' @valor becomes a positional ? with one parameter behind it, so the text must contain
        ' @valor exactly once. Under SQL Server the named parameter may appear several times. Fill
        ' opens a closed connection itself and closes it afterwards.
        Dim dtDatos As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand(sSql.Replace("@valor", "?"), OdbConnection.getConnection)
            cmd.Parameters.AddWithValue("valor", oValor)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dtDatos)
        Else
            Dim cmd As New SqlClient.SqlCommand(sSql, OdbConnection.getConnectionSQL)
            cmd.Parameters.AddWithValue("@valor", oValor)
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dtDatos)
        End If
        Return dtDatos
    End Function

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
