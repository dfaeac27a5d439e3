' Builds a plant-capacity report in one of two modes. The occupied mode lists planned production
' jobs whose start or end date falls in a chosen range. The free mode lists active machines with
' no planned job ending after a chosen date. The accept handler queries through the shared data
' helper, copies the rows into a typed report dataset, then picks one of two report definitions
' and shows it in a modal viewer. The database type selects both the date literal syntax in
' FechaSQL and the trim function in the occupied query.
Imports Core.ReportService.DTS
Imports Core.ReportService.Reportes


Namespace COMERCIAL
Public Class FrmRpIng01

    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenacontrol As New CLSLlenaControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts


    Private Sub tsbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click

        Try
            Dim DtsReportes As New DtsReportes
            Dim DtsReportes0 As DtsReportes
            Dim RptReportes As String = Nothing
            Dim Forma As FrmReportes02

            If rdbOcupado.Checked = True Then
                Dim FechaI, FechaF As Date
                ' FormatDateTime gives text that is parsed back into a Date, so the time of day is
                ' dropped and the range compares whole days.
                FechaI = FormatDateTime(dtpInicial.Value, DateFormat.ShortDate)
                FechaF = FormatDateTime(dtpFinal.Value, DateFormat.ShortDate)

                Dim cadena, union, where As String
                Dim dtsPd As DataTable

                cadena = "MA.nombre,MO.nombre,PP.PROCESO,ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO),PP.FINICIAL,PP.FFINAL,PP.TINICIAL,PP.TFINAL,PP.BMANTO,PP.Producir"
                ' For system types other than AdminPAQ, ALLTRIM is swapped for LTRIM(RTRIM(...))
                ' in the order-plus-folio expression.
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then cadena = cadena.Replace("ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO)", "LTRIM(RTRIM(STR(PP.ORDEN)))+LTRIM(RTRIM(PP.FOLIO))")
                union = "planea_produccion as PP INNER JOIN maquinas as MA ON PP.maquina = MA.clave INNER JOIN moldes as MO ON PP.molde = MO.codigo_m"

                ' A job is kept when its start or its end lies inside the range, bounds included.
                ' With a range of day 10 to day 20, a job running from day 5 to day 25 matches
                ' neither test and is left out.
                where = "WHERE (seccion=1 OR seccion=2)" & "and ((Finicial >= " & FechaSQL(FechaI) & " AND finicial <= " & FechaSQL(FechaF) & ") OR (ffinal >= " & FechaSQL(FechaI) & " AND ffinal <= " & FechaSQL(FechaF) & "))"


                ' The column order in cadena fixes the indexes read below. Only indexes 0 to 5 are
                ' copied into the report rows.
                dtsPd = ICLSdevuelveDts.DevuelveDTS(cadena, union, where, 26).Tables(0)

                Dim i As Integer
                For i = 0 To dtsPd.Rows.Count - 1
                    Dim dttReportes As DtsReportes.dttReportesRow = DtsReportes.dttReportes.NewdttReportesRow
                    dttReportes.Col1 = Convert.ToString(dtsPd(i)(0).ToString.Trim)   'Maquina
                    dttReportes.Col2 = Convert.ToString(dtsPd(i)(1).ToString.Trim)
                    dttReportes.Col3 = Convert.ToString(dtsPd(i)(2).ToString.Trim)
                    dttReportes.Col4 = Convert.ToString(dtsPd(i)(3).ToString.Trim)
                    ' CDate parses the text under the current culture. An empty or unparsable date
                    ' throws, which lands in the Catch.
                    dttReportes.Col5 = FormatDateTime(CDate(dtsPd(i)(4).ToString.Trim), DateFormat.ShortDate) 'Fecha Inicial
                    dttReportes.Col6 = FormatDateTime(CDate(dtsPd(i)(5).ToString.Trim), DateFormat.ShortDate) 'Fecha Final
                    DtsReportes.dttReportes.AdddttReportesRow(dttReportes)
                Next

            Else
                Dim Fecha As Date


                Fecha = FormatDateTime(dtpFecha.Value, DateFormat.LongDate)
                Dim dtsMq As DataTable

                dtsMq = ICLSdevuelveDts.DevuelveDTS("clave,nombre", "maquinas", "WHERE estado=0", 1).Tables(0)

                Dim j As Integer
                For j = 0 To dtsMq.Rows.Count - 1
                    ' A machine is listed only when the lookup answers the text "NULL", which the
                    ' code treats as no planned job for it ending after the chosen date.
                    If ICLSdevuelveDts.DevuelveValor("ident", "planea_produccion", "WHERE maquina= '" & dtsMq(j)(0).ToString.Trim & "' AND ffinal >" & FechaSQL(Fecha), "S").Trim = "NULL" Then
                        Dim dttReportes As DtsReportes.dttReportesRow = DtsReportes.dttReportes.NewdttReportesRow
                        dttReportes.Col1 = Convert.ToString(dtsMq(j)(0).ToString.Trim)   'Maquina
                        dttReportes.Col2 = Convert.ToString(dtsMq(j)(1).ToString.Trim)
                        DtsReportes.dttReportes.AdddttReportesRow(dttReportes)
                    End If

                Next
            End If

            DtsReportes0 = New DtsReportes()

            If rdbOcupado.Checked = True Then
                RptReportes = "RptIng01.rdlc"
            Else
                RptReportes = "RptIng02.rdlc"
            End If

            ' The data source names must match those declared in the chosen rdlc. No image table
            ' is supplied.
            Forma = New FrmReportes02(RptReportes, "DtsReportes_dttReportes", DtsReportes.Tables("dttReportes"), "DtsReportes_dttImagen", Nothing)

            Forma.addParametros("NombreEmp", FrmPrincipal.PNomEmpresa)
            Forma.ShowDialog()


        Catch ex As Exception
            ' Any failure in querying, parsing or showing the report is reported as a message, and
            ' no report appears.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The date as a literal of the company's database: FoxPro's strict date {^yyyy/MM/dd} for AdminPAQ,
    ''' 'yyyyMMdd' text, read alike under any language, for the other system.
    ''' </summary>
    Private Function FechaSQL(ByVal fecha As Date) As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then Return fecha.ToString("{^yyyy/MM/dd}")
        Return "'" & fecha.ToString("yyyyMMdd") & "'"
    End Function

    Private Sub FrmRpIng01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Reporte de capacidad de planta")
        ICLSLlenacontrol.Mensaje(LblInfo, PictureBox2, "", 1)
        Me.BackColor = SystemColors.Control
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        ' Dispose follows Close so the form's resources are released when leaving.
        Me.Close()
        Me.Dispose()
    End Sub


End Class
End Namespace
