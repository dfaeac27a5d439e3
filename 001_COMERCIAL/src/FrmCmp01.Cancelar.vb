' Cancels and deletes purchase orders (concept 2) through SDK calls, looks up a currency and its
' exchange rate for the order, and builds a supplier comparison grid. Cancel and delete share one
' flow: confirm the folio exists with a database query, fill the shared LlaveDocto key, locate the
' document with fBuscaDocumento, then act on it with fCancelaDocumento or fBorraDocumento. After
' either action the form is cleared and the next folio is fetched between iniciaSDK and
' terminaSDK. The currency search passes its query through shared OdbConnection fields and reads
' the choice back from FrmGen002_Busquedas.
Imports System.Text
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.DateAndTime

Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

#Region "Cancela Pedido de compras"
    ''' <summary>
    ''' Checks that the folio exists as a concept 2 document, then cancels it. A failed search still
    ''' clears the form and loads the next folio. A cancel error returns early and keeps the form as
    ''' it is.
    ''' </summary>
    Private Sub cancelar()
        Dim Utf8StringEncoder As UTF8Encoding = New UTF8Encoding
        Dim Tipotxt As String = "2"
        Dim serie As String = Nothing
        Dim ldFolioSiguiente As Double
        Dim Resultado As Integer
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Val turns non-numeric folio text into 0, so the query always gets a number. The
            ' table depends on sTipoSistema.
            LblInfo.Text = ICLSdevuelveDts.DevuelveValor("Cfolio", "Mgw10008", "WHERE cidconce01=2 and Cfolio=" & Val(Me.txtFolio.Text), "S").Trim()
        Else
            LblInfo.Text = ICLSdevuelveDts.DevuelveValor("Cfolio", "admDocumentos", "WHERE CIDCONCEPTODOCUMENTO=2 and Cfolio=" & Val(Me.txtFolio.Text), "S").Trim()
        End If
        ' DevuelveValor gives the text "NULL" when no row matches, so this is the existence test.
        If LblInfo.Text <> "NULL" Then
            serie = Txtserie.Text
            ReDim LlaveDocto.aCodConcepto(2)
            ReDim LlaveDocto.aSerie(12)
            ' GetBytes writes from index 0 and leaves the remaining elements zero. For example,
            ' series "A" fills aSerie(0), and aSerie(1) to aSerie(12) stay 0. The array has 13
            ' elements, so a series longer than 13 bytes makes GetBytes throw.
            Utf8StringEncoder.GetBytes(Tipotxt, 0, Tipotxt.Length(), LlaveDocto.aCodConcepto, 0)
            Utf8StringEncoder.GetBytes(serie, 0, serie.Length(), LlaveDocto.aSerie, 0)
            LlaveDocto.aFolio = Me.txtFolio.Text
            'BuscaDocumento Pedido
            Resultado = fBuscaDocumento(LlaveDocto)
            ' A result of 0 means the document was found. Any other code is shown by MensajeError,
            ' and the code still goes on to clear the form.
            If Resultado = 0 Then
                ' Cancela Documento
                Resultado = fCancelaDocumento()
                ' A positive result is an error code. Exit Sub skips limpiar, so the user's data
                ' stays on screen.
                If Resultado > 0 Then
                    MensajeError(Resultado)
                    Exit Sub
                Else
                    MsgBox("El pedido se cancelo de forma correcta", MsgBoxStyle.OkOnly)
                End If
            Else
                MensajeError(Resultado)
            End If
            limpiar()
            iClsFuncionesSDK.iniciaSDK()
            ' The next folio uses the concept selected in cmbConceptoCom and the series read
            ' before clearing. The Double result is written into txtFolio as text.
            fSiguienteFolio(Me.cmbConceptoCom.SelectedValue.ToString.Trim(), serie, ldFolioSiguiente)
            iClsFuncionesSDK.terminaSDK()
            Me.txtFolio.Text = ldFolioSiguiente
            txtPwd.Text = ""
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido que intenta cancelar no existe")
            picMensajes.Focus()
        End If
    End Sub
#End Region

#Region "Elimina_Pedido_Compras"
    ''' <summary>
    ''' Deletes only when estado is 0, and only after the folio exists and the user confirms. Every
    ''' path clears txtPwd.
    ''' </summary>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Dim Utf8StringEncoder As UTF8Encoding = New UTF8Encoding
        Dim Tipotxt As String = "2"
        Dim serie As String = Txtserie.Text
        Dim ldFolioSiguiente As Double
        Dim Resultado As Integer
        If Me.estado = 0 Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                LblInfo.Text = ICLSdevuelveDts.DevuelveValor("Cfolio", "Mgw10008", "WHERE cidconce01=2 and Cfolio=" & Val(Me.txtFolio.Text), "S").Trim()
            Else
                LblInfo.Text = ICLSdevuelveDts.DevuelveValor("Cfolio", "admDocumentos", "WHERE CIDCONCEPTODOCUMENTO=2 and Cfolio=" & Val(Me.txtFolio.Text), "S").Trim()
            End If
            If LblInfo.Text = "NULL" Then
                MsgBox("El pedido no existe. No se puede eliminar", MsgBoxStyle.Exclamation)
            Else
                ' Answering No only clears the password and touches nothing else.
                If MsgBox("Realmente deseas borrar el pedido", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ReDim LlaveDocto.aCodConcepto(4)
                    ReDim LlaveDocto.aSerie(12)
                    Utf8StringEncoder.GetBytes(Tipotxt, 0, Tipotxt.Length(), LlaveDocto.aCodConcepto, 0)
                    Utf8StringEncoder.GetBytes(serie, 0, serie.Length(), LlaveDocto.aSerie, 0)
                    LlaveDocto.aFolio = Me.txtFolio.Text
                    ' This SDK session wraps the search and the delete. It is closed on the error
                    ' exit and again after both steps.
                    iClsFuncionesSDK.iniciaSDK()
                    Resultado = fBuscaDocumento(LlaveDocto)

                    If Resultado = 0 Then
                        Resultado = fBorraDocumento()
                        ' On a delete error the session is closed and the password cleared before
                        ' leaving. The form is not reset.
                        If Resultado > 0 Then
                            MensajeError(Resultado)
                            iClsFuncionesSDK.terminaSDK()
                            txtPwd.Text = ""
                            Exit Sub
                        End If
                    Else
                        MensajeError(Resultado)
                    End If
                    iClsFuncionesSDK.terminaSDK()
                    limpiar()
                    txtPwd.Text = ""
                    ' The series is read again after limpiar, so the folio lookup uses the series
                    ' field's current value. Unlike cancelar, the concept here is the fixed "2".
                    serie = Txtserie.Text
                    iClsFuncionesSDK.iniciaSDK()
                    fSiguienteFolio("2", serie, ldFolioSiguiente)
                    iClsFuncionesSDK.terminaSDK()
                    Me.txtFolio.Text = ldFolioSiguiente
                    ' Adds one new row to DgvCompras after the form is reset.
                    Me.DgvCompras.Rows.Add()
                Else
                    txtPwd.Text = ""
                End If
            End If

        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido no se puede eliminar")
            txtPwd.Text = ""
            picMensajes.Focus()
        End If
    End Sub
#End Region


    Private Sub ptbAtras_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ptbAtras.MouseUp
        efecto(ptbAtras, 3)
    End Sub

#Region "Cargar Tipo de Cambio"
    ''' <summary>
    ''' Pressing Insert in the currency box runs the same search as Button2.
    ''' </summary>
    Private Sub txtMoneda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoneda.KeyDown
        If (e.KeyCode = Keys.Insert) Then
            Button2_Click(Button2, New System.EventArgs())
        End If
    End Sub

    Private Sub DgvResumen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResumen.CellContentClick
    End Sub

    ''' <summary>
    ''' Fills the shared OdbConnection search fields, opens BuscaF3 on txtMoneda, then reads the
    ''' chosen description and identifier from FrmGen002_Busquedas. GCondicion ends in "AND ", so
    ''' the search code is left to add more to the condition. Any exception is shown in a message
    ''' box.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim tipo_camb As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "cplural"
                OdbConnection.GCampo2 = "cnombrem01"
                OdbConnection.GCampo3 = "cidmoneda"
                OdbConnection.Gtabla = "mgw10034"
                OdbConnection.GCondicion = "WHERE cidmoneda>0 AND "
            Else
                OdbConnection.GCampo1 = "CIDMONEDA"
                OdbConnection.GCampo2 = "CNOMBREMONEDA"
                OdbConnection.GCampo3 = "CIDMONEDA"
                OdbConnection.Gtabla = "admMonedas"
                OdbConnection.GCondicion = "WHERE CIDMONEDA>0 AND "
            End If
            IClsConfiguraControl.BuscaF3(txtMoneda)
            txtMoneda.Text = FrmGen002_Busquedas.GDescripcion.Trim()
            ' An empty description means nothing was chosen, so the rate and the detail group are
            ' left unchanged.
            If txtMoneda.Text <> "" Then
                Dim moneda As Integer = FrmGen002_Busquedas.Gidentificador
                ' Currency ids above 1 need today's rate. The date is written as yyyy/MM/dd inside
                ' {^...} for AdminPAQ and as a quoted string otherwise. Id 1 or less gets a fixed
                ' rate of "1.00" and a disabled detail group.
                If moneda > 1 Then
                    Dim fecha As Date = Now
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        tipo_camb = ICLSdevuelveDts.DevuelveValor("Cimporte", "mgw10035", "WHERE cidmoneda=" & moneda & " AND cfecha={^" & fecha.ToString("yyyy/MM/dd") & "}", "S").Trim()
                    Else
                        tipo_camb = ICLSdevuelveDts.DevuelveValor("CIMPORTE", "admTiposCambio", "WHERE CIDMONEDA=" & moneda & " AND CFECHA='" & fecha.ToString("yyyy/MM/dd") & "'", "S").Trim()
                    End If
                    ' If the rate is missing, grbDetalle keeps its current Enabled state and a
                    ' message asks for the rate to be loaded.
                    If tipo_camb <> "NULL" Then
                        txtTipo.Text = tipo_camb
                        grbDetalle.Enabled = True
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha cargado el tipo de Cambio... favor de realizar esta operación en el sistema Administrativo")
                        picMensajes.Focus()
                    End If
                Else
                    txtTipo.Text = "1.00"
                    grbDetalle.Enabled = False
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region


    Private Sub TsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub FrmCmp01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Rebuilds dgvResumen from _lDatosComp, with one row per supplier price for each product.
    ''' Column 0 is the supplier name, 1 the product name, 2 the price with iDecimalesUnidades
    ''' decimals, 3 the selection image, 4 the "0"/"1" flag, and 5 the supplier code.
    ''' </summary>
    Private Sub llenarSelec()
        Try

            Me.dgvResumen.Rows.Clear()
            '   Debo recorrer toda la lista de los datos para productos que se compraron..
            For i = 0 To OdbConnection._lDatosComp.Count - 1

                'Compara si ya fue comprado por parte de otro proveedor... para en seguida agregarlo
                'al grid para conseguir otro presupuesto de hacer un comparativo.
                Dim descargado As Byte = 0

                'Aqui se compara que no se le haya comprado al mismo producto a diferentes proveedores
                'ya que se hizo la consulta tomando en cuenta el proveedor autorizado
                'SI YA SE COMPRÓ NO SE AGREGA
                For cont As Integer = 0 To dgvResumen.RowCount - 1
                    ' The item description is compared with column 1, which holds the product name
                    ' from earlier queries. A later item with a matching name adds no rows.
                    If OdbConnection._lDatosComp(i).sDescrip_CompMrp = dgvResumen.Item(1, cont).Value Then
                        descargado = 1
                        Exit For
                    End If
                Next

                If descargado = 0 Then

                    '   Localizo el proveedor con el precio mejor del producto...
                    Dim ds11 As DataTable = Nothing
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ds11 = ICLSdevuelveDts.DevuelveDTS("CRAZONSO01,CNOMBREP01,mgw10014.CPRECIOC01,ccodigoc01", "mgw10014 INNER JOIN mgw10002 ON mgw10014.cidprove01=mgw10002.cidclien01 INNER JOIN mgw10005 ON mgw10014.cidprodu01=mgw10005.cidprodu01", "WHERE ccodigop01='" & OdbConnection._lDatosComp(i).sCodigo_CompMRP & "'", 1).Tables(0)
                    Else
                        ' This branch doubles single quotes in the product code before putting it
                        ' in the SQL text.
                        ds11 = ICLSdevuelveDts.DevuelveDTS("CRAZONSOCIAL,CNOMBREPRODUCTO,CPRECIOCOMPRA,CCODIGOCLIENTE", "admPreciosCompra inner join admClientes on admPreciosCompra.CIDPROVEEDOR=admClientes.CIDCLIENTEPROVEEDOR inner join admProductos on admPreciosCompra.CIDPRODUCTO=admProductos.CIDPRODUCTO", "where CCODIGOPRODUCTO='" & Replace(CStr(OdbConnection._lDatosComp(i).sCodigo_CompMRP), "'", "''") & "'", 5).Tables(0)
                    End If
                    'Aqui no se extraerá el [nombre corto del proveedor], se tendra que hacer la consulta a la tabla de precios compra de admPReciosCompra


                    If Not ds11.Rows.Count < 0 Then
                        For m = 0 To ds11.Rows.Count - 1
                            ' Each row starts unselected, with the nada image and flag "0".
                            Me.dgvResumen.Rows.Add(ds11.Rows.Item(m)(0).ToString().Trim(), ds11.Rows.Item(m)(1).ToString().Trim(), FormatNumber(ds11.Rows.Item(m)(2).ToString().Trim(), OdbConnection.iDecimalesUnidades), My.Resources.nada, "0", ds11.Rows.Item(m)(3).ToString().Trim()) '0 para evitar que se auelva a copiar desde la fila de arriba 
                        Next
                    End If

                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the clicked row as chosen and clears the other suppliers of the same product. Only
    ''' rows for that product whose supplier name differs are reset. For example, with rows (A,X),
    ''' (B,X) and (A,Y), clicking (B,X) sets its flag to "1", resets (A,X) and leaves (A,Y) alone.
    ''' </summary>
    Private Sub dgvResumen_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResumen.CellClick
        Try

            Me.dgvResumen.Item(3, e.RowIndex).Value = My.Resources.si
            Me.dgvResumen.Item(4, e.RowIndex).Value = "1"
            Dim proovn As String = dgvResumen.Item(0, e.RowIndex).Value
            Dim prod As String = dgvResumen.Item(1, e.RowIndex).Value
            For cont As Integer = 0 To dgvResumen.RowCount - 1
                If dgvResumen.Item(1, cont).Value = prod Then
                    If dgvResumen.Item(0, cont).Value <> proovn Then
                        dgvResumen.Item(3, cont).Value = My.Resources.nada
                        dgvResumen.Item(4, cont).Value = "0"
                    End If
                Else
                    'hacer nada. lo deja con si a cantidad
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the message text when the message picture loses focus, which hides the notices shown
    ''' through Mensaje.
    ''' </summary>
    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
    End Sub
End Class
End Namespace
