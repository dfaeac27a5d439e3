Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private iclsDevuelveDts As New CLSdevuelveDts
    Private iclsLlenaControl As New CLSLlenaControl
    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iclsFuncionesSDK As New ClsFuncionesSDK
    Private iclsManttoTablas As New ClsManttoTablas
    Private iClsFuncionesTK As New ClsFuncionesTK
    Private IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    Private sdk_pro As New SDK_PRO
    Private dtF3 As DataTable = New DataTable
    Private dCostoGI As Double = 0
    Private dCostoGA As Double = 0
    ''' <summary>
    ''' Starts at -1, below any valid row index, so a value of 0 or more marks an actual selection.
    ''' </summary>
    Public renSelec As Integer = -1
    Private r As Rectangle = New Rectangle
    Dim sTipoCapa As String = ""

    Private nodoP As New AdvancedDataGridView.TreeGridNode

#Region "Pasar folios a Agregar"

    Public ldatos As New List(Of datosCorreo)

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose; a finalizer call
            ' arrives with disposing False and must not touch them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base cleanup runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The process number AutorizaProceso checks when fewer units than planned are delivered; the
    ''' other path of the same check (FrmApt01.Devoluciones) passes it as 11.
    ''' </summary>
    Private Enum PrivilegiosOperation
        OpApt01 = 11
    End Enum

    ''' <summary>
    ''' AutorizaProceso's answers: 0 authorized, -1 the user lacks this process.
    ''' </summary>
    Private Enum AutorizaUsuario
        AutorizaOk = 0
        AutorizaNoPrivilegios = -1
    End Enum

    ''' <summary>
    ''' The ASCII code of the backspace key.
    ''' </summary>
    Private Enum KeyAsciiConstants
        vbKeyBack = 8
    End Enum

    ''' <summary>
    ''' DevuelveDTS's estatus for the host system of each query; both ask for the plain table.
    ''' </summary>
    Private Const iTabla_Comercial As Byte = CLSdevuelveDts.DataSetDevuelve.DEVUELVEDATTABLE
    Private Const iTabla_Microsip As Byte = CLSdevuelveDts.DataSetDevuelve.DEVUELVEDATTABLE

    ''' <summary>
    ''' Font size and spacing of the concept search; no code sets them, so the search takes the
    ''' defaults buscaConcepto names (9 and 10).
    ''' </summary>
    Private cFuenteSize As String = ""
    Private cEspaciado As String = ""

    ''' <summary>
    ''' Access flags of the open user for this screen (new, delete, change). No code reads them
    ''' from the user's rights, so every action starts allowed.
    ''' </summary>
    Private nuevof4 As Boolean = True
    Private elimina As Boolean = True
    Private modifica As Boolean = True

    ''' <summary>
    ''' Code of the warehouse chosen in TxtAlm.
    ''' </summary>
    Private ReadOnly Property sAlmacen As String
        Get
            Return TxtAlm.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' F3 over the host's concepts of the movement's document type (32 entries, 33 issues), as
    ''' FrmApt02.buscaTipo does; the concept code goes to TxtTipo and serie, its id to idMov1.
    ''' </summary>
    Private Sub buscaTipo()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigoc01"
                OdbConnection.GCampo2 = "Cnombrec01"
                OdbConnection.Gtabla = "Mgw10006"
                OdbConnection.GCampo3 = "Cidconce01"
                OdbConnection.GCondicion = If(OdbConnection.tipoMovimiento = "Entrada", "WHERE Ciddocum01 = 32 AND ", "WHERE Ciddocum01 = 33 AND ")
            Else
                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.Gtabla = "admConceptos"
                OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
                OdbConnection.GCondicion = If(OdbConnection.tipoMovimiento = "Entrada", "WHERE CIDDOCUMENTODE = 32 AND ", "WHERE CIDDOCUMENTODE = 33 AND ")
            End If
            iclsConfiguraControl.BuscaF3(TxtTipo, 0, 0, Nothing)
            If FrmGen002_Busquedas.GCodigo <> "" Then
                TxtTipo.Text = FrmGen002_Busquedas.GCodigo
                serie = FrmGen002_Busquedas.GCodigo
                idMov1 = FrmGen002_Busquedas.Gidentificador
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F3 over the host's warehouses; the chosen one fills TxtAlm, its name and idAlmacen, and
    ''' the product's stock there.
    ''' </summary>
    Private Sub buscaAlmacen()
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigoa01"
            OdbConnection.GCampo2 = "Cnombrea01"
            OdbConnection.Gtabla = "Mgw10003"
            OdbConnection.GCampo3 = "Cidalmacen"
        Else
            OdbConnection.GCampo1 = "CCODIGOALMACEN"
            OdbConnection.GCampo2 = "CNOMBREALMACEN"
            OdbConnection.Gtabla = "admAlmacenes"
            OdbConnection.GCampo3 = "CIDALMACEN"
        End If
        OdbConnection.GCondicion = "WHERE "
        iclsConfiguraControl.BuscaF3(TxtAlm, 0, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            TxtAlm.Text = FrmGen002_Busquedas.GCodigo
            mktAlmacen.Text = FrmGen002_Busquedas.GDescripcion
            idAlmacen = FrmGen002_Busquedas.Gidentificador
            existencias()
        End If
    End Sub

    ''' <summary>
    ''' Stock of the chosen product (idprod) in the chosen warehouse (idAlmacen) into txtExis.
    ''' </summary>
    Private Sub existencias()
        If idprod = "" Or idAlmacen = "" Then Exit Sub
        txtExis.Text = FormatNumber(iClsFuncionesTK.ExistenciasAdmin(idprod, "cidalmacen=" & CInt(idAlmacen)), OdbConnection.iDecimalesUnidades)
    End Sub

    ''' <summary>
    ''' Shows one of the form's floating panels and locks the rest of the form while it is open.
    ''' </summary>
    Private Sub ventana(ByVal bMostrar As Boolean, ByVal pnl As Panel)
        pnl.Visible = bMostrar
        If bMostrar Then pnl.BringToFront()
        grbEncabezado.Enabled = Not bMostrar
        grbDetalle.Enabled = Not bMostrar
        tstMenu.Enabled = Not bMostrar
    End Sub

    ''' <summary>
    ''' Opens a search or capture dialog: FrmGen002_Busquedas over a table, or Frmvts09 for the
    ''' quantity of the product in cmp1. Both hand back their result in FrmGen002_Busquedas.GCodigo.
    ''' </summary>
    Private Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        OdbConnection.GCampo1 = cmp1
        If f.Name = "FrmGen002_Busquedas" Then
            OdbConnection.GCampo2 = cmp2
            OdbConnection.GCampo3 = cmp3
            OdbConnection.Gtabla = tbl
            OdbConnection.GCondicion = cond
        End If
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
        Return FrmGen002_Busquedas.GCodigo
    End Function

    ''' <summary>
    ''' Clears the hidden administrative movements grid.
    ''' </summary>
    Private Sub limpiaGridEntradas()
        dgvEntradas2.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Saves the captured lines as one document of the chosen concept (serie), as
    ''' FrmAlm05.Entradas saves finished goods: the pending transaction, the host document, then
    ''' the planning totals.
    ''' </summary>
    Private Sub cargar()
        guardaMovimientos(DgvEntradas)
    End Sub

    ''' <summary>
    ''' Saves the hidden administrative movements of dgvEntradas2 the same way.
    ''' </summary>
    Private Sub cargaMovAdmin()
        guardaMovimientos(dgvEntradas2)
    End Sub

    Private Sub guardaMovimientos(ByVal dgvMovimientos As DataGridView)
        Dim fecha As Date = dtpfechaMov.Value
        iclsFuncionesSDK.guardarTransaccion(fecha.ToString("dd/MM/yyyy"), serie, dgvMovimientos, "Produccion", 3, "(Ninguno)", "", 1, 0, 0, "", 0, 1, OdbConnection.tipoMovimiento, "PT", 1, "")
        Dim iId As Integer = CInt(iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim)
        iclsFuncionesSDK.iniciaSDK()
        Dim iResultado As Long = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(fecha), serie, dgvMovimientos, "Produccion", 2, "(Ninguno)", "", 1, 1, 0, "", 0, 1, iId, 1, "", 1)
        iclsFuncionesSDK.terminaSDK()
        If iResultado = 0 Then
            iclsFuncionesSDK.actualizaPlaneacion(dgvMovimientos, OdbConnection.iDecimalesUnidades)
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Movimiento guardado", 0)
            dgvMovimientos.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The Cancelar buttons of the floating panels close their panel and give the form back.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        ventana(False, PnlMovAuto)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ventana(False, pnlSeries)
    End Sub

    ''' <summary>
    ''' " Gen Masiva" of the serials panel opens the mass-generation panel over it; its Cancelar
    ''' goes back to the serials panel.
    ''' </summary>
    Private Sub ToolStripButton8_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        pnlGenMasi.Visible = True
        pnlGenMasi.BringToFront()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        pnlGenMasi.Visible = False
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ventana(False, pnlSubProd)
    End Sub

    ''' <summary>
    ''' Aceptar of the authorization panel that Guardar opens for a concept subject to return: the
    ''' key typed must hold this screen's process (as the short-delivery check asks); then the
    ''' panel closes and the lines are saved as Guardar saves them without the panel.
    ''' </summary>
    Private Sub tsbAceptarCalidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAceptarCalidad.Click
        Select Case iclsLlenaControl.AutorizaProceso(txtPassCal.Text, PrivilegiosOperation.OpApt01)
            Case AutorizaUsuario.AutorizaOk
                btnCancela_Click(sender, e)
                cargar()
                If dgvEntradas2.RowCount > 0 Then cargaMovAdmin()
            Case AutorizaUsuario.AutorizaNoPrivilegios
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario no tiene privilegios para realizar esta operación", itwERROR)
            Case Else
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Contraseña incorrecta", itwERROR)
        End Select
        txtPassCal.Text = ""
    End Sub

    ''' <summary>
    ''' Closes the authorization panel and gives back what Guardar locked when it opened it.
    ''' </summary>
    Private Sub btnCancela_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancela.Click
        pnlAutoriza.Visible = False
        tsbGuardar.Enabled = True
        tstMenu.Enabled = True
        grbEncabezado.Enabled = True
        grbDetalle.Enabled = True
    End Sub

    Private Sub txtPassCal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassCal.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then tsbAceptarCalidad.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter in the production order's list moves on to the next field, as the order's list of the
    ''' cost screen (FrmCos01) does; F1 opens the list, as F1 opens the search of the form's other
    ''' code fields.
    ''' </summary>
    Private Sub CmbOrdPro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbOrdPro.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub CmbOrdPro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOrdPro.KeyDown
        If e.KeyCode = Keys.F1 Then
            CmbOrdPro.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Aceptar of the serials panel that buscaProducto opens for a product kept by serial number:
    ''' each serial typed (or generated) becomes one unit of the entry in lstCapas, as
    ''' llenarListaSerie keeps the serials of a return, and their count is the quantity; Agregar
    ''' then adds the line.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim iSeries As Integer = 0
        For Each fila As DataGridViewRow In dgvSeries.Rows
            Dim sSerie As String = Trim(Convert.ToString(fila.Cells(0).Value))
            If Not fila.IsNewRow AndAlso sSerie <> "" Then
                lstCapas.Add(New clsCapas With {.sPedimento = sSerie, .dUnidades = 1, .sCodigoP = TxtProd.Text.Trim, .sCodigoA = TxtAlm.Text.Trim, .sOrdProd = CmbOrdPro.Text.Trim})
                iSeries += 1
            End If
        Next
        If iSeries = 0 Then
            MsgBox("No existen series para agregar", MsgBoxStyle.Information)
            Exit Sub
        End If
        txtCant.Text = FormatNumber(iSeries, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
        ventana(False, pnlSeries)
    End Sub

    ''' <summary>
    ''' Aceptar of the mass generation of serials: as many serials as asked, counting up from the
    ''' first one's trailing digits with their width kept (A0098, A0099, A0100), go to the serials'
    ''' grid; the panel closes back to it.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sInicial As String = txtSerieIni.Text.Trim
        Dim iCantidad As Integer = CInt(Val(txtCanSerie.Text))
        If sInicial = "" Or iCantidad <= 0 Then
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Introduzca la serie inicial y la cantidad de series", itwWARNING)
            Exit Sub
        End If
        Dim iDigitos As Integer = 0
        While iDigitos < sInicial.Length AndAlso Char.IsDigit(sInicial(sInicial.Length - 1 - iDigitos))
            iDigitos += 1
        End While
        Dim sPrefijo As String = sInicial.Substring(0, sInicial.Length - iDigitos)
        Dim dNumero As Decimal = If(iDigitos > 0, CDec(sInicial.Substring(sPrefijo.Length)), 0)
        For i As Integer = 0 To iCantidad - 1
            dgvSeries.Rows.Add(sPrefijo & (dNumero + i).ToString.PadLeft(iDigitos, "0"c))
        Next
        pnlGenMasi.Visible = False
    End Sub

    ''' <summary>
    ''' Aceptar of the sub-products panel that buscaProducto opens for a product whose
    ''' sub-products are active: each one selected becomes an entry line of the order, marked with
    ''' its parent's code (column 8), which agregar reads to take the sub-products' cost off the
    ''' parent's line, and the cells of agregar's line that the grid holds (code, name, warehouse,
    ''' quantity, order, id, cost, warehouse's id).
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Try
            For Each fila As DataGridViewRow In dgvSubProd.Rows
                If Convert.ToString(fila.Cells(cIdSel.Index).Value) = "1" Then
                    Dim sCodigo As String = Trim(Convert.ToString(fila.Cells(cSubCod.Index).Value))
                    Dim dtsProducto As DataTable
                    Dim dtsAlmacen As DataTable
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtsProducto = ConsultaParametros.Consulta("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01 = ?", sCodigo)
                        dtsAlmacen = ConsultaParametros.Consulta("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01 = ?", TxtAlm.Text.Trim)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        dtsProducto = ConsultaParametros.Consulta("SELECT CIDPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO = ?", sCodigo)
                        dtsAlmacen = ConsultaParametros.Consulta("SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN = ?", TxtAlm.Text.Trim)
                    Else
                        dtsProducto = ConsultaParametros.Consulta("SELECT ProductID FROM orgProduct WHERE ProductKey = ?", sCodigo)
                        dtsAlmacen = ConsultaParametros.Consulta("SELECT DepotID FROM orgDepot WHERE DepotID = ?", TxtAlm.Text.Trim)
                    End If
                    Dim inum As Integer = DgvEntradas.Rows.Add()
                    DgvEntradas.Rows(inum).Cells(0).Value = sCodigo
                    DgvEntradas.Rows(inum).Cells(1).Value = Trim(Convert.ToString(fila.Cells(cSubProd.Index).Value))
                    DgvEntradas.Rows(inum).Cells(2).Value = TxtAlm.Text
                    DgvEntradas.Rows(inum).Cells(3).Value = FormatNumber(fila.Cells(cSubCant.Index).Value, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                    DgvEntradas.Rows(inum).Cells(8).Value = TxtProd.Text
                    DgvEntradas.Rows(inum).Cells(9).Value = CmbOrdPro.Text.Trim
                    DgvEntradas.Rows(inum).Cells(11).Value = FormatNumber(fila.Cells(cSubCos.Index).Value, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.UseDefault)
                    If dtsProducto.Rows.Count > 0 Then DgvEntradas.Rows(inum).Cells(10).Value = dtsProducto.Rows(0)(0).ToString.Trim
                    If dtsAlmacen.Rows.Count > 0 Then DgvEntradas.Rows(inum).Cells(13).Value = dtsAlmacen.Rows(0)(0).ToString.Trim
                End If
            Next
            ventana(False, pnlSubProd)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Aceptar of the administrative entry panel that buscaProducto opens when the order's lot
    ''' already holds units: the lot is only checked there (the panel's note: the movement makes no
    ''' entry in the host system), so accepting closes the panel and gives the form back.
    ''' </summary>
    Private Sub btnAdmon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdmon.Click
        ventana(False, pnlAdmon)
    End Sub


End Class
End Namespace
