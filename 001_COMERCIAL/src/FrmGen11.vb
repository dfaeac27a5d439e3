' Looks up the product code typed in TxtProd in the catalog table of whichever system the
' connection uses, then builds one text entry per requested label. The print handler reads that
' shared list through the siguiente cursor. So tstImprimir must fill the list and reset the cursor
' before calling Print, and each page then moves the cursor on until no entries remain.
Namespace COMERCIAL
''' <summary>
''' Etiquetas de productos (menus M43002 and M50022, and the order release FrmVts01, which fills
''' TxtProd and txtCant): prints txtCant labels with the code and name of the product TxtProd,
''' read from the host's product catalog, ten labels a page.
''' </summary>
Public Class FrmGen11
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim etiquetas As New List(Of String)
    Dim siguiente As Integer

    Private Sub FrmGen11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Etiquetas de productos")
    End Sub

    Private Sub tstImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstImprimir.Click
        Try
            Dim dt As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The trimmed code is passed as a parameter rather than joined into the SQL text.
                ' Both branches return the code and then the name, in the column order the reads
                ' below use.
                dt = Consulta("SELECT CCODIGOP01, CNOMBREP01 FROM MGW10005 WHERE CCODIGOP01 = ?", TxtProd.Text.Trim)
            Else
                dt = Consulta("SELECT CCODIGOPRODUCTO, CNOMBREPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO = ?", TxtProd.Text.Trim)
            End If
            If dt.Rows.Count = 0 Then
                lblNombre.Text = ""
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existe el producto", 1)
                Exit Sub
            End If
            lblNombre.Text = dt.Rows(0)(1).ToString.Trim
            ' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0, which the
            ' check below rejects.
            Dim cantidad As Integer = CInt(Val(txtCant.Text))
            If cantidad <= 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Indique cuántas etiquetas", 1)
                Exit Sub
            End If
            etiquetas.Clear()
            For i As Integer = 1 To cantidad
                ' Every entry is the same product: its code, a line break, then its name.
                etiquetas.Add(dt.Rows(0)(0).ToString.Trim & vbCrLf & lblNombre.Text)
            Next
            ' Resetting the cursor makes a second print start again from the first label.
            siguiente = 0
            pdEtiquetas.Print()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, cantidad & " etiquetas enviadas a la impresora", 0)
        Catch ex As Exception
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, ex.Message, 2)
        End Try
    End Sub

    ''' <summary>
    ''' Two columns of five labels a page, each the product code over its name.
    ''' </summary>
    Private Sub pdEtiquetas_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdEtiquetas.PrintPage
        Dim ancho As Single = e.MarginBounds.Width / 2
        Dim alto As Single = e.MarginBounds.Height / 5
        Using fuente As New Font("Arial", 10)
            For i As Integer = 0 To 9
                If siguiente >= etiquetas.Count Then Exit For
                ' i Mod 2 picks the column and i \ 2 the row, so i = 3 lands in the right column
                ' of the second row.
                Dim area As New RectangleF(e.MarginBounds.Left + (i Mod 2) * ancho, e.MarginBounds.Top + (i \ 2) * alto, ancho, alto)
                e.Graphics.DrawRectangle(Pens.Black, area.X, area.Y, area.Width, area.Height)
                e.Graphics.DrawString(etiquetas(siguiente), fuente, Brushes.Black, area)
                siguiente += 1
            Next
        End Using
        ' With 23 labels the pages hold 10, 10 and 3.
        e.HasMorePages = siguiente < etiquetas.Count
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
