' Builds a shipment report from a chosen date range or folio range, optionally limited to one
' transport unit. On load, the form fills the folio and unit combos from the database. Choosing a
' start folio refills the end-folio combo with folios at or above it. The toolbar button builds
' SQL fragments that depend on sTipoSistema, loads the joined shipment rows, filters them by unit
' in memory and copies them into DtsReportes. It then opens an FrmReportes02 viewer on
' rptEmb1.rdlc.
Namespace COMERCIAL
Public Class FrmConfiguraRpt
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl

    Private Sub FrmConfiguraRpt_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmConfiguraRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtsFolio As DataTable = ICLSdevuelveDts.DevuelveDTS("folio", "doc_embarque", "", 1).Tables(0)

        Dim dtsUnidades As DataTable = ICLSdevuelveDts.DevuelveDTS("Nombre", "cat_unidades", "", 1).Tables(0)

        ICLSConfiguraControl.InicializaForm(Me, "Reportes")
        Me.BackColor = SystemColors.Control
        For i = 0 To dtsFolio.Rows.Count - 1 Step 1
            cmbFolio.Items.Add(dtsFolio(i).Item(0).ToString)
        Next
        cmbTransporte.Items.Add("TODOS")
        For i = 0 To dtsUnidades.Rows.Count - 1 Step 1
            cmbTransporte.Items.Add(dtsUnidades(i).Item(0).ToString)
        Next
        cmbTransporte.Text = "TODOS"

    End Sub

    Private Sub cmbFolio_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolio.SelectedValueChanged
        ' Lists only folios greater than or equal to the start folio, so the end-folio choice
        ' cannot fall below the start. The list is cleared first so that entries from an earlier
        ' selection do not remain.
        Dim dtsFolio As DataTable = ICLSdevuelveDts.DevuelveDTS("folio", "doc_embarque", "WHERE folio>=" + cmbFolio.Text, 1).Tables(0)
        cmbFolio2.Items.Clear()
        For i = 0 To dtsFolio.Rows.Count - 1 Step 1
            cmbFolio2.Items.Add(dtsFolio(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dtpFechaIni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaIni.ValueChanged
        ' Moving MinDate keeps the end date from being set before the start date.
        dtpFechaFin.MinDate = dtpFechaIni.Value
    End Sub

    Private Sub TstEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEmbarque.Click

        Try
            Dim Fecha1 As Date = dtpFechaIni.Value
            Dim Fecha2 As Date = dtpFechaFin.Value
            Dim Fecha01, Fecha02 As String
            ' The first branch formats dates as a brace-caret literal with slash-separated year,
            ' month and day. The other branch uses a quoted eight-digit yyyyMMdd string.
            If sTipoSistema = "AdminPAQ" Then
                Fecha01 = Fecha1.ToString("{^yyyy/MM/dd}")
                Fecha02 = Fecha2.ToString("{^yyyy/MM/dd}")
            Else
                Fecha01 = "'" + Fecha1.ToString("yyyyMMdd") + "'"
                Fecha02 = "'" + Fecha2.ToString("yyyyMMdd") + "'"
            End If
            Dim sWhere As String = ""
            Dim sUnidad As String = Nothing
            Dim dtsFolio As DataTable
            Dim sCampos As String
            Dim sFrom As String
            If sTipoSistema = "AdminPAQ" Then
                sCampos = "doc_embarque.folio,doc_embarque.fecha,doc_embarque.unidad,doc_embarque.elaboro,mov_embarque.idclien01,mov_embarque.pedidocli,mov_embarque.formaemp ,mov_embarque.crazonso01,Mgw10005.Ccodigop01,mov_embarque.cnombrep01,mov_embarque.cantidad,cat_unidades.nombre,mov_embarque.lote,mov_embarque.observacio,doc_embarque.instruccio,mgw10002.ccodigoc01,mov_embarque.Piezasemp"
                sFrom = "(doc_embarque INNER JOIN mov_embarque ON doc_embarque.folio=mov_embarque.folio) INNER JOIN cat_unidades ON doc_embarque.unidad=cat_unidades.unidad INNER JOIN mgw10005 ON mov_embarque.cidprodu01 = mgw10005.Cidprodu01 INNER JOIN Mgw10002 ON mov_embarque.idclien01=Mgw10002.cidclien01"
            Else
                ' This branch aliases admProductos as mgw10005 and admClientes as Mgw10002, and
                ' renames their code columns to Ccodigop01 and ccodigoc01. The row-copy loop can
                ' then read the same column names in both branches.
                sCampos = "doc_embarque.folio,doc_embarque.fecha,doc_embarque.unidad,doc_embarque.elaboro,mov_embarque.idclien01,mov_embarque.pedidocli,mov_embarque.formaemp ,mov_embarque.crazonso01,Mgw10005.CCODIGOPRODUCTO Ccodigop01,mov_embarque.cnombrep01,mov_embarque.cantidad,cat_unidades.nombre,mov_embarque.lote,mov_embarque.observacio,doc_embarque.instruccio,mgw10002.CCODIGOCLIENTE ccodigoc01,mov_embarque.Piezasemp"
                sFrom = "(doc_embarque INNER JOIN mov_embarque ON doc_embarque.folio=mov_embarque.folio) INNER JOIN cat_unidades ON doc_embarque.unidad=cat_unidades.unidad INNER JOIN admProductos mgw10005 ON mov_embarque.cidprodu01 = mgw10005.CIDPRODUCTO INNER JOIN admClientes Mgw10002 ON mov_embarque.idclien01=Mgw10002.CIDCLIENTEPROVEEDOR"
            End If
            ' Date or folio bounds are inclusive at both ends. If neither radio button is checked,
            ' sWhere stays empty and every joined row is returned with no ORDER BY.
            If rdbFecha.Checked = True And cmbTransporte.Text = "TODOS" Then
                sWhere = "where doc_embarque.fecha >=" + Fecha01 + " and doc_embarque.fecha<=" + Fecha02 + " ORDER BY doc_embarque.folio"
            ElseIf rdbFolio.Checked = True And cmbTransporte.Text = "TODOS" Then
                sWhere = "where doc_embarque.folio >=" + cmbFolio.Text + " and doc_embarque.folio<=" + cmbFolio2.Text + " ORDER BY doc_embarque.folio"
            ElseIf rdbFecha.Checked = True And cmbTransporte.Text <> "TODOS" Then
                sWhere = "where doc_embarque.fecha >=" + Fecha01 + " and doc_embarque.fecha<=" + Fecha02 + " ORDER BY doc_embarque.folio"
                ' The unit is not added to the SQL. It is kept in sUnidad and applied row by row
                ' in the loop below.
                sUnidad = cmbTransporte.Text
            ElseIf rdbFolio.Checked = True And cmbTransporte.Text <> "TODOS" Then
                sWhere = "where doc_embarque.folio >=" + cmbFolio.Text + " and doc_embarque.folio<=" + cmbFolio2.Text + " ORDER BY doc_embarque.folio"
                sUnidad = cmbTransporte.Text
            End If

            dtsFolio = ICLSdevuelveDts.DevuelveDTS(sCampos, sFrom, sWhere, 3).Tables(0)
            Dim dtsReportes As New DtsReportes
            For i = 0 To dtsFolio.Rows.Count - 1
                ' When a unit is chosen, this skips rows whose cat_unidades name differs, ignoring
                ' trailing spaces and letter case. For example, "Camion 1  " matches "CAMION 1".
                ' When sUnidad is Nothing, every row is kept.
                If sUnidad IsNot Nothing AndAlso Not String.Equals(dtsFolio.Rows(i).Item("nombre").ToString.TrimEnd(), sUnidad.TrimEnd(), StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim objRow As DtsReportes.dttReportesRow = dtsReportes.dttReportes.NewdttReportesRow()
                objRow.Col1 = Convert.ToString(dtsFolio.Rows(i).Item("Folio").ToString)
                objRow.Col2 = Convert.ToString(dtsFolio.Rows(i).Item("Fecha").ToString)
                objRow.Col3 = Convert.ToString(dtsFolio.Rows(i).Item("Elaboro").ToString)
                objRow.Col4 = Convert.ToString(dtsFolio.Rows(i).Item("nombre").ToString)
                objRow.Col5 = Convert.ToString(dtsFolio.Rows(i).Item("crazonso01").ToString)
                objRow.Col7 = Convert.ToString(dtsFolio.Rows(i).Item("cnombrep01").ToString)
                ' Col6 gets the product code and Col7 the product name, which reverses the order
                ' in which these fields are selected.
                objRow.Col6 = Convert.ToString(dtsFolio.Rows(i).Item("Ccodigop01").ToString)
                ' The quantity is formatted to iDecimalesUnidades decimal places, so with 2 a
                ' value of 12.5 becomes 12.50. Piezasemp below is formatted the same way.
                objRow.Col8 = Convert.ToString(FormatNumber(dtsFolio.Rows(i).Item("Cantidad").ToString, iDecimalesUnidades))
                objRow.Col9 = Convert.ToString(dtsFolio.Rows(i).Item("pedidocli").ToString)
                objRow.Col10 = Convert.ToString(dtsFolio.Rows(i).Item("Formaemp").ToString)
                objRow.Col11 = Convert.ToString(dtsFolio.Rows(i).Item("Lote").ToString)
                objRow.Col12 = Convert.ToString(dtsFolio.Rows(i).Item("Observacio").ToString)
                objRow.Col13 = Convert.ToString(dtsFolio.Rows(i).Item("instruccio").ToString)
                objRow.Col14 = Convert.ToString(dtsFolio.Rows(i).Item("ccodigoc01").ToString)
                objRow.Col15 = Convert.ToString(FormatNumber(dtsFolio.Rows(i).Item("Piezasemp").ToString, iDecimalesUnidades))
                dtsReportes.dttReportes.AdddttReportesRow(objRow)
            Next
            Dim Reporte As New FrmReportes02("rptEmb1.rdlc", "dtsReportes_dttReportes", dtsReportes.Tables(1), "DtsReportes_dttImagen", Nothing)
            Reporte.addParametros("NombreEmp", FrmPrincipal.PNomEmpresa)
            ' Calls activaReporte again each time it leaves bErrorRep at 1, resetting the flag
            ' before each retry. The loop ends on any other value.
            Do
                ICLSdevuelveDts.activaReporte(Reporte)
                If bErrorRep <> 1 Then Exit Do
                bErrorRep = 0
            Loop

        Catch ex As Exception
            ' Any failure while building or showing the report appears only as a message box, and
            ' the form stays open.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.CheckedChanged

    End Sub

    ''' <summary>
    ''' The two radio buttons are kept mutually exclusive here by hand. Choosing folio mode enables
    ''' the folio combos and disables the date pickers.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.Click
        rdbFecha.Checked = False
        dtpFechaIni.Enabled = False
        dtpFechaFin.Enabled = False
        cmbFolio.Enabled = True
        cmbFolio2.Enabled = True
    End Sub


    ''' <summary>
    ''' This mirrors the folio handler: date mode enables the date pickers and disables the folio
    ''' combos.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.Click

        rdbFolio.Checked = False
        cmbFolio.Enabled = False
        cmbFolio2.Enabled = False
        dtpFechaIni.Enabled = True
        dtpFechaFin.Enabled = True
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Dispose runs right after Close to release the form and its controls.
        Close()
        Dispose()
    End Sub
End Class
End Namespace
