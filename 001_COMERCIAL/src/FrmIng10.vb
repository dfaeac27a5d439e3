' Maintains the tblturnos catalog through one grid and a set of edit fields. llenar loads the grid
' with aliased columns and hides the 24 hour columns, and limpiar resets the fields and sets
' idTurno to 0. A grid click copies a row into the fields and sets idTurno, and tstGuardar uses
' idTurno to choose between INSERT and UPDATE. Queries go through Consulta and Ejecuta, with
' values passed in the same order as the ? marks.
Namespace COMERCIAL
''' <summary>
''' Catalog of productive work shifts (menu Ingeniería › Jornadas productivas): the tblturnos rows
''' that groups (FrmIng04), planning (FrmPln02, FrmPln03, FrmPln06) and costs (FrmCos01) read:
''' days per week, shifts per day, the additional day and its shifts, the start hour and the 24
''' hourly columns Horat1 to Horat24 (1 for an hour worked).
''' </summary>
Public Class FrmIng10
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' idturno of the shift being edited; 0 while a new one is entered.
    ''' </summary>
    Dim idTurno As Integer

    Private Sub FrmIng10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSConfiguraControl.InicializaForm(Me, "Catálogo de Jornadas productivas")
            llenar()
            limpiar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenar()
        Dim horas As String = ""
        ' Builds ",horat1,...,horat24", which is appended after the aliased columns. The hour
        ' columns keep their own names, which DgvJornada_CellClick relies on.
        For h As Integer = 1 To 24
            horas &= ",horat" & h
        Next
        DgvJornada.DataSource = ICLSdevuelveDts.DevuelveDTS("idturno,nombregrup AS Nombre,diacomplet AS Dias,turnodiari AS Turnos,diaadi AS DiaAdicional,turnoadi AS TurnosAdicional,horaini AS HoraInicio" & horas, "tblturnos", "ORDER BY nombregrup").Tables(0)
        DgvJornada.Columns("idturno").Visible = False
        For h As Integer = 1 To 24
            DgvJornada.Columns("horat" & h).Visible = False
        Next
    End Sub

    Private Sub limpiar()
        idTurno = 0
        txtNombreGrupo.Text = ""
        ' The defaults of 5 days and 1 shift already satisfy the range check in tstGuardar_Click.
        txtDiasSemana.Text = "5"
        txtTurnosDia.Text = "1"
        txtDiaAdicional.Text = "0"
        txtTurnosAdic.Text = "0"
        txtHoraIni.Text = "0"
        ' lstHoras item h stands for column horat(h + 1), so the list must hold at least 24 items.
        For h As Integer = 0 To 23
            lstHoras.SetItemChecked(h, False)
        Next
        txtNombreGrupo.Focus()
    End Sub

    Private Sub DgvJornada_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvJornada.CellClick
        If e.RowIndex < 0 Then Exit Sub
        With DgvJornada.Rows(e.RowIndex)
            idTurno = CInt(.Cells("idturno").Value)
            txtNombreGrupo.Text = .Cells("Nombre").Value.ToString.Trim
            txtDiasSemana.Text = .Cells("Dias").Value.ToString
            txtTurnosDia.Text = .Cells("Turnos").Value.ToString
            txtDiaAdicional.Text = .Cells("DiaAdicional").Value.ToString
            txtTurnosAdic.Text = .Cells("TurnosAdicional").Value.ToString
            txtHoraIni.Text = .Cells("HoraInicio").Value.ToString.Trim
            For h As Integer = 0 To 23
                ' Val of the cell text checks an hour when the value is non-zero. An empty or null
                ' cell gives "" and Val gives 0, so the hour stays unchecked.
                lstHoras.SetItemChecked(h, Val(.Cells("horat" & (h + 1)).Value.ToString) <> 0)
            Next
        End With
    End Sub

    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        limpiar()
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            If txtNombreGrupo.Text.Trim = "" Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Capture el nombre de la jornada", 1)
                Exit Sub
            End If
            ' All fields are checked with IsNumeric first, so the CDbl and CInt conversions below
            ' do not fail on text.
            If Not IsNumeric(txtDiasSemana.Text) Or Not IsNumeric(txtTurnosDia.Text) Or Not IsNumeric(txtDiaAdicional.Text) Or Not IsNumeric(txtTurnosAdic.Text) Or Not IsNumeric(txtHoraIni.Text) Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Los días, turnos y la hora de inicio deben ser números", 1)
                Exit Sub
            End If
            ' Only the days and shifts per day are range-checked. Because CDbl is used, 5.5 passes
            ' and is stored as 6 by CInt, which rounds to even.
            If CDbl(txtDiasSemana.Text) < 1 Or CDbl(txtDiasSemana.Text) > 7 Or CDbl(txtTurnosDia.Text) < 1 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Los días por semana van de 1 a 7 y los turnos por día son al menos 1", 1)
                Exit Sub
            End If
            ' Excluding the current idTurno lets a record keep its own name. For a new record
            ' idTurno is 0, so every row is counted.
            If CInt(Consulta("SELECT COUNT(*) FROM tblturnos WHERE nombregrup=? AND idturno<>?", txtNombreGrupo.Text.Trim, idTurno).Rows(0)(0)) > 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Ya existe una jornada con ese nombre", 1)
                Exit Sub
            End If
            ' The value order must match the column lists below, where Horaini comes fourth,
            ' before Diaadi and TurnoAdi, unlike the field order on screen.
            Dim valores As New List(Of Object) From {txtNombreGrupo.Text.Trim, CInt(txtDiasSemana.Text), CInt(txtTurnosDia.Text), CDbl(txtHoraIni.Text), CInt(txtDiaAdicional.Text), CInt(txtTurnosAdic.Text)}
            Dim campos As String = ""
            Dim marcas As String = ""
            Dim asignaciones As String = ""
            ' Adds the 24 hour flags as 1 or 0 and builds the matching column, ? and assignment
            ' fragments in the same order.
            For h As Integer = 1 To 24
                valores.Add(If(lstHoras.GetItemChecked(h - 1), 1, 0))
                campos &= ",Horat" & h
                marcas &= ",?"
                asignaciones &= ",Horat" & h & "=?"
            Next
            If idTurno = 0 Then
                Ejecuta("INSERT INTO tblturnos (Nombregrup,Diacomplet,TurnoDiari,Horaini,Diaadi,TurnoAdi" & campos & ") VALUES (?,?,?,?,?,?" & marcas & ")", valores.ToArray)
            Else
                ' idTurno is added last because it binds the final ? in WHERE idturno=?.
                valores.Add(idTurno)
                Ejecuta("UPDATE tblturnos SET Nombregrup=?,Diacomplet=?,TurnoDiari=?,Horaini=?,Diaadi=?,TurnoAdi=?" & asignaciones & " WHERE idturno=?", valores.ToArray)
            End If
            ' limpiar sets idTurno back to 0, so the next save inserts unless a row is clicked
            ' again.
            llenar()
            limpiar()
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Jornada guardada", 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A shift still used by a group of work centres or by a planned order stays.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Try
            If idTurno = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Seleccione la jornada a eliminar", 1)
                Exit Sub
            End If
            ' Both reference counts are queried, and either count being above zero blocks the
            ' delete.
            If CInt(Consulta("SELECT COUNT(*) FROM grupos WHERE idturno=?", idTurno).Rows(0)(0)) > 0 Or
               CInt(Consulta("SELECT COUNT(*) FROM planea_produccion WHERE idturno=?", idTurno).Rows(0)(0)) > 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "La jornada no se puede eliminar, ya que esta asignada a un grupo o a una orden planeada", 2)
                Exit Sub
            End If
            ' If the user answers No, nothing is deleted and the selected record stays loaded.
            If MsgBox("Deseas eliminar el registro seleccionado", vbYesNo) = vbYes Then
                Ejecuta("DELETE FROM tblturnos WHERE idturno=?", idTurno)
                llenar()
                limpiar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
