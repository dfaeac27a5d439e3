' Shows the stock of each lot of one product in each warehouse, and lets a user with the right key
' change each lot's availability. A product is chosen in one of two ways: by typing its code,
' which is looked up through query one when the box loses focus, or with F3 through the shared
' search dialog. Either way ends in ConsultarDatos, which locks the form and runs CargarDatos on
' BackgroundWorker1. That fills dtLotes, the lot sum and the stock total, and the completion
' handler draws the grid and compares the two totals. Disp edits are copied into dtLotes and
' written by GuardarModificaciones on BackgroundWorker2.
Namespace COMERCIAL
Public Class FrmGen04
    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas
    Private IClsFuncionesTK As New ClsFuncionesTK
    ''' <summary>
    ''' Lot rows of the current product, with columns in query two's order. CargarDatos replaces
    ''' this table on the worker thread and the completion handlers read it; the row states here
    ''' decide what GuardarModificaciones writes.
    ''' </summary>
    Private dtLotes As New DataTable
    Private idProd As String
    ''' <summary>
    ''' Holds an Enero value, or 4 while saving. Only Falso (2) lets LostFocus run a lookup, so the
    ''' other values stop a focus change during F3, a load or a save from starting one.
    ''' </summary>
    Private BbanderaF3 As Byte = 0
    ''' <summary>
    ''' Stock total of the product over the counted warehouses, from ExistenciasAdmin; it is
    ''' compared with iTotalLote after each load.
    ''' </summary>
    Private Existencias As Double
    ''' <summary>
    ''' Sum of Cunidades over all lot rows of the product, including rows that the grid filter
    ''' hides.
    ''' </summary>
    Private iTotalLote As Double
    Private rutactual As String
    Private rutatemp As String

    ''' <summary>
    ''' Index of the one table DevuelveDTS returns, the first loop index and the one row a lookup
    ''' must find; xTodos is the plain read DevuelveDTS takes by default.
    ''' </summary>
    Private Const ZERO As Integer = 0
    Private Const CERO As Integer = 0
    Private Const UN_NIVEL_ARRIBA As Integer = 1
    Private Const xTodos As Byte = 0
    ''' <summary>
    ''' FiltrarExistencias: every lot, or only the lots with units.
    ''' </summary>
    Private Enum eTipoDeFiltro As Byte
        TfConDisponibilidad = 0
        TfSinDisponibilidad = 1
    End Enum
    ''' <summary>
    ''' Process numbers AutorizaProceso checks for taking lots of a sale and of a purchase (its bits
    ''' in the user's autoproces). The files name them but give no number; they are numbered here
    ''' apart from the numbers the other screens pass.
    ''' </summary>
    Private Const COMERCIALVENTA As Integer = 16
    Private Const COMERCIALCOMPRAS As Integer = 32
    ''' <summary>
    ''' State of the product box and answer of AutorizaProceso: Falso (2) is a code typed by hand,
    ''' which leaving the box looks up; Verdadero (0) a code picked with F3, and the answer of an
    ''' authorized key; Fatal (1) a load running, and a key that finds no user.
    ''' </summary>
    Private Enum Enero As Byte
        Verdadero = 0
        Fatal = 1
        Falso = 2
    End Enum

    ''' <summary>
    ''' Query one, one set per system type: the name and id of an active product found by its code,
    ''' with {0} filled by the quote-escaped code. The aliases map each system's columns onto
    ''' Cnombrep01 and Cidprodu01, the names DevuelveIdProducto reads.
    ''' </summary>
    Private Const cConsulta1AdminSelect As String = "Cnombrep01, Cidprodu01"
    Private Const cConsulta1AdminFrom As String = "MGW10005"
    Private Const cConsulta1AdminWhere As String = "WHERE Ccodigop01 ='{0}' and CSTATUSP01=1 AND CTIPOPRO01=1"
    Private Const cConsulta1ComSelect As String = "CNOMBREPRODUCTO Cnombrep01, CIDPRODUCTO Cidprodu01"
    Private Const cConsulta1ComFrom As String = "admproductos"
    Private Const cConsulta1ComWhere As String = "WHERE CCODIGOPRODUCTO ='{0}' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1"
    Private Const cConsulta1ProSelect As String = "ProductName Cnombrep01, ProductID Cidprodu01"
    Private Const cConsulta1ProFrom As String = "orgProduct"
    Private Const cConsulta1ProWhere As String = "WHERE ProductKey ='{0}' and ProductTypeID = 2 AND (DiscontinuedOn IS NULL or DiscontinuedOn >= getdate())"
    ''' <summary>
    ''' Set by the Shown handler to one of the three constant sets; empty until then.
    ''' </summary>
    Private vConsulta1Select As String
    Private vConsulta1From As String
    Private vConsulta1Where As String
    ''' <summary>
    ''' Query two: the lots of a product joined to their warehouse, with {0} being the numeric
    ''' product id. Grid rows are built from these seven columns by position, in this order:
    ''' warehouse code, warehouse name, lot, units, available, product id and warehouse id.
    ''' </summary>
    Private Const cConsulta2AdminSelect As String = "M3.ccodigoa01, M3.cnombrea01, AL.Lote, AL.Cunidades, AL.Disponible, CIDPRODU01, AL.CIDALMACEN"
    Private Const cConsulta2AdminFrom As String = "MGW10003 AS M3 INNER JOIN ACUMULADOLOTEStk AL ON M3.CIDALMACEN=AL.CIDALMACEN"
    Private Const cConsulta2AdminWhere As String = " WHERE CIDPRODU01 = {0}"
    Private Const cConsulta2ComSelect As String = "M3.CCODIGOALMACEN ccodigoa01, M3.CNOMBREALMACEN cnombrea01, AL.Lote, AL.Cunidades, AL.Disponible, CIDPRODU01, AL.CIDALMACEN"
    Private Const cConsulta2ComFrom As String = "admAlmacenes AS M3 INNER JOIN ACUMULADOLOTEStk AL ON M3.CIDALMACEN=AL.CIDALMACEN"
    Private Const cConsulta2ComWhere As String = "WHERE CIDPRODU01 = {0}"
    Private Const cConsulta2ProSelect As String = "M3.DepotID ccodigoa01, M3.DepotName cnombrea01, AL.Lote, AL.Cunidades, AL.Disponible, AL.CIDPRODU01, AL.CIDALMACEN"
    Private Const cConsulta2ProFrom As String = "orgDepot AS M3 INNER JOIN ACUMULADOLOTEStk AL ON M3.DepotID=AL.CIDALMACEN"
    Private Const cConsulta2ProWhere As String = "WHERE AL.CIDPRODU01 = {0}"
    Private vConsulta2Select As String
    Private vConsulta2From As String
    Private vConsulta2Where As String
    ''' <summary>
    ''' Query three: ids of the warehouses counted in the stock total. The last where clause ends in
    ''' "and " because CargarDatos appends the company condition to it.
    ''' </summary>
    Private Const cConsulta3AdminSelect As String = "CIDALMACEN"
    Private Const cConsulta3AdminFrom As String = "mgw10003"
    Private Const cConsulta3AdminWhere As String = "WHERE CIDALMACEN>0"
    Private Const cConsulta3ComSelect As String = "CIDALMACEN"
    Private Const cConsulta3ComFrom As String = "admAlmacenes"
    Private Const cConsulta3ComWhere As String = "WHERE CIDALMACEN>0"
    Private Const cConsulta3ProSelect As String = "DepotID"
    Private Const cConsulta3ProFrom As String = "orgDepot"
    Private Const cConsulta3ProWhere As String = "WHERE DepotID>0 and "
    Private vConsulta3Select As String
    Private vConsulta3From As String
    Private vConsulta3Where As String

    ''' <summary>
    ''' Disposes both workers when the window handle is destroyed.
    ''' </summary>
    Private Sub FRMGEN04_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
    End Sub

    ''' <summary>
    ''' For the first system type, rutatemp is the company path cut before its last backslash. For
    ''' example, C:\Empresas\Demo gives LastIndexOf 11 and so C:\Empresas. A path with no backslash
    ''' gives a length of -1, and Mid throws.
    ''' </summary>
    Private Sub FRMGEN04_Load(sender As Object, e As EventArgs) Handles Me.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = OdbConnection.StrRutaDatos2
        End If
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Existencias de producto")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_WARNING)
    End Sub


    ''' <summary>
    ''' Enter is sent on as Tab, so focus leaves the box and LostFocus looks up the typed code.
    ''' </summary>
    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' F3 marks the box as filled by the search, clears the grid and opens the search. Any other
    ''' key marks the code as typed by hand, so leaving the box will look it up.
    ''' </summary>
    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = Enero.Verdadero
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_WARNING)
            If dgvLotesD.RowCount <> 0 Then
                Call ICLSLlenaControl.LimpiaGrid(dgvLotesD, dtLotes)
            End If
            Call ConProducto()
        Else
            BbanderaF3 = Enero.Falso
        End If
    End Sub

    ''' <summary>
    ''' Opens the same search as F3 but leaves BbanderaF3 and the grid as they are; ConProducto
    ''' clears the grid itself when nothing is picked.
    ''' </summary>
    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_WARNING)
        Call ConProducto()
    End Sub

    ''' <summary>
    ''' Looks up a code only when it was typed (flag 2) and is not blank. A code with no match
    ''' clears the name and the grid; a match starts the load.
    ''' </summary>
    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        Try
            If BbanderaF3 = 2 Then
                If Trim(txtCodigoP.Text) <> "" Then
                    DevuelveIdProducto()
                    If txtNombreP.Text = "" Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", MSG_MODULO_OK)
                        txtNombreP.Text = ""
                        ICLSLlenaControl.LimpiaGrid(dgvLotesD, dtLotes)
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_OK)
                        ConsultarDatos()
                    End If

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared OdbConnection fields that the search dialog reads: the code, name and id
    ''' columns, the table, and a condition ending in "and " for the dialog to extend. After BuscaF3
    ''' returns, the picked values are read from FrmGen002_Busquedas. A non-empty name means a
    ''' product was picked and its lots are loaded; otherwise the grid is cleared.
    ''' </summary>
    Private Sub ConProducto()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "Mgw10005"
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "Ccodigoproducto"
                OdbConnection.GCampo2 = "Cnombreproducto"
                OdbConnection.GCampo3 = "Cidproducto"
                OdbConnection.Gtabla = cConsulta1ComFrom
                OdbConnection.GCondicion = "Where CSTATUSProducto=1 AND CTIPOPROducto=1 and "
            Else
                OdbConnection.GCampo1 = "ProductKey"
                OdbConnection.GCampo2 = "ProductName"
                OdbConnection.GCampo3 = "ProductID"
                OdbConnection.Gtabla = cConsulta1ProFrom
                OdbConnection.GCondicion = "Where ProductTypeID = 2 and (DiscontinuedOn IS NULL or DiscontinuedOn >= getdate()) and "
            End If

            ICLSConfiguraControl.BuscaF3(Me.txtCodigoP, 49, 114, Nothing)
            Me.txtCodigoP.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNombreP.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            Me.idProd = Trim(FrmGen002_Busquedas.Gidentificador)
            If Me.txtNombreP.Text <> "" Then
                Me.idProd = Trim(FrmGen002_Busquedas.Gidentificador)
                ConsultarDatos()
                If dgvLotesD.RowCount = 0 Then
                End If
            Else
                If dgvLotesD.RowCount <> 0 Then
                    Call ICLSLlenaControl.LimpiaGrid(dgvLotesD, dtLotes)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs query one with quotes doubled, so O'Neil becomes O''Neil inside the literal. Each
    ''' returned row overwrites the name and id, so with several matches the last one wins. With no
    ''' match the name is emptied and idProd keeps its old value; callers detect this through the
    ''' empty name.
    ''' </summary>
    Private Sub DevuelveIdProducto()
        Dim dts As DataSet

        dts = ICLSDevuelveDts.DevuelveDTS(vConsulta1Select, vConsulta1From, String.Format(vConsulta1Where, txtCodigoP.Text.Replace("'", "''")), xTodos)

        With dts.Tables(ZERO)
            If .Rows.Count >= UN_NIVEL_ARRIBA Then
                For Each datfila As DataRow In .Rows
                    txtNombreP.Text = datfila("Cnombrep01")
                    idProd = datfila("Cidprodu01")
                Next
            Else
                txtNombreP.Text = ""
            End If
        End With

    End Sub

    ''' <summary>
    ''' The Fatal flag blocks further lookups until the completion handler resets it, and the form
    ''' stays locked while CargarDatos runs off the UI thread.
    ''' </summary>
    Private Sub ConsultarDatos()
        BbanderaF3 = Enero.Fatal
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", MSG_LDS_WE_CONSULTA_BD)
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarDatos()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after CargarDatos. The grid is filled and then rebuilt by
    ''' FiltrarExistencias with the nonzero-units filter. AcceptChanges marks every row Unchanged,
    ''' so only rows edited later become Modified for the save.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        dgvLotesD.Rows.Clear()
        Dim vNumRenglones As Integer = dtLotes.Rows.Count - 1
        For vFila As Integer = CERO To vNumRenglones
            dgvLotesD.Rows.Add(dtLotes(vFila)(0).ToString().Trim(), dtLotes(vFila)(1).ToString().Trim(), dtLotes(vFila)(2).ToString().Trim(), FormatNumber(dtLotes(vFila)(3), OdbConnection.iDecimalesUnidades), dtLotes(vFila)(4).ToString().Trim(), dtLotes(vFila)(5).ToString().Trim(), dtLotes(vFila)(6).ToString().Trim())
        Next
        dtLotes.AcceptChanges()
        If dtLotes IsNot Nothing Then
            FiltrarExistencias(eTipoDeFiltro.TfConDisponibilidad)
        End If
        ' The totals are compared as formatted text, so differences beyond iDecimalesUnidades are
        ' ignored. With 2 decimals, 10 and 10.004 both give 10.00, and the total stays hidden.
        ' Negatives show in parentheses, without digit grouping.
        txtELote.Text = FormatNumber(iTotalLote, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
        txtETotal.Text = FormatNumber(Existencias, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)

        If txtELote.Text <> txtETotal.Text Then
            txtETotal.Visible = True
            Panel9.Visible = True
            lbltotal.Visible = True
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de verificar existencias", MSG_WARNING)
        Else
            txtETotal.Visible = False
            Panel9.Visible = False
            lbltotal.Visible = False
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_DEFAULT)
        End If

        ICLSLlenaControl.BloqueaControl(Me, False)

        ' Resets the flag to Verdadero (0), so the box losing focus again is not taken as a typed
        ' code until a key is pressed.
        BbanderaF3 = 0
        If dgvLotesD.RowCount = 0 Then
            MsgBox("¡Este producto no cuenta con existencias en producción!", vbInformation)
        End If

    End Sub

    ''' <summary>
    ''' Runs on BackgroundWorker1. It reads the warehouse ids with query three, turns them into a
    ''' filter through ElaboraFiltro and gets the stock over those warehouses from ExistenciasAdmin.
    ''' It then loads the lots with query two and sums their units.
    ''' </summary>
    Friend Sub CargarDatos()
        Try

            Dim subFiltro As String
            ' CInt throws when idProd is empty or not numeric. The catch then empties dtLotes and
            ' zeroes Existencias and iTotalLote, so the completion handler shows no lots.
            Dim IpIdProducto As Integer = CInt(idProd)
            If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                subFiltro = ICLSLlenaControl.obtieneCampos(vConsulta3Select, vConsulta3From, vConsulta3Where)
                subFiltro = ICLSLlenaControl.ElaboraFiltro(1, "cidalmacen", "", subFiltro)
                Existencias = IClsFuncionesTK.ExistenciasAdmin(IpIdProducto, subFiltro)
            Else
                ' For the third system type only the company's depots count: OwnedBusinessEntityID
                ' is appended to the where clause that ends in "and ".
                subFiltro = ICLSLlenaControl.obtieneCampos(vConsulta3Select, vConsulta3From, vConsulta3Where & "OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa)
                subFiltro = ICLSLlenaControl.ElaboraFiltro(1, cConsulta3ProSelect, "", subFiltro)
                Existencias = IClsFuncionesTK.ExistenciasAdmin(IpIdProducto, subFiltro)
            End If

            ' Replaces dtLotes with the returned table, so rows of the previous product never mix
            ' with the new ones.
            dtLotes = ICLSDevuelveDts.DevuelveDTS(vConsulta2Select, vConsulta2From, String.Format(vConsulta2Where, IpIdProducto), xTodos).Tables(ZERO)
            iTotalLote = 0
            Dim iFilas As Integer = 0
            iFilas = dtLotes.Rows.Count
            If iFilas >= UN_NIVEL_ARRIBA Then
                For Each drFila As DataRow In dtLotes.Rows
                    iTotalLote = iTotalLote + drFila("CUNIDADES")
                Next
            Else
                iTotalLote = CERO
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            dtLotes.Clear()
            Existencias = CERO
            iTotalLote = CERO
        End Try
    End Sub

    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click and a double click both check whether the Disp column may be edited.
    ''' </summary>
    Private Sub dgvLotesD_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLotesD.CellClick
        CambiaLoteDisponible()
    End Sub

    Private Sub dgvLotesD_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLotesD.CellDoubleClick
        CambiaLoteDisponible()
    End Sub

    ''' <summary>
    ''' Acts only on a cell of the Disp column, and checks the key in mskAcceso against the sale
    ''' process. When authorized, Disp becomes editable only if the stock total is hidden, meaning
    ''' the lot sum matched the stock after the last load; otherwise it is set read-only with a
    ''' warning. Fatal and Falso both return focus to the key box, and Falso also clears it.
    ''' </summary>
    Private Sub CambiaLoteDisponible()
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_LDS_WARNING)
            If dgvLotesD.RowCount <> 0 Then
                If dgvLotesD.CurrentCell.ColumnIndex = dgvLotesD.Columns("Disp").Index Then
                    If mskAcceso.Text <> "" Then
                        Select Case ICLSLlenaControl.AutorizaProceso(mskAcceso.Text, COMERCIALVENTA)
                            Case Enero.Verdadero
                                If txtETotal.Visible = 0 Then
                                    If dgvLotesD.Columns("Disp").ReadOnly Then
                                        dgvLotesD.Columns("Disp").ReadOnly = 0
                                    End If
                                Else
                                    dgvLotesD.Columns("Disp").ReadOnly = 1
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de verificar existencias", MSG_SIN_MOVIMIENTO)
                                End If
                            Case Enero.Fatal
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El usuario no tiene privilegios para realizar esta acción", MSG_LDS_WARNING)
                                mskAcceso.Focus()
                            Case Enero.Falso
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Contraseña incorrecta", MSG_MODULO_VEN)
                                mskAcceso.Text = ""
                                mskAcceso.Focus()
                        End Select
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se necesita clave de acceso", MSG_DESCARGAR_ADM)
                        mskAcceso.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same check for a key typed in the grid, but against the purchase process number.
    ''' Typing in Disp can therefore need a different permission than clicking it.
    ''' </summary>
    Private Sub dgvLotesD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvLotesD.KeyPress
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSG_SIN_MOVIMIENTO)
        If dgvLotesD.RowCount <> 0 Then
            If dgvLotesD.CurrentCell.ColumnIndex = dgvLotesD.Columns("Disp").Index Then
                If mskAcceso.Text <> "" Then
                    Select Case ICLSLlenaControl.AutorizaProceso(mskAcceso.Text, COMERCIALCOMPRAS)
                        Case Enero.Verdadero
                            If txtETotal.Visible = 0 Then
                                If dgvLotesD.Columns("Disp").ReadOnly Then
                                    dgvLotesD.Columns("Disp").ReadOnly = 0
                                End If
                            Else
                                dgvLotesD.Columns("Disp").ReadOnly = 1
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de verificar existencias", MSG_ENTRADA_INV)
                            End If
                        Case Enero.Fatal
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El usuario no tiene privilegios para realizar esta acción", MSG_LDS_WARNING)
                            mskAcceso.Focus()
                        Case Enero.Falso
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Contraseña incorrecta", MSG_DIOT)
                            mskAcceso.Text = ""
                            mskAcceso.Focus()
                    End Select
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se necesita clave de acceso", MSG_DESCARGAR)
                    mskAcceso.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves only when there is a product code and at least one grid row. Flag 4 stops LostFocus
    ''' from running a lookup while the form is locked.
    ''' </summary>
    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        If txtCodigoP.Text <> "" Then
            If dgvLotesD.RowCount <> 0 Then
                tstMenu.Focus()
                BbanderaF3 = 4
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", MSG_PROVEEDOR_2)
                ICLSLlenaControl.BloqueaControl(Me, True)
                ' The grid's rows are added by value: each lot's availability is carried to its row
                ' of dtLotes, which GuardarModificaciones writes.
                For Each fila As DataGridViewRow In dgvLotesD.Rows
                    ' Rows are matched on lot and warehouse, with quotes in the lot doubled for
                    ' the filter literal. Val compares the numbers, so a cell equal to its row's
                    ' value is not written and the row stays Unchanged.
                    For Each drFila As DataRow In dtLotes.Select("lote = '" & Trim(fila.Cells("Lote").Value).Replace("'", "''") & "' AND cidalmacen = " & fila.Cells("CIDALMACEN").Value)
                        If Val(drFila("disponible").ToString) <> Val(fila.Cells("Disp").Value) Then drFila("disponible") = Val(fila.Cells("Disp").Value)
                    Next
                Next
                BackgroundWorker2.RunWorkerAsync()
            End If
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Por favor seleccione un producto", MSG_LOTESDISP)
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        GuardarModificaciones()
    End Sub

    ''' <summary>
    ''' On success, AcceptChanges turns the written rows back to Unchanged, so a second save does
    ''' not resend them. On failure they stay Modified and are sent again on the next save. The key
    ''' is cleared either way, so each save needs it typed again.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error Is Nothing Then
            dtLotes.AcceptChanges()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", MSG_Servicio_Guardado)
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, e.Error.Message, MSG_WARNING)
        End If
        ICLSLlenaControl.BloqueaControl(Me, False)
        mskAcceso.Text = ""
        BbanderaF3 = 0
    End Sub

    ''' <summary>
    ''' Runs on BackgroundWorker2 and sends one UPDATE per Modified row, keyed by product, lot and
    ''' warehouse. Numeric values go in unquoted; the lot is quoted with its quotes doubled. The
    ''' rethrow puts the error into e.Error for the completion handler.
    ''' </summary>
    Private Sub GuardarModificaciones()
        Try
            For Each drFila As DataRow In dtLotes.Rows
                If drFila.RowState = DataRowState.Modified Then
                    ICLSManttoTablas.operacion(("UPDATE acumuladolotesTK SET " &
                                      "disponible = " & drFila("disponible") & " WHERE " &
                                      "cidprodu01 = " & drFila("cidprodu01") &
                                       " AND lote = '" & Trim(drFila("lote")).Replace("'", "''") & "'" &
                                       " AND cidalmacen = " & drFila("cidalmacen")))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checked shows every lot; unchecked shows only lots whose units are not zero.
    ''' </summary>
    Private Sub chkExistenciasCero_CheckedChanged(sender As Object, e As EventArgs) Handles chkExistenciasCero.CheckedChanged
        If dtLotes IsNot Nothing Then
            If chkExistenciasCero.Checked Then
                FiltrarExistencias(eTipoDeFiltro.TfSinDisponibilidad)
            Else
                FiltrarExistencias(eTipoDeFiltro.TfConDisponibilidad)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The BindingSource gives a filtered view of dtLotes without changing the table. Each item is
    ''' read by column position, in query two's order, so the grid columns must keep that order. The
    ''' filter uses DataView expression syntax on Cunidades.
    ''' </summary>
    Private Sub FiltrarExistencias(tipoFiltro As Byte)
        Try
            Dim bs As New BindingSource
            bs.DataSource = dtLotes
            If tipoFiltro = eTipoDeFiltro.TfSinDisponibilidad Then
                bs.RemoveFilter()
            Else
                bs.Filter = "Cunidades <> 0"
            End If
            dgvLotesD.Rows.Clear()
            Dim vNumRenglones As Integer = bs.Count - 1
            For vFila As Integer = CERO To vNumRenglones
                dgvLotesD.Rows.Add(bs(vFila)(0).ToString().Trim(), bs(vFila)(1).ToString().Trim(), bs(vFila)(2).ToString().Trim(), FormatNumber(bs(vFila)(3), OdbConnection.iDecimalesUnidades), bs(vFila)(4).ToString().Trim(), bs(vFila)(5).ToString().Trim(), bs(vFila)(6).ToString().Trim())
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the query fields are set before any lookup the user can start.
    ''' Any system type other than the first two strings falls to the Pro constant set.
    ''' </summary>
    Private Sub FrmGen04_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            vConsulta1Select = cConsulta1AdminSelect
            vConsulta1From = cConsulta1AdminFrom
            vConsulta1Where = cConsulta1AdminWhere
            vConsulta2Select = cConsulta2AdminSelect
            vConsulta2From = cConsulta2AdminFrom
            vConsulta2Where = cConsulta2AdminWhere
            vConsulta3Select = cConsulta3AdminSelect
            vConsulta3From = cConsulta3AdminFrom
            vConsulta3Where = cConsulta3AdminWhere
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            vConsulta1Select = cConsulta1ComSelect
            vConsulta1From = cConsulta1ComFrom
            vConsulta1Where = cConsulta1ComWhere
            vConsulta2Select = cConsulta2ComSelect
            vConsulta2From = cConsulta2ComFrom
            vConsulta2Where = cConsulta2ComWhere
            vConsulta3Select = cConsulta3ComSelect
            vConsulta3From = cConsulta3ComFrom
            vConsulta3Where = cConsulta3ComWhere
        Else
            vConsulta1Select = cConsulta1ProSelect
            vConsulta1From = cConsulta1ProFrom
            vConsulta1Where = cConsulta1ProWhere
            vConsulta2Select = cConsulta2ProSelect
            vConsulta2From = cConsulta2ProFrom
            vConsulta2Where = cConsulta2ProWhere
            vConsulta3Select = cConsulta3ProSelect
            vConsulta3From = cConsulta3ProFrom
            vConsulta3Where = cConsulta3ProWhere
        End If
    End Sub

    ''' <summary>
    ''' Reformats each Cantidad cell like the totals, without grouping and with parentheses for
    ''' negatives; a cell that is not numeric makes FormatNumber throw.
    ''' </summary>
    Private Sub ponerMascara1()
        For i As Integer = CERO To dgvLotesD.RowCount - 1
            Dim str As String = dgvLotesD("Cantidad", i).Value
            dgvLotesD("Cantidad", i).Value = FormatNumber(str, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
        Next
    End Sub
End Class
End Namespace
