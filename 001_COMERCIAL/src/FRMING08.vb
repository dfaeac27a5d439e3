' Lets the user choose a product whose base unit differs from the unit in ESTRUC_PRODUCTO, store a
' conversion factor for it in UNIDAD_CONVERSION, and see or delete the stored factors. On load the
' form locks its controls and a BackgroundWorker runs the product and conversion queries;
' RunWorkerCompleted then binds both grids on the UI thread, unlocks the form and sets datCargados
' to 5. The datCargados field keeps dgvProductos_SelectionChanged idle while binding, filtering,
' saving or deleting is in progress. Typing in txtConProducto filters the product grid through its
' BindingSource, and the selected row's unit names fill txtUAdmin and txtUEstruc.
Namespace COMERCIAL
Public Class FrmIng08

    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas    ' Capa Manejo de Datos

    ''' <summary>
    ''' Both loaded tables live behind these BindingSources, so filtering the product list changes
    ''' bs.Filter instead of running the query again.
    ''' </summary>
    Private WithEvents bsProductos As New BindingSource
    Private WithEvents bsConversiones As New BindingSource

    ''' <summary>
    ''' This is a state marker. Loading, saving, filtering and deleting each set their own value
    ''' while they run, and 5 once they end. SelectionChanged checks it before it acts.
    ''' </summary>
    Dim datCargados As Byte = 0
    ''' <summary>
    ''' LostFocus sets this to False before writing the selected code into txtConProducto, so that
    ''' write does not re-filter the grid; GotFocus sets it back to True.
    ''' </summary>
    Dim filtrarProducto As Boolean = True

    Private Sub tstSalir_Click(sender As Object, e As EventArgs) Handles tstSalir.Click
        Me.Close()

    End Sub

    Private Sub FRMING08_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed

        ' The form is opened again as the same instance, and its grids rebind when their handles are
        ' made again, so the state goes back to 0 until the next load ends.
        Me.datCargados = 0
        Me.BackgroundWorker1.Dispose()
    End Sub

    Private Sub FRMING08_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '*************************************************************************************************
        'INICIALIZA LAS VARIABLES PARA EL PROCESO
        '*************************************************************************************************

        Me.ICLSLlenaControl.BloqueaControl(Me, True)     'BLOQUEA LOS CONTROLES DEL FORMULARIO
        Me.ICLSConfiguraControl.InicializaForm(Me, "Factor de Conversión")    'INICIALIZA LAS PROPIEDADES DEL FORMULARIO

        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 4)

        ' Only the queries run on the worker thread; the grids are bound in RunWorkerCompleted, so
        ' the form stays locked until both loads and bindings have finished.
        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' Builds the product list with one of three query shapes, chosen by
    ''' OdbConnection.sTipoSistema. Products are kept only when they are linked in ESTRUC_PRODUCTO
    ''' with COMP_MT 1, 3 or 6 (3 or 6 in the last branch) and their base unit differs from
    ''' EP.UNIDAD. The blank literal columns ANOMBREU01 and ENOMBREU01 reserve space that the loop
    ''' then fills with unit names. On an error the message is shown and bsProductos keeps its
    ''' previous source.
    ''' </summary>
    Private Sub CargarProductos()
        Try
            Dim dts As New DataSet
            Dim cveUnidads As String = ""
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Every branch aliases its columns to the same names (codigop, nombrep,
                ' CIDPRODU01, CIDUNIDA01, UNIDAD), so the grid, filter and save code read one set
                ' of column names whatever the schema.
                dts = Me.ICLSDevuelveDts.DevuelveDTS("DISTINCT M5.CCODIGOP01 AS codigop, M5.CNOMBREP01 AS nombrep, EP.COMP_MT, M5.CIDPRODU01, M5.CIDUNIDA01 AS CIDUNIDA01, EP.UNIDAD AS UNIDAD, '           ' AS ANOMBREU01, '                 ' AS ENOMBREU01", "ESTRUC_PRODUCTO EP, mgw10005 M5", "WHERE M5.CIDPRODU01 = EP.IDPRODU01 AND (ALLTRIM(EP.COMP_MT) = '1' OR ALLTRIM(EP.COMP_MT) = '3' OR ALLTRIM(EP.COMP_MT) = '6') AND cidunida01!=unidad", 0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dts = Me.ICLSDevuelveDts.DevuelveDTS("DISTINCT M5.CCODIGOPRODUCTO AS codigop,M5.CNOMBREPRODUCTO AS nombrep,EP.COMP_MT,M5.CIDPRODUCTO as CIDPRODU01,M5.CIDUNIDADBASE AS CIDUNIDA01, EP.UNIDAD AS UNIDAD ,'           ' AS ANOMBREU01,'                 ' AS ENOMBREU01", "ESTRUC_PRODUCTO EP, admProductos M5", "WHERE M5.CIDPRODUCTO = EP.IDPRODU01 AND (RTRIM(LTRIM(EP.COMP_MT))='1' OR RTRIM(LTRIM(EP.COMP_MT))='3' OR RTRIM(LTRIM(EP.COMP_MT))='6') AND CIDUNIDADBASE!=unidad", 0)
            Else
                ' This schema has no unit id column on the product, so the id is found through
                ' engRefCombo by matching the product's Unit value in the 'ProductUnits' group.
                dts = Me.ICLSDevuelveDts.DevuelveDTS("DISTINCT M5.ProductKey AS codigop,M5.ProductName AS nombrep,EP.COMP_MT,M5.ProductID as CIDPRODU01,(select ComboID from engRefCombo where CboGroupName = 'ProductUnits' and ItemValue = M5.Unit) AS CIDUNIDA01, EP.UNIDAD AS UNIDAD ,'           ' AS ANOMBREU01,'                 ' AS ENOMBREU01", "ESTRUC_PRODUCTO EP, orgProduct M5", "WHERE M5.ProductID = EP.IDPRODU01 AND (RTRIM(LTRIM(EP.COMP_MT))='3' OR RTRIM(LTRIM(EP.COMP_MT))='6') AND (select ComboID from engRefCombo where CboGroupName = 'ProductUnits' and ItemValue = M5.Unit)!=EP.unidad", 7)
            End If


            ' Each product row needs two more lookups for unit names, and the names are written
            ' into the DataRow before binding. The Else branch serves both non-AdminPAQ systems.
            For Each row As DataRow In dts.Tables(0).Rows
                Dim U5 As String = CStr(row("UNIDAD"))
                Dim U1 As String = CStr(row("CIDUNIDA01"))
                Dim NombreU5 As String = ""
                Dim NombreU1 As String = ""
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    NombreU5 = Trim(Me.ICLSDevuelveDts.DevuelveValor("CNOMBREU01", "MGW10026", "WHERE CIDUNIDAD = " & U1, "S"))
                    NombreU1 = Trim(Me.ICLSDevuelveDts.DevuelveValor("CNOMBREU01", "MGW10026", "WHERE CIDUNIDAD = " & U5, "S"))
                Else
                    NombreU5 = Trim(Me.ICLSDevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admUnidadesMedidaPeso", "WHERE CIDUNIDAD = " & U1, "S"))
                    NombreU1 = Trim(Me.ICLSDevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admUnidadesMedidaPeso", "WHERE CIDUNIDAD = " & U5, "S"))
                End If

                row("ANOMBREU01") = NombreU5
                row("ENOMBREU01") = NombreU1
            Next

            ' Only the data source is set here; the grid is bound later in EnlazarGridProductos on
            ' the UI thread.
            Me.bsProductos.DataSource = dts.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the product grid and hides every column except code and name. datCargados is 0 during
    ''' binding, so the SelectionChanged events raised by setting DataSource do not act. It ends at
    ''' 1, and RunWorkerCompleted raises it to 5 afterwards.
    ''' </summary>
    Private Sub EnlazarGridProductos()

        Me.datCargados = 0
        Try
            Me.dgvProductos.DataSource = bsProductos
            Me.dgvProductos.Columns("CIDPRODU01").Visible = False
            Me.dgvProductos.Columns("CIDUNIDA01").Visible = False
            Me.dgvProductos.Columns("UNIDAD").Visible = False
            Me.dgvProductos.Columns("ANOMBREU01").Visible = False
            Me.dgvProductos.Columns("ENOMBREU01").Visible = False

            Me.dgvProductos.Columns("COMP_MT").Visible = False 'se agrego para saber si es un desglozable

            ' With no rows CurrentRow is Nothing, so the cells are read only when the grid has
            ' data; otherwise the unit boxes keep their old text.
            If dgvProductos.Rows.Count > 0 Then
                Me.ICLSLlenaControl.TrimDataGridView(Me.dgvProductos)
                MostrarDatos(Trim(Me.dgvProductos.CurrentRow.Cells("ANOMBREU01").Value), Trim(Me.dgvProductos.CurrentRow.Cells("ENOMBREU01").Value))
            End If

            Me.datCargados = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every stored conversion ordered by product code. It runs on the worker thread at load
    ''' and on the UI thread after each save.
    ''' </summary>
    Private Sub CargarDetalles()
        Try
            Dim dts As New DataSet

            ' The aliases match the designer columns' DataPropertyName, so those five columns are
            ' reused. UIDESTRUC, UIDADMIN and IDENT are added after them in this order, which
            ' makes IDENT the eighth grid column. The delete reads it by name from the current row.
            dts = Me.ICLSDevuelveDts.DevuelveDTS("CODIGOP AS codigo, NOMBREP AS mp, UENOM AS estruc, UANOM AS admin, FACTCONV AS fac, UIDESTRUC, UIDADMIN, IDENT", "UNIDAD_CONVERSION", "ORDER BY codigo", 0)
            Me.bsConversiones.DataSource = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the conversion grid and hides the id columns. IDENT remains in the grid, hidden,
    ''' because the delete reads it from the current row.
    ''' </summary>
    Private Sub EnlazarGridConversiones()
        Me.datCargados = 0
        Try
            Me.dgvConversiones.DataSource = bsConversiones
            Me.dgvConversiones.Columns("UIDESTRUC").Visible = False
            Me.dgvConversiones.Columns("UIDADMIN").Visible = False
            Me.dgvConversiones.Columns("IDENT").Visible = False

            If dgvConversiones.Rows.Count > 0 Then
                Me.ICLSLlenaControl.TrimDataGridView(Me.dgvConversiones)
            End If

            Me.datCargados = 2
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub txtCProducto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '*************************************************************************************************
        ' ACCIONES AL CAMBIAR EL CONTENIDO DEL CONTROL txtCProducto
        '*************************************************************************************************

        'BLANQUEA EL CONTENIDO DEL LABEL DE MENSAJES AL CAMBIAR EL CONTENIDO DEL CONTROL txtClave
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 0)

    End Sub
    ''' <summary>
    ''' Runs only when the conversion grid has rows and the user confirms. It deletes the table row
    ''' whose IDENT matches the current grid row, then removes that grid row. datCargados stays at 8
    ''' until the delete finishes.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        '*************************************************************************************************
        'ELIMINACION DE LOS DATOS
        '*************************************************************************************************
        Try

            If Me.dgvConversiones.Rows.Count > 0 Then

                Dim Aux As DialogResult = MessageBox.Show("¿Desea eliminar el factor de conversión? ", "LORLEREL i® Producción", MessageBoxButtons.YesNo)
                If Aux = Windows.Forms.DialogResult.Yes Then

                    'SE MUESTRA EL MENSAJE DE INICIO DE PROCESO
                    Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 8)

                    Me.datCargados = 8

                    Me.ICLSManttoTablas.operacion("DELETE FROM UNIDAD_CONVERSION WHERE IDENT=" & Trim(Me.dgvConversiones.CurrentRow.Cells("IDENT").Value))

                    ' Removing the row from the grid keeps the list in step with the table without
                    ' calling CargarDetalles again.
                    Me.dgvConversiones.Rows.Remove(Me.dgvConversiones.CurrentRow)

                    'SE MUESTRA EL MENSAJE DE FIN DE PROCESO
                    Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 0)

                    Me.datCargados = 5


                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the factor for the product in dgvProductos' current row. Empty text or a lone "."
    ''' leaves factorc at 0, and so does a value such as "0.00"; a zero clears the box and asks for
    ''' a factor instead of saving. With "2.5", factorc is 2.5 and the save runs. Text that CDec
    ''' cannot convert throws, and the Catch shows the message and unlocks the form.
    ''' </summary>
    Private Sub tstAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click

        'ACTUALIZACION DE LOS DATOS
        '*************************************************************************************************
        Try
            If Me.dgvProductos.RowCount > 0 Then

                Dim factorc As Decimal = 0

                ' A lone "." is checked separately because CDec would throw on it.
                If Me.txtFacConv.Text <> "" And Me.txtFacConv.Text <> "." Then
                    factorc = CDec(Me.txtFacConv.Text)
                End If

                'VALIDA QUE EL FACTOR DE CONVERSION SEA DIFERENTE DE CERO
                If factorc = 0 Then

                    Me.txtFacConv.Text = ""
                    Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Favor de teclear el Factor de Conversión", 3)
                    Me.txtFacConv.Focus()

                Else
                    'SE MUESTRA EL MENSAJE DE INICIO DE PROCESO
                    Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 33)


                    'BLOQUEA LOS CONTROLES DEL FORMULARIO
                    Me.ICLSLlenaControl.BloqueaControl(Me, True)

                    Me.datCargados = 0

                    ' All values come from the current product row, including the ids and unit
                    ' names that are hidden in the grid.
                    Dim IdProdu As String = Trim(Me.dgvProductos.CurrentRow.Cells("CIDPRODU01").Value)
                    Dim U5 As String = Trim(Me.dgvProductos.CurrentRow.Cells("UNIDAD").Value)
                    Dim U1 As String = Trim(Me.dgvProductos.CurrentRow.Cells("CIDUNIDA01").Value)
                    Dim codp As String = Trim(Me.dgvProductos.CurrentRow.Cells("codigop").Value)
                    Dim nomp As String = Trim(Me.dgvProductos.CurrentRow.Cells("nombrep").Value)
                    ' The trimmed text, not factorc, is what goes into the SQL, so the value the
                    ' user typed is stored unchanged.
                    Dim fac As String = Trim(Me.txtFacConv.Text)
                    Dim nomuestruc As String = Trim(Me.dgvProductos.CurrentRow.Cells("ENOMBREU01").Value)
                    Dim nomuadmin As String = Trim(Me.dgvProductos.CurrentRow.Cells("ANOMBREU01").Value)
                    Dim identv As String = ""

                    ' The lookup by product id decides between updating the stored factor and
                    ' inserting a new conversion row.
                    identv = Trim(Me.ICLSDevuelveDts.DevuelveValor("IDENT", "UNIDAD_CONVERSION", " WHERE CIDPRODU01 = " & IdProdu, "S"))
                    If identv <> "NULL" Or identv = "" Then
                        Me.ICLSManttoTablas.operacion("UPDATE UNIDAD_CONVERSION SET FACTCONV = " & fac & " WHERE CIDPRODU01 = " & IdProdu)
                    Else

                        ' Single quotes in the code, name and unit names are doubled so they stay
                        ' inside their SQL string literals; the ids and the factor go in unquoted
                        ' as numbers.
                        Me.ICLSManttoTablas.operacion("INSERT INTO UNIDAD_CONVERSION (CIDPRODU01, CODIGOP, NOMBREP, UENOM, UANOM, FACTCONV, UIDESTRUC, UIDADMIN) VALUES (" & IdProdu & ", '" & codp.Replace("'", "''") & "', '" & nomp.Replace("'", "''") & "', '" & nomuestruc.Replace("'", "''") & "', '" & nomuadmin.Replace("'", "''") & "', " & fac & ", " & U5 & ", " & U1 & ")")

                    End If

                    '' moverr el grid y recargar la tabla
                    Me.txtFacConv.Text = "0"
                    ' The conversion list is read again and rebound so it shows the saved row.
                    ' EnlazarGridConversiones leaves datCargados at 2, and the line below sets it
                    ' back to 5.
                    Me.CargarDetalles()
                    Me.EnlazarGridConversiones()
                    Me.txtConProducto.Focus()

                    'SE MUESTRA EL MENSAJE DE FIN DE PROCESO
                    Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 32)

                    Me.datCargados = 5

                    'DESBLOQUEA LOS CONTROLES DEL FORMULARIO
                    Me.ICLSLlenaControl.BloqueaControl(Me, False)

                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            'DESBLOQUEA LOS CONTROLES DEL FORMULARIO
            Me.ICLSLlenaControl.BloqueaControl(Me, False)
        End Try


    End Sub

    Private Sub txtConProducto_GotFocus(sender As Object, e As EventArgs) Handles txtConProducto.GotFocus
        filtrarProducto = True
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, which moves focus away and so runs LostFocus, copying the selected
    ''' product code into the box.
    ''' </summary>
    Private Sub txtConProducto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConProducto.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' With filtrarProducto False, putting the selected code in the box leaves the current filter
    ''' in place. Without that flag, the write would narrow the grid to that one code.
    ''' </summary>
    Private Sub txtConProducto_LostFocus(sender As Object, e As EventArgs) Handles txtConProducto.LostFocus
        If Me.dgvProductos.Rows.Count > 0 Then
            filtrarProducto = False
            txtConProducto.Text = Trim(Me.dgvProductos.CurrentRow.Cells("codigop").Value)
        End If
    End Sub
    ''' <summary>
    ''' Filters products whose code or name contains the typed text. For "ab" the filter is codigop
    ''' like '%ab%' Or nombrep like '%ab%'. Quotes are doubled so a name with an apostrophe does not
    ''' break the filter expression. datCargados is 6 while filtering, so the SelectionChanged
    ''' events caused by the filter do not write the code back into this box and raise TextChanged
    ''' again.
    ''' </summary>
    Private Sub txtConProducto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConProducto.TextChanged

        If filtrarProducto = False Then Exit Sub
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 1)
        Me.datCargados = 6

        Dim Filtro As String = ""

        Filtro = "codigop like '%" & Me.txtConProducto.Text.Replace("'", "''") & "%' Or nombrep like '%" & Me.txtConProducto.Text.Replace("'", "''") & "%'"
        FiltrarDGV(Filtro, Me.dgvProductos, Me.bsProductos)
        If dgvProductos.Rows.Count > 0 Then
            ' The first remaining row is selected and its unit names shown; if nothing matches,
            ' both unit boxes are cleared.
            Me.dgvProductos.Rows(0).Selected = True
            MostrarDatos(Trim(Me.dgvProductos.CurrentRow.Cells("ANOMBREU01").Value), Trim(Me.dgvProductos.CurrentRow.Cells("ENOMBREU01").Value))
        Else
            MostrarDatos("", "")
        End If

        Me.datCargados = 5
    End Sub

    ''' <summary>
    ''' Applies the filter expression to the BindingSource. An invalid expression throws, and the
    ''' message is shown to the user.
    ''' </summary>
    Private Sub FiltrarDGV(ByVal filtro As String, ByRef GridV As DataGridView, ByRef bs As BindingSource)
        Try
            bs.Filter = filtro
            GridV.DataSource = bs.DataSource
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The factor box is reset to "0" on every selection change, whatever the state. The code and
    ''' unit names are updated only when datCargados is 5, meaning no load, save, filter or delete
    ''' is in progress.
    ''' </summary>
    Private Sub dgvProductos_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProductos.SelectionChanged
        'ACCIONES AL CAMBIAR EL CONTENIDO DEL GRID
        '*************************************************************************************************

        'BLANQUEA EL CONTENIDO DEL LABEL DE MENSAJES
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 4)

        Me.txtFacConv.Text = "0"

        If Me.datCargados = 5 Then
            Me.txtConProducto.Text = Trim(Me.dgvProductos.CurrentRow.Cells("codigop").Value)
            MostrarDatos(Trim(Me.dgvProductos.CurrentRow.Cells("ANOMBREU01").Value), Trim(Me.dgvProductos.CurrentRow.Cells("ENOMBREU01").Value))
        End If
    End Sub

    ''' <summary>
    ''' Callers pass the ANOMBREU01 name first and the ENOMBREU01 name second, matching txtUAdmin
    ''' and txtUEstruc.
    ''' </summary>
    Private Sub MostrarDatos(ByVal uAdmin As String, ByVal uEstruc As String)
        Dim dic As New Dictionary(Of Object, Object)

        Me.txtUAdmin.Text = uAdmin
        Me.txtUEstruc.Text = uEstruc
    End Sub

    ''' <summary>
    ''' The allowed number of decimals is read from tblconfiguraciontk on every key press, and
    ''' numeros then accepts or rejects the key based on that count.
    ''' </summary>
    Private Sub txtFacConv_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFacConv.KeyPress
        '*************************************************************************************************
        'SOLO NUMEROS EN TEXT boxNUMERICOS
        '*************************************************************************************************

        Dim numDecimales As Integer

        numDecimales = CInt(Me.ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=26 AND ctipodoc=120", "S").Trim)

        Me.ICLSLlenaControl.numeros(e, Me.txtFacConv, 27, numDecimales)

    End Sub
    Private Sub txtFacConv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFacConv.TextChanged
        '*************************************************************************************************
        'ACCIONES AL MODIFICAR EL PRODUCTO
        '*************************************************************************************************
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 5)

    End Sub

    ''' <summary>
    ''' Both loads run one after the other on the worker thread. Each one catches its own errors, so
    ''' RunWorkerCompleted still runs and unlocks the form even when a query fails.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarProductos()
        CargarDetalles()
    End Sub

    ''' <summary>
    ''' Both grids are bound here, on the UI thread. datCargados becomes 5 only after binding,
    ''' unlocking and setting focus, so any selection events raised by those steps are ignored.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        EnlazarGridProductos()
        EnlazarGridConversiones()

        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 6)

        'DESBLOQUEA LOS CONTROLES DEL FORMULARIO
        Me.ICLSLlenaControl.BloqueaControl(Me, False)

        txtConProducto.Focus()

        Me.datCargados = 5
    End Sub
End Class
End Namespace
