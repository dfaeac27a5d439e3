' Covers the reference panel, new-document setup and the grid cell helpers of the purchase form. A
' cell click stores the column in `columna` and places btnGrid or the date picker over the cell.
' btnGrid then calls desplegarVentana, which opens a modal window through catalogoF3 for that
' column and writes the result back to the current cell. catalogoF3 passes query parameters out
' through shared OdbConnection fields and reads the result back from FrmGen002_Busquedas. The
' field `r` holds the current cell's rectangle, which ponerboton, ponerdtpicker or the observation
' branch set; catalogoF3 places the dialog with it, so a cell must be located before a lookup
' opens.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' picRef shows only when at least one of the eight reference boxes has text, because their
    ''' concatenation is empty only when all of them are.
    ''' </summary>
    Private Sub tsbAceptarRef_Click(sender As System.Object, e As System.EventArgs) Handles tsbAceptarRef.Click
        Dim vtotal As String
        vtotal = txtobserv.Text + txtRef.Text + txtExt1.Text + txtExt2.Text + txtExt3.Text + txtImp1.Text + txtImp2.Text + txtImp3.Text
        If (vtotal <> "") Then
            picRef.Visible = True
        Else
            picRef.Visible = False
        End If
        pnlRef.Visible = False
        EstadoGrp(True)
    End Sub
    ''' <summary>
    ''' The reference fields are cleared and unlocked only while dIdPedido is 0, so a loaded
    ''' document's reference data stays as it is when the panel opens.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click

        If (dIdPedido = 0) Then
            txtExt1.Enabled = True
            txtExt1.Text = ""
            txtExt2.Enabled = True
            txtExt2.Text = ""
            txtExt3.Enabled = True
            txtExt3.Text = ""
            txtImp1.Enabled = True
            txtImp1.Text = ""
            txtImp2.Enabled = True
            txtImp2.Text = ""
            txtImp3.Enabled = True
            txtImp3.Text = ""
            dtpFech1.Enabled = True
            txtRef.Text = ""
            txtobserv.Text = ""
            chkTxtExt2.Checked = False
            chkOrdComp.Checked = False
            chktxtext3.Checked = False
            chkImp1.Checked = False
            chkImp2.Checked = False
            chkImp3.Checked = False
            chkFecha.Checked = False
        End If

        ' While the panel is open, picRef is hidden and the other groups are disabled;
        ' tsbAceptarRef_Click sets picRef again and re-enables the groups.
        picRef.Visible = False
        pnlRef.Visible = True
        EstadoGrp(False)
    End Sub
    ''' <summary>
    ''' Starts a new document. It resets both ids, clears the form, gets the next folio for
    ''' sCodConcepto and the serie, and adds one empty grid row.
    ''' </summary>
    Private Sub TsbNuevo_Click(sender As System.Object, e As System.EventArgs) Handles TsbNuevo.Click
        Dim iFolio As Double
        Try
            ' Setting dIdPedido to 0 first makes ToolStripButton3_Click clear and unlock the
            ' reference fields for the new document.
            dIdPedido = 0
            idPedido = 0
            limpiar()
            ' The SDK session is open only around the folio request; iFolio is then shown in
            ' txtFolio.
            iClsFuncionesSDK.iniciaSDK()
            SDK_ADMW.fSiguienteFolio(sCodConcepto, Txtserie.Text, iFolio)
            iClsFuncionesSDK.terminaSDK()
            txtFolio.Text = iFolio
            picRef.Visible = False
            PicCred.Visible = True
            txtImp1.Text = "0"
            txtImp2.Text = "0"
            txtImp3.Text = "0"
            DgvCompras.Rows.Add()
            dtpfechaVen.Enabled = True
            dtpFechaEnt.Enabled = True
            btnGrid.Visible = True
            grpNavegador.Visible = True
            ' The shared _lDatosComp list is emptied so the new document starts with no stored
            ' entries.
            OdbConnection._lDatosComp.Clear()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, so focus leaves txtFolio and its LostFocus handler runs.
    ''' </summary>
    Private Sub txtFolio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' A non-empty folio loads the document through llenarPedido; an empty one clears the form
    ''' instead.
    ''' </summary>
    Private Sub txtFolio_LostFocus(sender As Object, e As System.EventArgs) Handles txtFolio.LostFocus
        If txtFolio.Text <> "" Then
            llenarPedido()
        Else
            limpiar()
        End If
    End Sub
    ''' <summary>
    ''' The amount boxes are reset to zero text rather than left empty. dIdPedido, the panels and
    ''' the pictures are not touched here.
    ''' </summary>
    Private Sub limpiar()
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        Txtserie.Text = ""
        txtMoneda.Text = ""
        txtTipo.Text = ""
        txtRef.Text = ""
        txtobserv.Text = ""
        txtExt1.Text = ""
        txtExt2.Text = ""
        txtExt3.Text = ""
        txtImp1.Text = "0"
        txtImp2.Text = "0"
        txtImp3.Text = "0"
        txtTotal.Text = "0.00"
        txtSub.Text = "0.00"
        txtIva.Text = "0.00"
        txtDesc.Text = "0.00"
        txtTotalProd.Text = "0.00"
        LblEdo.Text = ""
        lblEstado.Text = ""
        DgvCompras.Rows.Clear()
    End Sub
    Private Sub btnGrid_Click(sender As Object, e As System.EventArgs) Handles btnGrid.Click
        Try
            desplegarVentana()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each click clears the info message and records the column in `columna`, which
    ''' desplegarVentana and catalogoF3 read later.
    ''' </summary>
    Private Sub DgvCompras_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvCompras.CellClick
        Try

            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
            columna = e.ColumnIndex
            ubicarCelda(e.ColumnIndex, e.RowIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Code, warehouse, quantity and observation cells get btnGrid when their column is editable,
    ''' and date cells get dtpFechaProd. The price column only changes its alignment, and any other
    ''' column hides btnGrid. Comparing ReadOnly with 0 is true when the column is editable.
    ''' </summary>
    Private Sub ubicarCelda(ByVal col1 As Integer, ByVal ren1 As Integer)
        If col1 = Ccodigo.Index Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 1)
            If Ccodigo.ReadOnly = 0 Then
                ponerboton()
            End If
        ElseIf col1 = Calmacen.Index Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 2)
            If Calmacen.ReadOnly = 0 Then
                ponerboton()
            End If
        ElseIf col1 = Cprecio.Index Then
            ' Alignment uses CurrentRow rather than ren1.
            DgvCompras.Item(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.TopRight
        ElseIf col1 = Ccantidad.Index Then
            ' The product's CBANCARA flag decides the quantity button: only "1" places it on the
            ' cell; otherwise it is hidden.
            Dim bProducto As String = Nothing
            ' Single quotes in the code are doubled for the SQL literal, so O'X is sent as O''X.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                bProducto = ICLSdevuelveDts.DevuelveValor("CBANCARA01", "Mgw10005", "WHERE Ccodigop01='" & Convert.ToString(DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value).Replace("'", "''") & "'", "S")
            Else
                bProducto = ICLSdevuelveDts.DevuelveValor("CBANCARACTERISTICAS", "admProductos", "WHERE CCODIGOPRODUCTO='" & Convert.ToString(DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value).Replace("'", "''") & "'", "S")
            End If
            If bProducto = "1" Then
                If Ccantidad.ReadOnly = 0 Then
                    ponerboton()
                End If
            Else
                btnGrid.Visible = False
            End If
        ElseIf col1 = Cfechaext.Index Then
            If Cfechaext.ReadOnly = 0 Then
                ponerdtpicker()
            End If
        ElseIf col1 = Cobserv.Index Then
            If Cobserv.ReadOnly = 0 Then
                ponerboton()
            End If
        Else
            btnGrid.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs the lookup for the column saved by the last cell click. The price column returns at
    ''' once, and a column not listed here does nothing.
    ''' </summary>
    Sub desplegarVentana()
        Dim sValor As String
        Dim cCampo1 As String
        Dim cCampo2 As String
        Dim cCampo3 As String
        Dim cTabla As String
        Dim cCondi As String

        Try
            If columna = Ccodigo.Index Then
                sValor = Nothing
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    cCampo1 = "Ccodigop01"
                    cCampo2 = "Cnombrep01"
                    cCampo3 = "Cidprodu01"
                    cTabla = "Mgw10005"
                    ' The product conditions end with a trailing AND, while the warehouse lookups
                    ' pass a bare WHERE.
                    cCondi = "WHERE CSTATUSP01 = 1 AND Ccodigop01 <> '(Ninguno)' AND "
                    sValor = catalogoF3(cCampo1, cCampo2, cCampo3, cTabla, cCondi, FrmGen002_Busquedas)
                Else
                    cCampo1 = "CCODIGOPRODUCTO"
                    cCampo2 = "CNOMBREPRODUCTO"
                    cCampo3 = "CIDPRODUCTO"
                    cTabla = "admProductos"
                    cCondi = "WHERE CSTATUSPRODUCTO = 1 AND CCODIGOPRODUCTO <> '(Ninguno)' AND "
                    sValor = catalogoF3(cCampo1, cCampo2, cCampo3, cTabla, cCondi, FrmGen002_Busquedas)
                End If
                ' An empty result leaves the code cell as it was. Otherwise obtenerPrd runs for
                ' the new code.
                If sValor <> "" Then
                    DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value = sValor
                    obtenerPrd()
                End If
                If Cnombre.Visible Then
                    DgvCompras.CurrentCell = DgvCompras.Item(Cnombre.Index, DgvCompras.CurrentRow.Index)
                End If
                DgvCompras.Focus()
            ElseIf columna = Calmacen.Index Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The warehouse cell is overwritten with whatever catalogoF3 returns,
                    ' including an empty string.
                    DgvCompras.Item(Calmacen.Index, DgvCompras.CurrentRow.Index).Value = catalogoF3("Ccodigoa01", "Cnombrea01", "Cidalmacen", "Mgw10003", "WHERE ", FrmGen002_Busquedas)
                Else
                    DgvCompras.Item(Calmacen.Index, DgvCompras.CurrentRow.Index).Value = catalogoF3("CCODIGOALMACEN", "CNOMBREALMACEN", "CIDALMACEN", "admalmacenes", "WHERE ", FrmGen002_Busquedas)
                End If
                DgvCompras.Focus()
            ElseIf columna = Cprecio.Index Then
                Exit Sub
            ElseIf columna = Ccantidad.Index Then
                ' Frmvts09 is told the row, its product code (Label1, the first column of its
                ' quantities, as FrmApt01 sets it) and whether it is the last grid row (banderaG 1)
                ' or not (0).
                Frmvts09.renglonGrid = DgvCompras.CurrentRow.Index
                Frmvts09.Label1.Text = Trim(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value)
                If DgvCompras.CurrentRow.Index < DgvCompras.RowCount - 1 Then
                    Frmvts09.banderaG = 0
                Else
                    Frmvts09.banderaG = 1
                End If
                DgvCompras.Item(Ccantidad.Index, DgvCompras.CurrentRow.Index).Value = catalogoF3("", "", "", "", "", Frmvts09)

                ' The product total is recomputed after the quantity cell changes.
                Call totalProd()
                Frmvts09.Dispose()
                DgvCompras.Focus()
            ElseIf columna = Cobserv.Index Then
                Dim paux As Point
                ' The panel goes below cells above Y 408 and above the others. For example, r at
                ' (300,100) gives (147,207) and r at (300,450) gives (246,507).
                r = DgvCompras.GetCellDisplayRectangle(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentCell.RowIndex, False)
                txtObservDet.Text = DgvCompras.Item(Cobserv.Index, DgvCompras.CurrentRow.Index).Value
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 4)
                paux.X = r.X
                paux.Y = r.Y
                If paux.Y < 408 Then
                    pnlObserv.Location = New Point(paux.X - 153, paux.Y + 75 + 32)
                Else
                    pnlObserv.Location = New Point(paux.X - 54, paux.Y + 210 - 153)
                End If
                pnlObserv.Visible = True
                txtObservDet.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The button is set against the cell's right edge and then moved 24 left and 2 up. For
    ''' example, r.X 200, width 100, header 40 and button 20 give 320, so the button sits at X 296.
    ''' </summary>
    Private Sub ponerboton()
        Dim paux As Point
        r = DgvCompras.GetCellDisplayRectangle(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentCell.RowIndex, False)
        DgvCompras.GetCellDisplayRectangle(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentCell.RowIndex, False)
        Dim iColdatos As Integer
        iColdatos = r.X + DgvCompras.RowHeadersWidth + r.Width - btnGrid.Width
        paux.X = iColdatos
        paux.Y = r.Y
        btnGrid.Location = New Point(paux.X - 24, paux.Y - 2)
        btnGrid.Visible = True
    End Sub
    ''' <summary>
    ''' The picker is made as wide as the cell first, so iColdatos reduces to r.X plus
    ''' RowHeadersWidth. Here `r` is taken with cutOverflow True, unlike ponerboton.
    ''' </summary>
    Private Sub ponerdtpicker()
        Dim paux As Point
        r = DgvCompras.GetCellDisplayRectangle(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentCell.RowIndex, True)
        DgvCompras.GetCellDisplayRectangle(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentCell.RowIndex, True)
        dtpFechaProd.Width = r.Width
        Dim iColdatos As Integer
        iColdatos = r.X + DgvCompras.RowHeadersWidth + r.Width - dtpFechaProd.Width
        paux.X = iColdatos
        paux.Y = r.Y
        dtpFechaProd.Location = New Point(paux.X + 30, paux.Y - 24)
        dtpFechaProd.Visible = True
        dtpFechaProd.Focus()
    End Sub
    ''' <summary>
    ''' Shows f modally at the current cell's screen position, built from `r` with PointToScreen,
    ''' and returns a value chosen by `columna`. The five strings are only used when f is the search
    ''' window.
    ''' </summary>
    Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 3)
        Dim paux As Point
        Dim sValor As String
        paux.X = r.X
        paux.Y = r.Y
        paux = DgvCompras.PointToScreen(paux)
        sValor = ""
        f.StartPosition = FormStartPosition.Manual
        If f.Name = "FrmGen002_Busquedas" Then
            OdbConnection.GCampo1 = cmp1 'codigo
            OdbConnection.GCampo2 = cmp2 'DESCRIPCION
            OdbConnection.GCampo3 = cmp3 'idproducto 
            OdbConnection.Gtabla = tbl
            OdbConnection.GCondicion = cond
            f.Left = paux.X
            ' For example, a screen Y of 500 gives Top 253, so the window opens above the cell; Y
            ' 300 gives Top 420, below it.
            If paux.Y > 456 Then
                f.Top = paux.Y + 31 - 278
            Else
                f.Top = paux.Y + 120
            End If
        Else
            f.Left = paux.X + 6
            f.Top = paux.Y + 2
            ' For windows other than the search window, GCampo1 carries the row's product code in;
            ' the quantity comes back in GCodigo, as Frmvts09 sets it. An empty code cell makes
            ' ToString throw, and the caller's handler reports it.
            OdbConnection.GCampo1 = Me.DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value.ToString().Trim()
        End If

        f.ShowDialog()
        ' After the dialog closes, the value is read from FrmGen002_Busquedas's GCodigo or
        ' GDescripcion whatever form f was. A column not listed below returns an empty string.
        btnGrid.Visible = False
        If columna = Calmacen.Index Or columna = Ccodigo.Index Then
            sValor = FrmGen002_Busquedas.GCodigo
        ElseIf columna = Cnombre.Index Then
            sValor = FrmGen002_Busquedas.GDescripcion
        ElseIf columna = Ccantidad.Index Then
            sValor = FrmGen002_Busquedas.GCodigo
        End If
        Return sValor
    End Function
    ''' <summary>
    ''' Sums Ccantidad over every row except the last. With RowCount 3, only rows 0 and 1 are
    ''' summed. An empty cell (Nothing) counts as 0.
    ''' </summary>
    Private Sub totalProd()
        Dim sTotales As Double
        For i As Integer = 0 To DgvCompras.RowCount - 2
            sTotales = sTotales + CDbl(DgvCompras("Ccantidad", i).Value)
            ' The text is rewritten on each pass, so with one row or none it keeps its old value.
            ' The options give no grouping, parentheses for negatives and no leading zero. With 2
            ' decimals, 1234.5 shows "1234.50" and -3 shows "(3.00)".
            txtTotalProd.Text = FormatNumber(sTotales, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
        Next
    End Sub
End Class
End Namespace
