' Lets the user pick a product and see its stock broken down by production lot. A product is
' chosen by typing its code, which is resolved when the field loses focus, or through the F3
' search. Either path ends in ConsultarDatos, which locks the form and starts BackgroundWorker1.
' The worker runs cargarDatos, which fills the lot table and two totals held in form fields. The
' completion handler then binds those results to the grid and text boxes and unlocks the form.
' Queries use the AdminPAQ table and column names or the other system's, depending on
' OdbConnection.sTipoSistema.
Namespace COMERCIAL
Public Class FrmGen03
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim IClsFuncionesTK As New ClsFuncionesTK

    ''' <summary>
    ''' Lot rows are filled on the worker thread by cargarDatos and bound to the grid only in
    ''' RunWorkerCompleted; entering the code field clears them.
    ''' </summary>
    Dim dttExistenciasLote As New DataTable

    ''' <summary>
    ''' Set to 1 when F3 is pressed in the code field, and reset to 0 by any other key. While it is
    ''' 1, neither the following LostFocus nor ConProducto starts a query.
    ''' </summary>
    Dim BbanderaF3 As Byte = 0
    ''' <summary>
    ''' Overall stock from ExistenciasAdmin, compared on screen against iTotalLote, the sum of
    ''' CUNIDADES over the lot rows.
    ''' </summary>
    Dim Existencias As Double
    Dim iTotalLote As Double

#Region "Formulario"

    Private Sub FRMGEN03_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FRMGEN03_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ICLSConfiguraControl.InicializaForm(Me, "Consulta de Lotes de Producción.")
    End Sub

#End Region

