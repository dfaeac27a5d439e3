' Lets a user choose a production order and replace one of its mixture rows in PLANEA_PRODUCCION
' with a substitute listed in CAT_SUSTITUTOS. On load, a background worker reads the eligible
' orders and a cache of every planning row joined to the product catalog. Choosing an order, by
' typing it or with F3, filters that cache into a components grid, then the current component's
' SECCION 4 rows into a mixtures grid, then queries the substitutes of the selected mixture into a
' third grid. The Sustituir button runs a second worker: it checks that the mixture has no MRP or
' material issued, builds a new structure from ESTRUC_PRODUCTO for the chosen substitute, deletes
' the old rows, inserts the new ones and reloads the cache. Queries that touch the product
' catalog, boolean literals or dates come in an AdminPAQ form and a SQL form, chosen by
' OdbConnection.sTipoSistema. The datCargados and BbanderaF3 flags keep grid and focus events from
' reloading data in the middle of a load.
Imports System.ComponentModel
Imports System.Data.DataTableExtensions
Imports System.Data.DataRowExtensions

Namespace COMERCIAL
Public Class FrmAmp03
    ''' <summary>
    ''' Helper instances shared by all methods. They fill and lock controls and show messages,
    ''' return query results as DataSets or single values, run SQL statements, and return a
    ''' product's structure table through EstructuraProducto.
    ''' </summary>
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Dim ICLSFuncionesTK As New ClsFuncionesTK
    ''' <summary>
    ''' Outcome of SustituirMezcla, read by BackgroundWorker2_RunWorkerCompleted. "1" means the
    ''' substitution went through and the grids must reload; any other value is an error text shown
    ''' to the user.
    ''' </summary>
    Dim textoMSG As String = ""
    ''' <summary>
    ''' The F3 key sets this to 10 so that the LostFocus caused by the sent TAB skips its own
    ''' lookup. Every other key in the order box resets it to 0.
    ''' </summary>
    Dim BbanderaF3 As Byte = 0
    ''' <summary>
    ''' Reentrancy flag for the grid loaders. Each loader sets an entry value (0, or 7 in
    ''' CargarComponentes) and an exit value (CargarMezclasS 4, CargarMezclas 2, CargarComponentes
    ''' 9), and LimpiarGrid leaves it at 1. The SelectionChanged handlers reload only when the flag
    ''' holds the value they test for, so rebinding a grid does not start another load.
    ''' </summary>
    Dim datCargados As Byte = 2
    ''' <summary>
    ''' Orders whose tracking state is 21 or 22 and that have no parent, as returned by CargarDatos,
    ''' still with their orden, folio and seccion columns.
    ''' </summary>
    Private dtOrdenesProduccion As DataTable
    ''' <summary>
    ''' Same schema without orden, folio and seccion, holding only the rows with seccion 1 or 2.
    ''' Both the F3 search and the typed-code lookup read from it.
    ''' </summary>
    Private dtOrdenesProduccionB As DataTable
    ''' <summary>
    ''' Cache of every PLANEA_PRODUCCION row joined to its product. Components and mixtures are
    ''' filtered from it in memory, so it must be reloaded after any write to that table.
    ''' </summary>
    Private dtTodosDatos As DataTable
    ''' <summary>
    ''' Binding sources for the anonymous-type lists that feed dgvComponentes and dgvMezclas.
    ''' </summary>
    Private WithEvents bsComponentes As New BindingSource
    Private WithEvents bsMezclas As New BindingSource

    ''' <summary>
    ''' Disposes both workers when the window handle goes away, which also covers a close that does
    ''' not go through tstSalir.
    ''' </summary>
    Private Sub FRMAMP03_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Me.BackgroundWorker1.Dispose()
        Me.BackgroundWorker2.Dispose()
    End Sub

    ''' <summary>
    ''' Locks the form and starts BackgroundWorker1 so the two initial queries do not block the UI.
    ''' The controls are unlocked again in RunWorkerCompleted.
    ''' </summary>
    Private Sub FRMAMP03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblEstado.Text = ""
        ICLSConfiguraControl.InicializaForm(Me, "Sustitución de Mezclas")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)
        ICLSLlenaControl.BloqueaControl(Me, True)

        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on BackgroundWorker1. Builds the order list and its lookup copy, then fills the
    ''' planning cache. Any exception is only shown in a message box, and the tables stay as they
    ''' were.
    ''' </summary>
    Private Sub CargarDatos()
        Try
            Dim dsP As New DataSet

            ' Codigo is the trimmed order number followed by the folio, '->' and tipodoc, plus '_'
            ' and the series when a series exists. For example, orden 15, folio 'ABC', tipodoc 'X'
            ' and series 'S' give '15ABC->X_S', and without a series '15ABC->X'. The other methods
            ' split this text back into its parts.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dsP = ICLSDevuelveDts.DevuelveDTS("IIF PP.seriedoc='',ALLTRIM(STR(PP.orden)+ALLTRIM(PP.folio+'->'+PP.tipodoc)),ALLTRIM(STR(PP.orden)+ALLTRIM(PP.folio+'->'+PP.tipodoc+'_'+seriedoc))) AS Codigo, " _
                                                  & "ALLTRIM(ALLTRIM(M5.ccodigop01)+' --> '+ALLTRIM(M5.cnombrep01)) AS Descripcion, " _
                                                  & "PP.cnombrep01 AS Identificador, PP.orden, PP.folio, PP.seccion", _
                                                  "seguimiento Seg INNER JOIN planea_produccion PP ON (Seg.cfolio = PP.orden and seg.tipodoc=pp.tipodoc and seg.serie=pp.seriedoc) " _
                                                  & "INNER JOIN MGW10005 M5 ON PP.idprodu01 = M5.cidprodu01", _
                                                  "WHERE (Seg.ESTADO = 21 OR Seg.ESTADO = 22) AND (EMPTY(PP.PADRE) OR PP.PADRE='0') " _
                                                  & "ORDER BY orden, folio", 0)
            Else
                ' SQL form of the same query. A null series also counts as no series, and the
                ' product table and its columns use the admProductos names.
                dsP = ICLSDevuelveDts.DevuelveDTS("CASE WHEN (PP.seriedoc='' or PP.seriedoc IS NULL) " _
                                                  & "THEN RTRIM(LTRIM(STR(PP.orden)))+RTRIM(LTRIM(PP.folio+'->'+PP.tipodoc)) " _
                                                  & "ELSE RTRIM(LTRIM(STR(PP.orden)))+RTRIM(LTRIM(PP.folio+'->'+PP.tipodoc+'_'+PP.seriedoc)) " _
                                                  & "END AS Codigo," _
                                                  & "RTRIM(LTRIM(M5.CCODIGOPRODUCTO))+' --> '+RTRIM(LTRIM(M5.CNOMBREPRODUCTO)) AS Descripcion," _
                                                  & "PP.cnombrep01 AS Identificador, PP.orden, PP.folio, PP.seccion", _
                                                  "seguimiento Seg INNER JOIN planea_produccion PP ON (Seg.cfolio = PP.orden and seg.tipodoc=pp.tipodoc and seg.serie=pp.seriedoc) " _
                                                  & "INNER JOIN admProductos M5 ON PP.idprodu01 = M5.CIDPRODUCTO", _
                                                  "WHERE (Seg.ESTADO = 21 OR Seg.ESTADO = 22) AND (PP.PADRE!=NULL OR PP.PADRE='0') " _
                                                  & "ORDER BY orden, folio", 0) 'cambios PAQ
            End If


            ' Clone copies only the schema, so the lookup table starts empty and is filled by
            ' ImportRow below.
            Me.dtOrdenesProduccion = dsP.Tables(0)
            Me.dtOrdenesProduccionB = dtOrdenesProduccion.Clone

            ' Only rows with seccion 1 or 2 become searchable order codes.
            Dim dtr As System.Data.DataRow() = dtOrdenesProduccion.Select("seccion = 1 OR seccion = 2")
            For Each row As DataRow In dtr
                dtOrdenesProduccionB.ImportRow(row)
            Next

            ' Dropping these columns leaves Codigo, Descripcion and Identificador, the columns the
            ' F3 search and the LostFocus lookup work with.
            dtOrdenesProduccionB.Columns.Remove("orden")
            dtOrdenesProduccionB.Columns.Remove("folio")
            dtOrdenesProduccionB.Columns.Remove("seccion")

            ' Fills the cache in the same background pass, so the components grid can be filtered
            ' as soon as an order is chosen.
            CargarTodosDatos()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the whole planning cache. It is called at start-up and after each substitution.
    ''' </summary>
    Private Sub CargarTodosDatos()
        Try
            Dim ds As New DataSet
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ds = ICLSDevuelveDts.DevuelveDTS("M5.*, PP.*", _
                                                  "PLANEA_PRODUCCION PP " _
                                                  & "INNER JOIN MGW10005 M5 ON M5.CIDPRODU01 = PP.IDPRODU01 ", _
                                                  "ORDER BY CCODIGOP01", 0)
            Else
                ' Aliases the admProductos columns to the AdminPAQ names CCODIGOP01, CNOMBREP01
                ' and CFECHAEX01. This lets the LINQ filters and projections read the same column
                ' names on either backend.
                ds = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO as CCODIGOP01,M5.CNOMBREPRODUCTO as CNOMBREP01,m5.CFECCOSEX1 as CFECHAEX01, PP.*", _
                                                  "PLANEA_PRODUCCION PP " _
                                                  & "INNER JOIN admProductos M5 ON M5.CIDPRODUCTO = PP.IDPRODU01", _
                                                  "ORDER BY CCODIGOPRODUCTO", 0) 'cambios PAQ
            End If
            dtTodosDatos = ds.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    
    ''' <summary>
    ''' Executes on a pool thread; the UI is restored only in the completed handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Me.CargarDatos()
    End Sub

    ''' <summary>
    ''' Clears the busy message, unlocks the controls and puts the cursor in the order box.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
        ICLSLlenaControl.BloqueaControl(Me, False)
        txtCProduccion.Focus()
    End Sub
    
#Region "botones menu"
    ''' <summary>
    ''' Starts the substitution only when an order is entered, at least one substitute row exists,
    ''' and the selected substitute's product differs from the selected mixture's product. The
    ''' substitutes query can also return the current mixture itself, which is why equality is
    ''' checked. The form stays locked until BackgroundWorker2 completes.
    ''' </summary>
    Private Sub tstSustituir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSustituir.Click
        If txtCProduccion.Text <> "" Then
            If dgvMezclasS.RowCount > 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 4)
                If Trim(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDPRODU01").Index).Value) <> Trim(dgvMezclasS.SelectedCells(dgvMezclasS.Columns.Item("CIDPRODU01").Index).Value) Then
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    Me.BackgroundWorker2.RunWorkerAsync()
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede cambiar por la misma mezcla", 3)
                End If
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No cuenta con mezclas sustitutas", 3)
            End If
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione una orden de producción", 2)
        End If
    End Sub
#End Region

#Region "dgv control"
    'al entrar en cualquier celda del dgv de mezclas
    Private Sub dgvMezclas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMezclas.SelectionChanged
        ' Reloads the substitutes only when datCargados equals 1, the value LimpiarGrid leaves
        ' behind. The loaders set other values, so selection events raised while they rebind grids
        ' are ignored.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        If datCargados = 1 Then
            LimpiarGrid(Me.dgvMezclasS)
            CargarMezclasS()
        End If
    End Sub

    Private Sub dgvComponentes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvComponentes.SelectionChanged
        ' Reloads mixtures and substitutes for the current component only while datCargados equals
        ' 10.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 10)
        If datCargados = 10 Then
            LimpiarGrid(Me.dgvMezclas)
            LimpiarGrid(Me.dgvMezclasS)
            CargarMezclas()
        End If
    End Sub

    ''' <summary>
    ''' Removes rows one at a time from the top until none remain. The flag is 0 during the loop, so
    ''' the SelectionChanged events raised by each removal do nothing; it is set to 1 at the end.
    ''' </summary>
    Private Sub LimpiarGrid(ByVal dgvLimpiar As DataGridView)
        datCargados = 0
        Dim cont As Integer = 0
        cont = dgvLimpiar.Rows.Count
        While cont > 0
            dgvLimpiar.Rows.RemoveAt(0)
            cont = dgvLimpiar.Rows.Count
        End While
        datCargados = 1
    End Sub
#End Region

    ''' <summary>
    ''' Fills dgvMezclasS with the substitutes of the selected mixture for the current component.
    ''' Only a mixture row with seccion 4 gets a query; otherwise the grid is left as it is.
    ''' </summary>
    Private Sub CargarMezclasS()
        datCargados = 0
        Try
            Dim seccion As String = ""
            Dim IDPRODU01_P As String = ""
            Dim IDPRODU01_M As String = ""
            Dim IDPRODU01_B As String = ""
            Dim IDENT As String = ""
            Dim codigoMZ As String = ""

            ' Reads the selected mixture row, and the component from dgvComponentes.CurrentRow.
            ' These ids are concatenated into the query text below.
            seccion = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("seccion").Index).Value, String))
            IDPRODU01_P = Trim(CType(dgvComponentes.Item(dgvComponentes.Columns.Item("IDPRODU01").Index, dgvComponentes.CurrentRow.Index).Value, String))
            IDPRODU01_M = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDPRODU01").Index).Value, String))
            IDPRODU01_B = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDPRODU01B").Index).Value, String))
            IDENT = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDENT").Index).Value, String))
            codigoMZ = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("CODIGO").Index).Value, String))

            If seccion = "4" Then
                Dim dsM As New DataSet
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Matches CAT_SUSTITUTOS rows whose CIDPRODU01 is the component and whose
                    ' CIDPRODU02 is the mixture or its IDPRODU01B product. It then lists the
                    ' products named in CIDPRODU03 or CIDPRODU02, so the current mixture can
                    ' appear next to its substitutes.
                    dsM = ICLSDevuelveDts.DevuelveDTS("DISTINC M5.CCODIGOP01 as codigoMzS, M5.CNOMBREP01 as nombreMzS, M5.CIDPRODU01, CS.FACTOR", _
                                              "MGW10005 M5 " _
                                              & "INNER JOIN CAT_SUSTITUTOS CS ON (CS.CIDPRODU01 = " & IDPRODU01_P & " AND CS.CIDPRODU02 = " & IDPRODU01_M _
                                              & ") OR (CS.CIDPRODU01 = " & IDPRODU01_P & " AND CS.CIDPRODU02 = " & IDPRODU01_B & ")", _
                                              " WHERE M5.CIDPRODU01 = CS.CIDPRODU03 OR M5.CIDPRODU01 = CS.CIDPRODU02", 0)
                Else
                    dsM = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO as codigoMzS, M5.CNOMBREPRODUCTO as nombreMzS, M5.CIDPRODUCTO CIDPRODU01, CS.FACTOR", _
                                                    "admProductos M5 " _
                                                    & "INNER JOIN CAT_SUSTITUTOS CS ON (CS.CIDPRODU01 = " & IDPRODU01_P & " AND CS.CIDPRODU02 = " & IDPRODU01_M _
                                                    & ") OR (CS.CIDPRODU01 = " & IDPRODU01_P & " AND CS.CIDPRODU02 = " & IDPRODU01_B & ")", _
                                                    " WHERE M5.CIDPRODUCTO = CS.CIDPRODU03 OR M5.CIDPRODUCTO = CS.CIDPRODU02", 0)
                End If

                ' The product id and FACTOR stay in the grid but hidden, because SustituirMezcla
                ' reads them from the selected row.
                dgvMezclasS.DataSource = dsM.Tables(0)
                dgvMezclasS.Columns.Item("CIDPRODU01").Visible = False
                dgvMezclasS.Columns.Item("FACTOR").Visible = False
                If dgvMezclasS.Rows.Count > 0 Then
                    ICLSLlenaControl.TrimDataGridView(dgvMezclasS)
                End If
            End If
            datCargados = 4
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dgvMezclas with the seccion 4 rows of the cache that match the current component on
    ''' ORDEN and FOLIO and whose padre equals that component's CODIGO. It then loads the
    ''' substitutes for the selected mixture.
    ''' </summary>
    Private Sub CargarMezclas()
        datCargados = 0
        Try
            Dim vidprodu01 As Int16 = dgvComponentes.CurrentRow.Index
            ' ORDEN is compared as Object against trimmed text through late-bound equality. The
            ' other fields are trimmed on both sides so that trailing spaces do not break the
            ' match. The projected names become the grid's column names, which SustituirMezcla and
            ' CargarMezclasS look up by name.
            bsMezclas.DataSource = dtTodosDatos.AsEnumerable _
                                .Where(Function(c) c.Field(Of Object)("ORDEN") = Trim(dgvComponentes.Item(dgvComponentes.Columns.Item("ORDEN").Index, vidprodu01).Value) _
                                            And Trim(c.Field(Of Object)("FOLIO")) = Trim(dgvComponentes.Item(dgvComponentes.Columns.Item("FOLIO").Index, vidprodu01).Value) _
                                            And Trim(c.Field(Of Object)("padre")) = Trim(dgvComponentes.Item(dgvComponentes.Columns.Item("CODIGO").Index, vidprodu01).Value) _
                                            And CDbl(Trim(c.Field(Of Object)("SECCION"))) = 4) _
                                .Select(Function(c) New With {.codigoM = c.Field(Of String)("CCODIGOP01"),
                                                              .nombreM = c.Field(Of String)("CNOMBREP01"),
                                                              .IDPRODU01 = c.Field(Of Object)("IDPRODU01"),
                                                              .IDPRODU01B = c.Field(Of Object)("IDPRODU01B"),
                                                              .CODIGO = c.Field(Of Object)("CODIGO"),
                                                              .IDENT = c.Field(Of Object)("IDENT"),
                                                              .seccion = c.Field(Of Object)("seccion"),
                                                              .CIDMOVIM01 = c.Field(Of Object)("CIDMOVIM01"),
                                                              .CFECHAEX01 = c.Field(Of Object)("CFECHAEX01"),
                                                              .SERIE = c.Field(Of Object)("SERIE"),
                                                              .CANTIDAD = c.Field(Of Object)("CANTIDAD"),
                                                              .FINICIAL = c.Field(Of Object)("FINICIAL"),
                                                              .FFINAL = c.Field(Of Object)("FFINAL"),
                                                              .MRP = c.Field(Of Object)("MRP"),
                                                              .SALIDA_ACT = c.Field(Of Object)("SALIDA_ACT")}).ToList()
            ' The bound list is a snapshot, so changes to the cache appear only after
            ' CargarMezclas runs again.
            dgvMezclas.DataSource = bsMezclas

            ' Only codigoM, nombreM, CANTIDAD and FFINAL stay visible; the hidden columns carry
            ' the values SustituirMezcla copies into the new rows. When the list is empty, column
            ' setup is skipped and the substitutes grid is cleared instead.
            If dgvMezclas.Rows.Count > 0 Then
                dgvMezclas.Columns.Item("IDPRODU01").Visible = False
                dgvMezclas.Columns.Item("IDPRODU01B").Visible = False
                dgvMezclas.Columns.Item("CODIGO").Visible = False
                dgvMezclas.Columns.Item("IDENT").Visible = False
                dgvMezclas.Columns.Item("seccion").Visible = False
                dgvMezclas.Columns.Item("CIDMOVIM01").Visible = False
                dgvMezclas.Columns.Item("CFECHAEX01").Visible = False
                dgvMezclas.Columns.Item("SERIE").Visible = False
                dgvMezclas.Columns.Item("CANTIDAD").Visible = True
                dgvMezclas.Columns.Item("FINICIAL").Visible = False
                dgvMezclas.Columns.Item("FFINAL").Visible = True
                dgvMezclas.Columns.Item("MRP").Visible = False
                dgvMezclas.Columns.Item("SALIDA_ACT").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvMezclas)
                CargarMezclasS()
            Else
                LimpiarGrid(dgvMezclasS)
            End If
            datCargados = 2
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the order code in txtCProduccion and fills dgvComponentes with the cache rows of that
    ''' order, folio and series whose SUFIJO is at least 0 and whose SECCION is below 4. It then
    ''' chains to CargarMezclas for the current component.
    ''' </summary>
    Private Sub CargarComponentes()
        Dim qCCODIGOP01 As String
        Dim qCNOMBREP01 As String
        Dim quien As String
        qCCODIGOP01 = ""
        qCNOMBREP01 = ""
        quien = ""
        ' Key read from tblconceptostk that marks where the folio starts inside the order code.
        ' The order number is the text before its first occurrence.
        Dim Ident As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=3", "S").Trim
        qCCODIGOP01 = Mid(txtCProduccion.Text, 2, txtCProduccion.Text.Length - 5)
        ' The second assignment is the one that is used. With a key first found at index 2 in
        ' '15ABC->X_S', the order is '15'.
        qCCODIGOP01 = txtCProduccion.Text.Substring(0, txtCProduccion.Text.IndexOf(Ident))
        qCNOMBREP01 = Mid(txtCProduccion.Text, txtCProduccion.Text.Length - 1, 2)
        ' The folio is exactly three characters starting at the key, 'ABC' in the same example.
        qCNOMBREP01 = txtCProduccion.Text.Substring(txtCProduccion.Text.IndexOf(Ident), 3)
        If txtCProduccion.Text.Contains("_") Then
            ' The series is everything after the first '_', 'S' in the example. Without '_' it
            ' stays empty, which matches rows whose SERIEDOC trims to empty.
            quien = txtCProduccion.Text.Substring(txtCProduccion.Text.IndexOf("_") + 1)
        End If

        datCargados = 7
        Try
            ' SUFIJO and SECCION are compared as Object against numbers through late binding. The
            ' projected names (codigoC, CODIGO, CANTIDAD, PROCESO and so on) are the column names
            ' SustituirMezcla reads from the selected row.
            bsComponentes.DataSource = dtTodosDatos.AsEnumerable _
                                .Where(Function(c) c.Field(Of Object)("ORDEN") = qCCODIGOP01 _
                                            And Trim(c.Field(Of Object)("FOLIO")) = Trim(qCNOMBREP01) _
                                            And Trim(c.Field(Of Object)("SERIEDOC")) = Trim(quien) _
                                            And c.Field(Of Object)("SUFIJO") >= 0 _
                                            And c.Field(Of Object)("SECCION") < 4) _
                                .Select(Function(c) New With {.codigoC = c.Field(Of String)("CCODIGOP01"),
                                                              .nombreC = c.Field(Of String)("CNOMBREP01"),
                                                              .ORDEN = c.Field(Of Object)("ORDEN"),
                                                              .FOLIO = c.Field(Of Object)("FOLIO"),
                                                              .CODIGO = c.Field(Of Object)("CODIGO"),
                                                              .IDPRODU01 = c.Field(Of Object)("IDPRODU01"),
                                                              .IDPRODU01B = c.Field(Of Object)("IDPRODU01B"),
                                                              .CANTIDAD = c.Field(Of Object)("CANTIDAD"),
                                                              .UNIDAD = c.Field(Of Object)("UNIDAD"),
                                                              .PROCESO = c.Field(Of Object)("PROCESO")}).ToList()
            dgvComponentes.DataSource = bsComponentes
            ' IDPRODU01 and CANTIDAD stay visible next to the code and name. With no component
            ' rows, both dependent grids are emptied.
            If dgvComponentes.Rows.Count > 0 Then
                dgvComponentes.Columns.Item("ORDEN").Visible = False
                dgvComponentes.Columns.Item("FOLIO").Visible = False
                dgvComponentes.Columns.Item("CODIGO").Visible = False
                dgvComponentes.Columns.Item("IDPRODU01").Visible = True
                dgvComponentes.Columns.Item("IDPRODU01B").Visible = False
                dgvComponentes.Columns.Item("CANTIDAD").Visible = True
                dgvComponentes.Columns.Item("PROCESO").Visible = False
                dgvComponentes.Columns.Item("UNIDAD").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvComponentes)
                ' Loads the mixtures of whichever component is current after binding.
                CargarMezclas()
            Else
                LimpiarGrid(dgvMezclas)
                LimpiarGrid(dgvMezclasS)
            End If
            datCargados = 9
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "combo opculto orden prod"
    ''' <summary>
    ''' F3 button; it runs the same search as pressing F3 in the order box.
    ''' </summary>
    Private Sub cmdF3Produccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Produccion.Click
        ConsultaOrdenesProduccion()
    End Sub

    ''' <summary>
    ''' Opens the F3 search over dtOrdenesProduccionB and copies the chosen code and description
    ''' from FrmGen002_Busquedas. Setting the text raises TextChanged, which clears the grids, so
    ''' CargarComponentes has to run after it. The status label is then filled from the order's
    ''' tracking row.
    ''' </summary>
    Private Sub ConsultaOrdenesProduccion()
        Try
            ICLSConfiguraControl.BuscaF3(txtCProduccion, 3, 1, Me.dtOrdenesProduccionB)
            txtCProduccion.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtOPDescrip.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            If txtCProduccion.Text <> "" Then
                CargarComponentes()

                Dim qCCODIGOP01 As String = ""
                Dim Ident As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 and ident=3", "S").Trim
                qCCODIGOP01 = Mid(txtCProduccion.Text, 2, txtCProduccion.Text.Length - 5)
                qCCODIGOP01 = txtCProduccion.Text.Substring(4, txtCProduccion.Text.IndexOf(Ident))

                ' The status label shows the Clave of the tblconceptostk row with ctipodoc 10
                ' whose ident equals the seguimiento estado for that cFolio.
                lblEstado.Text = Trim(ICLSDevuelveDts.DevuelveValor("TC.Clave", "tblconceptostk TC inner join seguimiento S on TC.ident = S.estado", " where S.cFolio = " & qCCODIGOP01 & " and TC.ctipodoc = 10", "S"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F3 runs the search and then sends TAB; setting BbanderaF3 to 10 makes the resulting
    ''' LostFocus skip its own lookup. Any other key resets the flag, so leaving the box validates
    ''' the typed code.
    ''' </summary>
    Private Sub txtCProduccion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProduccion.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 10
            ConsultaOrdenesProduccion()
            System.Windows.Forms.SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus with TAB, which triggers the LostFocus lookup.
    ''' </summary>
    Private Sub txtCProduccion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProduccion.KeyPress
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Validates a typed order code when the box loses focus and no F3 search came before it. An
    ''' exact match in dtOrdenesProduccionB fills the description, the components and the status. No
    ''' match shows a message and clears the grids.
    ''' </summary>
    Private Sub txtCProduccion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProduccion.LostFocus
        Try
            If BbanderaF3 = 0 Then
                If txtCProduccion.Text <> "" Then
                    txtCProduccion.Text = Trim(txtCProduccion.Text)

                    ' Single quotes are doubled so the code can sit inside the DataTable.Select
                    ' string literal.
                    Dim drr As System.Data.DataRow() = dtOrdenesProduccionB.Select("Codigo = '" & txtCProduccion.Text.Replace("'", "''") & "'")

                    If drr.Any Then
                        txtOPDescrip.Text = Trim(drr(0).Item("Descripcion"))

                        CargarComponentes()

                        Dim qCCODIGOP01 As String = ""
                        Dim qCNOMBREP01 As String = Nothing
                        Dim quien As String = Nothing
                        Dim Ident As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=3", "S").Trim
                        ' The order number is the text before the key. The tipodoc is the text
                        ' after '>', cut at '_', and the series starts two characters past the
                        ' first '_'. These three values filter the seguimiento row used for the
                        ' status label.
                        qCCODIGOP01 = Mid(txtCProduccion.Text, 1, txtCProduccion.Text.IndexOf(Ident))
                        qCNOMBREP01 = txtCProduccion.Text.Substring(txtCProduccion.Text.IndexOf(">") + 1)
                        If qCNOMBREP01.Contains("_") Then
                            qCNOMBREP01 = qCNOMBREP01.Substring(0, qCNOMBREP01.IndexOf("_"))
                            quien = txtCProduccion.Text.Substring(txtCProduccion.Text.IndexOf("_") + 2)
                        Else
                            quien = ""
                        End If

                        lblEstado.Text = Trim(ICLSDevuelveDts.DevuelveValor("TC.Clave", "tblconceptostk TC inner join seguimiento S on TC.ident = S.estado", " where S.cFolio = " & qCCODIGOP01 & " and TC.ctipodoc = 10 and S.tipodoc='" & qCNOMBREP01 & "' and S.serie='" & quien & "'", "S"))
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                        LimpiarGrid(dgvComponentes)
                        LimpiarGrid(dgvMezclas)
                        txtOPDescrip.Text = ""
                    End If

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any edit clears the status, the description, the components and the mixtures; the lookup
    ''' that follows loads them again.
    ''' </summary>
    Private Sub txtCProduccion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProduccion.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 5)
        lblEstado.Text = ""
        LimpiarGrid(dgvComponentes)
        LimpiarGrid(dgvMezclas)
        txtOPDescrip.Text = ""
    End Sub
#End Region


    ''' <summary>
    ''' Disposes the workers before closing; HandleDestroyed disposes them again on close.
    ''' </summary>
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.BackgroundWorker1.Dispose()
        Me.BackgroundWorker2.Dispose()
        Me.Close()
        MyBase.Dispose()
    End Sub
    
    ''' <summary>
    ''' Executes the substitution on a pool thread while the form is locked.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        SustituirMezcla()
    End Sub

    ''' <summary>
    ''' A textoMSG of "1" means success, so the cache and the mixtures grid are rebuilt from the new
    ''' rows. Otherwise the text is shown as an error. The form is unlocked in both cases.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If textoMSG <> "1" Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, textoMSG, 3)
        Else
            CargarTodosDatos()
            CargarMezclas()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
        End If
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' Replaces the selected mixture of the selected component, reading its values from the three
    ''' grids. It rejects the change when the mixture already has material issued or MRP, when it
    ''' has no IDENT or IDPRODU01B, or when the component's process has no MERMA. Otherwise it
    ''' builds the new rows with SustMezclaOrden, deletes the mixture's current rows and inserts the
    ''' new ones.
    ''' </summary>
    Private Sub SustituirMezcla()
        Try
            If dgvMezclas.Rows.Count > 0 Then
                ' Assumes success; each rejection below overwrites this value.
                textoMSG = "1"
                Dim C_ORDEN As String = ""
                Dim C_FOLIO As String = ""
                ' The order and folio read as CargarComponentes reads them, around the folio key.
                Dim sClave As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=3", "S").Trim
                C_ORDEN = txtCProduccion.Text.Substring(0, txtCProduccion.Text.IndexOf(sClave))
                C_FOLIO = txtCProduccion.Text.Substring(txtCProduccion.Text.IndexOf(sClave), 3)

                'Datos a copiar de ESTRUCTURAS OPTIMAS PADRE V1 
                Dim CANTIDAD As String = ""
                Dim PROCESO As String = ""
                Dim PADRE As String = ""
                Dim CODIGO As String = ""

                ' Component values. Its quantity and process drive the merma calculation, and its
                ' CODIGO becomes the parent of the new mixture row.
                CANTIDAD = Trim(CType(dgvComponentes.SelectedCells(dgvComponentes.Columns.Item("CANTIDAD").Index).Value, String))
                PROCESO = Trim(CType(dgvComponentes.SelectedCells(dgvComponentes.Columns.Item("PROCESO").Index).Value, String))
                PADRE = Trim(CType(dgvComponentes.SelectedCells(dgvComponentes.Columns.Item("CODIGO").Index).Value, String)) 'orden y folio de entrada
                CODIGO = Trim(CType(dgvComponentes.SelectedCells(dgvComponentes.Columns.Item("codigoC").Index).Value, String))


                'Datos a copiar de PLANEA PRODUCCION V2 
                Dim IDENT As String = ""
                Dim MRP As String = ""
                Dim SALIDA_ACT As String = ""
                Dim cidmovim01 As String = ""
                Dim IDPRODU01M As String = ""
                Dim IDPRODU01B As String = ""
                Dim CFECHAEX01 As Date
                Dim serie As String = ""
                Dim FINICIAL As Date
                Dim FFINAL As Date
                Dim codigoMZ As String = ""

                ' Mixture values. IDENT, MRP and SALIDA_ACT gate the substitution; cidmovim01, the
                ' dates and the series are carried into each inserted row.
                IDENT = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDENT").Index).Value, String))
                MRP = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("MRP").Index).Value, String))
                SALIDA_ACT = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("SALIDA_ACT").Index).Value, String))
                cidmovim01 = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("CIDMOVIM01").Index).Value, String))
                IDPRODU01M = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDPRODU01").Index).Value, String))
                IDPRODU01B = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("IDPRODU01B").Index).Value, String))

                ' Dates pass through text before conversion; an empty cell fails the conversion
                ' and ends in the catch block.
                CFECHAEX01 = CType(Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("CFECHAEX01").Index).Value, String)), Date)
                serie = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("SERIE").Index).Value, String))
                FINICIAL = CType(Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("FINICIAL").Index).Value, String)), Date)
                FFINAL = CType(Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("FFINAL").Index).Value, String)), Date)
                codigoMZ = Trim(CType(dgvMezclas.SelectedCells(dgvMezclas.Columns.Item("CODIGO").Index).Value, String))


                ' Fixed values written into each inserted row.
                Dim GRUPO As String = "0"
                Dim BAUTOR As String = "1"
                Dim TURNOS As String = "0"

                Dim F As String
                Dim C As String

                ' False literals in each backend's syntax: .F. for the AdminPAQ tables, 0 for SQL.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    F = ".F."
                    C = ".F."
                Else
                    F = "0"
                    C = "0"
                End If


                Dim DT_PP As DataTable
                Dim ds_PP As New DataSet

                ' Current rows of this mixture in the order: the mixture row itself (matched on
                ' CODIGO) and its children (matched on PADRE). The DELETE below uses the same
                ' condition.
                ds_PP = ICLSDevuelveDts.DevuelveDTS("*", "PLANEA_PRODUCCION", "WHERE ORDEN = " + C_ORDEN + " AND FOLIO = " + "'" + C_FOLIO + "'" + " AND (PADRE = " + "'" + codigoMZ + "'" + " OR CODIGO = " + "'" + codigoMZ + "'" + ")", 0)
                DT_PP = ds_PP.Tables(0)
                ' Any of those rows with material already issued blocks the change. MRP and
                ' SALIDA_ACT of the selected row are checked next.
                Dim dr_tmp() As DataRow = DT_PP.Select("SALIDA_ACT > 0")
                If dr_tmp.Count > 0 Then
                    textoMSG = "La mezcla ya tiene MRP o ya tiene salidas de MP, no es posible realizar la sustitución"
                    Exit Sub
                End If
                ' Text is compared with 0 through late binding, so these cells must hold numeric
                ' text.
                If MRP > 0 Or SALIDA_ACT > 0 Then
                    textoMSG = "La mezcla ya tiene MRP o ya tiene salidas de MP, no es posible realizar la sustitución"
                    Exit Sub
                End If
                ' A zero IDENT or IDPRODU01B blocks the change.
                If IDENT = 0 Or IDPRODU01B = 0 Then
                    textoMSG = "La materia prima no se puede sustituir"
                    Exit Sub
                End If

                'Datos de la fila seleccionada de la tabla mezclas sustitutas
                Dim codigoMzS As String = ""
                Dim nombreMzS As String = ""
                Dim CIDPRODU01 As String = ""
                Dim FACTOR As String = ""

                codigoMzS = Trim(CType(dgvMezclasS.SelectedCells(dgvMezclasS.Columns.Item("codigoMzS").Index).Value, String))
                nombreMzS = Trim(CType(dgvMezclasS.SelectedCells(dgvMezclasS.Columns.Item("nombreMzS").Index).Value, String))
                CIDPRODU01 = Trim(CType(dgvMezclasS.SelectedCells(dgvMezclasS.Columns.Item("CIDPRODU01").Index).Value, String))
                FACTOR = Trim(CType(dgvMezclasS.SelectedCells(dgvMezclasS.Columns.Item("FACTOR").Index).Value, String))

                '---proceso mermas---
                Dim Mermas As String = ""
                Dim C_CANTIDAD As String = ""
                ' Looks up the MERMA of the component's process. An empty or "NULL" answer stops
                ' here.
                Mermas = Trim(ICLSDevuelveDts.DevuelveValor("MERMA", "PROCESOS", "WHERE CLAVE = '" & PROCESO & "'", "S"))
                If Mermas = "NULL" Or Mermas = "" Then
                    textoMSG = "El producto: " & PADRE & " no tiene un proceso asignado"
                    Exit Sub
                End If
                ' Raises the quantity by the merma. For example, CANTIDAD 100 with MERMA 0.05
                ' gives C_CANTIDAD 5 and CANTIDAD 105.
                C_CANTIDAD = CDec(Mermas) * CDec(CANTIDAD)
                CANTIDAD = CDec(CANTIDAD) + CDec(C_CANTIDAD)
                '----------

                'Para las mezclas de mezclas
                If IDPRODU01M = CIDPRODU01 Then
                    Dim dtTemp As DataTable = ICLSFuncionesTK.EstructuraProducto(IDPRODU01M, CANTIDAD, 0)
                    Dim rowsTemp As DataRow() = dtTemp.Select("seccion = 4")
                    If rowsTemp.Count = 0 Then
                        textoMSG = "Error, consulte a su administrador del sistema"
                        Exit Sub
                    End If
                    FACTOR = rowsTemp(0)("CANTIDAD_U").ToString
                End If

                Dim dttEXP As DataTable
                ' Builds the replacement rows. An empty table leaves the database untouched.
                dttEXP = SustMezclaOrden(CIDPRODU01, CANTIDAD, FACTOR, PADRE, IDPRODU01B)
                If dttEXP.Rows.Count > 0 Then
                    'Borrar PLANEA_PRODUCCION
                    ICLSManttoTablas.operacion("DELETE FROM PLANEA_PRODUCCION" + Chr(32) + "WHERE ORDEN = " + C_ORDEN + " AND FOLIO = " + "'" + C_FOLIO + "'" + " AND (PADRE = " + "'" + codigoMZ + "'" + " OR CODIGO = " + "'" + codigoMZ + "'" + ")")
                    ' Values bind to the column list by position, so rh fills RECHUMANO and
                    ' comp_mt fills SECCION. Order, folio, expiry date, series and start date come
                    ' from the replaced mixture; the rest come from the generated row or from
                    ' fixed literals.
                    For Each dtr As DataRow In dttEXP.Rows
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' AdminPAQ dates use the strict {^yyyy/MM/dd} literal, and {} for an
                            ' empty date.
                            ICLSManttoTablas.operacion("INSERT INTO PLANEA_PRODUCCION (padre, codigo, producto, idprodu01, RECHUMANO, " _
                                      & "SECCION, unidad, cantidad, proceso, cantidad_u, " _
                                      & "sufijo, reservado, totalprod, cidmovim01, idprodu01b, " _
                                      & "ORDEN, FOLIO, " _
                                      & "CFECHAEX01, SERIE, GRUPO, FINICIAL, " _
                                      & "TINICIAL, FFINAL, TFINAL, MPRESERVA, " _
                                      & "BAUTOR, CNOMBREP01, PRODUCIR, PXHORA, " _
                                      & "DURHORAS, HORAS_EXT, FECH_PROD, MAQUINA, " _
                                      & "MOLDE, BNOLABORAL, BMANTO, BMOVIMIEN, " _
                                      & "DIAS, TURNOS, TURNO_EX, " _
                                      & "MRP, SALIDA_ACT, ENT_PROD, CANCEL_VIR, " _
                                      & "ESTADO, STATORD, FCIERRE, " _
                                      & "btcambiom, idturno, movdestino, Tmuerto) " _
                                      & "VALUES('" & dtr("padre") & "', '" & dtr("codigo") & "', '" & dtr("producto") & "', " _
                                      & dtr("idprodu01") & ", " & dtr("rh") & ", " & dtr("comp_mt") & ", " & dtr("unidad") & ", " _
                                      & dtr("cantidad") & ", '" & dtr("proceso") & "', " & dtr("cantidad_u") & ", " _
                                      & dtr("sufijo") & ", " & dtr("reservado") & ", " _
                                      & dtr("totalprod") & ", " & cidmovim01 & ", " & dtr("idprodu01b") & ", " _
                                      & C_ORDEN & ", '" & C_FOLIO & "', {^" & CFECHAEX01.ToString("yyyy/MM/dd") & "}" & ", " & serie & ", " & GRUPO & ", {^" _
                                      & FINICIAL.ToString("yyyy/MM/dd") & "}" & ", " & BAUTOR & ", {}, " & TURNOS & ", " & F & ", " & C & ", '" _
                                      & dtr("NOMBRE") & "', 0, 0, 0, 0, {}, ' ', ' '" _
                                      & ", .F., .F., .F., 0, 0, 0, 0, 0, 0" _
                                      & ", .F., 0, 0, {}, .F., 0,0,0)")
                        Else
                            ' SQL form: dates are 'yyyyMMdd' strings, and NULL appears where the
                            ' AdminPAQ form writes an empty date.
                            ICLSManttoTablas.operacion("INSERT INTO PLANEA_PRODUCCION (padre, codigo, producto, idprodu01, RECHUMANO, " _
                                     & "SECCION, unidad, cantidad, proceso, cantidad_u, " _
                                     & "sufijo, reservado, totalprod, cidmovim01, idprodu01b, " _
                                     & "ORDEN, FOLIO, " _
                                     & "CFECHAEX01, SERIE, GRUPO, FINICIAL, " _
                                     & "TINICIAL, FFINAL, TFINAL, MPRESERVA, " _
                                     & "BAUTOR, CNOMBREP01, PRODUCIR, PXHORA, " _
                                     & "DURHORAS, HORAS_EXT, FECH_PROD, MAQUINA, " _
                                     & "MOLDE, BNOLABORAL, BMANTO, BMOVIMIEN, " _
                                     & "DIAS, TURNOS, TURNO_EX, " _
                                     & "MRP, SALIDA_ACT, ENT_PROD, CANCEL_VIR, " _
                                     & "ESTADO, STATORD, FCIERRE, " _
                                     & "btcambiom, idturno, movdestino, Tmuerto) " _
                                     & "VALUES('" & dtr("padre") & "', '" & dtr("codigo") & "', '" & dtr("producto") & "', " _
                                     & dtr("idprodu01") & ", " & dtr("rh") & ", " & dtr("comp_mt") & ", " & dtr("unidad") & ", " _
                                     & dtr("cantidad") & ", '" & dtr("proceso") & "', " & dtr("cantidad_u") & ", " _
                                     & dtr("sufijo") & ", " & dtr("reservado") & ", " _
                                     & dtr("totalprod") & ", " & cidmovim01 & ", " & dtr("idprodu01b") & ", " _
                                     & C_ORDEN & ", '" & C_FOLIO & "','" & CFECHAEX01.ToString("yyyyMMdd") & "'" & ", " & serie & ", " & GRUPO & ", '" _
                                     & FINICIAL.ToString("yyyyMMdd") & "'" & ", " & BAUTOR & ",NULL, " & TURNOS & ", " & F & ", " & C & ", '" _
                                     & dtr("NOMBRE") & "', 0, 0, 0, 0, NULL, ' ', ' '" _
                                     & ", 0, 0, 0, 0, 0, 0, 0, 0, 0" _
                                     & ", 0, 0, 0, NULL, 0, 0,0,0)")
                        End If

                    Next
                    ' Refreshes the cache; the completed handler reloads it again before
                    ' rebuilding the mixtures grid.
                    CargarTodosDatos()
                End If
            Else
                textoMSG = "No cuenta con una mezcla registrada"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the rows that replace a mixture. It takes the first optimal structure (N_OPTIMO = 1)
    ''' of the substitute product and loads every ESTRUC_PRODUCTO row with that CODIGO. It reparents
    ''' the matching row under the component, then expands rows whose COMP_MT is 1, 2 or 4 one level
    ''' into their children.
    ''' </summary>
    Function SustMezclaOrden(ByVal IDPRODU01_R As String, ByVal PRODUCIR As String, ByVal FACTOR_MEZCLA As String, _
                             ByVal CODIGO_P As String, ByVal IDPRODU01_PB As String) As DataTable
        Dim dt As New DataTable
        Dim dtR As New DataTable

        Try
            'Tiene estructura optima para la segunda sección PADRE
            Dim dts As New DataSet
            Dim dtt As DataTable
            Dim _ctd As String = ""
            ' Mixture quantity. For example, PRODUCIR 105 and FACTOR_MEZCLA 0.5 give _ctd 52.5.
            _ctd = CDec(PRODUCIR) * CDec(FACTOR_MEZCLA)
            Dim row As Integer
            dtt = New DataTable
            dts = ICLSDevuelveDts.DevuelveDTS("PRODUCTO, CODIGO, PROCESO, N_OPTIMO", "ESTRUC_PRODUCTO", "WHERE IDPRODU01 = " + IDPRODU01_R + " AND N_OPTIMO = 1", 2)
            dtt = dts.Tables(0)

            ' Returning the empty table makes SustituirMezcla skip the delete and the inserts;
            ' textoMSG carries the reason.
            If dtt.Rows.Count = 0 Then
                textoMSG = "El producto no cuenta con una estructura predefinida"
                Return dt
            End If

            Dim _padre As String = Trim(dtt.Rows(0).Item("PRODUCTO").ToString)
            Dim codigoavo As String = Trim(dtt.Rows(0).Item("CODIGO").ToString)

            'SELECCIONAMOS LA PRIMERA ESTRUCTURA OPTIMA PADRE Y LA AGREGAMOS A UN DATATABLE
            Dim dss As New DataSet
            ' Blank placeholder columns, so the rows can later carry the values the INSERT reads.
            dss = ICLSDevuelveDts.DevuelveDTS("*, ' ' as CANTIDAD_U, ' ' as SUFIJO, ' ' as DISPONIBLE, ' ' as RESERVADO, ' ' as TOTALPROD, ' ' as CIDMOVIM01, " _
                                              & "' ' as EXPLOSION, ' ' as PASA_EXP, ' ' as IDPRODU01B", "ESTRUC_PRODUCTO", _
                                              "WHERE CODIGO = '" + codigoavo + "' ORDER BY PADRE ASC", 0)
            dt = dss.Tables(0)
            ' The row for this CODIGO is reparented under the component (CODIGO_P) and receives
            ' the factor and the scaled quantity.
            Dim c() As DataRow = dt.Select("CODIGO = '" + codigoavo + "'")
            c(0).Item("CANTIDAD_U") = FACTOR_MEZCLA
            c(0).Item("CANTIDAD") = _ctd
            c(0).Item("PADRE") = CODIGO_P
            c(0).Item("COMP_MT") = 1
            c(0).Item("UNIDAD") = 25
            c(0).Item("RESERVADO") = 0
            c(0).Item("SUFIJO") = 0

            'Ahora a empezar a explorar la tabla para las primeras 4 secciones
            dtR = dt.Copy
            row = 0
            Dim idprodu01 As String = ""
            For Each fila As DataRow In dtR.Rows
                ' Expands rows with COMP_MT 1, 2 or 4 whose EXPLOSION is not "True"; expanded rows
                ' get EXPLOSION set to True below.
                If ((Trim(fila("COMP_MT")) = "1") Or (Trim(fila("COMP_MT")) = "2") Or (Trim(fila("COMP_MT")) = "4")) And fila("EXPLOSION").ToString <> "True" Then
                    'para las mezclas de mezclas
                    CODIGO_P = Trim(fila("PADRE"))
                    idprodu01 = Trim(fila("CODIGO"))
                    Dim claveIdprodu As String = Trim(fila("IDPRODU01")) & 1 & " "

                    Dim dsOptima As New DataSet
                    ' Looks up the root optimal structure (PADRE '0') of the row's product.
                    ' Without one, textoMSG is set and the row stays as loaded.
                    dsOptima = ICLSDevuelveDts.DevuelveDTS("*", "ESTRUC_PRODUCTO", "WHERE IDPRODU01 = " & Trim(fila("IDPRODU01")) & " AND N_OPTIMO = 1 AND LTRIM(RTRIM(PADRE)) = '0'", 7)
                    If dsOptima.Tables(0).Rows.Count > 0 Then
                        Dim dsPMezcla As String = dsOptima.Tables(0).Rows(0)("PRODUCTO").ToString
                        Dim dsPNOM As String = dsOptima.Tables(0).Rows(0)("NOMBRE").ToString
                        Dim dsPMOLDE As String = dsOptima.Tables(0).Rows(0)("ID_MOLDE").ToString
                        Dim dsPLINL As String = dsOptima.Tables(0).Rows(0)("LINEAS").ToString
                        Dim dsPRH As String = dsOptima.Tables(0).Rows(0)("RH").ToString
                        Dim dsPPROCESO As String = dsOptima.Tables(0).Rows(0)("PROCESO").ToString
                        Dim dsPNOPT As String = dsOptima.Tables(0).Rows(0)("N_OPTIMO").ToString
                        Dim dsPCOD As String = dsOptima.Tables(0).Rows(0)("CODIGO").ToString
                        Dim dsPESOU As String = dsOptima.Tables(0).Rows(0)("PESO_U").ToString
                        Dim dsPESOC As String = dsOptima.Tables(0).Rows(0)("PESO_C").ToString
                        Dim dsPRANGO As String = dsOptima.Tables(0).Rows(0)("RANGO").ToString

                        ' The same header, quantity and flag values are written to the dtR row and
                        ' to dt at the same position; only dt is returned.
                        fila("PRODUCTO") = dsPMezcla
                        fila("NOMBRE") = dsPNOM
                        fila("ID_MOLDE") = dsPMOLDE
                        fila("LINEAS") = dsPLINL
                        fila("RH") = dsPRH
                        fila("PROCESO") = dsPPROCESO
                        fila("N_OPTIMO") = dsPNOPT
                        fila("PESO_U") = dsPESOU
                        fila("PESO_C") = dsPESOC
                        fila("RANGO") = dsPRANGO
                        fila("CANTIDAD_U") = FACTOR_MEZCLA
                        fila("CANTIDAD") = _ctd
                        fila("TOTALPROD") = _ctd
                        fila("IDPRODU01B") = IDPRODU01_PB
                        fila("COMP_MT") = 4
                        fila("UNIDAD") = 1
                        fila("EXPLOSION") = True

                        dt.Rows(row)("PRODUCTO") = dsPMezcla
                        dt.Rows(row)("NOMBRE") = dsPNOM
                        dt.Rows(row)("ID_MOLDE") = dsPMOLDE
                        dt.Rows(row)("LINEAS") = dsPLINL
                        dt.Rows(row)("RH") = dsPRH
                        dt.Rows(row)("PROCESO") = dsPPROCESO
                        dt.Rows(row)("N_OPTIMO") = dsPNOPT
                        dt.Rows(row)("PESO_U") = dsPESOU
                        dt.Rows(row)("PESO_C") = dsPESOC
                        dt.Rows(row)("RANGO") = dsPRANGO
                        dt.Rows(row)("CANTIDAD_U") = FACTOR_MEZCLA
                        dt.Rows(row)("CANTIDAD") = _ctd
                        dt.Rows(row)("TOTALPROD") = _ctd
                        dt.Rows(row)("IDPRODU01B") = IDPRODU01_PB
                        dt.Rows(row)("COMP_MT") = 4
                        dt.Rows(row)("UNIDAD") = 1
                        dt.Rows(row)("EXPLOSION") = True

                        Dim dsMezcla As New DataSet
                        ' Children of the root structure, re-attached under this row's CODIGO.
                        dsMezcla = ICLSDevuelveDts.DevuelveDTS("*, ' ' as CANTIDAD_U, ' ' as RESERVADO, ' ' as TOTALPROD, ' ' as IDPRODU01B, ' ' as PASA_EXP", "ESTRUC_PRODUCTO", "WHERE PADRE = '" + dsPCOD + "'", 0)
                        For Each dtrA As DataRow In dsMezcla.Tables(0).Rows
                            dtrA("PADRE") = idprodu01
                            ' CANTIDAD_U keeps the per-unit quantity before any scaling.
                            dtrA("CANTIDAD_U") = dtrA.Item("CANTIDAD")
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dtrA("PASA_EXP") = ".T."
                            Else
                                dtrA("PASA_EXP") = "0"
                            End If
                            ' COMP_MT 3 children are scaled by the mixture quantity and reserved
                            ' in full. For example, a per-unit 0.2 with _ctd 52.5 gives CANTIDAD,
                            ' RESERVADO and TOTALPROD of 10.5. Other children keep their per-unit
                            ' CANTIDAD.
                            If Trim(dtrA("COMP_MT")) = "3" Then
                                dtrA("CANTIDAD") = CDec(dtrA("CANTIDAD")) * CDec(_ctd)
                                dtrA("RESERVADO") = dtrA("CANTIDAD")
                                dtrA("TOTALPROD") = dtrA("CANTIDAD")
                                dtrA("IDPRODU01B") = dtrA("IDPRODU01")
                            End If
                            ' Copied field by field because the child row comes from another
                            ' table's schema. SUFIJO is 0 on every appended row.
                            Dim drr As DataRow = dt.NewRow
                            drr.Item("PADRE") = dtrA("PADRE")
                            drr.Item("CODIGO") = dtrA("CODIGO")
                            drr.Item("PRODUCTO") = dtrA("PRODUCTO")
                            drr.Item("IDPRODU01") = dtrA("IDPRODU01")
                            drr.Item("ID_MOLDE") = dtrA("ID_MOLDE")
                            drr.Item("NOMBRE") = dtrA("NOMBRE")
                            drr.Item("LINEAS") = dtrA("LINEAS")
                            drr.Item("RH") = dtrA("RH")
                            drr.Item("COMP_MT") = dtrA("COMP_MT")
                            drr.Item("UNIDAD") = dtrA("UNIDAD")
                            drr.Item("CANTIDAD") = dtrA("CANTIDAD")
                            drr.Item("PROCESO") = dtrA("PROCESO")
                            drr.Item("N_OPTIMO") = dtrA("N_OPTIMO")
                            drr.Item("PESO_U") = dtrA("PESO_U")
                            drr.Item("PESO_C") = dtrA("PESO_C")
                            drr.Item("RANGO") = dtrA("RANGO")
                            drr.Item("CANTIDAD_U") = dtrA("CANTIDAD_U")
                            drr.Item("RESERVADO") = dtrA("RESERVADO")
                            drr.Item("TOTALPROD") = dtrA("TOTALPROD")
                            drr.Item("IDPRODU01B") = dtrA("IDPRODU01B")
                            drr.Item("PASA_EXP") = dtrA("PASA_EXP")
                            drr.Item("SUFIJO") = 0
                            dt.Rows.Add(drr)
                        Next
                    Else
                        textoMSG = "No existe la estructura óptima"
                    End If
                End If
                ' Advanced for each dtR row so it stays aligned with dt.
                row += 1
            Next
        Catch ex As Exception
            ' On error, the partly built table is still returned and used by the caller.
            MessageBox.Show(ex.Message)
        End Try

        Return dt
    End Function

    Private Sub dgvComponentes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComponentes.CellContentClick

    End Sub
End Class
End Namespace
