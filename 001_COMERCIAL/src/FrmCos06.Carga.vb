' Builds the expense sheet that FrmCos01 opens. On load it puts the ten indirect and ten
' administrative group boxes, labels and grids into parallel lists. It then shows one group per
' active concept and fills that group's grid through llenarVariosGrid. Each grid row comes from
' FrmCos01's quantity, decimals and process list. The picture click handler collapses or expands a
' group, using the expanded and grSize lists that load fills at its end.
Namespace COMERCIAL
Partial Public Class FrmCos06
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Set on each expander click and read only inside that handler; no other shown code uses them.
    ''' </summary>
    Dim pic As PictureBox
    Dim expanderPanel As Panel, expanderGroup As GroupBox
    Private Sub FrmCos06_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Shows the expenses of the product that FrmCos01 simulates: one group for each active concept,
    ''' the indirect ones (tipogasto 0) under "Gastos Indirectos" and the administrative ones (1)
    ''' under "Gastos de Administración", each with its costs over the product's processes
    ''' (llenarVariosGrid). Every group starts expanded at its designed size.
    ''' </summary>
    Private Sub FrmCos06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Gastos Indirectos")
        lstGrpInd = crearLista(grbInd01, grbInd02, grbInd03, grbInd04, grbInd05, grbInd06, grbInd07, grbInd08, grbInd09, grbInd10)
        lstlblInd = crearLista(lblInd01, lblInd02, lblInd03, lblInd04, lblInd05, lblInd06, lblInd07, lblInd08, lblInd09, lblInd10)
        lstDgvInd = crearLista(DgvInd01, DgvInd02, DgvInd03, DgvInd04, DgvInd05, DgvInd06, DgvInd07, DgvInd08, DgvInd09, DgvInd10)
        lstGrpAdm = crearLista(grbadm01, grbadm02, grbadm03, grbadm04, grbadm05, grbadm06, grbadm07, grbadm08, grbadm09, grbadm10)
        lstLblAdm = crearLista(lblAdm01, lblAdm02, lblAdm03, lblAdm04, lblAdm05, lblAdm06, lblAdm07, lblAdm08, lblAdm09, lblAdm10)
        lstDgvAdm = crearLista(dgvAdm01, dgvAdm02, dgvAdm03, dgvAdm04, dgvAdm05, dgvAdm06, dgvAdm07, dgvAdm08, dgvAdm09, dgvAdm10)
        ' The filter is built from IClsFuncionesTK.listaProc and needs at least one process there.
        ' Otherwise trataCad fails on a Nothing string before any group is filled.
        Dim cadena As String = FrmCos01.trataCad()
        For tipo As Integer = 0 To 1
            Dim lstGrp As List(Of GroupBox) = If(tipo = 0, lstGrpInd, lstGrpAdm)
            Dim lstLbl As List(Of Label) = If(tipo = 0, lstlblInd, lstLblAdm)
            Dim lstDgv As List(Of DataGridView) = If(tipo = 0, lstDgvInd, lstDgvAdm)
            Dim dtConc As DataTable = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep", "tblConcepGastosPrinovio", "WHERE estado=0 AND tipogasto=" & tipo, 0).Tables(0)
            ' Math.Min keeps the index inside the ten controls. Concepts past the tenth are not
            ' shown, and groups past the concept count keep their designed visibility.
            For i As Integer = 0 To Math.Min(dtConc.Rows.Count, lstGrp.Count) - 1
                lstGrp(i).Visible = True
                lstLbl(i).Text = dtConc(i)(0).ToString.Trim & " --> " & dtConc(i)(1).ToString.Trim
                llenarVariosGrid(dtConc(i)(0).ToString.Trim, i, lstDgv, cadena)
            Next
        Next
        ' Indirect groups come first, so positions 0-9 are indirect and 10-19 administrative. The
        ' index pic1_Click derives from a picture's name must follow this order.
        For Each grupo As GroupBox In lstGrpInd.Concat(lstGrpAdm)
            expanded.Add(True)
            grSize.Add(grupo.Size)
        Next
    End Sub

    ''' <summary>
    ''' Runs one detail query per concept. Grid rows come out in _listaProc1 order, at most one per
    ''' process. A process with no matching detail row, or with zero or negative output per hour,
    ''' adds no row. posi counts only the rows actually added.
    ''' </summary>
    Private Sub llenarVariosGrid(ByRef concepto As String, ByRef pos As Integer, ByRef lstDgv As List(Of DataGridView), ByRef cadena As String)

        Dim dt As DataTable = ICLSdevuelveDts.DevuelveDTS(
    "tblcostosgraltk.Codcosto,tblcostosgraltk.nomcosto,procesos.clave,tbldetalleCostostk.porcentaje,tblcostosgraltk.Montocosto,cantidad,Factor,tblcostosgraltk.idcosto,nombre",
    "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto = tbldetalleCostostk.idcosto " +
    "INNER JOIN procesos ON procesos.id_pross =tbldetalleCostostk.idproceso INNER JOIN tblConcepGastosPrinovio " +
        "ON tbldetalleCostostk.idconcepto = tblConcepGastosPrinovio.idconcepto",
    "WHERE (" & cadena & ") AND tblcostosgraltk.estado=0 AND tblConcepGastosPrinovio.Codconcep ='" & concepto & "'", 0).Tables(0)
        Dim posi As Integer = 0
        Dim hr As Double, dif As Double
        For is1 = 0 To FrmCos01._listaProc1.Count - 1

            Dim cantidadHr As Double = 0
            For I = 0 To dt.Rows.Count - 1
                ' Only the first matching row with positive hours is used, because of the Exit For
                ' below. A matching row with non-positive hours lets the search go on, but every
                ' later row for that process fails the same test.
                If dt(I)(2).ToString.Trim = FrmCos01._listaProc1(is1).DcveProceso Then
                    cantidadHr = FrmCos01._listaProc1(is1).Dprod_hr()
                    ' This guard keeps the hours division in column 3 from dividing by zero.
                    If cantidadHr > 0 Then
                        lstDgv.Item(pos).Rows.Add()
                        lstDgv.Item(pos).Item(0, posi).Value = dt(I)(0).ToString.Trim
                        lstDgv.Item(pos).Item(1, posi).Value = dt(I)(2).ToString.Trim & " <<" & dt(I)(8).ToString.Trim & ">>"

                        ' A zero percentage has column 2 derived from the amount, quantity, factor
                        ' and unit hours. For example, an amount of 1000, a quantity of 5, a
                        ' factor of 2 and 5 hours give 10 × 5 / 2 / 5 = 5.
                        If dt(I)(3).ToString.Trim = 0 Then
                            hr = ICLSdevuelveDts.DevuelveValor("cantidadhr", "tblcostunidmtks INNER JOIN tblcostosgraltk ON tblcostunidmtks.idunidad = tblcostosgraltk.idunidad", "WHERE idcosto=" & dt(I)(7).ToString.Trim, "S").Trim
                            dif = dt(I)(5)
                            lstDgv.Item(pos).Item(2, posi).Value = FormatNumber(((dt(I)(4).ToString.Trim) / 100) * dif / dt(I)(6).ToString.Trim / hr, CInt(FrmCos01.txtDecimal.Text), TriState.True, TriState.False, TriState.True)
                        Else
                            lstDgv.Item(pos).Item(1, posi).Value = dt(I)(2).ToString.Trim
                        End If
                        ' Hours for this process are the order quantity over the output per hour,
                        ' so 100 at 25 gives 4. Multiplying by 1 turns the text into a number.
                        lstDgv.Item(pos).Item(3, posi).Value = FormatNumber((FrmCos01.txtCantidad.Text * 1) / cantidadHr, CInt(FrmCos01.txtDecimal.Text), TriState.False, TriState.UseDefault, TriState.UseDefault)
                        ' The total is read back from the formatted cells in columns 2 and 3. A
                        ' rate of 5 over 4 hours gives 20.
                        lstDgv.Item(pos).Item(4, posi).Value = FormatNumber(lstDgv.Item(pos).Item(2, posi).Value * lstDgv.Item(pos).Item(3, posi).Value, CInt(FrmCos01.txtDecimal.Text), TriState.False, , TriState.True)
                        posi += 1
                        Exit For
                    End If
                End If
            Next
        Next
    End Sub

    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As List(Of T)
        Dim tmp As New List(Of T)
        tmp.AddRange(valores)
        Return tmp
    End Function

    Private Sub pic1_Click(sender As Object, e As System.EventArgs) Handles pic1.Click, pic2.Click, pic3.Click, Pic4.Click, Pic5.Click, Pic6.Click, Pic7.Click, Pic8.Click, Pic9.Click, Pic10.Click, Pic11.Click, Pic12.Click, Pic13.Click, Pic14.Click, Pic15.Click, Pic16.Click, Pic17.Click, Pic18.Click, Pic19.Click, Pic20.Click
        pic = TryCast(sender, PictureBox)
        If pic Is Nothing Then
        Else

            expanderPanel = TryCast(pic.Parent, Panel)
            If expanderPanel Is Nothing Then Return
            expanderGroup = TryCast(expanderPanel.Parent, GroupBox)
            If expanderGroup Is Nothing Then Return
            ' The number after the first three characters of the name picks the slot, so Pic12
            ' reads 12 and uses index 11. This works for both pic1 and Pic1 spellings.
            Dim index As Integer = CInt(Mid(pic.Name, 4)) - 1
            Dim isExpanded As Boolean = expanded(index)
            Dim expandedSize As Size = grSize(index)
            ' This flips the stored state, so every click toggles the group between its two sizes.
            isExpanded = (isExpanded = False)
            If isExpanded Then
                pic.Image = My.Resources.ExpanderUp
                expanderGroup.Size = expandedSize
            Else
                pic.Image = My.Resources.ExpanderDown
                ' Collapsing shrinks the group to its expander panel, which hides the grid and
                ' leaves only the header strip.
                expanderGroup.Size = expanderPanel.Size
            End If
            expanded(index) = isExpanded
        End If
    End Sub

    ' The dialog result ends the sheet, as Close would; under Mono, Close is refused while the
    ' simulator (modal too) is the active window, which would leave the simulator disabled. FrmCos01
    ' disposes the sheet once its ShowDialog returns.
    Private Sub tstSalir_Click(sender As Object, e As EventArgs) Handles tstSalir.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
End Namespace
