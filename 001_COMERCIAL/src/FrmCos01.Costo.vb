' Works out production costs on the FrmCos01 form and manages its tabs, cost-type checkboxes and
' production-order selectors. costo looks up a product's unit cost as of dtpFecha. rdbCostotekno
' chooses the cost source and sTipoSistema chooses the table and SQL dialect. It then multiplies
' the cost by a quantity and formats both to the decimals in txtDecimal. Choosing a starting order
' in CmbOrdPro refills CmbOrd2 with later open orders, and ChkRango shows or hides the range
' controls.
Imports LORLEREL.Distribuidores
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results come back through ByRef sCosto and sImporte. sIdProd is only read through Val, so a
    ''' non-numeric id becomes 0. txtDecimal must hold an integer or CInt throws, and nothing here
    ''' catches that, so the caller must handle it.
    ''' </summary>
    Public Sub costo(ByRef sIdProd As String, ByRef sCosto As String, ByRef sImporte As String, ByRef dSalidas As Double)
        Dim bLorrelin As Boolean = rdbCostotekno.Checked
        Dim dfechaCos As DateTime = dtpFecha.Value
        Dim iDecimal As Integer = CInt(Me.txtDecimal.Text)
        ' When rdbCostotekno is checked, the cost comes from the dated tblsegcostoetks table.
        ' Otherwise it comes from the product's cost history.
        Select Case bLorrelin
            Case True
                Dim sClave As String
                ' The two branches fetch the same product code and differ only in table and column
                ' names for each system type.
                If sTipoSistema = "AdminPAQ" Then
                    sClave = ICLSdevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Cidprodu01=" & Val(sIdProd), "S").ToString
                Else
                    sClave = ICLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & Val(sIdProd), "S").ToString
                End If
                Dim sEstdr As String = Nothing
                Call fRegresaCostoEstandar(sClave, sEstdr)
                Dim sPromd As String = Nothing

                ' The query keeps costs dated on or before dfechaCos, newest first. The branches
                ' differ only in date literal syntax: {^yyyy/MM/dd} in one and quoted yyyyMMdd in
                ' the other.
                If sTipoSistema = "AdminPAQ" Then
                    sPromd = ICLSdevuelveDts.DevuelveValor("Costo", "tblsegcostoetks", "WHERE Fechacos <= {^" & dfechaCos.ToString("yyyy/MM/dd") & "} AND Cidprodu01=" & Val(sIdProd) & " ORDER BY Fechacos Desc", "S").Trim
                Else
                    sPromd = ICLSdevuelveDts.DevuelveValor("Costo", "tblsegcostoetks", "WHERE Fechacos <= '" & dfechaCos.ToString("yyyyMMdd") & "' AND Cidprodu01=" & Val(sIdProd) & " ORDER BY Fechacos Desc", "S").Trim
                End If

                ' AndAlso keeps the numeric comparison from running on the text "NULL". A missing
                ' cost, or one not above zero, gives 0 formatted to iDecimal places.
                If sPromd <> "NULL" AndAlso sPromd > 0 Then
                    sCosto = FormatNumber(sPromd, iDecimal, TriState.False, TriState.True, TriState.False)
                Else
                    sCosto = FormatNumber("0", iDecimal, TriState.True, TriState.False, TriState.False)
                End If
            Case False
                Dim sUltimo As String
                If sTipoSistema = "AdminPAQ" Then
                    ' Only rows with cidalmacen=0 and a cost date on or before dfechaCos are
                    ' considered, newest first.
                    sUltimo = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & Val(sIdProd) & " AND cidalmacen=0 AND Cfechaco01<=" & dfechaCos.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                Else
                    sUltimo = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & Val(sIdProd) & " AND cidalmacen=0 AND CFECHACOSTOH<='" & dfechaCos.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                End If
                If sUltimo <> "NULL" AndAlso sUltimo > 0 Then
                    sCosto = FormatNumber(sUltimo, iDecimal, TriState.False, TriState.False, TriState.True)
                Else
                    sCosto = FormatNumber("0", iDecimal, TriState.True, TriState.True, TriState.True)
                End If
        End Select
        ' The amount is the quantity times the formatted cost, read back with CDbl. For example,
        ' dSalidas 3 and sCosto "12.50" with iDecimal 2 give "37.50".
        sImporte = FormatNumber(dSalidas * CDbl(sCosto), iDecimal, TriState.True, TriState.False, TriState.True)


    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabCostos.SelectedIndexChanged
        Try
            ' Tab 0 also clears the product code, name and quantity boxes. Only tab 0 enables
            ' tsbExporta, while every tab enables the gastos, grafico and afecta buttons.
            Select Case TabCostos.SelectedIndex
                Case 0

                    txtCodigoP.Text = ""
                    txtNombreP.Text = ""
                    txtCantidad.Text = ""
                    Me.TsbGastos.Enabled = True
                    Me.tsbExporta.Enabled = True
                    Me.tsbGrafico.Enabled = True
                    Me.tsbAfecta.Enabled = True
                Case Else

                    Me.TsbGastos.Enabled = True
                    Me.tsbGrafico.Enabled = True
                    Me.tsbAfecta.Enabled = True
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim infcw As New ClsInfoCW
            infcw.ponerFechaReg("18/10/2012")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The four cost-type checkboxes act as one group: checking one unchecks the other three and
    ''' renames TabPage1. Those unchecks fire the other handlers, but each acts only when checked,
    ''' so nothing loops. Unchecking a box does nothing, so all four can end up unchecked.
    ''' </summary>
    Private Sub chkEstandar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEstandar.CheckedChanged
        If chkEstandar.Checked = True Then
            chkPromedio.Checked = False
            chkUltimo.Checked = False
            chkAsignado.Checked = False
            TabPage1.Text = "Costo Estandar"
        End If
    End Sub

    Private Sub chkPromedio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPromedio.CheckedChanged
        If chkPromedio.Checked = True Then
            chkEstandar.Checked = False
            chkUltimo.Checked = False
            chkAsignado.Checked = False
            TabPage1.Text = "Costo Promedio"
        End If
    End Sub

    Private Sub chkUltimo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUltimo.CheckedChanged
        If chkUltimo.Checked = True Then
            chkPromedio.Checked = False
            chkEstandar.Checked = False
            chkAsignado.Checked = False
            TabPage1.Text = "Ultimo Costo"
        End If
    End Sub

    Private Sub chkAsignado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAsignado.CheckedChanged
        If chkAsignado.Checked = True Then
            chkUltimo.Checked = False
            chkPromedio.Checked = False
            chkEstandar.Checked = False
            TabPage1.Text = chkAsignado.Text
        End If
    End Sub

    Private Sub tsbNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        Try
            txtCodigoP.Text = ""
            txtCantidad.Text = ""
            txtNombreP.Text = ""
            Call nuevo()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' LimpiaGrid runs on each grid and its current table before the field is replaced by a fresh
    ''' empty DataTable. The cost totals reset to "0.0".
    ''' </summary>
    Private Sub nuevo()
        Dim dt As New DataTable
        Me.ICLSLlenaControl.LimpiaGrid(Me.DgvComponentes, Me.dtcomponet)
        Me.ICLSLlenaControl.LimpiaGrid(Me.dgvMateriaPrima, Me.dtMatPrim)
        Me.ICLSLlenaControl.LimpiaGrid(Me.dgvEmpaque, Me.dtEmpaque)
        Me.dtcomponet = New DataTable
        Me.dtMatPrim = New DataTable
        Me.dtEmpaque = New DataTable
        dtvPlanea.Nodes.Clear()
        txtCostoDir.Text = "0.0"
        txtCostoProd.Text = "0.0"
        txtGastoOp.Text = "0.0"
        TxtUnid.Text = ""
    End Sub


    ''' <summary>
    ''' With a range, Label5 reads "De:" and CmbOrd2 holds the end order. Without one, only the
    ''' single order in CmbOrdPro is used and the range controls are hidden.
    ''' </summary>
    Private Sub ChkRango_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRango.CheckedChanged
        If ChkRango.Checked = True Then
            Label5.Text = "De:"
            Label11.Visible = True
            CmbOrd2.Visible = True
            txtTotalProd.Visible = True
            TxtUnid.Visible = True
            Label6.Visible = True
            dtvPlanea.Visible = True
            Panel8.Visible = True
        Else
            Label5.Text = "Orden de Producción"
            Label11.Visible = False
            CmbOrd2.Visible = False
            txtTotalProd.Visible = False
            TxtUnid.Visible = False
            Label6.Visible = False
            dtvPlanea.Visible = False
            Panel8.Visible = False
        End If

    End Sub

    Private Sub CmbOrdPro_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOrdPro.SelectedValueChanged
        Dim text As String = CmbOrdPro.Text.Trim
        ' Drops the folio letter after the order number, e.g. "125K" gives "125". Empty text
        ' gives an empty order number.
        If text <> "" Then text = Mid(text, 1, Len(text) - 1)

        ' CmbOrd2 lists orders numerically greater than the chosen one that are top-level
        ' (padre='0'), not cancelled, of document type 2 and with pending units. Each lote is the
        ' order number followed by its folio, the same form that the letter-stripping above
        ' undoes. An empty selection gives Val 0, so every such order is listed.
        If sTipoSistema = "AdminPAQ" Then
            CmbOrd2.DataSource = ICLSdevuelveDts.DevuelveDTS("allTRIM(STR(orden)) + allTRIM(folio) as lote,Ident", "Planea_Produccion INNER JOIN Mgw10008 ON Planea_Produccion.orden =Mgw10008.cfolio", "WHERE padre='0' AND Cancel_vir=.F. and mgw10008.ciddocum02 =2 AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and orden > " & Val(text), 1).Tables(0)
        Else
            CmbOrd2.DataSource = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio)) as lote,Ident", "Planea_Produccion INNER JOIN admDocumentos M8 ON Planea_Produccion.orden=M8.cfolio", "WHERE padre='0' AND Cancel_vir=0 and M8.CIDDOCUMENTODE=2 AND M8.ccancelado =0 AND M8.CUNIDADESPENDIENTES>0 and orden>" & Val(text), 6).Tables(0)
        End If

    End Sub

    Private Sub picMensajes_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus

        Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)

    End Sub
End Class
End Namespace
