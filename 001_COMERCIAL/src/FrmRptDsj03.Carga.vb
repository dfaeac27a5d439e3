' Sets up a report form titled "Reporte de Nómina Diaria". On load it enables each operator and
' process range control by permission and fills every range with the first and last rows of its
' table. It then limits the end date to a seven-day window that starts at the start date, and
' moves that window whenever the start date changes. The accept button starts thrReporte on a
' separate thread.
Imports Core.Utilidades
Imports Core.Utilidades.AccesoBD
Imports Core.Utilidades.Control
Imports Core.Utilidades.Conversiones.Fechas
Imports Core.Comercial

Namespace COMERCIAL
Partial Public Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    Private Sub FrmRptDsj03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each control is enabled only when IntegraPermiso returns 1 for its key; any other value
        ' disables it.
        txtCodOpe1.Enabled = Permisos.IntegraPermiso("C3") = 1
        txtCodOpe2.Enabled = Permisos.IntegraPermiso("C4") = 1
        txtDesOper1.Enabled = Permisos.IntegraPermiso("C5") = 1
        txtDesOper2.Enabled = Permisos.IntegraPermiso("C6") = 1
        btnOper1.Enabled = Permisos.IntegraPermiso("C7") = 1
        btnOper2.Enabled = Permisos.IntegraPermiso("C8") = 1
        txtCodProc1.Enabled = Permisos.IntegraPermiso("C9") = 1
        txtCodProc2.Enabled = Permisos.IntegraPermiso("C10") = 1
        txtDesProc1.Enabled = Permisos.IntegraPermiso("C11") = 1
        txtDesProc2.Enabled = Permisos.IntegraPermiso("C12") = 1
        btnProc1.Enabled = Permisos.IntegraPermiso("C13") = 1
        btnProc2.Enabled = Permisos.IntegraPermiso("C14") = 1

        ' Rows are ordered by idoperario, so the first row sets the lower bound and the last row
        ' the upper bound; with a single row both bounds are the same operator, and with no rows
        ' the fields keep their current values.
        Dim dtConsulta As DataTable = iCLSdevuelveDts.DevuelveDTS("codoper,nomoper,idoperario", "tbloperarios", "group by codoper,nomoper,idoperario order by idoperario", eTipoBase.Comercial).Tables("tabla")
        If dtConsulta.Rows.Count > 0 Then
            txtCodOpe1.Text = dtConsulta(0).Item(0).ToString.Trim
            txtDesOper1.Text = dtConsulta(0).Item(1).ToString.Trim
            iIdOper1 = dtConsulta(0).Item(2).ToString.Trim
            txtCodOpe2.Text = dtConsulta(dtConsulta.Rows.Count - 1).Item(0).ToString.Trim
            txtDesOper2.Text = dtConsulta(dtConsulta.Rows.Count - 1).Item(1).ToString.Trim
            iIdOper2 = dtConsulta(dtConsulta.Rows.Count - 1).Item(2).ToString

        End If
        ' Processes use the same first/last pattern, ordered by id_pross.
        dtConsulta = iCLSdevuelveDts.DevuelveDTS("clave,nombre,id_pross", "procesos", "order by id_pross", eTipoBase.Comercial).Tables("tabla")
        If dtConsulta.Rows.Count > 0 Then
            txtCodProc1.Text = dtConsulta(0).Item(0).ToString.Trim
            txtDesProc1.Text = dtConsulta(0).Item(1).ToString.Trim
            iIdProc1 = dtConsulta(0).Item(2).ToString.Trim
            txtCodProc2.Text = dtConsulta(dtConsulta.Rows.Count - 1).Item(0).ToString.Trim
            txtDesProc2.Text = dtConsulta(dtConsulta.Rows.Count - 1).Item(1).ToString.Trim
            iIdProc2 = dtConsulta(dtConsulta.Rows.Count - 1).Item(2).ToString
        End If

        iclsConfiguraControl.InicializaForm(Me, "Reporte de Nómina Diaria")
        Me.BackColor = SystemColors.Control

        iniciFechas()

    End Sub

    Private Sub dtpFechaI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaI.ValueChanged
        iniciFechas()
    End Sub

    ''' <summary>
    ''' This runs from the load handler and whenever the start date changes, so the range follows
    ''' the current start date.
    ''' </summary>
    Private Sub iniciFechas()
        ' MaxDate is widened first so raising MinDate cannot exceed an older MaxDate; for example,
        ' with the old window 1–7 and a new start of 10, setting MinDate to 10 would throw.
        dtpFechaF.MaxDate = System.Windows.Forms.DateTimePicker.MaximumDateTime
        dtpFechaF.MinDate = dtpFechaI.Value
        ' Start plus 6 days gives a seven-day inclusive window: a start of 10 allows end dates 10
        ' through 16.
        dtpFechaF.MaxDate = DateAdd(DateInterval.Day, 6, dtpFechaI.Value)
    End Sub

    Private Sub tsbAceptarMovEnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        ' The report runs off the UI thread, so the click returns at once.
        Dim thr As New Threading.Thread(AddressOf thrReporte)
        thr.Start()
    End Sub

End Class
End Namespace
