' Windows form that assigns a machine to a product and mold, together with a production rate, and
' saves the assignment as a row of moldes_maquina. The user fills three codes in order: product,
' mold, machine. Each code is either typed and resolved on LostFocus or picked through the F3
' search. Each resolved step stores a key (IDpro, then proceso) that filters the next step's
' queries, and each code's TextChanged clears the steps after it. Choosing a mold loads n_cav and
' v_inef, which the duration and piece fields combine into txtPxH according to the checked mode
' radio button. Saving checks that the chain is complete and not already stored, inserts a row
' laid out for that mode, and in cycles mode re-ranks nivel_maq for that product and mold.
Namespace COMERCIAL
Public Class FrmIng05
    ''' <summary>
    ''' Helpers used below: ICLSLlenaControl shows status messages and filters keys, ICLSDevuelveDts
    ''' runs the SELECT lookups, ICLSManttoTablas runs the INSERT and UPDATE text, and
    ''' ICLSConfiguraControl sets up the form and opens the F3 search.
    ''' </summary>
    Private ICLSLlenaControl As New CLSLlenaControl
    Private IClsInfoCW As New ClsInfoCW
    Private IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' Value of EP.idprodu01 for the chosen product, set by the search or by the typed lookup. It
    ''' is concatenated unquoted into the mold, save and reorder SQL, so it has to hold a numeric
    ''' value. It keeps its last value until another lookup replaces it.
    ''' </summary>
    Private IDpro As String = ""
    ''' <summary>
    ''' Value of moldes.id_molde, looked up by mold code at save time and reused in the duplicate
    ''' check, the insert and ReordenarNivelMaq.
    ''' </summary>
    Private IDmol As String = ""
    ''' <summary>
    ''' Value of moldes.proceso for the chosen mold. It filters the machine lookups through
    ''' grupos.proceso and selects the procesos row that supplies v_inef.
    ''' </summary>
    Private proceso As String = ""
    ''' <summary>
    ''' Value of moldes.n_cav. Nothing on a Decimal is 0, and a NULL or empty database value also
    ''' becomes 0 in ConsultarDatosPxH, so a missing value makes the cycles rate come out as 0.
    ''' </summary>
    Private n_cav As Decimal = Nothing
    ''' <summary>
    ''' Value of procesos.v_inef for the current proceso; it is 0 when missing, for the same reason
    ''' as n_cav.
    ''' </summary>
    Private v_inef As Decimal = Nothing
    ''' <summary>
    ''' Set to 1 when F3 opens a search, so the LostFocus that follows skips its own lookup because
    ''' the search has already filled the code and name. Any other key in a code box resets it to 0,
    ''' so a typed code is resolved again.
    ''' </summary>
    Private BbanderaF3 As Byte = 0
    Dim rutactual As String
    Dim rutatemp As String

    Private Sub FRMING05_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' The connection is created here, before any handler queries the database. For AdminPAQ,
    ''' rutatemp is the company path cut at its last backslash: C:\Emp\Demo gives LastIndexOf 6, and
    ''' Mid(...,1,6) returns C:\Emp.
    ''' </summary>
    Private Sub FRMING05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        ' Three backends are handled across the form: AdminPAQ, "LORLEREL I COMERCIAL" and a
        ' default one. They differ in catalogue table and column names, trim functions and boolean
        ' literals.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = "CompacWAdmin"
        End If
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Asignación de Ciclos de Producción")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
    End Sub
    'producto
    Private Sub txtCProducto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProducto.KeyDown
        ' F3 opens the product search. The {TAB} afterwards moves focus on to the next box.
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 1
            ConsultaProducto()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCProducto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProducto.KeyPress
        ' Enter acts as Tab. Leaving the box fires LostFocus, which is where a typed code is
        ' resolved.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed product code to its name and IDpro. The product must be active in the
    ''' backend's catalogue and must have a root row in estruc_producto (padre '0' or empty). The
    ''' three branches differ only in table and column names and in how "active" is tested. Quotes
    ''' in the code are doubled so the text stays inside the SQL literal.
    ''' </summary>
    Private Sub txtCProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.LostFocus
        Try
            If BbanderaF3 = 0 Then  'SI LA VENTANA F3 FUE ABIERTA, SE ACTIVARA EL EVENTO LOSTFOCUS
                If txtCProducto.Text <> "" Then
                    Dim dts As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINC M5.cnombrep01 AS nombre, EP.idprodu01 AS EPid", "mgw10005 M5 INNER JOIN estruc_producto EP ON M5.cidprodu01 = EP.idprodu01 AND M5.ccodigop01 = '" & Replace(txtCProducto.Text, "'", "''") & "'", "WHERE M5.cstatusp01=1 AND (EP.padre='0' OR EP.padre='')", 0)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT M5.CNOMBREPRODUCTO AS nombre, EP.idprodu01 AS EPid", "admProductos M5 INNER JOIN estruc_producto EP ON M5.CIDPRODUCTO = EP.idprodu01 AND M5.CCODIGOPRODUCTO = '" & Replace(txtCProducto.Text, "'", "''") & "'", "WHERE M5.CSTATUSPRODUCTO=1 AND (EP.padre='0' OR EP.padre='')", 0)
                    Else
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT M5.ProductName AS nombre, EP.idprodu01 AS EPid", "orgProduct M5 INNER JOIN estruc_producto EP ON M5.ProductID = EP.idprodu01 AND M5.ProductKey = '" & Replace(txtCProducto.Text, "'", "''") & "'", "WHERE (M5.DiscontinuedOn IS NULL or M5.DiscontinuedOn >= GETDATE()) AND (EP.padre='0' OR EP.padre='')", 0)
                    End If
                    ' If several rows match, only the first one is used. When none matches, the
                    ' name box is left as it is and only a message is shown.
                    If dts.Tables(0).Rows.Count > 0 Then
                        IDpro = dts.Tables(0).Rows(0).Item("EPid").ToString()
                        txtNomProducto.Text = UCase(dts.Tables(0).Rows(0).Item("nombre").ToString())
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changing the product code clears its name and the mold code. Clearing the mold code then
    ''' fires txtCMolde_TextChanged, so everything after the product is reset. IDpro is not cleared
    ''' here.
    ''' </summary>
    Private Sub txtCProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        txtNomProducto.Text = ""
        txtCMolde.Text = ""
    End Sub
    'molde
    Private Sub txtCMolde_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCMolde.KeyDown
        ' The mold search is offered only once a product name is present, because its query joins
        ' on IDpro.
        If e.KeyCode = Keys.F3 Then
            If txtNomProducto.Text <> "" Then
                BbanderaF3 = 1
                ConsultaMolde()
                SendKeys.Send("{TAB}")
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar el producto", 3)
                txtCProducto.Focus()
            End If
        Else
            BbanderaF3 = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter acts as Tab here too, so the mold code is resolved in LostFocus.
    ''' </summary>
    Private Sub txtCMolde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCMolde.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed mold code among molds linked to IDpro in estruc_producto whose estado is 1
    ''' or 3. On a match it stores the mold's proceso (aliased MOLid) and loads the rate factors.
    ''' Without a product name, the code is cleared and focus goes back to the product box.
    ''' </summary>
    Private Sub txtCMolde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMolde.LostFocus
        Try
            If BbanderaF3 = 0 Then  'SI LA VENTANA F3 FUE ABIERTA, SE ACTIVARA EL EVENTO LOSTFOCUS
                If txtNomProducto.Text <> "" Then
                    Dim dts As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINC M.nombre AS nombre, M.proceso AS MOLid", "moldes M INNER JOIN estruc_producto EP ON M.id_molde = EP.id_molde AND EP.idprodu01 = " & IDpro, "WHERE M.codigo_m = '" & Replace(txtCMolde.Text, "'", "''") & "' AND (M.estado = 1 OR M.estado = 3)", 0)
                    Else
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT M.nombre AS nombre, M.proceso AS MOLid", "moldes M INNER JOIN estruc_producto EP ON M.id_molde = EP.id_molde AND EP.idprodu01 = " & IDpro, "WHERE M.codigo_m = '" & Replace(txtCMolde.Text, "'", "''") & "' AND (M.estado = 1 OR M.estado = 3)", 0)
                    End If
                    If dts.Tables(0).Rows.Count > 0 Then
                        proceso = Trim(dts.Tables(0).Rows(0).Item("MOLid").ToString())
                        txtNomMolde.Text = UCase(dts.Tables(0).Rows(0).Item("nombre").ToString())
                        ' The factors must be loaded before a duration is typed, since
                        ' txtCiclo_TextChanged reads n_cav and v_inef straight from the fields.
                        ConsultarDatosPxH()
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    End If
                Else
                    txtCMolde.Text = ""
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar el producto", 3)
                    txtCProducto.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A new mold invalidates the machine, duration, piece count, computed rate and assembly check.
    ''' Emptying txtCiclo and txtPiezasFabricar fires their TextChanged handlers, which stop at
    ''' their empty-text checks.
    ''' </summary>
    Private Sub txtCMolde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMolde.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        txtNomMolde.Text = ""
        txtCMaquina.Text = ""
        txtCiclo.Text = ""
        txtPiezasFabricar.Text = ""
        txtPxH.Text = "0"
        chkLEnsam.Checked = False
    End Sub
    'máquina
    Private Sub txtCMaquina_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCMaquina.KeyDown
        ' The machine search needs a resolved mold, because its condition is built from proceso.
        If e.KeyCode = Keys.F3 Then
            If txtNomMolde.Text <> "" Then
                BbanderaF3 = 1
                ConsultaMaquina()
                SendKeys.Send("{TAB}")
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la Operación", 3)
                txtCMolde.Focus()
            End If
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCMaquina_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCMaquina.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed machine code among machines grouped under the current proceso whose
    ''' maquinas.estado is 0. The AdminPAQ branch trims with TRIM and the other branch with
    ''' RTRIM(LTRIM()), each the form its SQL dialect accepts.
    ''' </summary>
    Private Sub txtCMaquina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMaquina.LostFocus
        Try
            If BbanderaF3 = 0 Then  'SI LA VENTANA F3 FUE ABIERTA, SE ACTIVARA EL EVENTO LOSTFOCUS
                If txtNomMolde.Text <> "" Then
                    Dim dts As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINC MAQ.nombre AS nombre", "grupos GP INNER JOIN maquinas MAQ ON GP.maquina = MAQ.clave  AND MAQ.estado = 0", "WHERE GP.proceso = '" & proceso & "' AND TRIM(GP.maquina) = '" & Replace(txtCMaquina.Text, "'", "''") & "'", 0)
                    Else
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT MAQ.nombre AS nombre", "grupos GP INNER JOIN maquinas MAQ ON GP.maquina = MAQ.clave  AND MAQ.estado = 0", "WHERE GP.proceso = '" & proceso & "' AND RTRIM(LTRIM(GP.maquina)) = '" & Replace(txtCMaquina.Text, "'", "''") & "'", 0)
                    End If
                    If dts.Tables(0).Rows.Count > 0 Then
                        txtNomMaquina.Text = UCase(dts.Tables(0).Rows(0).Item("nombre").ToString())
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    End If
                Else
                    txtCMaquina.Text = ""
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la Operación", 3)
                    txtCMolde.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only the machine name depends on the machine code, so nothing further is cleared.
    ''' </summary>
    Private Sub txtCMaquina_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMaquina.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        txtNomMaquina.Text = ""
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. limpiarControl empties the controls, then the name boxes
    ''' are locked, the rate returns to 0 and cycles mode is checked. If rdoCiclos was not already
    ''' checked, its CheckedChanged runs and applies the same defaults.
    ''' </summary>
    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        ICLSLlenaControl.limpiarControl(Me, True)
        txtNomProducto.Enabled = False
        txtNomMolde.Enabled = False
        txtNomMaquina.Enabled = False
        txtCiclo.Text = ""
        txtPiezasFabricar.Text = ""
        txtCiclo.Enabled = True
        txtPxH.Text = "0"
        rdoCiclos.Checked = True
        txtCProducto.Focus()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
    End Sub
    ''' <summary>
    ''' Button form of F3 on the product box. It opens the same search, without setting the flag and
    ''' without the tab.
    ''' </summary>
    Private Sub cmdF3Producto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Producto.Click
        ConsultaProducto()
    End Sub
#Region "ConsultasProducto"
    ''' <summary>
    ''' Fills the shared search settings on OdbConnection: code, description and identifier columns,
    ''' the FROM clause, and a WHERE ending in a dangling AND that the search completes. It then
    ''' opens the search through BuscaF3. The chosen row comes back through FrmGen002_Busquedas, and
    ''' its filters match txtCProducto_LostFocus, so a product found here also resolves when typed.
    ''' </summary>
    Private Sub ConsultaProducto()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "M5.ccodigop01"
                OdbConnection.GCampo2 = "M5.cnombrep01"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "mgw10005 M5 INNER JOIN estruc_producto EP ON M5.cidprodu01 = EP.idprodu01"
                OdbConnection.GCondicion = "WHERE M5.cstatusp01=1 AND (EP.padre = '0' OR EP.padre = '') AND"
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "M5.CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "M5.CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "admProductos M5 INNER JOIN estruc_producto EP ON M5.CIDPRODUCTO = EP.idprodu01"
                OdbConnection.GCondicion = "WHERE M5.CSTATUSPRODUCTO=1 AND (EP.padre = '0' OR EP.padre = '') AND"
            Else
                OdbConnection.GCampo1 = "M5.ProductKey"
                OdbConnection.GCampo2 = "M5.ProductName"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "orgProduct M5 INNER JOIN estruc_producto EP ON M5.ProductID = EP.idprodu01"
                OdbConnection.GCondicion = "WHERE (M5.DiscontinuedOn IS NULL or M5.DiscontinuedOn >= GETDATE()) and (EP.padre = '0' OR EP.padre = '') AND"
            End If
            ICLSConfiguraControl.BuscaF3(txtCProducto, 0, 0, Nothing)
            ' Assigning the code fires txtCProducto_TextChanged, which clears the name and the
            ' mold. The name is written after that, so these assignments must stay in this order.
            txtCProducto.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNomProducto.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            IDpro = Trim(FrmGen002_Busquedas.Gidentificador)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same search pattern for molds, limited to molds tied to IDpro in estruc_producto with estado
    ''' 1 or 3. The identifier column is M.proceso, so Gidentificador becomes proceso.
    ''' </summary>
    Private Sub ConsultaMolde()
        Try
            OdbConnection.GCampo1 = "M.codigo_m"
            OdbConnection.GCampo2 = "M.nombre"
            OdbConnection.GCampo3 = "M.proceso"
            OdbConnection.Gtabla = "moldes M INNER JOIN estruc_producto EP ON M.id_molde = EP.id_molde AND EP.idprodu01 = " & IDpro
            OdbConnection.GCondicion = "WHERE (M.estado = 1 OR M.estado = 3) AND"
            ICLSConfiguraControl.BuscaF3(txtCMolde, 0, 0, Nothing)
            ' Setting the mold code first lets its TextChanged clear the later fields before the
            ' name is written. When the search returns no mold, the name stays empty and the
            ' factors are not loaded.
            txtCMolde.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNomMolde.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            proceso = Trim(FrmGen002_Busquedas.Gidentificador)
            If txtNomMolde.Text <> "" Then
                ConsultarDatosPxH()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Searches machines in grupos for the current proceso whose maquinas.estado is 0. Code and
    ''' identifier are both GP.maquina, and only the code and description are read back.
    ''' </summary>
    Private Sub ConsultaMaquina()
        Try
            OdbConnection.GCampo1 = "GP.maquina"
            OdbConnection.GCampo2 = "MAQ.nombre"
            OdbConnection.GCampo3 = "GP.maquina"
            OdbConnection.Gtabla = "grupos GP INNER JOIN maquinas MAQ ON GP.maquina = MAQ.clave AND MAQ.estado = 0"
            OdbConnection.GCondicion = "WHERE GP.proceso = '" & proceso & "' AND"
            ICLSConfiguraControl.BuscaF3(txtCMaquina, 2, 0, Nothing)
            ' As with product and mold, the code is set before the name because the code's
            ' TextChanged clears the name.
            txtCMaquina.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNomMaquina.Text = Trim(FrmGen002_Busquedas.GDescripcion)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
        Dispose()
    End Sub
    ''' <summary>
    ''' Same guard as F3 in the mold box: molds are searched only after a product name is resolved.
    ''' </summary>
    Private Sub cmdF3Molde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Molde.Click
        If txtNomProducto.Text <> "" Then
            ConsultaMolde()
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar el producto", 3)
            txtCProducto.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same guard as F3 in the machine box: machines are searched only after a mold name is
    ''' resolved.
    ''' </summary>
    Private Sub cmdF3Maquina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Maquina.Click
        If txtNomMolde.Text <> "" Then
            ConsultaMaquina()
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la Operación", 3)
            txtCMolde.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads the two rate factors. n_cav comes from the mold matched by IDpro and the mold code,
    ''' and v_inef from the procesos row whose clave equals proceso. A result of "NULL" or empty
    ''' text becomes Nothing, which is 0. A non-numeric value throws into the catch, so any factor
    ''' after it keeps its previous value.
    ''' </summary>
    Private Sub ConsultarDatosPxH()
        Try
            ' The local string v_inef hides the Decimal field of the same name, which is why the
            ' field is assigned through Me.
            Dim consulta, v_inef As String
            consulta = ICLSDevuelveDts.DevuelveValor("M.n_cav", "moldes M INNER JOIN estruc_producto EP ON M.id_molde = EP.id_molde AND EP.idprodu01 = " & IDpro, "WHERE M.codigo_m = '" & Replace(txtCMolde.Text, "'", "''") & "' AND (M.estado = 1 OR M.estado = 3)", "S")
            If consulta = "NULL" Or consulta = "" Then
                Me.n_cav = Nothing
            Else
                Me.n_cav = CType(consulta, Decimal)
            End If
            v_inef = ICLSDevuelveDts.DevuelveValor("v_inef", "procesos", "WHERE clave = '" & proceso & "'", "S")
            If v_inef = "NULL" Or v_inef = "" Then
                Me.v_inef = Nothing
            Else
                Me.v_inef = CType(v_inef, Decimal)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCiclo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCiclo.KeyPress
        ' Key filtering is delegated to numeros, the same call used for txtPiezasFabricar.
        ICLSLlenaControl.numeros(e, txtCiclo, True, 2)
    End Sub
    ''' <summary>
    ''' Recomputes the rate as the duration is typed. In user mode nothing happens, and in batch
    ''' mode the work goes to txtPiezasFabricar_TextChanged. Otherwise, a positive duration with a
    ''' resolved mold gives v_inef / duration * n_cav, truncated to three decimals. A lone "." is
    ''' skipped because it cannot be converted.
    ''' </summary>
    Private Sub txtCiclo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCiclo.TextChanged
        If txtCiclo.Text <> "" And txtCiclo.Text.Trim <> "." And rdoTiempoUser.Checked = False Then
            If rdoTiempoFijo.Checked = True Then
                txtPiezasFabricar_TextChanged(sender, e)
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
                ' CType to Decimal follows the current culture. A zero or negative duration only
                ' shows a warning and leaves txtPxH as it was.
                If CType(txtCiclo.Text, Decimal) > 0 And rdoCiclos.Checked = True Then
                    If txtNomMolde.Text <> "" Then
                        If rdoTiempoFijo.Checked = True Or rdoTiempoUser.Checked = True Then
                            txtPxH.Text = "0"
                        Else
                            If txtCiclo.Text <> "" And txtCiclo.Text <> "." Then
                                If CType(txtCiclo.Text, Double) <> 0 Then
                                    Console.WriteLine(v_inef)
                                    ' Example: v_inef 3000, duration 7 and n_cav 2 give
                                    ' 857.142857…; times 1000 that is 857142.857…, truncated to
                                    ' 857142, and divided by 1000 it becomes 857.142.
                                    txtPxH.Text = Math.Truncate(Convert.ToDouble(v_inef) / CType(txtCiclo.Text, Double) * Convert.ToDouble(n_cav) * 1000) / 1000
                                Else
                                    txtPxH.Text = "0"
                                End If
                            Else
                                txtPxH.Text = "0"
                            End If
                        End If
                    Else
                        ' Without a mold there are no factors, so the duration is cleared, which
                        ' re-enters this handler and stops at the empty check. Focus then returns
                        ' to the mold box.
                        txtCiclo.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la operación", 3)
                        txtCMolde.Focus()
                    End If
                ElseIf CType(txtCiclo.Text, Decimal) <= 0 And rdoCiclos.Checked = True Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No puedes poner un número menor o " & Chr(13) + "igual a cero para el calculo con ciclos" & Chr(13), 3)
                End If
            End If
        End If
    End Sub
    Private Sub txtPiezasFabricar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiezasFabricar.KeyPress
        ICLSLlenaControl.numeros(e, txtPiezasFabricar, True, 2)
    End Sub
    Private Sub txtPiezasFabricar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiezasFabricar.TextChanged
        ' Recomputes only in batch mode. In that mode txtCiclo_TextChanged calls this handler, so
        ' the rate refreshes when either the duration or the piece count changes.
        If txtCiclo.Text <> "" And txtCiclo.Text.Trim <> "." And txtPiezasFabricar.Text <> "" And txtPiezasFabricar.Text.Trim <> "." And rdoCiclos.Checked = False And rdoTiempoUser.Checked = False Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
            ' Both the duration and the piece count must be positive before the batch rate is
            ' computed.
            If CType(txtCiclo.Text, Decimal) > 0 And CType(txtPiezasFabricar.Text, Decimal) > 0 And rdoTiempoFijo.Checked = True Then
                If txtNomMolde.Text <> "" Then
                    If rdoCiclos.Checked = True Or rdoTiempoUser.Checked = True Then
                        txtPxH.Text = "0"
                    Else
                        If txtCiclo.Text <> "" And txtCiclo.Text <> "." And txtPiezasFabricar.Text <> "" And txtPiezasFabricar.Text <> "." Then
                            If CType(txtCiclo.Text, Double) <> 0 And CType(txtPiezasFabricar.Text, Double) <> 0 Then
                                Console.WriteLine(v_inef)
                                ' Batch rate is v_inef * pieces / (duration * 3600). Example:
                                ' v_inef 2, 7200 pieces and duration 1 give 14400 / 3600 = 4.
                                ' Unlike cycles mode, this result is not truncated.
                                txtPxH.Text = Convert.ToDouble(v_inef) * CType(txtPiezasFabricar.Text, Double) / (CType(txtCiclo.Text, Double) * 3600)
                            Else
                                txtPxH.Text = "0"
                            End If
                        Else
                            txtPxH.Text = "0"
                        End If
                    End If
                Else
                    ' Clearing the duration re-enters txtCiclo_TextChanged, which stops at its
                    ' empty check.
                    txtCiclo.Text = ""
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la operación", 3)
                    txtCMolde.Focus()
                End If
            ElseIf CType(txtCiclo.Text, Decimal) <= 0 And rdoCiclos.Checked = True Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No puedes poner un número menor o " & Chr(13) + "igual a cero para el calculo con ciclos" & Chr(13), 3)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the assignment. It first requires resolved product, mold and machine names, clearing
    ''' and focusing the first one missing, and then a duration unless in user mode. Each mode
    ''' branch looks up IDmol, refuses a product, mold and machine combination already in
    ''' moldes_maquina, and inserts a positional row. The inserted values must therefore stay in the
    ''' table's column order. Any exception ends in the message box.
    ''' </summary>
    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            ' The wait message (code 0) is replaced by an error (code 3) or completion (code 1)
            ' message on every path that shows one.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 0)
            If txtNomProducto.Text = "" Then
                txtCProducto.Text = ""
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar por falta de registros", 3)
                txtCProducto.Focus()
                Exit Sub
            Else
                If txtNomMolde.Text = "" Then
                    txtCMolde.Text = ""
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar por falta de registros", 3)
                    txtCMolde.Focus()
                    Exit Sub
                Else
                    If txtNomMaquina.Text = "" Then
                        txtCMaquina.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar por falta de registros", 3)
                        txtCMaquina.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' Nothing for a Decimal is 0, so a duration typed as 0 is treated like a missing one:
            ' "0" assigns 0, which equals Nothing, and the user is asked for the duration.
            Dim duracion As Decimal = Nothing
            If rdoTiempoUser.Checked = False Then
                If txtCiclo.Text <> "" And txtCiclo.Text <> "." Then
                    duracion = txtCiclo.Text
                End If
                If duracion = Nothing Then
                    txtCiclo.Text = ""
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de teclear la duración", 3)
                    txtCiclo.Focus()
                    Exit Sub
                End If
            End If
            ' In cycles mode the integer part of the rate may have at most seven digits. For
            ' example, 12345678.5 splits to 12345678, which has eight digits, and is rejected
            ' before anything is written.
            If rdoCiclos.Checked = True Then
                Dim separar As Array
                Dim nump As String
                separar = txtPxH.Text.Split(".")
                nump = separar(0)
                If nump.Length > 7 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error en la duración", 3)
                    txtCiclo.Focus()
                Else
                    ' IDmol is looked up by codigo_m alone. It is concatenated unquoted like
                    ' IDpro, so both have to be numeric.
                    IDmol = ICLSDevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE codigo_m = '" & Replace(txtCMolde.Text, "'", "''") & "'", "S")
                    ' DevuelveBand returning 1 marks an existing row for this product, mold and
                    ' machine; nothing is inserted in that case.
                    If ICLSDevuelveDts.DevuelveBand("idprodu01", "moldes_maquina", "WHERE idprodu01 = " & IDpro & " AND cve_molde = " & IDmol & " AND cve_maq = '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "'") = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto ya existe con esta operación " & Chr(13) & "y centro de trabajo", 3)
                        txtCProducto.SelectAll()
                        txtCProducto.Focus()
                    Else
                        Dim rda As String
                        Dim Lensamble As String
                        ' AdminPAQ takes the logical literals .T./.F., and the other backends take
                        ' 1/0. rda gets the true form in every mode.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            Lensamble = IIf(chkLEnsam.Checked = True, ".T.", ".F.")
                        Else
                            Lensamble = IIf(chkLEnsam.Checked = True, "1", "0")
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            rda = ".T."
                        Else
                            rda = "1"
                        End If
                        ' Compared with the other two inserts, this one writes 99 in the fourth
                        ' position, 1 in the eighth and 0 pieces. NumeroSql renders the duration
                        ' and rate with a dot as decimal point, whatever the current culture.
                        ICLSManttoTablas.operacion("INSERT INTO moldes_maquina VALUES (" & IDpro & ", " & IDmol & ", '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "', 99, " & NumeroSql(txtCiclo.Text) & ", " & NumeroSql(txtPxH.Text) & ", " & Lensamble & ", 1, 0," & rda & ")")
                        ' ReordenarNivelMaq reads only rows with ftrabajo = 1 for this product and
                        ' mold. It runs after the insert so the new row is ranked with the rest.
                        ReordenarNivelMaq(IDpro, IDmol)
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                        txtCProducto.Focus()
                    End If
                End If
            End If
            ' The batch insert writes 1 in the fourth position, 2 in the eighth and the piece
            ' count parsed by NumeroSql, and it does not re-rank levels.
            If rdoTiempoFijo.Checked = True Then
                If txtCiclo.Text.Trim <> "" Then
                    ' Only an empty piece box is stopped here. Text NumeroSql cannot parse, such
                    ' as ".", reaches the insert call and throws into the catch.
                    If txtPiezasFabricar.Text = "" Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de existir piezas a fabricar", 3)
                        Exit Sub
                    Else
                        IDmol = ICLSDevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE codigo_m = '" & Replace(Trim(txtCMolde.Text), "'", "''") & "'", "S")
                        If ICLSDevuelveDts.DevuelveBand("idprodu01", "moldes_maquina", "WHERE idprodu01 = " & IDpro & " AND cve_molde = " & IDmol & " AND cve_maq = '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "'") = 1 Then
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto ya existe con esta operación " & Chr(13) & "en tiempo bach", 3)
                            txtCProducto.SelectAll()
                            txtCProducto.Focus()
                        Else
                            Dim rda As String
                            Dim Lensamble As String
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                Lensamble = IIf(chkLEnsam.Checked = True, ".T.", ".F.")
                            Else
                                Lensamble = IIf(chkLEnsam.Checked = True, "1", "0")
                            End If
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                rda = ".T."
                            Else
                                rda = "1"
                            End If
                            ICLSManttoTablas.operacion("INSERT INTO moldes_maquina VALUES (" & IDpro & ", " & IDmol & ", '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "', 1, " & NumeroSql(txtCiclo.Text) & ", " & NumeroSql(txtPxH.Text) & ", " & Lensamble & ", 2, " & NumeroSql(txtPiezasFabricar.Text) & "," & rda & ")")
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                            txtCProducto.Focus()
                        End If
                    End If
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar una operación en tiempo bach sin establecer duración.", 3)
                End If
            End If
            ' User mode has no duration check. The row gets duration 0, the rate typed into txtPxH
            ' and 3 in the eighth position.
            If rdoTiempoUser.Checked = True Then
                IDmol = ICLSDevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE codigo_m = '" & Replace(Trim(txtCMolde.Text), "'", "''") & "'", "S")
                If ICLSDevuelveDts.DevuelveBand("idprodu01", "moldes_maquina", "WHERE idprodu01 = " & IDpro & " AND cve_molde = " & IDmol & " AND cve_maq = '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "'") = 1 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto ya existe con esta operación en  " & Chr(13) & "Tiempo definido por el usuario", 3)
                    txtCProducto.SelectAll()
                    txtCProducto.Focus()
                Else
                    Dim lensamble As String
                    Dim rda As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        lensamble = IIf(chkLEnsam.Checked = True, ".T.", ".F.")
                    Else
                        lensamble = IIf(chkLEnsam.Checked = True, "1", "0")
                    End If
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        rda = ".T."
                    Else
                        rda = "1"
                    End If
                    ICLSManttoTablas.operacion("INSERT INTO moldes_maquina VALUES (" & IDpro & ", " & IDmol & ", '" & Replace(Trim(txtCMaquina.Text), "'", "''") & "', 1, 0, " & NumeroSql(txtPxH.Text) & ", " & lensamble & ", 3, 0," & rda & ")")
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                    txtCProducto.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes nivel_maq for the ftrabajo = 1 rows of one product and mold, using a selection
    ''' pass over the loaded DataSet. On each pass, the unranked row with the lowest p_hora gets the
    ''' counter, which counts down from the row count to 1. On ties the first such row wins, because
    ''' the comparison is strict. Example: p_hora 50, 20 and 80 get levels 2, 3 and 1. Each row is
    ''' then written back with an UPDATE.
    ''' </summary>
    Private Sub ReordenarNivelMaq(ByVal producto As String, ByVal molde As String)
        Dim dts As New DataSet
        Try
            dts = ICLSDevuelveDts.DevuelveDTS("*", "moldes_maquina ", "WHERE idprodu01 = " & producto & " AND cve_molde = " & molde & " AND ftrabajo = 1", 0)
            If dts.Tables(0).Rows.Count > 0 Then
                For Each row As DataRow In dts.Tables(0).Rows
                    ' Resetting first matters, because 0 is the unranked marker. A stale nonzero
                    ' level would make a row be passed over below.
                    row("nivel_maq") = 0
                Next
                Dim indicei As Integer = dts.Tables(0).Rows.Count
                Dim i As Integer = indicei
                Do While indicei > 0
                    Dim indice As Integer = 0
                    ' Starts the minimum search from the first unranked row. One always exists
                    ' while indicei > 0, since each pass ranks exactly one row.
                    For j As Integer = 0 To i - 1
                        If dts.Tables(0).Rows(j)("nivel_maq") = 0 Then
                            indice = j
                            Exit For
                        End If
                    Next
                    Dim k As Integer = indice
                    ' Only later rows that are still unranked compete, so k always points to an
                    ' unranked row.
                    For l As Integer = indice + 1 To i - 1
                        If dts.Tables(0).Rows(l)("nivel_maq") = 0 Then
                            If dts.Tables(0).Rows(l)("p_hora") < dts.Tables(0).Rows(k)("p_hora") Then
                                k = l
                            End If
                        End If
                    Next
                    dts.Tables(0).Rows(k)("nivel_maq") = indicei
                    indicei = indicei - 1
                Loop
                For Each row As DataRow In dts.Tables(0).Rows
                    Dim Lensamble As String
                    ' l_ensamble is turned back into the literal form the backend accepts, so the
                    ' UPDATE's WHERE matches the same row. For AdminPAQ the stored value is
                    ' compared with the text True.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        Lensamble = IIf(row("l_ensamble") = "True", ".T.", ".F.")
                    Else
                        Lensamble = IIf(CBool(row("l_ensamble")), "1", "0")
                    End If
                    ' The WHERE repeats the row's product, mold, machine, l_ensamble and ftrabajo
                    ' = 1, so only that row's level is set.
                    ICLSManttoTablas.operacion("UPDATE moldes_maquina SET nivel_maq = " & row("nivel_maq") & " WHERE idprodu01 = " & row("idprodu01") & " AND cve_molde = " & row("cve_molde") & " AND cve_maq = '" & Replace(Trim(row("cve_maq")), "'", "''") & "'" & " AND l_ensamble = " & Lensamble & " AND ftrabajo = 1")
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        ' Opens FrmIng09 modally through its default instance and disposes it afterwards, so the
        ' next access creates a fresh form.
        FrmIng09.ShowDialog()
        FrmIng09.Dispose()
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, so switching modes runs two of these
    ''' handlers. In batch mode the duration and piece count are editable, and the computed rate
    ''' starts at 1.
    ''' </summary>
    Private Sub rdoTiempoFijo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTiempoFijo.CheckedChanged
        txtCiclo.Text = ""
        txtPiezasFabricar.Text = ""
        txtCiclo.Enabled = True
        txtPiezasFabricar.Enabled = True
        txtPxH.Text = "1"
        txtPxH.Enabled = False
    End Sub
    ''' <summary>
    ''' In cycles mode only the duration is editable, and the rate is computed from it and n_cav.
    ''' </summary>
    Private Sub rdoCiclos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCiclos.CheckedChanged
        txtCiclo.Text = ""
        txtPiezasFabricar.Text = ""
        txtCiclo.Enabled = True
        txtPiezasFabricar.Enabled = False
        txtPxH.Text = "0"
        txtPxH.Enabled = False
        Label10.Text = "Piezas por Hora"
    End Sub
    ''' <summary>
    ''' In user mode the duration and pieces are fixed at 0 and disabled, and the rate is typed
    ''' directly into txtPxH.
    ''' </summary>
    Private Sub rdoTiempoUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTiempoUser.CheckedChanged
        txtCiclo.Text = "0"
        txtPiezasFabricar.Text = "0"
        txtCiclo.Enabled = False
        txtPiezasFabricar.Enabled = False
        txtPxH.Text = "0"
        txtPxH.Enabled = True
        Label10.Text = "Piezas por Hora"
    End Sub
    ''' <summary>
    ''' Returns the value for KeyPressEventArgs.Handled, so True rejects the key. Digits and
    ''' Backspace return False and are accepted. A point is accepted only when bDecimal is True and
    ''' the text has no point yet, and anything else returns True. Example: typing . into 12 is
    ''' accepted, and typing . into 12.5 is rejected.
    ''' </summary>
    Public Function OnlyNumbers(ByVal txtPxH As TextBox, ByVal Character As Char, ByVal bDecimal As Boolean) As Boolean
        Dim bAllow As Boolean
        bAllow = Char.IsNumber(Character, 0) Or Character = Convert.ToChar(Keys.Back) Or Character = "."
        If bAllow = True Then
            If Character = "." Then
                If bDecimal Then
                    If Not txtPxH.Text.IndexOf(".") = -1 Then
                        Return True
                    End If
                Else
                    Return True
                End If
            End If
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub txtPxH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPxH.KeyPress
        ' True is passed for bDecimal, so the typed rate may carry one decimal point.
        e.Handled = OnlyNumbers(txtPxH, e.KeyChar, True)
    End Sub
    ''' <summary>
    ''' Formats a number for SQL text independent of the user's culture. It parses with the
    ''' invariant culture and Float style, which allows surrounding spaces, a sign, a decimal point
    ''' and an exponent, and prints with a dot. Example: " 7.50 " gives 7.50 and 1e3 gives 1000.
    ''' Empty text or a lone point throws FormatException, which the caller's catch shows.
    ''' </summary>
    Private Function NumeroSql(ByVal texto As String) As String
        Return Decimal.Parse(texto.Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
End Namespace
