' Runs a product cost simulation on this form. The product code typed in txtCodigoP is resolved on
' lost focus into a name and the idProd field, which llenarGrids later uses. llenarGrids builds
' the product structure from that id, the quantity and the variable percentage. It passes the
' structure to IClsFuncionesTK.Costos to fill the component, raw-material and packaging tables,
' then groups labor processes into dgvMO and looks up machine hours. The catalog tables and column
' names differ by OdbConnection.sTipoSistema, so each query is written once per system type.
Imports System
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO.Stream

Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form


    Function llenarGrids() As Byte

        Try

            Dim porvariable As Double
            ' The percentage box is taken as a whole number, so "15" becomes 0.15. Text that does
            ' not convert raises an error, which the Catch below turns into return code 1.
            porvariable = txtPorVariable.Text / 100


            Dim dtEstructraProd As DataTable
            Dim dtProducto As DataTable

            ' The second branch aliases the columns to the same names as the first, so the code
            ' below reads one set of column names whichever system is active.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtProducto = ICLSdevuelveDts.DevuelveDTS("CIDPRODU01,Ccodigop01,Cnombrep01,Cdesplie01,ccostoes01", "mgw10005 INNER JOIN Mgw10026 ON  mgw10005.cidunida01 = mgw10026.cidunidad").Tables(0)
            Else
                dtProducto = ICLSdevuelveDts.DevuelveDTS("CIDPRODUCTO as CIDPRODU01,CCODIGOPRODUCTO as Ccodigop01,CNOMBREPRODUCTO as Cnombrep01,CDESPLIEGUE as Cdesplie01,CCOSTOESTANDAR as ccostoes01", "admProductos M5 INNER JOIN admUnidadesMedidaPeso M26 ON  M5.CIDUNIDADBASE = M26.cidunidad").Tables(0)
            End If

            ' This depends on idProd having been set by the product-code lookup before this method
            ' is called.
            dtEstructraProd = IClsFuncionesTK.EstructuraProducto(idProd, txtCantidad.Text, porvariable)

            ' Return codes: 0 means the grids were filled, 1 means the product has no structure
            ' rows or a step raised an error, and 2 means Costos reported a failure.
            llenarGrids = 0

            ' The method leaves early here, before any grid is bound, so the grids keep whatever
            ' data they showed before.
            If dtEstructraProd.Rows.Count = 0 Then
                llenarGrids = 1
                Exit Function
            End If


            Dim query
            'ESTRUCTURA
            query = From estructura In dtEstructraProd
                    Join producto In dtProducto
                    On estructura.Item("IDPRODU01") Equals producto.Item("CIDPRODU01")
                    Select estructura, producto
                    Where estructura.Item("IsInsumo") = 1

            DataGridView1.DataSource = dtEstructraProd

            'COMPONENTES
            If IClsFuncionesTK.Costos(dtEstructraProd, dtProducto, dtcomponet, dtMatPrim, dtEmpaque, CInt(txtDecimal.Text), CDate(FormatDateTime(dtpFecha.Value)), rdbCostoAdmin.Checked, rdbEstructura.Checked, CDbl(txtPorVariable.Text), TabPage1.Text, sFechaCorte, sOrdProdG) = 1 Then
                ' The component, raw-material and packaging grids are not rebound when Costos
                ' reports 1.
                llenarGrids = 2
                Exit Function
            End If

            DgvComponentes.DataSource = dtcomponet

            ' The process key that Costos adds to the component table stays hidden.
            DgvComponentes.Columns("proceso").Visible = False

            dgvMateriaPrima.DataSource = dtMatPrim
            dgvEmpaque.DataSource = dtEmpaque

            ' Only structure rows with a mold id greater than zero are treated as machine-bound.
            ' Their Id_molde text is compared to zero after trimming.
            Dim dtMaquinas As IEnumerable(Of DataRow) = From estructura In dtEstructraProd Where estructura.Item("Id_molde").ToString.Trim > 0

            ' The list is emptied first so that running the simulation again does not append the
            ' previous product's machines.
            maquinas.Clear()

            For Each maq As DataRow In dtMaquinas
                ' The lookup matches on both product and mold. A result of the text NULL is
                ' treated as no machine.
                Dim res As String = ICLSdevuelveDts.DevuelveValor("Cve_maq", "moldes_maquina", "WHERE idprodu01=" & maq.Item("Idprodu01").ToString.Trim & " AND Cve_molde=" & maq.Item("Id_molde").ToString.Trim, "S").Trim
                If res <> "NULL" Then
                    maquinas.Add(res)
                End If
            Next


            ' The labor grid is rebuilt from scratch on each run, and the loop below regroups the
            ' process list into it.
            dgvMO.Rows.Clear()
            ''mano de obra
            For index = 0 To IClsFuncionesTK._listaProc.Count - 1
                ' This assigns the same shared process list on every pass; it does not copy it per
                ' item.
                listaProc1 = IClsFuncionesTK._listaProc

                Dim banMO As Integer = 0

                ' The first process item becomes the first row, with no search needed.
                If dgvMO.RowCount = 0 Then
                    dgvMO.Rows.Add()
                    dgvMO.Item("cve_proceso", 0).Value = IClsFuncionesTK._listaProc.Item(index).DcveProceso
                    dgvMO.Item("cc_costo", 0).Value = IClsFuncionesTK._listaProc.Item(index).DrH
                    dgvMO.Item("Id_molde", 0).Value = IClsFuncionesTK._listaProc.Item(index).DidMolde
                    dgvMO.Item("Idprodu01", 0).Value = IClsFuncionesTK._listaProc.Item(index).DidProdu

                Else
                    ' A row is merged only when both the process key and the mold match, after
                    ' trimming. For example, items (P1, mold 5, 2 h) and (P1, mold 5, 3 h) give
                    ' one row with cc_costo 5. P1 with mold 6 would get its own row.
                    For index2 = 0 To dgvMO.RowCount - 1

                        Dim cve_proceso As String
                        Dim cve_proceso2 As String

                        cve_proceso = dgvMO.Item("cve_proceso", index2).Value
                        cve_proceso2 = IClsFuncionesTK._listaProc.Item(index).DcveProceso

                        If dgvMO.Item("cve_proceso", index2).Value.ToString.Trim = IClsFuncionesTK._listaProc.Item(index).DcveProceso.Trim And _
                        dgvMO.Item("Id_molde", index2).Value.ToString.Trim = IClsFuncionesTK._listaProc.Item(index).DidMolde.Trim Then

                            dgvMO.Item("cc_costo", index2).Value += IClsFuncionesTK._listaProc.Item(index).DrH

                            banMO = 1

                            Exit For
                        Else
                            ' The flag is reset for each non-matching row, but the loop exits on a
                            ' match. So the flag ends at 1 only when some row matched.
                            banMO = 0
                        End If
                    Next

                    ' No existing row matched, so a new row is appended at the bottom and filled
                    ' from the current item.
                    If banMO = 0 Then
                        dgvMO.Rows.Add()
                        dgvMO.Item("cve_proceso", dgvMO.RowCount - 1).Value = IClsFuncionesTK._listaProc.Item(index).DcveProceso
                        dgvMO.Item("cc_costo", dgvMO.RowCount - 1).Value = IClsFuncionesTK._listaProc.Item(index).DrH
                        dgvMO.Item("Id_molde", dgvMO.RowCount - 1).Value = IClsFuncionesTK._listaProc.Item(index).DidMolde
                        dgvMO.Item("Idprodu01", dgvMO.RowCount - 1).Value = IClsFuncionesTK._listaProc.Item(index).DidProdu
                    End If
                End If
            Next


            ' For each grouped row, the machine's hours are summed across the 24 hourly columns of
            ' its shift, found through the mold-machine and group tables. When no machine is
            ' found, cc_maquinas stays empty and cc_costo is set to zero.
            For index3 = 0 To dgvMO.RowCount - 1
                Dim totH As String = ICLSdevuelveDts.DevuelveValor("horat1+horat2+horat3+horat4+horat5+horat6+horat7+horat8+horat9+horat10+horat11+horat12+horat13+horat14+horat15+horat16+horat17+horat18+horat19+horat20+horat21+horat22+horat23+horat24 as totalH", "moldes_maquina INNER JOIN grupos ON moldes_maquina.cve_maq =grupos.maquina INNER JOIN tblturnos ON grupos.idturno =tblturnos.idturno", "WHERE cve_molde=" & dgvMO.Item("Id_molde", index3).Value & " AND idprodu01=" & dgvMO.Item("Idprodu01", index3).Value, "S")

                If totH <> "NULL" Then
                    dgvMO.Item("cc_maquinas", index3).Value = totH
                Else
                    dgvMO.Item("cc_costo", index3).Value = 0
                End If
            Next

        Catch ex As Exception
            ' Any failure is shown to the user and returns the same code as an empty structure, so
            ' a caller cannot tell the two apart.
            MessageBox.Show(ex.Message)
            llenarGrids = 1
        End Try
    End Function


    ''' <summary>
    ''' Returns 1 when clave exactly equals a process key in the shared list and 0 otherwise. Unlike
    ''' llenarGrids, it does no trimming.
    ''' </summary>
    Function buscar(ByRef clave As String) As Byte
        Dim result As Byte = 0
        For index = 0 To IClsFuncionesTK.listaProc.Count - 1
            If clave = IClsFuncionesTK._listaProc.Item(index).DcveProceso Then
                result = 1
                Exit For
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Finds the first row whose first column equals codigo. It adds that row's seventh column to
    ''' valor and stores the row index in pos. It returns 1 when found. When nothing matches, it
    ''' returns 0 and leaves valor and pos unchanged.
    ''' </summary>
    Function buscaGrid(ByRef grid As DataGridView, ByVal codigo As String, ByRef valor As Double, ByRef pos As Integer) As Double
        Dim result As Double
        result = 0
        For index = 0 To grid.RowCount - 1
            If grid.Item(0, index).Value = codigo Then
                valor += grid.Item(6, index).Value
                result = 1
                pos = index
                Exit For
            End If
        Next
        Return result
    End Function

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress

        ' Key filtering for the quantity box is handled by ICLSLlenaControl.numeros.
        ICLSLlenaControl.numeros(e, txtCantidad, 3, True)
    End Sub

    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus

    End Sub

    Private Sub FrmCos01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmCos01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Simulador de Costos")
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes)

        ' The date is taken from the server, not the local clock.
        dtpFecha.Value = ICLSLlenaControl.FechaServer()

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Only top-level, non-cancelled orders with pending units are listed. The order number
            ' and folio are joined into one lot text.
            CmbOrdPro.DataSource = ICLSdevuelveDts.DevuelveDTS("allTRIM(STR(orden)) + allTRIM(folio) as lote,Ident", "Planea_Produccion INNER JOIN Mgw10008 ON Planea_Produccion.orden =Mgw10008.cfolio", "WHERE padre='0' AND Cancel_vir=.F. and mgw10008.ciddocum02 =2 AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0", 1).Tables(0)
        Else
            CmbOrdPro.DataSource = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) as lote,Ident", "Planea_Produccion INNER JOIN admDocumentos Mgw10008 ON Planea_Produccion.orden =Mgw10008.cfolio", "WHERE padre='0' AND Cancel_vir=0 and mgw10008.CIDDOCUMENTODE =2 AND mgw10008.ccancelado =0 AND mgw10008.CUNIDADESPENDIENTES > 0", 1).Tables(0)
        End If

        rdbCostoAdmin.Checked = False
        rdbComercial.Checked = False
        ' Structure-based costing is the default, and its state is passed to Costos in
        ' llenarGrids.
        rdbEstructura.Checked = True

    End Sub

#Region "Eventos Herramientas"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        Dispose()
    End Sub
#End Region

    Private Sub txtCodigoP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.GotFocus

    End Sub

    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
        ' Enter is turned into Tab, which moves focus on and so fires the lost-focus lookup below.
        If (e.KeyChar = ChrW(Keys.Return)) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigoP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyUp
        ' On release of Enter, codProd also runs, in addition to the Tab sent on key press.
        If e.KeyCode = Keys.Enter Then
            codProd()
        End If
    End Sub

    ''' <summary>
    ''' The code is checked first, and only then are the name and idProd read. Single quotes are
    ''' doubled so the code stays inside the SQL string literal. On an unknown code, idProd and the
    ''' name keep their previous values and focus moves to the message area.
    ''' </summary>
    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        Dim cod As String
        If txtCodigoP.Text <> "" Then
            Dim codigoSql As String = txtCodigoP.Text.Replace("'", "''")
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cod = ICLSdevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Ccodigop01='" & codigoSql & "'", "S").Trim
            Else
                cod = ICLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & codigoSql & "'", "S").Trim
            End If

            If cod <> "NULL" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    txtNombreP.Text = ICLSdevuelveDts.DevuelveValor("Cnombrep01", "Mgw10005", "WHERE Ccodigop01='" & codigoSql & "'", "S").Trim
                    idProd = ICLSdevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & codigoSql & "'", "S").Trim
                Else
                    txtNombreP.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & codigoSql & "'", "S").Trim
                    idProd = ICLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & codigoSql & "'", "S").Trim
                End If

            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Código de producto no existe", 2)
                picMensajes.Focus()

            End If
        End If
    End Sub

    Private Sub rdbCostoAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbCostoAdmin.Click

    End Sub

    Private Sub rdbCostotekno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbCostotekno.Click

    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorVariable.TextChanged
    End Sub
End Class
End Namespace
