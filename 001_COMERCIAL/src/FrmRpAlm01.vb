' Loads every product-and-warehouse stock row, drops products whose codes are listed in IDSMM,
' shows the rest in a grid and adds a computed stock column. Load shows a wait message, locks the
' form and starts BackgroundWorker1. DoWork only fills AProd, and RunWorkerCompleted then filters
' AProd, binds it to dgvProductos, fills Existencias and unlocks the form. IDSMM must be set
' before the form is shown, because the filtering reads MINMAX once the query finishes.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace COMERCIAL
Public Class FrmRpAlm01

  Dim ICLSLlenaControl As New CLSLlenaControl
  Dim ICLSConfiguraControl As New CLSConfiguraControl
  Dim Office As New ClsAutomatizacionOffice
  Dim FTK As New ClsFuncionesTK
  Dim IDDTS As New CLSdevuelveDts
  Dim CCliente As DataTable
  Dim AProd As DataTable
  Dim dtCClien As DataTable
  Private CONTSTATUS As Integer = 0
  Public MINMAX As String
  Dim FRows() As DataRow

  ''' <summary>
  ''' Holds a comma-separated list of product codes to hide. For example, "A1, B2" removes every row
  ''' whose trimmed CODIGO is A1 or B2, in every warehouse.
  ''' </summary>
  Public Property IDSMM() As String
    Get
      Return (MINMAX)
    End Get
    Set(ByVal value As String)
      MINMAX = value
    End Set
  End Property

  Private Sub FrmRpAlm01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try

      ICLSConfiguraControl.InicializaForm(Me, "Productos con Minimos y Maximos")
      ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 3)
      ICLSLlenaControl.BloqueaControl(Me, True)
      BackgroundWorker1.RunWorkerAsync()
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try

  End Sub

  Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
    Try

      ' The query has no filter, so it returns one row per product per warehouse. On failure AProd
      ' becomes an empty table, so the completion handler binds an empty grid instead of failing
      ' on Nothing.
      AProd = IDDTS.DevuelveDTS(" M5.CIDPRODU01, M5.CCODIGOP01 AS CODIGO, M5.CNOMBREP01 AS NOMBRE, M16.CEXISTEN01, M16.CEXISTEN02, M16.CIDALMACEN, M3.CCODIGOA01, M3.CNOMBREA01 ", " MGW10005 M5 INNER JOIN  MGW10016 M16  ON M5.CIDPRODU01=M16.CIDPRODU01 INNER JOIN MGW10003 M3 ON M3.CIDALMACEN=M16.CIDALMACEN ", "", 0).Tables(0)
    Catch ex As Exception
      AProd = New DataTable
      MessageBox.Show(ex.Message)
    End Try


  End Sub


  Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
    Try

      If Me.MINMAX <> "" Or Me.MINMAX <> vbNullString Then
        Dim items As String()
        Dim i, j As Integer

        items = Me.MINMAX.Split(",")

        For i = 0 To items.Length - 1
          If items(i) <> "" Or items(i) <> vbNullString Then
            ' Delete only marks a row, which stays in Rows. That is why the RowState check is
            ' needed before reading CODIGO. The grid's default view hides marked rows.
            For j = Me.AProd.Rows.Count - 1 To 0 Step -1
              If Me.AProd.Rows(j).RowState <> DataRowState.Deleted AndAlso Me.AProd.Rows(j)("CODIGO").ToString().Trim() = items(i).ToString().Trim() Then
                Me.AProd.Rows(j).Delete()
              End If
            Next
          End If
        Next
      End If


      ' Binding must happen before AgregaExistencias, because that method walks the grid's rows
      ' rather than AProd.
      dgvProductos.DataSource = Me.AProd

      'AQUI SE AGREGA EL CAMPO DE EXISTENCIAS
      AgregaExistencias()


      ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 1)
      ICLSLlenaControl.BloqueaControl(Me, False)


    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try


  End Sub
  ''' <summary>
  ''' For each visible grid row, it passes the product id and a "cidalmacen=&lt;id&gt;" filter to
  ''' FTK.ExistenciasAdmin. It writes the result, formatted to 3 decimals, into the grid's
  ''' Existencias column, which does not come from the query.
  ''' </summary>
  Private Sub AgregaExistencias()
    Try
      Dim pId As Integer = -1
      Dim almacen As Integer = -1
      Dim i As Integer
      For i = 0 To dgvProductos.RowCount - 1
        'obtener id producto
        pId = dgvProductos("cidprodu01", i).Value
        almacen = dgvProductos("cidalmacen", i).Value
        dgvProductos("Existencias", i).Value = FormatNumber(FTK.ExistenciasAdmin(pId, "cidalmacen=" & almacen), 3)
      Next

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub


  Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
    Me.Close()
  End Sub

  Private Sub tstSustituir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSustituir.Click
    Try
      ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 1)
      ' Exports the grid as displayed, so removed rows are left out and the computed Existencias
      ' values are included.
      Office.ExportarGridAExcel(dgvProductos, "PRODUCTOS CON MAXIMOS Y MINIMOS", "", "", "")
      ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 2)
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub


  Private Sub dgvProductos_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProductos.SelectionChanged
    Try
      If Me.dgvProductos.RowCount > 0 Then
        ' The value is shown with 2 decimals, a leading zero and digit grouping, and negatives
        ' keep a minus sign instead of parentheses. For example, 1234.5 is shown as 1,234.50 under
        ' a culture that uses a comma as the group separator.
        Me.txtminimo.Text = FormatNumber(Me.dgvProductos.Item("cexisten01", Me.dgvProductos.CurrentRow.Index).Value, 2, TriState.True, TriState.False, TriState.True)
        Me.txtmaximo.Text = FormatNumber(Me.dgvProductos.Item("cexisten02", Me.dgvProductos.CurrentRow.Index).Value, 2, TriState.True, TriState.False, TriState.True)
        Me.lblcodigoa.Text = Me.dgvProductos.Item("ccodigoa01", Me.dgvProductos.CurrentRow.Index).Value
        Me.txtnoma.Text = Me.dgvProductos.Item("cnombrea01", Me.dgvProductos.CurrentRow.Index).Value
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub

End Class
End Namespace