#Region "Producto"

    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
        ICLSLlenaControl.Letras(e, txtCodigoP)
    End Sub

    Private Sub txtCodigoP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.GotFocus
        ' Clears the previous results so they are not read as belonging to the product about to be
        ' entered.
        ICLSLlenaControl.LimpiaGrid(GrdLotesP, dttExistenciasLote)
    End Sub

    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigoP.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 1
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")
            ' Because the flag was just set to 1, ConProducto fills the product fields without
            ' starting ConsultarDatos.
            ConProducto()
        Else
            BbanderaF3 = 0
        End If
    End Sub

    ''' <summary>
    ''' Unlike the F3 key, the button leaves BbanderaF3 unchanged, so with the flag at 0 the chosen
    ''' product's lots load straight away.
    ''' </summary>
    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")
        ConProducto()
    End Sub

    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        Try

            If BbanderaF3 = 0 Then
                If Trim(txtCodigoP.Text) <> "" Then
                    If BbanderaF3 = 0 Then
                        DevuelveIdProducto()
                        ' DevuelveIdProducto leaves the name empty when no active product matches;
                        ' a literal "NULL" is treated as not found too.
                        If txtNombreP.Text = "NULL" Or txtNombreP.Text = "" Then
                            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Registro no encontrado", 1)
                            txtNombreP.Text = ""
                            Exit Sub
                        Else
                            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")
                        End If
                        ConsultarDatos()
                    End If
                Else
                    ' An empty code only clears the name; no query runs.
                    txtNombreP.Text = ""
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared OdbConnection search settings: the code, name and id columns, the table, and
    ''' a condition ending in "and ". It then opens the search through BuscaF3 and copies the
    ''' returned GCodigo, GDescripcion and Gidentificador into the three product boxes.
    ''' </summary>
    Private Sub ConProducto()
        Try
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

            ICLSConfiguraControl.BuscaF3(txtCodigoP)
            txtCodigoP.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNombreP.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            txtIdProd.Text = Trim(FrmGen002_Busquedas.Gidentificador)

            If txtNombreP.Text <> "NULL" And txtNombreP.Text <> "" Then
                If BbanderaF3 = 0 Then
                    ConsultarDatos()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the active product (status 1, type 1) whose code equals the typed text, doubling
    ''' single quotes so the text stays inside its SQL literal. On the non-AdminPAQ system the
    ''' columns are aliased to the AdminPAQ names, so the loop reads one set of names. With several
    ''' matches, the last row's values remain. With none, only the name is cleared and txtIdProd
    ''' keeps its old value.
    ''' </summary>
    Private Sub DevuelveIdProducto()
        Dim IdProducto As DataSet
        Dim Dt As DataTable = New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            IdProducto = ICLSdevuelveDts.DevuelveDTS("Cnombrep01, Cidprodu01", "MGW10005",
                                                     "WHERE Ccodigop01 ='" & Replace(txtCodigoP.Text, "'", "''") & "' and CSTATUSP01=1 AND CTIPOPRO01=1", 0)
        Else
            IdProducto = ICLSdevuelveDts.DevuelveDTS("CNOMBREPRODUCTO Cnombrep01, CIDPRODUCTO Cidprodu01", "admProductos",
                                                     "WHERE CCODIGOPRODUCTO ='" & Replace(txtCodigoP.Text, "'", "''") & "' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1", 0)
        End If

        Dt = IdProducto.Tables(0)
        If Dt.Rows.Count < 1 = False Then
            For Each R As DataRow In Dt.Rows()
                txtNombreP.Text = R.Item("Cnombrep01")
                txtIdProd.Text = R.Item("Cidprodu01")
            Next
        Else
            txtNombreP.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The form stays locked until RunWorkerCompleted unlocks it. RunWorkerAsync throws if the
    ''' worker is still busy.
    ''' </summary>
    Private Sub ConsultarDatos()
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo")
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        cargarDatos()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object,
                                                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs _
        ) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread, so this is where the worker's results, left in form fields, are
        ' put on the controls.
        GrdLotesP.DataSource = dttExistenciasLote
        ICLSLlenaControl.TrimDataGridView(GrdLotesP)
        txtELote.Text = Format(iTotalLote, "###,###,###,###.000")
        txtETotal.Text = Format(Existencias, "###,###,###,###.000")
        ' Compares the formatted strings, so totals that match to three decimals hide the total
        ' box; for example 12.0004 and 12.0 both show as 12.000.
        If txtELote.Text <> txtETotal.Text Then
            txtETotal.Visible = True
            lbltotal.Visible = True
        Else
            txtETotal.Visible = False
            lbltotal.Visible = False
        End If

        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It checks the product id and picks the zero-stock mode from
    ''' chkLote0. It then builds the warehouse filter and stores the overall stock, the lot table
    ''' and the lot sum in form fields for RunWorkerCompleted.
    ''' </summary>
    Friend Sub cargarDatos()
        Try


            Dim sFiltroAlmacenes As String
            Dim bExistencias As Byte
            Dim sNumeroLote As String
            Dim iIdProducto As Integer

            ' Runs on the worker thread: the controls are read on the UI thread through Invoke.
            Dim sIdProducto As String = Invoke(New Func(Of String)(Function() txtIdProd.Text))
            ' Without an id it returns before changing any field, so the completion handler shows
            ' the values those fields already held.
            If Trim(sIdProducto) = "" Then
                MessageBox.Show("Seleccione un producto valido", "Atención", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            End If
            sNumeroLote = Trim(Invoke(New Func(Of String)(Function() txtLote.Text)))
            ' CInt throws on a non-numeric id; the Catch below reports it.
            iIdProducto = CInt(sIdProducto)
            ' Checked gives 0 and unchecked gives 1; the value goes to ExistenciasLote as its
            ' third argument.
            If Invoke(New Func(Of Boolean)(Function() chkLote0.Checked)) = True Then
                bExistencias = 0
            Else
                bExistencias = 1
            End If

            sFiltroAlmacenes = ICLSLlenaControl.ElaboraFiltro("0", "cidalmacen")
            ' A filter of "0" or none is rebuilt from every warehouse id above zero in the table for
            ' the current system.
            If sFiltroAlmacenes = "0" Or sFiltroAlmacenes = "" Then
                Dim sCadenaN As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    sCadenaN = ICLSLlenaControl.obtieneCampos("cidalmacen", "MGW10003", "WHERE cidalmacen > 0")
                Else
                    sCadenaN = ICLSLlenaControl.obtieneCampos("cidalmacen", "admAlmacenes", "WHERE cidalmacen > 0")
                End If

                sFiltroAlmacenes = ICLSLlenaControl.ElaboraFiltro("0", "cidalmacen", , sCadenaN)
            End If

            Existencias = IClsFuncionesTK.ExistenciasAdmin(iIdProducto, sFiltroAlmacenes)
            dttExistenciasLote = IClsFuncionesTK.ExistenciasLote(iIdProducto, sFiltroAlmacenes, bExistencias,
                                                                 4, sNumeroLote)
            ' Reset so a previous product's sum never carries over; for example, rows with
            ' CUNIDADES 5 and 2.5 give 7.5.
            iTotalLote = 0
            Dim iRowsCount As Integer = 0
            iRowsCount = dttExistenciasLote.Rows.Count
            If iRowsCount < 1 = False Then
                For Each Row As DataRow In dttExistenciasLote.Rows()
                    iTotalLote += Row.Item("CUNIDADES")
                Next
            Else
                iTotalLote = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ToolStripButton1.Click
        ' Closes the form.
        Close()
    End Sub

#End Region
End Class
End Namespace
