' Handles reassigning captured coupons to another operator and keeping the shift-time totals up to
' date. Coupons scanned by barcode are looked up, queued in dgvAsigna with the chosen operator's
' id, and written back in one pass after a password check. The flow is ToolStripButton8 to open
' the assignment panel, Enter in txtCuponCap to queue each coupon, Delete to drop one, then
' ToolStripButton7 to save and close the panel. Rows in dgvAsignacion can be cancelled or deleted
' in the database. After that, or after any change to the shift times, the shared dTotalMinCup and
' the totals boxes are zeroed and rebuilt by calling calculaValor for each row.
Imports System.IO
Imports System.Text.RegularExpressions 'Libreria para expresiones regulares
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports iTextSharp.text.pdf
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports Librerias.ClsConversor
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    'Variables para el ticket de venta-------------------------------------

    Private Function convert_barcode(ByVal codigo As Double) As Double
        ' Builds a Code128 barcode with checksum from codigo, copies it onto a white-filled bitmap
        ' of the same size and shows it in lblCol5. Any exception is shown in a message box and
        ' swallowed.
        Try
            Dim codigoBarras As New Barcode128()

            codigoBarras.BarHeight = 50
            codigoBarras.Code = codigo
            codigoBarras.GenerateChecksum = True
            codigoBarras.CodeType = Barcode.CODE128
            Dim imgOrigen As Image = codigoBarras.CreateDrawingImage(Color.Black, Color.White)
            ' The iTextSharp image is copied into a Bitmap so the source image can be disposed at
            ' once.
            Dim code As New Bitmap(imgOrigen)
            imgOrigen.Dispose()
            ' A new Bitmap starts fully transparent, so it is painted white before the barcode is
            ' drawn, giving the label an opaque background around the bars.
            Dim newImage As Image = New Bitmap(code.Width, code.Height)
            Dim g As Graphics = Graphics.FromImage(newImage)
            Using brocha As New SolidBrush(Color.White)
                g.FillRectangle(brocha, 0, 0, code.Width, code.Height)
            End Using
            g.DrawImage(code, 0, 0)
            lblCol5.Text = "" 'Texto que lleva el codigo

            lblCol5.ImageAlign = ContentAlignment.MiddleCenter 'Alineacion del texto
            Dim imgAnterior As Image = lblCol5.Image
            lblCol5.Image = newImage
            ' The label's previous image is disposed only after the new one is assigned, so the
            ' label never shows an image that has already been disposed.
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            g.Dispose()
            code.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Function

    Public Function ImageToByte(ByVal pImagen As Image) As Byte()
        Dim bResultado As Byte() = Nothing

        ' Returns Nothing when no image is given; otherwise it returns the image's PNG encoding.
        If (IsNothing(pImagen) = False) Then

            Dim ms As New IO.MemoryStream()


            pImagen.Save(ms, System.Drawing.Imaging.ImageFormat.Png)

            ' ToArray returns only the PNG data written.
            bResultado = ms.ToArray()

            ms.Close()
        End If
        Return bResultado
    End Function

    Private Sub txtCodPrin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodPrin.TextChanged

    End Sub

    Private Sub txtCuponCap_TextChanged(sender As Object, e As EventArgs) Handles txtCuponCap.TextChanged

    End Sub


    Private Sub txtCuponCap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCuponCap.KeyPress
        Try

            If e.KeyChar = Chr(13) Then
                ' Pressing Enter runs the lookup. The scanned text is matched against
                ' tblcupones.cod_barra and joined to the capture row and its operator, with single
                ' quotes doubled so the text stays inside the SQL literal. The columns come back
                ' as folio, totalpza, nomoper, ident, and the indexes 0 to 3 below rely on that
                ' order.
                Dim dtOpera As DataTable = iCLSdevuelveDts.DevuelveDTS("folio,totalpza,nomoper,ident", "tblcapturaoper inner join tbloperarios on tblcapturaoper.idoperador=tbloperarios.idoperario inner join tblcupones on tblcapturaoper.cupones=tblcupones.id", "where cod_barra='" & txtCuponCap.Text.Replace("'", "''") & "'").Tables(0)
                If dtOpera.Rows.Count > 0 Then
                    ' A coupon already captured for the operator named in txtNombreCap is refused,
                    ' so a transfer always goes to a differently named operator.
                    If txtNombreCap.Text <> dtOpera(0)(2).ToString.Trim Then


                        If buscaIdent(dtOpera(0)(3).ToString.Trim) = 0 Then
                            ' The queued row keeps ident in column 3, which buscaIdent and the
                            ' save both read, and the target operator id iIdOper in column 4.
                            dgvAsigna.Rows.Add(dtOpera(0)(0), dtOpera(0)(1), dtOpera(0)(2), dtOpera(0)(3).ToString.Trim, iIdOper)
                        Else
                            MsgBox("El cupón que intenta introducir ya existe en la colección")
                        End If
                    Else
                        MsgBox("El cupón que intenta introducir no se puede asignar al mismo operario")
                    End If
                Else
                    MsgBox("El cupon no ha sido capturado a ningún operario")
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when ident already appears in column 3 of dgvAsigna and False otherwise. The
    ''' caller compares the result with 0, which matches False, so only new idents are added.
    ''' </summary>
    Private Function buscaIdent(ByVal ident As String)
        ' busca si ya existe o no en la tabla
        Dim lBand As Object = False
        For i As Integer = 0 To dgvAsigna.RowCount - 1
            If ident = dgvAsigna.Item(3, i).Value Then
                lBand = True
            End If
        Next
        Return lBand
    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        buscaOperador(txtOpeCap, 11)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Opens the assignment panel and locks the header and toolbar until ToolStripButton7 saves
        ' successfully.
        plnAsigna.Visible = 1
        grbEncabezado.Enabled = 0
        tstMenu.Enabled = 0
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try

            If txtPwd.Text <> "" Then
                Dim lResp As Integer
                ' AutorizaProceso returning 1 means the password is accepted for this process and
                ' 2 means the user lacks privileges. Any other value is reported as a wrong
                ' password.
                lResp = iCLSLlenaControl.AutorizaProceso(txtPwd.Text, 041)
                If lResp = 1 Then
                    If dgvAsigna.RowCount > 0 Then
                        For i As Integer = 0 To dgvAsigna.RowCount - 1
                            ' Each row is its own UPDATE keyed by ident. If one throws, the rows
                            ' already written stay changed and the Catch shows the error.
                            iClsManttoTablas.operacion("UPDATE tblcapturaoper SET idoperador=" & dgvAsigna.Item(4, i).Value & " WHERE ident=" & dgvAsigna.Item(3, i).Value)
                        Next
                        ' The panel is closed and the header and menu unlocked only after every
                        ' queued UPDATE has run. The queued rows are left in dgvAsigna.
                        plnAsigna.Visible = 0
                        grbEncabezado.Enabled = 1
                        tstMenu.Enabled = 1
                    Else

                        MsgBox("No hay cupones para asignación")

                    End If
                ElseIf lResp = 2 Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario no tiene privilegios para realizar esta operación", 0)

                    PicMsg.Focus()
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Contraseña incorrecta", 3)
                    PicMsg.Focus()
                End If
                ' The password box is cleared after every checked attempt, whatever the result.
                txtPwd.Text = ""
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Introduzca la contraseña", 4)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvAsigna_KeyUp(sender As Object, e As KeyEventArgs) Handles dgvAsigna.KeyUp
        ' Delete removes the coupon from the pending list only; nothing is written to the
        ' database.
        If e.KeyCode = Keys.Delete AndAlso dgvAsigna.CurrentRow IsNot Nothing Then
            If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                dgvAsigna.Rows.RemoveAt(dgvAsigna.CurrentRow.Index)
            End If
        End If
    End Sub

    Private Sub dgvAsignacion_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAsignacion.CellContentClick

    End Sub

    Private Sub dgvAsignacion_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAsignacion.KeyDown
        Try
            ' Ctrl+F2 cancels a row. The row stays in the grid with a RosyBrown background, and
            ' its capture rows are flagged cancela=1 using the coupon id from column 6.
            If e.Control And e.KeyCode = Keys.F2 Then ' Cancelar
                If MsgBox("Desea Cancelar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                    Dim i As Integer
                    i = dgvAsignacion.CurrentRow.Index
                    ' A "0" in column 12 means the coupon has no operator yet, and such rows are
                    ' refused.
                    If dgvAsignacion.Item(12, i).Value <> "0" Then
                        iClsManttoTablas.operacion("UPDATE tblcapturaoper set cancela=1 WHERE cupones=" & dgvAsignacion.Item(6, dgvAsignacion.CurrentRow.Index).Value)
                        With dgvAsignacion.CurrentRow
                            .DefaultCellStyle.BackColor = Color.RosyBrown
                        End With
                        ' The totals are zeroed and rebuilt from every row, the cancelled one
                        ' included. "C.I." rows pass 1 and the coupon's min_ci from tblcupones in
                        ' place of columns 0 and 7.
                        txtTotPza.Text = 0
                        txtPorcenProd.Text = 0
                        txtTotalMin.Text = 0
                        dTotalMinCup = 0
                        For x As Integer = 0 To dgvAsignacion.RowCount - 1
                            If dgvAsignacion.Item(2, x).Value = "C.I." Then
                                calculaValor(1, iCLSdevuelveDts.DevuelveValor("min_ci", "tblcupones", "where id=" & dgvAsignacion.Item(6, x).Value, "I"), dgvAsignacion.Item(4, x).Value, dgvAsignacion.Item(5, x).Value)
                            Else
                                calculaValor(dgvAsignacion.Item(0, x).Value, dgvAsignacion.Item(7, x).Value, dgvAsignacion.Item(8, x).Value, dgvAsignacion.Item(1, x).Value)
                            End If
                        Next
                        MsgBox("El registro se canceló de forma exitosa")
                    Else
                        MsgBox("No se puede cancelar este cupón ya que todavía no ha sido asignado a un operario")
                    End If
                End If
            ElseIf e.KeyCode = Keys.Delete Then ' Eliminar
                If MsgBox("Deseas Eliminar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                    ' A row whose coupon id is "0" exists only in the grid, so it is removed
                    ' without any DELETE being run.
                    If dgvAsignacion.Item(6, dgvAsignacion.CurrentRow.Index).Value <> "0" Then
                        iClsManttoTablas.operacion("delete from tblcapturaoper WHERE cupones=" & dgvAsignacion.Item(6, dgvAsignacion.CurrentRow.Index).Value)

                    End If

                    dgvAsignacion.Rows.RemoveAt(dgvAsignacion.CurrentRow.Index)
                    ' The totals are rebuilt the same way as after a cancel, this time over the
                    ' rows left after the removal.
                    txtTotPza.Text = 0
                    txtPorcenProd.Text = 0
                    txtTotalMin.Text = 0
                    dTotalMinCup = 0
                    For x As Integer = 0 To dgvAsignacion.RowCount - 1
                        If dgvAsignacion.Item(2, x).Value = "C.I." Then
                            calculaValor(1, iCLSdevuelveDts.DevuelveValor("min_ci", "tblcupones", "where id=" & dgvAsignacion.Item(6, x).Value, "I"), dgvAsignacion.Item(4, x).Value, dgvAsignacion.Item(5, x).Value)
                        Else
                            calculaValor(dgvAsignacion.Item(0, x).Value, dgvAsignacion.Item(7, x).Value, dgvAsignacion.Item(8, x).Value, dgvAsignacion.Item(1, x).Value)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub txtMinJornadas_TextChanged(sender As Object, e As EventArgs) Handles txtMinJornadas.TextChanged

    End Sub

    Private Sub txtMinJornadas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinJornadas.KeyPress
        ' Keystrokes are filtered by the shared numeros helper using iDecimalesUnidades, the same
        ' precision that calculaMin formats with.
        iCLSLlenaControl.numeros(e, txtMinJornadas, 1, iDecimalesUnidades)
    End Sub

    Private Sub nudHoraF_ValueChanged(sender As Object, e As EventArgs) Handles nudMin.ValueChanged, nudHora.ValueChanged, _
        nudHoraF.ValueChanged, nudMinF.ValueChanged
        calculaMin()
    End Sub

    Private Sub calculaMin()
        Try
            ' Start and end times are built as H:M strings from the four up/down controls. For
            ' example, 8:00 to 17:30 gives 570 minutes. When both times are equal, txtMinJornadas
            ' keeps its current value, so a figure typed there by hand survives.
            Dim dIni As DateTime = CDate(nudHora.Value & ":" & nudMin.Value)
            Dim dFinal As DateTime = CDate(nudHoraF.Value & ":" & nudMinF.Value)
            If dIni <> dFinal Then
                txtMinJornadas.Text = FormatNumber(DateDiff(DateInterval.Minute, dIni, dFinal), iDecimalesUnidades)

            End If
            ' A blank box is reset to 0; the other keeps its value.
            If txtMinJornadas.Text = "" Then txtMinJornadas.Text = 0
            If txtMinComida.Text = "" Then txtMinComida.Text = "0"
            ' Net shift minutes are the shift minutes less the meal minutes, for example 570 − 30
            ' = 540.
            txtTotalJor.Text = FormatNumber(CDbl(txtMinJornadas.Text) - CDbl(txtMinComida.Text), iDecimalesUnidades)

            ' Only dTotalMinCup and txtTotPza are reset here. Only rows whose column 11 is 0 are
            ' fed to calculaValor, using columns 13, 14, 1 and 0, which differ from the columns
            ' used after a cancel or delete.
            dTotalMinCup = 0
            txtTotPza.Text = FormatNumber(0, iDecimalesUnidades)
            For i As Integer = 0 To dgvAsignacion.RowCount - 1
                If dgvAsignacion.Item(11, i).Value = 0 Then
                    calculaValor(dgvAsignacion.Item(13, i).Value, dgvAsignacion.Item(14, i).Value, dgvAsignacion.Item(1, i).Value, dgvAsignacion.Item(0, i).Value.ToString.Trim)

                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

End Class
End Namespace
