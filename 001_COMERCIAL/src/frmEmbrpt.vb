Namespace COMERCIAL
Public Class frmEmbrpt
    ''' <summary>
    ''' One query helper shared by the load, folio-change and report handlers.
    ''' </summary>
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Private Sub frmEmbrpt_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim tablaFOLIO As DataTable = ICLSdevuelveDts.DevuelveDTS("folio", "doc_embarque", "", True).Tables(0)
        Dim tablacmb As DataTable = ICLSdevuelveDts.DevuelveDTS("Nombre", "cat_unidades", "", True).Tables(0)
        ' The upper bound is Count - 1, so an empty table gives -1 and the loop body never runs.
        Dim numfolio As Integer = tablaFOLIO.Rows.Count - 1
        For index = 0 To numfolio
            cmbFolio.Items.Add(tablaFOLIO(index).Item(0).ToString)
        Next
        cmbTransporte.Items.Add("TODOS")
        Dim num = tablacmb.Rows.Count - 1
        For f = 0 To num
            cmbTransporte.Items.Add(tablacmb(f).Item(0).ToString)
        Next
        cmbTransporte.Text = "TODOS"
    End Sub

    Private Sub cmbFolio_Click(sender As Object, e As EventArgs) Handles cmbFolio.Click

    End Sub

    Private Sub cmbFolio_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFolio.SelectedValueChanged
        ' The selected start folio is appended unquoted, so the end list holds only folios from
        ' the start upward. Clearing the list first stops earlier results from piling up.
        Dim tablaFOLIO As DataTable = ICLSdevuelveDts.DevuelveDTS("folio", "doc_embarque", "WHERE folio>=" & cmbFolio.Text, True).Tables(0)
        cmbFolio2.Items.Clear()
        Dim numfolio As Integer = tablaFOLIO.Rows.Count - 1
        For index = 0 To numfolio
            cmbFolio2.Items.Add(tablaFOLIO(index).Item(0).ToString)
        Next
    End Sub

    Private Sub dtpFechaIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaIni.ValueChanged
        ' The end date can no longer be set earlier than the start date.
        dtpFechaFin.MinDate = dtpFechaIni.Value
    End Sub

    Private Sub TstEmbarque_Click(sender As Object, e As EventArgs) Handles TstEmbarque.Click
        ' Folio mode needs both ends, or the filter would contain an empty comparison.
        If RadioButton2.Checked AndAlso (cmbFolio.Text = "" OrElse cmbFolio2.Text = "") Then Exit Sub
        Panel1.Visible = False
        Dim tablaGen As DataTable

        Dim Fechai As Date = dtpFechaIni.Value
        Dim Fechaf As Date = dtpFechaFin.Value
        ' The format wraps the date in braces with a caret prefix, and it is concatenated into the
        ' filter without quotes.
        Dim Auxfechai = Fechai.ToString("{^yyyy/MM/dd}")
        Dim Auxfechaf = Fechaf.ToString("{^yyyy/MM/dd}")

        Dim campos = "doc_embarque.folio,doc_embarque.fecha,doc_embarque.unidad,doc_embarque.elaboro,mov_embarque.folio,mov_embarque.idclien01,mov_embarque.crazonso01,mov_embarque.cidprodu01,mov_embarque.cnombrep01,mov_embarque.cantidad,cat_unidades.nombre"
        ' Both joins are inner, so shipments with no movement rows, or whose unit has no
        ' cat_unidades row, drop out.
        Dim tbl = "(doc_embarque INNER JOIN mov_embarque ON doc_embarque.folio=mov_embarque.folio) INNER JOIN cat_unidades ON doc_embarque.unidad=cat_unidades.unidad"
        Dim vfiltro = ""

        If RadioButton1.Checked = True And cmbTransporte.Text = "TODOS" Then
            vfiltro = "where doc_embarque.fecha >=" & Auxfechai & " and doc_embarque.fecha<=" & Auxfechaf & " ORDER BY doc_embarque.folio"
        ElseIf RadioButton2.Checked = True And cmbTransporte.Text = "TODOS" Then
            vfiltro = "where doc_embarque.folio >=" & cmbFolio.Text & " and doc_embarque.folio<=" & cmbFolio2.Text & " ORDER BY doc_embarque.folio"
        ElseIf RadioButton1.Checked = True And cmbTransporte.Text <> "TODOS" Then
            ' Apostrophes are doubled so a unit name containing a quote stays inside the SQL
            ' string literal.
            vfiltro = "where doc_embarque.fecha >=" & Auxfechai & " and doc_embarque.fecha<=" & Auxfechaf & " AND cat_unidades.nombre='" & cmbTransporte.Text.Replace("'", "''") & "' ORDER BY doc_embarque.folio"
        ElseIf RadioButton2.Checked = True And cmbTransporte.Text <> "TODOS" Then
            vfiltro = "where doc_embarque.folio >=" & cmbFolio.Text & " and doc_embarque.folio<=" & cmbFolio2.Text & " AND cat_unidades.nombre='" & cmbTransporte.Text.Replace("'", "''") & "' ORDER BY doc_embarque.folio"
        End If

        tablaGen = ICLSdevuelveDts.DevuelveDTS(campos, tbl, vfiltro, True).Tables(0)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        ' These Click handlers keep the two modes exclusive by hand, and each one enables only its
        ' own inputs.
        RadioButton1.Checked = False
        dtpFechaIni.Enabled = False
        dtpFechaFin.Enabled = False
        cmbFolio.Enabled = True
        cmbFolio2.Enabled = True
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        RadioButton2.Checked = False
        cmbFolio.Enabled = False
        cmbFolio2.Enabled = False
        dtpFechaIni.Enabled = True
        dtpFechaFin.Enabled = True
    End Sub
End Class
End Namespace
