' Builds a year's calendar of work weeks for piecework pay and stores it once per year. On load,
' if week 1 already exists in tblcalendario for the current year, the form shows that year's weeks
' read-only. Otherwise the user picks a start weekday and a date range, Generate fills the grid
' with numbered weeks, and Save inserts each grid row into tblcalendario. The weekday index in
' iDiaSemana sets where each week ends, so it should be chosen before Generate.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Public Class FrmGen24

    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsFuncionesTK As New ClsFuncionesTK
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim iRegistroAdminPaq As New RegistroAdminPaq
    ''' <summary>
    ''' dfecha, fechaIni and fechaFin are working dates that each Generate run resets and moves
    ''' forward.
    ''' </summary>
    Dim dfecha As Date
    Dim iDiaSemana As Integer
    Dim semanas As Integer
    Dim fechaIni As Date
    Dim fechaFin As Date
    Dim fechaFinTotal As Date

    Private Sub FrmGen24_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            dgvSemanas.Rows.Clear()

            Call ICLSConfiguraControl.InicializaForm(Me, "Calendario de semanas - Destajo")

            Me.BackColor = Color.FromKnownColor(KnownColor.Control)

            Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes)

            txtYear.Text = DateTime.Today.Year.ToString()

            cmbDiaSem.Text = cmbDiaSem.GetItemText(2)

            ' A result of "1" means week 1 is already saved for this year, which locks the form.
            Dim valor = Me.ICLSDevuelveDts.DevuelveValor("numsemana", "tblcalendario", "where anio = " + txtYear.Text, "S")

            If valor = "1" Then

                btnGuardarSemanas.Enabled = False
                btnGenerar.Enabled = False
                cmbDiaSem.Enabled = False
                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El calendario de semanas no se puede modificar hasta el proximo año", ID_MsjAdvertencia)

                Dim dtSemanas = Me.ICLSDevuelveDts.DevuelveDTS("numsemana,diaini,diafin,anio", "tblcalendario").Tables(0)
                ' The whole table is loaded and the year is applied as a view filter, so only this
                ' year's weeks appear.
                dtSemanas.DefaultView.RowFilter = "anio = " & txtYear.Text

                Me.dgvSemanas.DataSource = dtSemanas

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnGuardarSemanas.Click

        ' The user must confirm first because saved weeks lock the year on later loads.
        Dim result As Integer = MessageBox.Show("Esta información ya no podrá ser modificada", "¡Importante!", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
        If result = DialogResult.OK Then

            btnGenerar.Enabled = True
            btnGuardarSemanas.Enabled = False
            cmbDiaSem.Enabled = False
            Call Me.ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "Guardado con exito", 1)
            escribeSql()

        End If
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click

        dfecha = dtInicio.Value
        fechaFin = dfecha
        Console.WriteLine(dfecha.ToString())
        semanas = 1
        dgvSemanas.Rows.Clear()

        ' Each week ends the day before the chosen start weekday, with DayOfWeek counting Sunday
        ' as 0. For example, index 1 gives (1+6) Mod 7 = 0, so week 1 runs from the start date to
        ' the first Sunday. If the start date already falls on that day, week 1 is one day long.
        While CInt(fechaFin.DayOfWeek) <> ((iDiaSemana + 6) Mod 7)

            fechaFin = fechaFin.AddDays(1)
            Console.WriteLine(fechaFin.ToString())

        End While

        ' The fourth column holds the year of the week's last day.
        dgvSemanas.Rows.Add(semanas, dfecha.Date, fechaFin.Date, fechaFin.Year)
        semanas = 2
        fechaIni = fechaFin.AddDays(1)
        fechaFin = fechaIni
        fechaFin = fechaFin.AddDays(6)

        ' Later weeks span seven full days. A week that crosses the end date is cut short to end
        ' on it, and the loop stops once a week's start passes the end date.
        While (fechaIni.Year <= dtfinal.Value.Year)

            If (fechaFin <= dtfinal.Value) Then

                dgvSemanas.Rows.Add(semanas, fechaIni.Date, fechaFin.Date, fechaFin.Year)

                fechaFin = fechaFin.AddDays(7)
                fechaIni = fechaIni.AddDays(7)
                semanas = semanas + 1

            Else

                If (fechaIni > dtfinal.Value) Then


                    Exit While

                Else
                    dgvSemanas.Rows.Add(semanas, fechaIni.Date, dtfinal.Value.Date, dtfinal.Value.Year)

                    Exit While

                End If
            End If

        End While

        btnGuardarSemanas.Enabled = True

    End Sub

    Private Sub cmbDiaSem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiaSem.SelectedIndexChanged

        ' This index drives the weekday arithmetic in Generate.
        iDiaSemana = cmbDiaSem.SelectedIndex
        btnGenerar.Enabled = True
    End Sub

    Private Sub escribeSql()

        For Each row As DataGridViewRow In dgvSemanas.Rows

            ' Rows with no year value are skipped, so only filled week rows are inserted.
            If row.Cells(3).Value IsNot Nothing Then

                ' Each week is inserted with estado 'T'.
                IClsManttoTablas.operacion("INSERT INTO tblcalendario (numsemana,diaini,diafin,anio,estado) values(" & row.Cells(0).Value & ",'" & row.Cells(1).Value & "','" & row.Cells(2).Value & "','" & row.Cells(3).Value & "','T')")

            End If
        Next

    End Sub

End Class
End Namespace
