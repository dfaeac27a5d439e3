' Shows a searchable grid of product structures, each joined to its mold, process and, when
' configured, its machine, and can print the current result set as a report. Load locks the form
' and starts BackgroundWorker1, whose DoWork runs the unfiltered query and whose completion
' handler unlocks the form and fills the grid. After that, the search box and the three radio
' buttons call the filtered CargarDatosMolMaq overload and then MostrarDatos on the UI thread.
' Every loader writes dtDatosMolMaq, the only data state shared between the loaders, the grid
' painter and the report button.
Imports Microsoft.Office.Interop
Imports System.ComponentModel

Namespace COMERCIAL
Public Class FrmIng19
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Holds the last result set. The report reads it by column position, so every query must keep
    ''' the same 18-column select order: product code, product name, mold code, mold name, cavities,
    ''' state, machine key, machine name, machine level, cycle, per hour, assembly, work factor,
    ''' optimum, process key, process name, V_Inef, merma.
    ''' </summary>
    Dim dtDatosMolMaq As DataTable
    ''' <summary>
    ''' Only rdoProducto_CheckedChanged reads this flag. It starts True and Load sets it True again,
    ''' so the product handler is never blocked by it as the code stands.
    ''' </summary>
    Dim inicializacion As Boolean = True 'Variable para determinar la inicialización de formulario

    ''' <summary>
    ''' The order matters here. Controls are locked before the worker starts, and only
    ''' RunWorkerCompleted unlocks them, so the user cannot search while the first load is still
    ''' running.
    ''' </summary>
    Private Sub FrmReporteEstructuras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Inicializamos formulario al estado en el que se encontraba anteriormente.
        '=========================================================================
        ICLSConfiguraControl.InicializaForm(Me, "Estructuras existentes")

        'Ocultamos el radiobutton cuando cfgpro no tenga valida la opción 'Planear'
        '=================================================================================
        If CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 and ctipodoc=102", "S")) = False Then
            Me.rdoMaquina.Visible = False
            lblPlanea.Visible = True
        End If

        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", Mensaje.Alerta)
        ICLSLlenaControl.BloqueaControl(Me, True)

        BackgroundWorker1.RunWorkerAsync()
        inicializacion = True 'Inicializacion del formulario completada
    End Sub

    Private Sub FrmReporteEstructuras_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Releases the worker when the window handle goes away.
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on a worker thread, so CargarDatosMolMaq must not touch controls; it only fills
        ' dtDatosMolMaq. The grid is filled later, in RunWorkerCompleted.
        CargarDatosMolMaq()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs back on the UI thread once DoWork ends, even when the load failed, so the form is
        ' always unlocked and MostrarDatos always runs.
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", Mensaje.Exito)
        ICLSLlenaControl.BloqueaControl(Me, False)
        MostrarDatos()
        txtDatBuscar.Focus()
    End Sub

    ''' <summary>
    ''' Unfiltered first load. The system type picks the product table and column names (mgw10005
    ''' with ccodigop01/cnombrep01, or admProductos with ccodigoproducto/cnombreproducto). The
    ''' configuration flag picks between inner joins to moldes_maquina and maquinas, which drop
    ''' structures with no machine row, or constant 'SP' placeholders that keep the 18-column shape.
    ''' Only root structures (Padre='0') are returned. The first branch keeps n_optimo&gt;=1, while
    ''' the second keeps only n_optimo=1.
    ''' </summary>
    Private Sub CargarDatosMolMaq()
        Try
            Dim dtsDatosMolMaq As New DataSet
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                If CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 and ctipodoc=102", "S")) = True Then
                    dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.ccodigop01 as ccodigop01, m5.cnombrep01 as cnombrep01, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", " estruc_producto et inner join mgw10005 m5 ON et.idprodu01=m5.cidprodu01  AND et.n_optimo>=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave inner JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde inner JOIN maquinas ma ON mm.cve_maq = ma.clave ", " ORDER BY m5.ccodigop01", 0)
                Else
                    dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.ccodigop01 as ccodigop01,m5.cnombrep01 as cnombrep01,m.codigo_m as codigo_molde,m.nombre as nombre_molde,m.n_cav as n_cav,m.estado as estado,'SP' as clave_maquina, 'SP' as nombre_maquina,'SP' as nivel_maq,'SP' as ciclo,'SP' as P_hora,'SP' as l_ensamble,'SP' as ftrabajo,et.n_optimo as n_optimo,p.clave as clave,p.nombre as nombre,p.V_Inef as V_Inef,p.merma as merma", "estruc_producto et inner join mgw10005 m5 ON et.idprodu01=m5.cidprodu01  AND et.n_optimo>=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave", " ORDER BY m5.ccodigop01", 0)
                End If
            Else
                If CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 and ctipodoc=102", "S")) = True Then
                    dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.ccodigoproducto as ccodigoproducto, m5.cnombreproducto as cnombreproducto, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", " estruc_producto et inner join admProductos m5 ON et.idprodu01=m5.cidproducto  AND et.n_optimo=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave inner JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde inner JOIN maquinas ma ON mm.cve_maq = ma.clave ", " ORDER BY m5.ccodigoproducto", 0)
                Else
                    dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.ccodigoproducto as ccodigoproducto, m5.cnombreproducto as cnombreproducto,m.codigo_m as codigo_molde,m.nombre as nombre_molde,m.n_cav as n_cav,m.estado as estado,'SP' as clave_maquina,'SP' as nombre_maquina,'SP' as nivel_maq,'SP' as ciclo,'SP' as P_hora,'SP' as l_ensamble,'SP' as ftrabajo, et.n_optimo as n_optimo,p.clave as clave, p.nombre as nombre,p.V_Inef as V_Inef, p.merma as merma", "estruc_producto et inner join admProductos m5 ON et.idprodu01=m5.cidproducto  AND et.n_optimo=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave", " ORDER BY m5.ccodigoproducto", 0)
                End If
            End If
            dtDatosMolMaq = dtsDatosMolMaq.Tables(0)
        Catch ex As Exception
            ' On failure, an empty table is left in place so MostrarDatos and the report loop over
            ' zero rows instead of failing on Nothing. An existing table from an earlier load is
            ' kept as it is.
            If dtDatosMolMaq Is Nothing Then dtDatosMolMaq = New DataTable
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filtered reload used by the search box and radio buttons. Unlike the first load, it always
    ''' uses left joins to moldes_maquina and maquinas and ignores the configuration flag, so
    ''' structures without a machine still appear, with empty machine cells, and n_optimo must be
    ''' exactly 1 in both branches. The filter becomes "where campo1 like '%filtro%' OR campo2 like
    ''' '%filtro%'". For example, mold search with "ab" gives "m.codigo_m like '%ab%' OR m.nombre
    ''' like '%ab%'". An empty filter turns into '%%', which matches any non-null value.
    ''' </summary>
    Private Sub CargarDatosMolMaq(ByVal campo1 As Object, ByVal campo2 As Object, ByVal filtro As Object)
        Try
            Dim dtsDatosMolMaq As New DataSet
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.ccodigop01 as ccodigop01, m5.cnombrep01 as cnombrep01, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", "estruc_producto et inner join mgw10005 m5 ON et.idprodu01=m5.cidprodu01  AND et.n_optimo=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave left JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde left JOIN maquinas ma ON mm.cve_maq = ma.clave ", " where " & campo1 & " like '%" & filtro & "%'" & " OR " & campo2 & " like '%" & filtro & "%'" & "ORDER BY m5.ccodigop01", 0)
            Else
                dtsDatosMolMaq = ICLSDevuelveDts.DevuelveDTS("m5.CCODIGOPRODUCTO as ccodigoproducto, m5.cnombreproducto as cnombreproducto, m.codigo_m as codigo_molde, m.nombre as nombre_molde, m.n_cav as n_cav, m.estado as estado, ma.clave as clave_maquina, ma.nombre as nombre_maquina, mm.nivel_maq as nivel_maq, mm.ciclo as ciclo, mm.P_hora as P_hora, mm.l_ensamble as l_ensamble, mm.ftrabajo as ftrabajo, et.n_optimo as n_optimo, p.clave as clave, p.nombre as nombre, p.V_Inef as V_Inef, p.merma as merma", "estruc_producto et inner join admProductos m5 ON et.idprodu01=m5.cidproducto  AND et.n_optimo=1 AND Padre='0' INNER JOIN moldes m ON et.id_molde=m.id_molde inner join procesos p ON m.proceso = p.clave left JOIN moldes_maquina mm ON et.idprodu01=mm.idprodu01 AND et.id_molde = mm.cve_molde left JOIN maquinas ma ON mm.cve_maq = ma.clave ", " where " & campo1 & " like '%" & filtro & "%'" & " OR " & campo2 & " like '%" & filtro & "%'" & "ORDER BY m5.CCODIGOPRODUCTO", 0)
            End If

            dtDatosMolMaq = dtsDatosMolMaq.Tables(0)
        Catch ex As Exception
            ' On failure dtDatosMolMaq is not replaced, so the grid redraws the previous results.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Repaints the grid from dtDatosMolMaq. The branch must match the one used by the loader,
    ''' because the product columns are read by name and those names differ per system type. The
    ''' array order sets the grid column order, so the grid must define 18 columns in this order.
    ''' Null values, such as machine fields from the left joins, become empty strings through
    ''' ToString.
    ''' </summary>
    Private Sub MostrarDatos()
        Try
            ' The grid is cleared first so each search replaces the rows instead of adding to
            ' them.
            dgvMolMaq.Rows.Clear()
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                For Each row In dtDatosMolMaq.Rows()
                    dgvMolMaq.Rows.Add(New Object() {row("ccodigop01").ToString.Trim, row("cnombrep01").ToString.Trim, row("codigo_molde").ToString.Trim, row("nombre_molde").ToString.Trim, row("n_cav").ToString.Trim, row("estado").ToString.Trim, row("clave_maquina").ToString.Trim, row("nombre_maquina").ToString.Trim, row("nivel_maq").ToString.Trim, row("ciclo").ToString.Trim, row("P_hora").ToString.Trim, row("l_ensamble").ToString.Trim, row("ftrabajo").ToString.Trim, row("n_optimo").ToString.Trim, row("clave").ToString.Trim, row("nombre").ToString.Trim, row("V_Inef").ToString.Trim, row("merma").ToString.Trim})
                Next
            Else
                For Each row In dtDatosMolMaq.Rows()
                    dgvMolMaq.Rows.Add(New Object() {row("ccodigoproducto").ToString.Trim, row("cnombreproducto").ToString.Trim, row("codigo_molde").ToString.Trim, row("nombre_molde").ToString.Trim, row("n_cav").ToString.Trim, row("estado").ToString.Trim, row("clave_maquina").ToString.Trim, row("nombre_maquina").ToString.Trim, row("nivel_maq").ToString.Trim, row("ciclo").ToString.Trim, row("P_hora").ToString.Trim, row("l_ensamble").ToString.Trim, row("ftrabajo").ToString.Trim, row("n_optimo").ToString.Trim, row("clave").ToString.Trim, row("nombre").ToString.Trim, row("V_Inef").ToString.Trim, row("merma").ToString.Trim})
                Next
            End If
            ICLSLlenaControl.TrimDataGridView(dgvMolMaq)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs a synchronous query on the UI thread for every text change, including when the box is
    ''' cleared. The Else branch covers rdoMaquina and any state where neither of the other two
    ''' buttons is checked.
    ''' </summary>
    Private Sub txtDatBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatBuscar.TextChanged
        If rdoProducto.Checked Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The product search puts the name field first and the code field second, while
                ' the mold and machine searches put the code first. Because the two are joined
                ' with OR, this order does not change the result.
                CargarDatosMolMaq("cnombrep01", "ccodigop01", ValidarSQL(txtDatBuscar.Text))
            Else
                CargarDatosMolMaq("cnombreproducto", "ccodigoproducto", ValidarSQL(txtDatBuscar.Text))
            End If
        ElseIf rdoMolde.Checked Then
            CargarDatosMolMaq("m.codigo_m", "m.nombre", ValidarSQL(txtDatBuscar.Text))
        Else
            CargarDatosMolMaq("ma.clave", "ma.nombre", ValidarSQL(txtDatBuscar.Text))
        End If
        MostrarDatos()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button losing the check and the button gaining it. Testing
    ''' Checked = True makes only the newly chosen button reload. An empty search box skips the
    ''' query, and the grid keeps its current rows.
    ''' </summary>
    Private Sub rdoProducto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoProducto.CheckedChanged
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            If rdoProducto.Checked = True And inicializacion = True And txtDatBuscar.Text <> "" Then
                CargarDatosMolMaq("cnombrep01", "ccodigop01", ValidarSQL(txtDatBuscar.Text))
                MostrarDatos()
            End If
        Else
            If rdoProducto.Checked = True And inicializacion = True And txtDatBuscar.Text <> "" Then
                CargarDatosMolMaq("cnombreproducto", "ccodigoproducto", ValidarSQL(txtDatBuscar.Text))
                MostrarDatos()
            End If
        End If
        txtDatBuscar.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the product handler, without the inicializacion test.
    ''' </summary>
    Private Sub rdoMolde_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMolde.CheckedChanged
        If rdoMolde.Checked = True And txtDatBuscar.Text <> "" Then
            CargarDatosMolMaq("m.codigo_m", "m.nombre", ValidarSQL(txtDatBuscar.Text))
            MostrarDatos()
        End If
        txtDatBuscar.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the product handler, searching by machine key and name.
    ''' </summary>
    Private Sub rdoMaquina_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMaquina.CheckedChanged
        If rdoMaquina.Checked = True And txtDatBuscar.Text <> "" Then
            CargarDatosMolMaq("ma.clave", "ma.nombre", ValidarSQL(txtDatBuscar.Text))
            MostrarDatos()
        End If
        txtDatBuscar.Focus()
    End Sub

    ''' <summary>
    ''' Builds the report from dtDatosMolMaq, not from the grid, so it prints whatever the last load
    ''' or search returned. Values are copied by position 0–17 into Col1–Col18, which is why the
    ''' column order in every select must stay aligned even though the column names differ per
    ''' system type.
    ''' </summary>
    Private Sub tstRecalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstRecalcular.Click
        Dim dtsReporte03 As New DtsReportes
        Dim i As Integer

        For i = 0 To dtDatosMolMaq.Rows.Count - 1 Step 1
            Dim datReporte03 As DtsReportes.dttReportesRow
            datReporte03 = dtsReporte03.dttReportes.NewdttReportesRow
            datReporte03.Col1 = Convert.ToString(dtDatosMolMaq(i)(0).ToString.Trim)
            datReporte03.Col2 = Convert.ToString(dtDatosMolMaq(i)(1).ToString.Trim)
            datReporte03.Col3 = Convert.ToString(dtDatosMolMaq(i)(2).ToString.Trim)
            datReporte03.Col4 = Convert.ToString(dtDatosMolMaq(i)(3).ToString.Trim)
            datReporte03.Col5 = Convert.ToString(dtDatosMolMaq(i)(4).ToString.Trim)
            datReporte03.Col6 = Convert.ToString(dtDatosMolMaq(i)(5).ToString.Trim)
            datReporte03.Col7 = Convert.ToString(dtDatosMolMaq(i)(6).ToString.Trim)
            datReporte03.Col8 = Convert.ToString(dtDatosMolMaq(i)(7).ToString.Trim)
            datReporte03.Col9 = Convert.ToString(dtDatosMolMaq(i)(8).ToString.Trim)
            datReporte03.Col10 = Convert.ToString(dtDatosMolMaq(i)(9).ToString.Trim)
            datReporte03.Col11 = Convert.ToString(dtDatosMolMaq(i)(10).ToString.Trim)
            datReporte03.Col12 = Convert.ToString(dtDatosMolMaq(i)(11).ToString.Trim)
            datReporte03.Col13 = Convert.ToString(dtDatosMolMaq(i)(12).ToString.Trim)
            datReporte03.Col14 = Convert.ToString(dtDatosMolMaq(i)(13).ToString.Trim)
            datReporte03.Col15 = Convert.ToString(dtDatosMolMaq(i)(14).ToString.Trim)
            datReporte03.Col16 = Convert.ToString(dtDatosMolMaq(i)(15).ToString.Trim)
            datReporte03.Col17 = Convert.ToString(dtDatosMolMaq(i)(16).ToString.Trim)
            datReporte03.Col18 = Convert.ToString(dtDatosMolMaq(i)(17).ToString.Trim)
            dtsReporte03.dttReportes.AdddttReportesRow(datReporte03)
        Next

        ' Passes the filled report table plus the report and data-source names. Those names must
        ' match the definitions inside rptReporteEstructuras.rdlc.
        Dim ofrmReporte03 As New FrmReportes02("rptReporteEstructuras.rdlc", "dtsReportes_dttReportes", dtsReporte03.Tables(0), "DtsReportes_dttImagen", Nothing)

        ofrmReporte03.addParametros("Empresa", FrmPrincipal.PNomEmpresa)

        Dim ObjCLSRegAdminPaq As RegistroAdminPaq = New RegistroAdminPaq
        Dim rutaImagenes As String = ObjCLSRegAdminPaq.get_information_winpaq(RegistroAdminPaq.TipoInformacion.DirectorioBase, OdbConnection.sTipoSistema)

        ' activaReporte is called again each time OdbConnection.bErrorRep comes back as 1, with
        ' the flag reset to 0 before each retry. Any other value ends the loop, so this keeps
        ' repeating until a call finishes without that flag.
        Do
            ICLSDevuelveDts.activaReporte(ofrmReporte03)
            If OdbConnection.bErrorRep <> 1 Then Exit Do
            OdbConnection.bErrorRep = 0
        Loop
    End Sub

End Class
End Namespace
