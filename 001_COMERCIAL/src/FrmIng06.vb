' Records rows in cat_sustitutos, each tying a product, a raw material it uses, a substitute
' product and a blend factor. Each of the three codes can be typed and resolved when its box loses
' focus. It can also be picked through an F3 search that loads the shared OdbConnection query
' fields, runs BuscaF3 and reads the choice back from FrmGen002_Busquedas. The resolved ids land
' in IDmp, IDsus and IDpro, which the save concatenates into SQL. The raw material must be
' resolved first, because the product lookups filter on IDmp and ChecarMezcla uses it to decide
' whether a factor is required.
Namespace COMERCIAL
Public Class FrmIng06
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' The raw material, substitute and product ids are kept as text and concatenated unquoted into
    ''' SQL, so each must hold a numeric id before the save runs. tstNuevo and the TextChanged
    ''' handlers never clear them, so the save relies on the name boxes to tell whether a selection
    ''' is current.
    ''' </summary>
    Dim IDmp As String = ""
    Dim IDsus As String = ""
    Dim IDpro As String = ""
    ''' <summary>
    ''' Only an F3 KeyDown in one of the three code boxes sets this to a nonzero value, and any
    ''' other key there resets it to 0. Each LostFocus handler runs its lookup only while it is 0,
    ''' so the TAB sent after an F3 search does not repeat the work the search already did. Only
    ''' zero versus nonzero is ever tested.
    ''' </summary>
    Dim BbanderaF3 As Byte = 0
    Dim rutactual As String
    Dim rutatemp As String

#Region "Procedimientos y Funciones Generadas"

    Private Sub FRMING06_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Any failure while opening the connection or preparing the form is only shown in a message
    ''' box, and the form stays open.
    ''' </summary>
    Private Sub FRMING06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rutactual = FrmPrincipal.PRutaEmpresa
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Keeps the path up to, but not including, its last backslash. For
                ' C:\Empresas\Demo, LastIndexOf gives 11 and Mid(...,1,11) returns C:\Empresas. A
                ' path with no backslash gives -1, which Mid rejects with an exception that the
                ' Catch shows.
                rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                rutatemp = "CompacWAdmin"
            Else
                rutatemp = rutactual
            End If
            OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
            ICLSConfiguraControl.InicializaForm(Me, "Materia Prima Sustituta")
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Validates the raw material, substitute, product and factor in that order. It stops at the
    ''' first gap with a message and focus on the matching box, then rejects a duplicate and finally
    ''' inserts one row.
    ''' </summary>
    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 2)

            ' The name boxes are tested rather than the codes because a name is filled only after
            ' a lookup succeeded. The code box is cleared so the user has to enter it again.
            If txtNomMPrima.Text = "" Then
                Me.txtCMPrima.Text = ""
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No se puede guardar por falta de registros", 4)
                Me.txtCMPrima.Focus()
                Return
            End If
            If txtNomSustituto.Text = "" Then
                Me.txtCSustituto.Text = ""
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No se puede guardar por falta de registros", 4)
                Me.txtCSustituto.Focus()
                Return
            End If

            If txtNomProducto.Text = "" Then
                Me.txtCProducto.Text = ""
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No se puede guardar por falta de registros", 4)
                Me.txtCProducto.Focus()
                Return
            End If
            Dim dfactor As Double
            dfactor = 0.00
            ' Empty text and a lone point are the partial entries CDbl cannot parse, so both leave
            ' the factor at 0. For example, ".5" becomes 0.5.
            If txtFactor.Text <> "" And txtFactor.Text <> "." Then
                dfactor = CDbl(txtFactor.Text)
            End If

            ' A factor is required only when ChecarMezcla enabled the panel. With the panel
            ' disabled, the row is saved with whatever was parsed, normally 0, because the box is
            ' cleared every time the panel is toggled.
            If pnlFactor.Enabled = True And dfactor = 0 Then
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Favor de teclear el factor de la mezcla sustituta", 4)
                Me.txtFactor.Text = ""
                Me.txtFactor.Focus()
                Return
            End If

            ' The duplicate check covers all three ids. cidprodu01, 02 and 03 hold the product,
            ' raw material and substitute, the same order the INSERT below uses.
            If ICLSDevuelveDts.DevuelveBand("cidprodu01", "cat_sustitutos", "WHERE cidprodu01=" & Me.IDpro & " AND cidprodu02=" & Me.IDmp & " AND cidprodu03=" & Me.IDsus) > 0 Then
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "El registro ya existe", 15)
                Me.txtCMPrima.Focus()
                Return
            End If
            ' The INSERT names no columns, so the values must follow the table's column order. The
            ' invariant culture always writes a point, so 1.25 is stored as 1.25 even where the
            ' regional setting uses a comma.
            ICLSManttoTablas.operacion("INSERT INTO cat_sustitutos VALUES (" & Me.IDpro & ", " & Me.IDmp & ", " & Me.IDsus & ", " & dfactor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 8)
            Me.txtCMPrima.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The name boxes stay disabled so that only lookups fill them. The factor panel stays off
    ''' until a raw material with comp_mt='4' is chosen, which keeps the save from demanding a
    ''' factor.
    ''' </summary>
    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        ICLSLlenaControl.limpiarControl(Me, True)
        txtFactor.Text = ""
        txtNomMPrima.Enabled = False
        txtNomProducto.Enabled = False
        txtNomSustituto.Enabled = False
        pnlFactor.Enabled = False
        Me.txtCMPrima.Focus()
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 9)
    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
        MyBase.Dispose()
    End Sub
    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        ' Opens FrmIng07 modally through its default instance, so this handler waits until that
        ' form closes.
        FrmIng07.ShowDialog()
    End Sub

