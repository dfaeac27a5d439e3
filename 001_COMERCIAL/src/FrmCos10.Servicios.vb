' Prepares the distribution of expenses across open production orders by factor. On load, the form
' is configured, the services grid is filled with every service that has a factor, and the next
' folio is proposed. In the services grid, the user toggles services by clicking or pressing Space
' on the image column. The flag "1" or "0" in the cSelecion column is the state that the toolbar
' button later reads. That button checks that each selected service has an amount, then loads the
' open production orders into the source grid and the start and end folio combos. Every query
' branches on sTipoSistema: the AdminPAQ branch uses the mgw10005 table with IIF, and the other
' uses admProductos with CASE.
Namespace COMERCIAL
Partial Public Class FrmCos10
    Inherits System.Windows.Forms.Form

#Region "DECLARACION DE VARIABLES"


#End Region


    ''' <summary>
    ''' Any exception during setup is shown in a message box and the load continues, so the grid or
    ''' folio may be left unfilled.
    ''' </summary>
    Private Sub FrmCos10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Distribución de gastos por factor")
            Me.BackColor = SystemColors.Control

            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", CInt(icoAtencion))
            llenarServicio()

            ' The proposed folio is the highest stored folio plus one; for example, a max(folio)
            ' of "15" gives 16.
            txtFolio.Text = CInt(iCLSdevuelveDts.DevuelveValor("max(folio)", "tbldistribucion", "", "I").Trim()) + 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The join with GROUP BY collapses the several factor rows a service may have into one grid
    ''' row per service.
    ''' </summary>
    Private Sub llenarServicio()
        '-----Drecupera los factores dados de alta a los servicios
        Dim dtFactor As DataTable

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtFactor = iCLSdevuelveDts.DevuelveDTS("CCODIGOP01,CNOMBREP01,CIDPRODU01",
                                               "tblfactorServ PS inner join mgw10005 M05 on PS.idservicio=M05.CIDPRODU01",
                                               "group by CCODIGOP01,CNOMBREP01,CIDPRODU01", 0).Tables(0)
        Else
            dtFactor = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,CIDPRODUCTO",
                                               "tblfactorServ PS inner join admProductos M05 on PS.idservicio=M05.CIDPRODUCTO",
                                               "group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,CIDPRODUCTO", 0).Tables(0)
        End If

        '------------Limpia la tabla que almacena los servicios
        dgvServicios.Rows.Clear()

        '-----Llena el datagrigview de servicios relacionando los servicios de Factor y planeacion
        If (dtFactor.Rows.Count > 0) Then
            For x = 0 To dtFactor.Rows.Count - 1
                With dgvServicios.Rows
                    ' Columns are code, name, tick image, product id, selection flag and amount,
                    ' so every service starts selected with an amount of zero formatted to
                    ' iDecimalesUnidades decimals.
                    .Add(dtFactor(x)(0).ToString(), dtFactor(x)(1), My.Resources.tick, dtFactor(x)(2), "1", FormatNumber(0, OdbConnection.iDecimalesUnidades))
                End With
            Next
            ' Puts focus on the first cell of the first row.
            dgvServicios.CurrentCell = dgvServicios.Rows(IniciaCero).Cells(0)
        Else
            ' With no factored services the grid stays empty after the Clear above.
            MsgBox("Debes de asignar factor a los servicios")
        End If

    End Sub

    Private Sub dgvServicios_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvServicios.CellClick
        seleccionCelda(e.ColumnIndex)
    End Sub

    Private Sub dgvServicios_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvServicios.CellEnter
    End Sub

    ''' <summary>
    ''' Only column 2, the image column, toggles selection. The change acts on CurrentRow rather
    ''' than on a passed row, so the clicked cell must already be current. Deselecting also resets
    ''' the amount to zero, while selecting leaves the amount untouched.
    ''' </summary>
    Private Sub seleccionCelda(ByVal iCol As Integer)
        If iCol = 2 Then
            If dgvServicios.Item("cSelecion", dgvServicios.CurrentRow.Index).Value = "1" Then
                dgvServicios.Item("cExist", dgvServicios.CurrentRow.Index).Value = My.Resources.nada 'Cargar imagen 
                dgvServicios.Item("cSelecion", dgvServicios.CurrentRow.Index).Value = "0"
                dgvServicios.Item("CImporte", dgvServicios.CurrentRow.Index).Value = FormatNumber(Valores.Zero, OdbConnection.iDecimalesUnidades)
            Else
                dgvServicios.Item("cExist", dgvServicios.CurrentRow.Index).Value = My.Resources.tick  'Cargar imagen 
                dgvServicios.Item("cSelecion", dgvServicios.CurrentRow.Index).Value = "1"
            End If
        End If
    End Sub

    Private Sub dgvServicios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvServicios.KeyDown
        If e.KeyCode = Keys.Space Then
            ' Space gives the keyboard the same toggle as a click, and it works only when the
            ' current cell is in column 2.
            seleccionCelda(dgvServicios.CurrentCell.ColumnIndex)
        End If
    End Sub


    ''' <summary>
    ''' Validates the service selection, then loads the production orders that expenses can be
    ''' distributed over.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim dtMovimientos As DataTable
        Try
            Dim iContador As Integer = 0
            For x = 0 To dgvServicios.RowCount - 1
                ' The flags are added as integers, so rows flagged 1, 0 and 1 give a count of 2.
                iContador += CInt(dgvServicios.Item("cSelecion", x).Value)
                ' A selected row whose amount is zero stops the whole load before any grid is
                ' touched.
                If dgvServicios.Item("cSelecion", x).Value = "1" And CDbl(dgvServicios.Item("CImporte", x).Value) = 0 Then
                    MsgBox("No se ha asignado importe al servicio: " & dgvServicios.Item("cSelec", x).Value)
                    Exit Sub
                End If
            Next

            If iContador > Valores.Zero Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Each order label is orden plus folio, then "->" and tipodoc, plus "_" and
                    ' the series when seriedoc is not empty. Only unclosed top-level section-1
                    ' orders with produced quantity are included.
                    dtMovimientos = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio,ident",
                                                                "planea_produccion",
                                                                "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden", CInt(eMtoTabla.banCosOBlig)).Tables(0)
                Else
                    ' The CASE also treats a NULL series as having no series.
                    dtMovimientos = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ident",
                                                            "planea_produccion",
                                                            "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden", 0).Tables(0)
                End If

                '----Limpia datagrid antes de cargar nuevamente
                dgvDestino.Rows.Clear()
                ' Clearing first keeps repeated clicks from duplicating rows and combo items.
                dgvFuente.Rows.Clear()
                cmbFolioInicio.Items.Clear()

                '---------Verificar si existen movimientos en la planeacion para poder cargar el combo de folioInicio y folioFin
                If (dtMovimientos.Rows.Count > 0) Then
                    ' The rows are ordered by orden, so the combo and the grid list orders in the
                    ' same sequence.
                    For x = 0 To dtMovimientos.Rows.Count - 1
                        cmbFolioInicio.Items.Add(dtMovimientos(x)(0).ToString.Trim())
                        ' A source row holds the order's label and its ident.
                        dgvFuente.Rows.Add(dtMovimientos(x)(0).ToString.Trim(), dtMovimientos(x)(1).ToString.Trim())
                    Next
                    dgvFuente.PerformLayout()
                    ' The start of the range defaults to the first order.
                    cmbFolioInicio.Text = dtMovimientos(0)(0).ToString.Trim()

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The end combo is bound with the same filter but without ORDER BY, so its
                        ' item order is whatever the database returns.
                        cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio",
                                                                "planea_produccion",
                                                                "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", CInt(eMtoTabla.Zero)).Tables(0)
                    Else
                        cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio",
                                                          "planea_produccion",
                                                          "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 0).Tables(0)
                    End If

                    ' The range panel is shown at a fixed spot, and the document and proration
                    ' groups are enabled for the next step.
                    PnlRango.Location = New Point(143, 184)
                    PnlRango.Visible = True
                    pnlMenu.Enabled = True
                    grbDocto.Enabled = True
                    grbProrra.Enabled = True
                Else
                    ' With no open orders, the range panel and the following steps are hidden or
                    ' disabled.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen ordenes de producciones abiertas", CInt(icoError))
                    LblInfo.Focus()
                    PnlRango.Visible = False
                    pnlMenu.Enabled = False
                    grbDocto.Enabled = False
                    grbProrra.Enabled = False
                    LblInfo.Focus()
                End If
            Else
                ' Reached when every flag is "0".
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No ha seleccionado ningun servicio para su distribución", CInt(icoAtencion))
                LblInfo.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form and then disposes it.
    ''' </summary>
    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub FrmCos10_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

End Class
End Namespace
