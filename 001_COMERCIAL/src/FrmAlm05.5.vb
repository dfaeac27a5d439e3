Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One marked substitute, copied from a dgvExistencias row: column 4 into sCodigoP, column 3
    ''' into sCodigoH, column 7 into dCantidad and column 8 into iPosicion.
    ''' </summary>
    Public Class cSustitutos
        Private s_CodigoP As String
        Private s_CodigoH As String
        Private d_Cantidad As Double
        Private i_Posicion As Integer
        Public Property sCodigoP() As String
            Get
                Return s_CodigoP
            End Get
            Set(ByVal value As String)
                s_CodigoP = value
            End Set
        End Property
        Public Property sCodigoH() As String
            Get
                Return s_CodigoH
            End Get
            Set(ByVal value As String)
                s_CodigoH = value
            End Set
        End Property
        Public Property dCantidad() As Double
            Get
                Return d_Cantidad
            End Get
            Set(ByVal value As Double)
                d_Cantidad = value
            End Set
        End Property
        Public Property iPosicion() As Integer
            Get
                Return i_Posicion
            End Get
            Set(ByVal value As Integer)
                i_Posicion = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Row colour holds the selection state. SkyBlue means unmarked, LightCoral means marked and
    ''' present in lSustitutos. Rows of any other colour ignore clicks, and header clicks (RowIndex
    ''' -1) are skipped.
    ''' </summary>
    Private Sub dgvExistencias_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim oSustituto As New cSustitutos
        If dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.SkyBlue Then
            ' Only one substitute per parent code (column 4) may be in lSustitutos, so a second
            ' one is refused before any prompt.
            For i As Integer = 0 To lSustitutos.Count - 1
                If lSustitutos.Item(i).sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value Then
                    MsgBox("Ya has elegido una materia sustituta... En los movimientos en automáticos no permite realizar varias sustituciones al producto padre", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
            If MsgBox("Es la materia sustituta correcta... que deseas reemplazar?") = 1 Then
                oSustituto.dCantidad = dgvExistencias.Item(7, e.RowIndex).Value
                oSustituto.sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value
                oSustituto.sCodigoH = dgvExistencias.Item(3, e.RowIndex).Value
                oSustituto.iPosicion = dgvExistencias.Item(8, e.RowIndex).Value
                lSustitutos.Add(oSustituto)
                dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCoral
            End If
        ElseIf dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCoral Then
            If MsgBox("Deseas quitar esta materia sustituta seleccionada") Then
                For i As Integer = 0 To lSustitutos.Count - 1
                    ' All four stored fields must match, so only the entry taken from this row is
                    ' removed. Exit For stops after the first match, so RemoveAt never shifts the
                    ' list while the loop continues.
                    If lSustitutos.Item(i).dCantidad = dgvExistencias.Item(7, e.RowIndex).Value And lSustitutos.Item(i).sCodigoH = dgvExistencias.Item(3, e.RowIndex).Value And lSustitutos.Item(i).sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value And lSustitutos.Item(i).iPosicion = dgvExistencias.Item(8, e.RowIndex).Value Then
                        lSustitutos.RemoveAt(i)
                        Exit For
                    End If
                Next
                ' Setting the row back to SkyBlue lets it be marked again.
                dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.SkyBlue
            End If
        End If
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnOrdProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            llenarTablas()
            IClsConfiguraControl.BuscaF3(txtOrdProd, 0, 1, dtOrdProd)
            ' An empty GCodigo leaves the order fields and the grid unchanged.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                txtOrdProd.Text = FrmGen002_Busquedas.GCodigo
                txtOrdNom.Text = FrmGen002_Busquedas.GDescripcion

                ' The combo text becomes the key matched against the order expression in the
                ' query.
                CmbOrdPro.Text = txtOrdProd.Text
                Dim FamDoc As String, dtConsulta As DataTable
                FamDoc = CmbOrdPro.Text.Trim
                If CmbOrdPro.Text <> "" Then
                    ' An order text with "_" also matches '_' plus the trimmed seriedoc. For
                    ' example, orden 12, folio "A", tipodoc "OP" and seriedoc "S1" give
                    ' "12A->OP_S1". Without "_", an empty string is appended.
                    If FamDoc.Contains("_") Then
                        FamDoc = "'_'+RTRIM(LTRIM(seriedoc))"
                    Else
                        FamDoc = "''"
                    End If
                    ' Both branches keep only lines with seccion 1 or 2, product type other than
                    ' 2, Estado=0 and Movdestino=0. Only the AdminPAQ branch also requires an
                    ' empty fcierre. Doubling single quotes keeps the order text inside its SQL
                    ' literal.
                    If sTipoSistema = "AdminPAQ" Then
                        dtConsulta = iclsDevuelveDts.DevuelveDTS("ALLTRIM(MGW10005.Cnombrep01),ALLTRIM(nombre),ident,ccodigop01,cantidad,cantidad-ent_prod as requerido", "Planea_Produccion INNER JOIN MGW10005 ON Planea_Produccion.Idprodu01=MGW10005.Cidprodu01 INNER JOIN procesos ON planea_produccion.proceso=procesos.clave", "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)+" & FamDoc & "='" & CmbOrdPro.Text.Replace("'", "''") & "' AND Ctipopro01 <> 2 AND fcierre = {/ /} AND Estado=0 AND Movdestino=0").Tables(0)
                    Else
                        dtConsulta = iclsDevuelveDts.DevuelveDTS("admProductos.Cnombreproducto,nombre,ident,ccodigoproducto,cantidad,cantidad-ent_prod as requerido", "Planea_Produccion INNER JOIN admProductos ON Planea_Produccion.Idprodu01=admProductos.Cidproducto INNER JOIN procesos ON planea_produccion.proceso=procesos.clave", "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+" & FamDoc & "='" & CmbOrdPro.Text.Replace("'", "''") & "' AND CTIPOPRODUCTO <> 2 AND Estado=0 AND Movdestino=0").Tables(0)
                    End If

                    ' Cleared first so repeated searches do not add to the previous rows.
                    dgvComponente.Rows.Clear()
                    For i As Integer = 0 To dtConsulta.Rows.Count - 1 Step 1
                        Dim dcantidad As Double
                        If CType(dtConsulta(i)(3), Double) = CType(dtConsulta(i)(4), Double) = True Then
                            dcantidad = CDbl(dtConsulta(i)(5)) - CDbl(dtConsulta(i)(6))
                        Else
                            dcantidad = dtConsulta(i)(5)
                        End If
                        If CDbl(dtConsulta(i)(7)) = 0 Then
                            dgvComponente.Rows.Add(dtConsulta(i)(0).ToString.Trim, dtConsulta(i)(1).ToString.Trim, dtConsulta(i)(2).ToString.Trim, My.Resources.nada, dtConsulta(i)(0).ToString.Trim, "0", dtConsulta(i)(3), dtConsulta(i)(4), FormatNumber(dcantidad, iDecimalesUnidades, TriState.True, TriState.False, TriState.False), My.Resources.cross)
                        Else
                            dgvComponente.Rows.Add(dtConsulta(i)(2).ToString.Trim, dtConsulta(i)(1).ToString.Trim, dtConsulta(i)(0).ToString.Trim, My.Resources.nada, dtConsulta(i)(0).ToString.Trim, "1", dtConsulta(i)(2), dtConsulta(i)(8), FormatNumber(dcantidad, iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.True), My.Resources.tick)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Any failure only shows its message, and the grid may be left cleared or partly
            ' filled.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