#End Region

#Region "Seccion para checar las Materias Primas"

    Private Sub cmdF3MPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3MPrima.Click
        ConsultaMPrima()
    End Sub
    Private Sub txtCMPrima_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCMPrima.KeyDown
        ' The flag is set before the search, so any LostFocus raised while the search runs skips
        ' the typed-code lookup. The same holds for the LostFocus caused by the TAB sent
        ' afterwards.
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 7
            ConsultaMPrima()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub
    ''' <summary>
    ''' Any edit to the raw material code also blanks the product, because the valid products depend
    ''' on the raw material. Only the visible boxes are cleared, not IDmp or IDpro.
    ''' </summary>
    Private Sub txtCMPrima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMPrima.TextChanged
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 14)
        Me.txtNomMPrima.Text = ""
        Me.txtCProducto.Text = ""
        Me.txtNomProducto.Text = ""
    End Sub
    Private Sub txtCMPrima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCMPrima.KeyPress
        ' Enter is turned into TAB, so leaving the box fires LostFocus and with it the lookup.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCMPrima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMPrima.LostFocus
        Try
            If BbanderaF3 = 0 Then
                If txtCMPrima.Text <> "" Then
                    Dim sNom As String = ""
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The first system type looks the name up through mgw10005, and every
                        ' other type uses admProductos. comp_mt>'2' is a text comparison, so it
                        ' also accepts values such as '7' or '30' that the F3 list's '3' to '6'
                        ' filter leaves out. Quotes in the code are doubled before it goes inside
                        ' the SQL literal.
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.cnombrep01", "mgw10005 M5 INNER JOIN estruc_producto EP ON M5.cidprodu01=EP.idprodu01", "WHERE EP.comp_mt>'2' AND M5.ctipopro01=1 AND M5.cstatusp01=1 AND M5.ccodigop01='" & Replace(txtCMPrima.Text, "'", "''") & "'", "S"))
                    Else
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.CNOMBREPRODUCTO", "admProductos M5 INNER JOIN estruc_producto EP ON M5.CIDPRODUCTO=EP.idprodu01", "WHERE EP.comp_mt>'2' AND M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND M5.CCODIGOPRODUCTO='" & Replace(txtCMPrima.Text, "'", "''") & "'", "S"))
                    End If
                    ' An empty result and the text NULL are both treated as not found.
                    If sNom = "NULL" Or sNom = "" Then
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Registro no encontrado", 3)
                        Me.txtNomMPrima.Text = ""
                        Return
                    Else
                        Me.txtNomMPrima.Text = UCase(sNom)
                        Dim stmp As String = ""
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' A second query with the same join and filter fetches the
                            ' estruc_producto id that becomes IDmp.
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("EP.idprodu01", "mgw10005 M5 INNER JOIN estruc_producto EP ON M5.cidprodu01=EP.idprodu01", "WHERE EP.comp_mt>'2' AND M5.ctipopro01=1 AND M5.cstatusp01=1 AND M5.ccodigop01='" & Replace(txtCMPrima.Text, "'", "''") & "'", "S"))
                        Else
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("EP.idprodu01", "admProductos M5 INNER JOIN estruc_producto EP ON M5.CIDPRODUCTO=EP.idprodu01", "WHERE EP.comp_mt>'2' AND M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND M5.CCODIGOPRODUCTO='" & Replace(txtCMPrima.Text, "'", "''") & "'", "S"))
                        End If
                        ' ChecarMezcla tests the raw material itself (IDmp) for comp_mt='4'.
                        Me.IDmp = stmp
                        ChecarMezcla()
                    End If
                Else
                    ' An empty code clears the name but leaves IDmp holding its previous value.
                    txtNomMPrima.Text = ""
                    Return
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the shared search fields for the current system type before calling BuscaF3, then takes
    ''' the code, name and id from FrmGen002_Busquedas.
    ''' </summary>
    Private Sub ConsultaMPrima()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "M5.ccodigop01"
                OdbConnection.GCampo2 = "M5.cnombrep01"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "mgw10005 M5 INNER JOIN estruc_producto EP ON M5.cidprodu01=EP.idprodu01"
                ' Every condition ends with a trailing AND, so the string is not a complete clause
                ' on its own. Only comp_mt values '3' to '6' are listed here.
                OdbConnection.GCondicion = "WHERE (EP.comp_mt='3'  OR EP.comp_mt='4' OR EP.comp_mt='5' OR EP.comp_mt='6') AND M5.ctipopro01=1 AND M5.cstatusp01=1 AND"
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "M5.CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "M5.CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "admProductos M5 INNER JOIN estruc_producto EP ON M5.CIDPRODUCTO=EP.idprodu01"
                OdbConnection.GCondicion = "WHERE (EP.comp_mt='3'  OR EP.comp_mt='4' OR EP.comp_mt='5' OR EP.comp_mt='6') AND M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND"
            Else
                OdbConnection.GCampo1 = "M5.ProductKey"
                OdbConnection.GCampo2 = "M5.ProductName"
                OdbConnection.GCampo3 = "EP.idprodu01"
                OdbConnection.Gtabla = "orgProduct M5 INNER JOIN estruc_producto EP ON M5.ProductID=EP.idprodu01"
                ' The third system type searches orgProduct. It keeps product types 2 and 7 whose
                ' DiscontinuedOn is empty or still after the current server time.
                OdbConnection.GCondicion = "WHERE (EP.comp_mt='3'  OR EP.comp_mt='4' OR EP.comp_mt='5' OR EP.comp_mt='6') AND M5.ProductTypeID in (2, 7) AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) AND"
            End If


            ICLSConfiguraControl.BuscaF3(Me.txtCMPrima, 0, 0, Nothing)
            ' The code is set before the name because setting it raises TextChanged, which clears
            ' the name and product boxes. In the reverse order the name would end up blank.
            Me.txtCMPrima.Text = FrmGen002_Busquedas.GCodigo.Trim
            Me.txtNomMPrima.Text = FrmGen002_Busquedas.GDescripcion.Trim
            Me.IDmp = FrmGen002_Busquedas.Gidentificador.Trim
            ' Unlike the typed path, this runs even when Gidentificador came back empty.
            ChecarMezcla()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Seccion para checar los productos sustitutos"

    Private Sub cmdF3Sustituto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Sustituto.Click
        ConsultaSustituto()
    End Sub
    Private Sub txtCSustituto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCSustituto.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Same flag handling as the raw material box. Only the nonzero value matters.
            BbanderaF3 = 5
            ConsultaSustituto()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub
    ''' <summary>
    ''' Changing the substitute code clears only its own name. The raw material and product stay as
    ''' they are.
    ''' </summary>
    Private Sub txtCSustituto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCSustituto.TextChanged
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 13)
        Me.txtNomSustituto.Text = ""
    End Sub
    Private Sub txtCSustituto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCSustituto.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCSustituto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCSustituto.LostFocus
        Try
            If BbanderaF3 = 0 Then
                If txtCSustituto.Text <> "" Then
                    Dim sNom As String = ""
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Substitutes come from the product table alone, without estruc_producto,
                        ' so any product passing the type and status filters qualifies.
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.cnombrep01", "mgw10005 M5", "WHERE M5.ccodigop01='" & Replace(txtCSustituto.Text, "'", "''") & "' AND M5.ctipopro01=1 AND M5.cstatusp01=1", "S"))
                    Else
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.CNOMBREPRODUCTO", "admProductos M5", "WHERE M5.CCODIGOPRODUCTO='" & Replace(txtCSustituto.Text, "'", "''") & "' AND M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1", "S"))
                    End If
                    If sNom = "NULL" Or sNom = "" Then
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Registro no encontrado", 5)
                        Me.txtNomSustituto.Text = ""
                        Return
                    Else
                        Me.txtNomSustituto.Text = UCase(sNom)
                        Dim stmp As String = ""
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The id query trims the code and drops the type and status filters
                            ' that the name query applies.
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("M5.cidprodu01", "mgw10005 M5", "WHERE M5.ccodigop01='" & Replace(Trim(txtCSustituto.Text), "'", "''") & "' ", "S"))
                        Else
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("M5.CIDPRODUCTO", "admProductos M5", "WHERE M5.CCODIGOPRODUCTO='" & Replace(Trim(txtCSustituto.Text), "'", "''") & "' ", "S"))
                        End If
                        Me.IDsus = stmp
                    End If
                Else
                    txtNomSustituto.Text = ""
                    Return
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the ConsultaMPrima pattern over the product table alone, and it does not call
    ''' ChecarMezcla.
    ''' </summary>
    Private Sub ConsultaSustituto()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "M5.ccodigop01"
                OdbConnection.GCampo2 = "M5.cnombrep01"
                OdbConnection.GCampo3 = "M5.cidprodu01"
                OdbConnection.Gtabla = "mgw10005 M5"
                OdbConnection.GCondicion = "WHERE M5.ctipopro01=1 AND M5.cstatusp01=1 AND"
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "M5.CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "M5.CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "M5.CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos M5"
                OdbConnection.GCondicion = "WHERE M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND"
            Else
                OdbConnection.GCampo1 = "M5.ProductKey"
                OdbConnection.GCampo2 = "M5.ProductName"
                OdbConnection.GCampo3 = "M5.ProductID"
                OdbConnection.Gtabla = "orgProduct M5"
                OdbConnection.GCondicion = "WHERE M5.ProductTypeID in (2,7) AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) AND"
            End If

            ICLSConfiguraControl.BuscaF3(Me.txtCSustituto, 0, 0, Nothing)
            ' The code is set first, then the name, for the same TextChanged reason as in
            ' ConsultaMPrima.
            Me.txtCSustituto.Text = FrmGen002_Busquedas.GCodigo.Trim
            Me.txtNomSustituto.Text = FrmGen002_Busquedas.GDescripcion.Trim
            Me.IDsus = FrmGen002_Busquedas.Gidentificador.Trim
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Seccion para checar los productos que llevaran sustitutos"

    Private Sub cmdF3Producto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Producto.Click
        ' The product search needs a resolved raw material, because its query filters on IDmp.
        If txtNomMPrima.Text <> "" Then
            ConsultaProducto()
        Else
            Me.txtCProducto.Text = ""
            Me.txtNomProducto.Text = ""
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Falta por seleccionar la materia prima", 3)
            Me.txtCMPrima.Focus()
        End If
    End Sub
    Private Sub txtCProducto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProducto.KeyDown
        If e.KeyCode = Keys.F3 Then
            If txtNomMPrima.Text <> "" Then
                BbanderaF3 = 6
                ConsultaProducto()
                SendKeys.Send("{TAB}")
            Else
                Me.txtCProducto.Text = ""
                Me.txtNomProducto.Text = ""
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Falta por seleccionar la materia prima", 0)
                Me.txtCMPrima.Focus()
            End If
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCProducto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProducto.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.TextChanged
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 10)
        Me.txtNomProducto.Text = ""
    End Sub
    Private Sub txtCProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.LostFocus
        Try
            If BbanderaF3 = 0 Then
                ' The guard tests the raw material name rather than the product code, so an empty
                ' product code is still sent to the lookup.
                If txtNomMPrima.Text <> "" Then
                    Dim sNom As String = ""
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' EPtmp is the raw material's own estruc_producto row. Joining on the same
                        ' producto accepts only products that appear in a structure containing
                        ' IDmp, and rows with comp_mt '2' or '3' are excluded. IDmp goes in
                        ' unquoted, so it must hold a numeric id by now.
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.cnombrep01", "mgw10005 M5 INNER JOIN (estruc_producto EP INNER JOIN estruc_producto EPtmp ON EPtmp.idprodu01=" & IDmp & " AND EPtmp.producto=EP.producto AND EP.comp_mt<>'3' AND EP.comp_mt<>'2') ON M5.cidprodu01=EP.idprodu01", "WHERE M5.ctipopro01=1 AND M5.cstatusp01=1 AND M5.ccodigop01='" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", "S"))
                    Else
                        sNom = Trim(ICLSDevuelveDts.DevuelveValor("M5.CNOMBREPRODUCTO", "admProductos M5 INNER JOIN (estruc_producto EP INNER JOIN estruc_producto EPtmp ON EPtmp.idprodu01=" & IDmp & " AND EPtmp.producto=EP.producto AND EP.comp_mt<>'3' AND EP.comp_mt<>'2') ON M5.CIDPRODUCTO=EP.idprodu01", "WHERE M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND M5.CCODIGOPRODUCTO='" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", "S"))
                    End If

                    If sNom = "NULL" Or sNom = "" Then
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Registro no encontrado", 10)
                        Me.txtNomProducto.Text = ""
                        Return
                    Else
                        Me.txtNomProducto.Text = UCase(sNom)
                        Dim stmp As String = ""
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The same join and filter run again to fetch the id stored in IDpro.
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("M5.cidprodu01", "mgw10005 M5 INNER JOIN (estruc_producto EP INNER JOIN estruc_producto EPtmp ON EPtmp.idprodu01=" & IDmp & " AND EPtmp.producto=EP.producto AND EP.comp_mt<>'3' AND EP.comp_mt<>'2') ON M5.cidprodu01=EP.idprodu01", "WHERE M5.ctipopro01=1 AND M5.cstatusp01=1 AND M5.ccodigop01='" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", "S"))
                        Else
                            stmp = Trim(ICLSDevuelveDts.DevuelveValor("M5.CIDPRODUCTO", "admProductos M5 INNER JOIN (estruc_producto EP INNER JOIN estruc_producto EPtmp ON EPtmp.idprodu01=" & IDmp & " AND EPtmp.producto=EP.producto AND EP.comp_mt<>'3' AND EP.comp_mt<>'2') ON M5.CIDPRODUCTO=EP.idprodu01", "WHERE  M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND M5.CCODIGOPRODUCTO='" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", "S"))
                        End If
                        Me.IDpro = stmp
                    End If
                Else
                    Me.txtCProducto.Text = ""
                    Me.txtNomProducto.Text = ""
                    ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Falta por seleccionar la materia prima", 5)
                    Me.txtCMPrima.Focus()
                    Return
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ConsultaProducto()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "M5.ccodigop01"
                OdbConnection.GCampo2 = "M5.cnombrep01"
                OdbConnection.GCampo3 = "M5.cidprodu01"
                ' Row a is the raw material (a.idprodu01 = IDmp), and row b is the node whose
                ' codigo equals a.padre within the same producto. The list therefore holds only
                ' direct parents of the raw material, a narrower set than the typed-code join
                ' accepts. For example, a raw material row with padre P1 lists only the product
                ' whose node codigo is P1.
                OdbConnection.Gtabla = "estruc_producto a INNER JOIN estruc_producto b ON a.padre=b.codigo AND a.producto=b.producto INNER JOIN MGW10005 M5 ON b.idprodu01=M5.cidprodu01"
                OdbConnection.GCondicion = "WHERE a.idprodu01 = " & IDmp & " AND M5.ctipopro01=1 AND M5.cstatusp01=1 AND "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "M5.CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "M5.CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "M5.CIDPRODUCTO"
                OdbConnection.Gtabla = "estruc_producto a INNER JOIN estruc_producto b ON a.padre=b.codigo AND a.producto=b.producto INNER JOIN admProductos M5 ON b.idprodu01=M5.CIDPRODUCTO"
                OdbConnection.GCondicion = "WHERE a.idprodu01 = " & IDmp & " AND M5.CTIPOPRODUCTO=1 AND M5.CSTATUSPRODUCTO=1 AND "
            Else
                OdbConnection.GCampo1 = "M5.ProductKey"
                OdbConnection.GCampo2 = "M5.ProductName"
                OdbConnection.GCampo3 = "M5.ProductID"
                OdbConnection.Gtabla = "estruc_producto a INNER JOIN estruc_producto b ON a.padre=b.codigo AND a.producto=b.producto INNER JOIN orgProduct M5 ON b.idprodu01=M5.ProductID"
                OdbConnection.GCondicion = "WHERE a.idprodu01 = " & IDmp & " AND M5.ProductTypeID in (2, 7) AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) AND "
            End If

            ICLSConfiguraControl.BuscaF3(Me.txtCProducto, 22, 0, Nothing)
            ' The code is set first, then the name, because the product box's TextChanged clears
            ' the name.
            Me.txtCProducto.Text = FrmGen002_Busquedas.GCodigo.Trim
            Me.txtNomProducto.Text = FrmGen002_Busquedas.GDescripcion.Trim
            Me.IDpro = Trim(FrmGen002_Busquedas.Gidentificador)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Seccion para checar factor de mezcla"

    Private Sub txtFactor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFactor.KeyPress
        ICLSLlenaControl.numeros(e, Me.txtFactor, 6, OdbConnection.iDecimalesUnidades)
    End Sub
    Private Sub txtFactor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFactor.TextChanged
        ' Editing the factor only refreshes the message area. The value is read and parsed only
        ' when saving.
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 16)
    End Sub

#End Region

#Region "Seccion de checado para productos con mezcla"

    ''' <summary>
    ''' Enables the blend factor only when IDmp has an estruc_producto row with comp_mt='4'. It is
    ''' called only from the raw material paths, so choosing a substitute later does not re-run it.
    ''' An empty IDmp leaves the panel as it was.
    ''' </summary>
    Private Sub ChecarMezcla()
        Try
            If IDmp <> "" Then
                ' A count above zero means at least one such row exists. The factor is cleared in
                ' both branches, so a value typed for a previous raw material is never saved with
                ' the new one.
                If ICLSDevuelveDts.DevuelveBand("idprodu01", "estruc_producto", "WHERE comp_mt='4' AND idprodu01=" & IDmp) > 0 Then
                    Me.pnlFactor.Enabled = True
                    Me.txtFactor.Text = ""
                Else
                    Me.txtFactor.Text = ""
                    Me.pnlFactor.Enabled = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
