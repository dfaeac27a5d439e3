' Shows a lookup list in a grid and hands back the chosen row's code, description and optional
' identifier through GCodigo, GDescripcion and Gidentificador. On load the list comes either from
' a database query built from the OdbConnection G* fields or, when cargaMiDT is nonzero, from a
' DataTable the caller placed in dt. Typing in BuscaDat then filters dt in memory without querying
' again. Enter or a double-click copies the current row and closes the form, while Escape,
' PictureBox2 or losing activation close it, and the caller reads the results afterwards.
Namespace COMERCIAL
Public Class FrmGen002_Busquedas
    Private WithEvents bsDatos As New BindingSource
    Dim clsMiControl As New CLSLlenaControl
    Dim clsMiDataSet As New CLSdevuelveDts
    Dim IclsConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Holds the full unfiltered list for TextChanged to filter; a caller must fill it before
    ''' showing the form with cargaMiDT nonzero, with columns named Codigo and Descripcion.
    ''' </summary>
    Public dt As DataTable
    Public cargaMiDT As Byte = 0
    ''' <summary>
    ''' Handed by FrmGen21 to BuscaF3 as its cargaMiDT: 0, the search reads the G* globals.
    ''' </summary>
    Public PosColumnaClave As Byte = 0
    Public GCodigo As String
    Public GDescripcion As String
    Public Gidentificador As String
    ''' <summary>
    ''' DCodigo, DDescripcion and Didentificador are plain pass-throughs to the public G* fields, so
    ''' both names read and write the same value.
    ''' </summary>
    Public Property DCodigo() As String
        Get
            Return GCodigo
        End Get
        Set(ByVal value As String)
            GCodigo = value
        End Set
    End Property
    Public Property DDescripcion() As String
        Get
            Return GDescripcion
        End Get
        Set(ByVal value As String)
            GDescripcion = value
        End Set
    End Property
    Public Property Didentificador() As String
        Get
            Return Gidentificador
        End Get
        Set(ByVal value As String)
            Gidentificador = value
        End Set
    End Property
    ''' <summary>
    ''' Clicking outside the form closes it without picking a row, and the results keep the blank
    ''' values set at load.
    ''' </summary>
    Private Sub FrmGen002_Busquedas_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub FrmGen002_Busquedas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' Results are blanked first so that closing without a selection leaves the caller with
        ' empty strings.
        GCodigo = ""
        GDescripcion = ""
        Gidentificador = ""
        BuscaDat.Text = ""
        ' The grid is let go of the previous search's list, so that binding bsDatos again binds its
        ' columns to this search's list (Mono's grid keeps a bound column on the old list's column).
        ContieneDat.DataSource = Nothing

        ' Any nonzero cargaMiDT means the caller supplied dt, so no query runs.
        If Me.cargaMiDT = 0 Then
            Call llenar()
        Else
            Call CargarMiDataTable()
        End If


        ' Setting the text raises TextChanged, which filters dt; this must come after dt is loaded
        ' above.
        If sTextoF3 <> "" Then
            Me.BuscaDat.Text = sTextoF3
            Me.BuscaDat.Focus()
        End If

    End Sub

    Private Sub FrmGen002_Busquedas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Escape is a cancel: it blanks the results before closing, unlike a plain deactivation.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            GCodigo = ""
            GDescripcion = ""
            Gidentificador = ""
            Me.Close()
        End If

    End Sub
    Private Sub BuscaDat_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BuscaDat.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Call SeleccionaRegistro()
        End If
    End Sub
    Private Sub ContieneDat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ContieneDat.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SeleccionaRegistro()

        End If
    End Sub
    Private Sub ContieneDat_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContieneDat.DoubleClick
        Call SeleccionaRegistro()
    End Sub
    Private Sub llenar()
        Dim cadena As String
        Dim cadenaIdentificador As String = OdbConnection.GCampo1
        If OdbConnection.GCampo3 = "" Then
            ' When GCampo3 is empty only two columns come back, so the grid has no third
            ' Identificador cell for SeleccionaRegistro to read.
            cadena = "DISTINCT " & OdbConnection.GCampo1 & " As Codigo, upper(" & OdbConnection.GCampo2 & ") As Descripcion"
        Else
            cadena = "DISTINCT " & OdbConnection.GCampo1 & " As Codigo, upper(" & OdbConnection.GCampo2 & ") As Descripcion, " & OdbConnection.GCampo3 & " As Identificador"

        End If
        Try
            Dim mDT As New DataSet
            ' The like clause matches GCampo1 anywhere in the value, ignoring case; at load
            ' BuscaDat is empty, so the pattern is '%%'. GCondicion is placed directly before it,
            ' so it must end with whatever joins it to the like clause.
            mDT = (clsMiDataSet.DevuelveDTS(cadena, OdbConnection.Gtabla, OdbConnection.GCondicion & " Upper(" & cadenaIdentificador & ") like Upper('%" & BuscaDat.Text & "%')", 0))

            ' Kept in dt so later typing filters this result in memory.
            dt = mDT.Tables(0)
            Dim TtlRegistros As Integer = dt.Rows.Count
            
            bsDatos.DataSource = mDT.Tables(0)
            clsMiControl.llenarGrid(ContieneDat, bsDatos)

            clsMiControl.TrimDataGridView(ContieneDat)
            ContieneDat.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub CargarMiDataTable()
        ' Shows the caller's table as it is, with its own columns.
        bsDatos.DataSource = dt
        clsMiControl.llenarGrid(ContieneDat, bsDatos)
        clsMiControl.TrimDataGridView(ContieneDat)
        ContieneDat.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscaDat.TextChanged
        Dim comandobusca As String = " DISTINC " & OdbConnection.GCampo1 & " As Codigo, upper(" & OdbConnection.GCampo2 & ") As Descripcion"
        ' Like treats [, ?, # and * as pattern characters, so each is wrapped in brackets to match
        ' literally; typing a*b gives *A[*]B*, which matches any code or description containing
        ' A*B, ignoring case.
        Dim patron As String = "*" + UCase(BuscaDat.Text).Replace("[", "[[]").Replace("?", "[?]").Replace("#", "[#]").Replace("*", "[*]") + "*"

        
        Try
            Dim filteredRows = From catalog In dt _
                              Where UCase(Convert.ToString(catalog.Item("Codigo"))) Like patron Or UCase(Convert.ToString(catalog.Item("Descripcion"))) Like patron

            ' CopyToDataTable throws on an empty sequence, so no matches shows dt.Clone, an empty
            ' table with the same columns.
            ContieneDat.DataSource = If(filteredRows.Any, filteredRows.CopyToDataTable, dt.Clone)
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub SeleccionaRegistro()
        Try
            ' Only the first cell decides whether a row can be taken: a blank value or the text
            ' .NULL. leaves the form open with no message.
            If ContieneDat.Rows.Count >= 1 Then
                Dim Campo1 As String = Convert.ToString(ContieneDat.CurrentRow.Cells(0).Value)
                If (Trim(Campo1) <> "" And Campo1 <> ".NULL.") Then 'validar
                    ' For AdminPAQ the cells are assigned as they are; otherwise DBNull cells are
                    ' skipped, so the matching result stays blank from load.
                    If sTipoSistema = "AdminPAQ" Then
                        GCodigo = ContieneDat.CurrentRow.Cells(0).Value
                        GDescripcion = ContieneDat.CurrentRow.Cells(1).Value
                        ' A third cell exists only when the list was loaded with an Identificador
                        ' column.
                        If ContieneDat.CurrentRow.Cells.Count > 2 Then Gidentificador = ContieneDat.CurrentRow.Cells(2).Value
                    Else
                        If ContieneDat.CurrentRow.Cells(0).Value IsNot System.DBNull.Value Then
                            GCodigo = ContieneDat.CurrentRow.Cells(0).Value
                        End If
                        If ContieneDat.CurrentRow.Cells(1).Value IsNot System.DBNull.Value Then
                            GDescripcion = ContieneDat.CurrentRow.Cells(1).Value
                        End If
                        If ContieneDat.CurrentRow.Cells.Count > 2 AndAlso ContieneDat.CurrentRow.Cells(2).Value IsNot System.DBNull.Value Then
                            Gidentificador = ContieneDat.CurrentRow.Cells(2).Value
                        End If
                    End If

                    ' The form closes only after a valid row is copied.
                    Me.Close()

                End If
            Else
                MessageBox.Show("Seleccione un registro existente", "Atención")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Private Sub ODescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            BuscaDat.Focus()

        End If
    End Sub

    Private Sub Ocodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            BuscaDat.Focus()

        End If
    End Sub

    Private Sub Ocodigo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        BuscaDat.Focus()
    End Sub

    Private Sub ODescripcion_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        BuscaDat.Focus()
    End Sub

    Private Sub FrmGen002_Busquedas_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        BuscaDat.Focus()
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        ' Same cancel as Escape.
        GCodigo = ""
        GDescripcion = ""
        Gidentificador = ""
        Me.Close()

    End Sub

    Private Sub FrmGen002_Busquedas_LostFocus(sender As System.Object, e As System.EventArgs) Handles Me.LostFocus


    End Sub

    Private Sub FrmGen002_Busquedas_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Resets the mode so the next showing of this instance queries the database unless the
        ' caller sets cargaMiDT again.
        Me.cargaMiDT = 0
    End Sub

    Private Sub BuscaDat_GotFocus(sender As Object, e As System.EventArgs) Handles BuscaDat.GotFocus
        ' Puts the caret after any text prefilled from sTextoF3, so typing extends the search
        ' instead of replacing it.
        Me.BuscaDat.SelectionStart = Me.BuscaDat.Text.Length
    End Sub
End Class
End Namespace
