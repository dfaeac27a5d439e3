' Builds the column layout of the planning map grid and of a 31-day date header grid from a
' per-day shift count. columns() reads that count from the selected shift when detail is checked,
' otherwise uses 1, and then sizes both grids and the scroll bar from it. Changing the shift
' clears the map rows and rebuilds the columns. bucarGrid finds the row of a machine and mold
' pair.
Imports System.Data.SqlClient
Imports Core.COSTBASE

Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtpMapa As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvFechas As System.Windows.Forms.DataGridView
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents rdbDetalle As System.Windows.Forms.RadioButton

#Region "Declaraciones"

    Dim turno As Integer
    Dim columna1 As Integer
    Dim ren1 As Integer
    Dim pos As Integer
    Dim contador As Integer
    Dim multiplo As Integer
#End Region

#Region "Funciones"
    ''' <summary>
    ''' Returns the 1-based position of the first row whose trimmed columns 1 and 2 equal the
    ''' machine and mold, or 0 if none match. A match at row index 2 returns 3. The last row is not
    ''' checked.
    ''' </summary>
    Function bucarGrid(ByVal maquina As String, ByVal molde As String) As Integer
        Dim columna As Integer = 1
        bucarGrid = 0
        For i As Integer = 0 To Me.DgvMapa.RowCount - 2
            If Trim(DgvMapa.Item(1, i).Value) = Trim(maquina) And
                Trim(DgvMapa.Item(2, i).Value) = Trim(molde) Then
                bucarGrid = columna
                Exit For
            Else
                bucarGrid = 0
            End If
            columna = columna + 1
        Next
    End Function
    Private Sub columnas()
        columna1 = 0
        ren1 = 0
        pos = 0
        contador = 0
        multiplo = 0
        If (rdbDetalle.Checked = True) Then
            If (CmbTurno.Items.Count > 0) Then
                ' If the combo has no items, turno keeps its previous value.
                turno = ICLSdevuelveDts.DevuelveValor("Turnodiari", "tblturnos", "WHERE idturno=" & CmbTurno.SelectedValue, "S")
            End If
        Else
            turno = 1
        End If
        ' For example, 3 shifts give 3002 columns.
        Dim numC As Integer = 1000 * turno + 2
        Dim NewColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim i As Integer = 1
        ' pos is set only for 3 or 4 shifts. With any other count it stays 0, and no current cell
        ' is set at the end.
        Select Case turno
            Case 3
                pos = 4
            Case 4
                pos = 6
        End Select
        ren1 = pos
        DgvMapa.ColumnCount = numC
        HScrollBar1.SmallChange = turno
        HScrollBar1.Maximum = DgvMapa.ColumnCount
        For j As Integer = 0 To numC - 1
            DgvMapa.Columns(j).Name = "C" & j
            ' Headers cycle from 1 to turno, so 3 shifts give 1,2,3,1,2,3.
            DgvMapa.Columns(j).HeaderText = i
            DgvMapa.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            If turno = 1 Then
                DgvMapa.Columns(j).Width = 610
            Else
                DgvMapa.Columns(j).Width = 600
            End If
            If turno > 2 Then
            Else
            End If
            DgvMapa.Columns(j).DefaultCellStyle.SelectionForeColor() = Color.Transparent
            i = i + 1
            If i > turno Then
                i = 1
            End If

        Next

        Dim numC2 As Integer = 31
        dgvFechas.RowCount = 8
        dgvFechas.ColumnCount = numC2
        Dim Fecha As Date
        Fecha = dtpMapa.Value
        For i = 0 To numC2 - 1
            dgvFechas.Columns(i).Name = "F" & i
            ' Header is the abbreviated day name with its first letter upper-cased, then the date.
            dgvFechas.Columns(i).HeaderText = UCase(Mid(Fecha.ToString("ddd"), 1, 1)) & Mid(Fecha.ToString("ddd"), 2) & " " & Fecha.ToString("dd-MM-yyyy")

            dgvFechas.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            If turno = 1 Then
                ' One shift gives 70*1*3+25 = 235, while 3 shifts give 600.
                dgvFechas.Columns(i).Width = 70 * turno * 3 + 25
            Else
                dgvFechas.Columns(i).Width = 200 * turno
            End If
            Fecha = Fecha.AddDays(1)
        Next
        dgvFechas.Rows.Add()
        If ren1 <> 0 Then
            ' Moves the current cell to column 4 or 6 of row 2.
            dgvFechas.CurrentCell = dgvFechas(ren1, 2)
        End If
    End Sub
#End Region

#Region "Componentes"

    Private Sub CmbTurno_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTurno.SelectionChangeCommitted
        DgvMapa.Rows.Clear()
        columnas()
        If DgvMapa.RowCount = 1 Then
            DgvMapa.Rows.Add()
        Else

        End If
    End Sub

#End Region

End Class
End Namespace
