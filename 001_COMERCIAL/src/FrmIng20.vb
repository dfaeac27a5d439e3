' Loads one table of products joined with their optimal top-level structure, mold, process,
' mold-machine pairing and machine, and shows it in dgvMolMaq. Load and the reload button both
' start BackgroundWorker1; its DoWork fills dtDatosMolMaq, and RunWorkerCompleted lists every row
' of that table in the grid. Typing in the search box refilters dtDatosMolMaq in memory with
' DataTable.Select, on the column pair picked by the radio buttons, without a new query.
' OdbConnection.sTipoSistema decides the product table and column names, so loading, display and
' search must agree on them. Export sends whatever rows the grid currently holds to Excel.
Imports System.Windows.Forms

Namespace COMERCIAL
Public Class FrmIng20

    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    ''' <summary>
    ''' Filled only by CargarDatosMolMaq on the worker thread and read by both MostrarDatos
    ''' overloads. It stays Nothing until a load succeeds, and a failed reload leaves the previous
    ''' table in place.
    ''' </summary>
    Dim dtDatosMolMaq As DataTable

    Public Sub New()
        InitializeComponent()
        ' The radio handlers have no Handles clause, so they are attached here, after
        ' InitializeComponent has created the controls.
        AddHandler rdoMaquina.CheckedChanged, AddressOf rdoMaquina_CheckedChanged
        AddHandler rdoProducto.CheckedChanged, AddressOf rdoProducto_CheckedChanged
        AddHandler rdoMolde.CheckedChanged, AddressOf rdoMolde_CheckedChanged
    End Sub

    Private Sub FrmIng20_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Reporte de Productos Con y Sin Estructura")

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
        ' The machine search option is shown only when this configuration value converts to True.
        Dim Validar As Boolean = CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident = 44 and ctipodoc = 102", "S"))
        If Validar Then
            rdoMaquina.Visible = True
        Else
            rdoMaquina.Visible = False
        End If

        'Bloqueamos botones                  
        ICLSLlenaControl.BloqueaControl(Me, True)
        'Llamamos a proceso en segundo plano        
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Disposes the worker when the form's window handle goes away.
    ''' </summary>
    Private Sub FrmIng2_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed

        BackgroundWorker1.Dispose()

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, so it only fills the field and leaves all grid work to
    ''' RunWorkerCompleted.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        CargarDatosMolMaq()

    End Sub

    ''' <summary>
    ''' Unblocks the controls before refilling the grid and moving focus to the search box, then
    ''' clears the busy message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ICLSLlenaControl.BloqueaControl(Me, False)
        MostrarDatos()
        txtDatBuscar.Focus()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)

    End Sub

    ''' <summary>
    ''' Both branches run the same left-join query and differ only in the product table and its code
    ''' and name columns: mgw10005 with ccodigop01/cnombrep01 for AdminPAQ, admProductos with
    ''' ccodigoproducto/cnombreproducto otherwise.
    ''' </summary>
    Private Sub CargarDatosMolMaq()

        Try
            Dim dts As New DataSet

            ' Left joins keep every product with a nonzero id, so a product with no structure
            ' still gets a row with empty mold and machine columns. A product with several optimal
            ' structures whose Padre is '0', or a mold paired with several machines, produces
            ' several rows.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dts = ICLSDevuelveDts.DevuelveDTS("m5.ccodigop01 as ccodigop01, m5.cnombrep01 as cnombrep01, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", " mgw10005 m5 left join estruc_producto et ON et.idprodu01=m5.cidprodu01  AND et.n_optimo=1 AND Padre='0' left JOIN moldes m ON et.id_molde=m.id_molde left join procesos p ON m.proceso = p.clave left JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde left JOIN maquinas ma ON mm.cve_maq = ma.clave ", " where m5.cidprodu01 !=0 ORDER BY m5.ccodigop01", 1)
            Else
                dts = ICLSDevuelveDts.DevuelveDTS("m5.ccodigoproducto as ccodigoproducto, m5.cnombreproducto as cnombreproducto, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", " admProductos m5 left join estruc_producto et ON et.idprodu01=m5.cidproducto  AND et.n_optimo=1 AND Padre='0' left JOIN moldes m ON et.id_molde=m.id_molde left join procesos p ON m.proceso = p.clave left JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde left JOIN maquinas ma ON mm.cve_maq = ma.clave ", " where m5.cidproducto !=0 ORDER BY m5.ccodigoproducto", 1)
            End If

            ' If DevuelveDTS throws, or returns no table, the catch shows the message and
            ' dtDatosMolMaq keeps its old value.
            dtDatosMolMaq = dts.Tables(0)

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub MostrarDatos()

        Try

            ' Clearing first keeps a reload from appending duplicates to the rows already shown.
            dgvMolMaq.Rows.Clear()

            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                For Each nodo In dtDatosMolMaq.Rows

                    ' The 18 values are positional and must follow the grid's column order. Null
                    ' database values come through as "" because DBNull.ToString returns an empty
                    ' string.
                    dgvMolMaq.Rows.Add( _
                    nodo("ccodigop01").ToString.Trim, _
                    nodo("cnombrep01").ToString.Trim, _
                    nodo("codigo_molde").ToString.Trim, _
                    nodo("nombre_molde").ToString.Trim, _
                    nodo("n_cav").ToString.Trim, _
                    nodo("estado").ToString.Trim, _
                    nodo("clave_maquina").ToString.Trim, _
                    nodo("nombre_maquina").ToString.Trim, _
                    nodo("nivel_maq").ToString.Trim, _
                    nodo("ciclo").ToString.Trim, _
                    nodo("P_hora").ToString.Trim, _
                    nodo("l_ensamble").ToString.Trim, _
                    nodo("ftrabajo").ToString.Trim, _
                    nodo("n_optimo").ToString.Trim, _
                    nodo("clave").ToString.Trim, _
                    nodo("nombre").ToString.Trim, _
                    nodo("V_Inef").ToString.Trim, _
                    nodo("merma").ToString.Trim)

                Next

            Else

                For Each nodo In dtDatosMolMaq.Rows

                    dgvMolMaq.Rows.Add( _
                    nodo("ccodigoproducto").ToString.Trim, _
                    nodo("cnombreproducto").ToString.Trim, _
                    nodo("codigo_molde").ToString.Trim, _
                    nodo("nombre_molde").ToString.Trim, _
                    nodo("n_cav").ToString.Trim, _
                    nodo("estado").ToString.Trim, _
                    nodo("clave_maquina").ToString.Trim, _
                    nodo("nombre_maquina").ToString.Trim, _
                    nodo("nivel_maq").ToString.Trim, _
                    nodo("ciclo").ToString.Trim, _
                    nodo("P_hora").ToString.Trim, _
                    nodo("l_ensamble").ToString.Trim, _
                    nodo("ftrabajo").ToString.Trim, _
                    nodo("n_optimo").ToString.Trim, _
                    nodo("clave").ToString.Trim, _
                    nodo("nombre").ToString.Trim, _
                    nodo("V_Inef").ToString.Trim, _
                    nodo("merma").ToString.Trim)

                Next

            End If
            ICLSLlenaControl.TrimDataGridView(dgvMolMaq)

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The filter is a DataTable.Select expression evaluated on the cached table, not SQL sent to
    ''' the database. An empty filter selects every row. For example, typing ab with Producto
    ''' checked outside AdminPAQ gives CCODIGOPRODUCTO like '%ab%' or cnombreproducto like '%ab%'.
    ''' </summary>
    Private Sub MostrarDatos(ByVal query As String)

        Try

            dgvMolMaq.Rows.Clear()

            Dim ResQuery As DataRow() = dtDatosMolMaq.Select(query)

            ' The column names read here must match the aliases returned by the same branch in
            ' CargarDatosMolMaq, or the row indexer throws and the catch shows the error.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                For Each nodo In ResQuery

                    dgvMolMaq.Rows.Add( _
                    nodo("ccodigop01").ToString.Trim, _
                    nodo("cnombrep01").ToString.Trim, _
                    nodo("codigo_molde").ToString.Trim, _
                    nodo("nombre_molde").ToString.Trim, _
                    nodo("n_cav").ToString.Trim, _
                    nodo("estado").ToString.Trim, _
                    nodo("clave_maquina").ToString.Trim, _
                    nodo("nombre_maquina").ToString.Trim, _
                    nodo("nivel_maq").ToString.Trim, _
                    nodo("ciclo").ToString.Trim, _
                    nodo("P_hora").ToString.Trim, _
                    nodo("l_ensamble").ToString.Trim, _
                    nodo("ftrabajo").ToString.Trim, _
                    nodo("n_optimo").ToString.Trim, _
                    nodo("clave").ToString.Trim, _
                    nodo("nombre").ToString.Trim, _
                    nodo("V_Inef").ToString.Trim, _
                    nodo("merma").ToString.Trim)

                Next

            Else

                For Each nodo In ResQuery

                    dgvMolMaq.Rows.Add( _
                    nodo("ccodigoproducto").ToString.Trim, _
                    nodo("cnombreproducto").ToString.Trim, _
                    nodo("codigo_molde").ToString.Trim, _
                    nodo("nombre_molde").ToString.Trim, _
                    nodo("n_cav").ToString.Trim, _
                    nodo("estado").ToString.Trim, _
                    nodo("clave_maquina").ToString.Trim, _
                    nodo("nombre_maquina").ToString.Trim, _
                    nodo("nivel_maq").ToString.Trim, _
                    nodo("ciclo").ToString.Trim, _
                    nodo("P_hora").ToString.Trim, _
                    nodo("l_ensamble").ToString.Trim, _
                    nodo("ftrabajo").ToString.Trim, _
                    nodo("n_optimo").ToString.Trim, _
                    nodo("clave").ToString.Trim, _
                    nodo("nombre").ToString.Trim, _
                    nodo("V_Inef").ToString.Trim, _
                    nodo("merma").ToString.Trim)

                Next

            End If

            ICLSLlenaControl.TrimDataGridView(dgvMolMaq)

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub tstRecargar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstRecargar.Click
        'Mensaje
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
        'Bloqueamos botones      
        ICLSLlenaControl.BloqueaControl(Me, True)
        ' Emptying a non-empty box raises TextChanged, which refilters the old table. The grid
        ' then shows the full reloaded table once the worker completes.
        txtDatBuscar.Text = ""
        'Llamamos a proceso en segundo plano   
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub tstExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstExportar.Click

        Dim Respuesta As DialogResult

        ' RowCount reflects the current filter, and the export takes only those grid rows.
        Respuesta = MessageBox.Show("Dependiendo el número de registros el proceso puede tardar varios minutos. ¿Realmente desea exportar los " & dgvMolMaq.RowCount & " registros?", "Aviso", MessageBoxButtons.YesNo)

        If Respuesta = DialogResult.Yes Then

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)

            'Bloqueamos botones            
            ICLSLlenaControl.BloqueaControl(Me, True)

            ' The export runs synchronously on the UI thread. Only results 1 and 2 produce a
            ' message; any other value is treated as success.
            Dim Resultado As Short = IClsAutomatizacionOffice.ExportarGridAExcel(dgvMolMaq, "Productos Con y Sin Estructura", "", "Fecha de impresión de Reporte:" & Space(1) & FormatDateTime(Now, DateFormat.GeneralDate), "")

            If Resultado = 1 Then
                MessageBox.Show("La exportación se no pudo realizó")
            ElseIf Resultado = 2 Then
                MessageBox.Show("La aplicación MS Excel no se encuentra instalada")
            End If

            ICLSLlenaControl.BloqueaControl(Me, False)
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)

        End If


    End Sub

    ''' <summary>
    ''' Runs on every keystroke. The final Else covers rdoMaquina and also the case where no option
    ''' is checked.
    ''' </summary>
    Private Sub txtDatBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatBuscar.TextChanged

        If rdoProducto.Checked Then  'Realizamos la búqueda por ARTICULO.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                MostrarDatos("ccodigop01 like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & _
                "%' or cnombrep01 like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & "%'")
            Else
                MostrarDatos("CCODIGOPRODUCTO like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & _
                "%' or cnombreproducto like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & "%'")
            End If
        ElseIf rdoMolde.Checked Then  'Realizamos la búqueda por Molde.
            MostrarDatos("codigo_molde like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & _
            "%' or nombre_molde like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & "%'")
        Else  'Realizamos la búqueda por Maquila.
            MostrarDatos("clave_maquina like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & _
            "%' or nombre_maquina like '%" & Funciones_Globales.ValidarSQL(txtDatBuscar.Text) & "%'")
        End If

    End Sub

    ''' <summary>
    ''' Changing the search kind refilters the loaded table by the text already typed.
    ''' </summary>
    Private Sub rdoProducto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CheckedChanged fires for both the button losing the check and the one gaining it. The If
        ' lets only the newly checked button refilter, so the search runs once per switch.
        If rdoProducto.Checked Then txtDatBuscar_TextChanged(sender, e)
        txtDatBuscar.Focus()
    End Sub

    Private Sub rdoMolde_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdoMolde.Checked Then txtDatBuscar_TextChanged(sender, e)
        txtDatBuscar.Focus()
    End Sub

    Private Sub rdoMaquina_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdoMaquina.Checked Then txtDatBuscar_TextChanged(sender, e)
        txtDatBuscar.Focus()
    End Sub
End Class
End Namespace
