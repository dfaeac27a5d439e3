' Records a cost prorating as inventory documents and also runs the form's smaller controls. The
' save handler checks the inputs and writes one 'CT' document and one movement. It then walks the
' prorating grid, which tsbAceptarMovEnl fills, and for each row it changes the entry cost through
' the SDK, logs the old and new costs and writes cost records. Each step branches on
' OdbConnection.sTipoSistema between AdminPAQ tables and adm tables. The rest of the file covers
' folio numbering, the form reset, the expander panels, the exclusive filter radios, the
' end-of-range folio list and moving orders from dgvFuente to dgvDestino for the free selection
' mode.
Imports COMERCIAL.Funciones_Globales
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports COMERCIAL.iFiltrosDeFecha
Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            ' dSiguienteFolio returns 0 only when its query throws, and the zero check below then
            ' stops the save before anything is written.
            Dim dFolio As Double = dSiguienteFolio()
            ' FormatDateTime yields a short-date string that converts back to a Date with no time
            ' part. Later inserts write it as dd/MM/yyyy, but tblmovcostos gets MM/dd/yyyy.
            Dim dtFecha As Date = FormatDateTime(dtpFecha.Value, DateFormat.ShortDate)
            Dim lResVal, iIdDocto, iIdProd, iIdAlm As Integer
            Dim sMetVal As String

            iIdDocto = 0
            'VALIDACIONES
            If dFolio = 0 Then Exit Sub
            If TxtCodigo.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Favor de Introducir el Código de servicio!!!", 2)
                LblInfo.Focus()
                Exit Sub
            End If
            If txtCodConcep.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Favor de Introducir el Código de concepto!!!", 2)
                LblInfo.Focus()
                Exit Sub
            End If
            If txtCodAlm.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Favor de Introducir el Código del Almacén!!!", 2)
                LblInfo.Focus()
                Exit Sub
            End If
            If dgvProrrateo.RowCount = 0 Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Favor de realizar el calculo del Prorrateo!!!", 2)
                LblInfo.Focus()
                Exit Sub
            End If
            If txtImporte.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Favor de Introducir el Importe!!!", 2)
                LblInfo.Focus()
                Exit Sub
            End If
            ' After this point only tsbNuevo turns saving back on, so a second click cannot write
            ' a second document. The button also stays off if an exception follows.
            tsbGuardar.Enabled = False

            'OPERACION
            'creo el documdo
            ConsultaParametros.Ejecuta("INSERT INTO transacciodocto(moneda,tipocambio,importe,descuento,descuento2,sistemorig,concepto,serie,fecha,codcteprov,codagente,referencia,afecta,gasto1,gasto2,gasto3,tipomov,edotrans,concep,folio) VALUES(1,1.0,0,0,0,'10',?,'1','" & dtFecha.ToString("dd/MM/yyyy") & "','(NINGUNO)','','Alta RenvoRo','0',0,0,0,'Costos',0,'CT'," & dFolio & ")", txtCodConcep.Text)
            ' The new document's id is taken as the highest iddocto, read right after the insert.
            iIdDocto = iCLSdevuelveDts.DevuelveValor("TOP 1(iddocto)", "transacciodocto", "ORDER BY iddocto DESC", "S").Trim
            'creo los movimientos del documento
            Dim sIdProd, sIdAlm, iIdClasi, sIdUnidad As String
            sIdProd = Nothing
            If rdbCostoAdmin.Checked Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The ids looked up here and below are placed unquoted in the movement INSERT,
                    ' so each must read as a number or as NULL in SQL.
                    sIdProd = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", TxtCodigo.Text)
                Else
                    sIdProd = ConsultaParametros.Valor("SELECT CIDPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", TxtCodigo.Text)
                End If
            Else
                sIdProd = ConsultaParametros.Valor("SELECT idgtoext FROM tblgextras where codgtoext=?", "NULL", TxtCodigo.Text)
            End If
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sIdAlm = ConsultaParametros.Valor("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01=?", "NULL", txtCodAlm.Text)
            Else
                sIdAlm = ConsultaParametros.Valor("SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN=?", "NULL", txtCodAlm.Text)
            End If

            sIdUnidad = Nothing
            If rdbCostoAdmin.Checked Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    sIdUnidad = ConsultaParametros.Valor("SELECT cidunida01 FROM MGW10005 WHERE ccodigop01=?", "NULL", TxtCodigo.Text)
                Else
                    sIdUnidad = ConsultaParametros.Valor("SELECT CIDUNIDADBASE FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", TxtCodigo.Text)
                End If
            Else
                sIdUnidad = ConsultaParametros.Valor("SELECT iunigtoext FROM tblgextras where codgtoext=?", "NULL", TxtCodigo.Text)
            End If
            ' The amount text goes unquoted into the unidades column. The txtImporte KeyPress
            ' handler limits what can be typed into it.
            ConsultaParametros.Ejecuta("INSERT INTO transacciomovi(iddocto,consec,unidades,precio,costo,codprod,codalm,referen,codclasif,ordprod,idprod,idalm,idunidad,lote,doctoext,series,fechaprod)VALUES(" & iIdDocto & ",100," & txtImporte.Text & ",0,0,?,?,'','',''," & sIdProd & "," & sIdAlm & "," & sIdUnidad & ",'','','1','" & dtFecha.ToString("dd/MM/yyyy") & "')", TxtCodigo.Text, txtCodAlm.Text)

            If OdbConnection.sTipoSistema = "AdminPAQ" Then

            End If

            'Actualizo costo en via catalo y en el prorrateo
            Dim sFolio, sFoliRelac As String
            ' Every row of this save shares one log folio, one more than the highest in
            ' tblprorrateoop. For example, 7 gives 8, and "NULL" or empty becomes 0 and then 1.
            sFoliRelac = iCLSdevuelveDts.DevuelveValor("TOP 1 folio", "tblprorrateoop", "GROUP BY folio ORDER BY folio DESC", "S").Trim
            If sFoliRelac = "NULL" Or sFoliRelac = "" Then sFoliRelac = 0
            sFoliRelac = CInt(sFoliRelac) + 1
            Dim sIdMov, dCostoReal As String
            ' The loop covers rows 0 through RowCount - 2, so the grid's last row is not
            ' processed.
            For i = 0 To dgvProrrateo.RowCount - 2
                sIdMov = dgvProrrateo.Item(0, i).Value
                ' The new unit cost is column 6 divided by column 4, plus column 7. For example,
                ' 500 / 10 + 2 gives 52.
                dCostoReal = CDbl(dgvProrrateo.Item(6, i).Value / CDbl(dgvProrrateo.Item(4, i).Value)) + CDbl(dgvProrrateo.Item(7, i).Value)

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' AdminPAQ takes the document id from column 5, and the other system takes it
                    ' from column 1. The printed flag is cleared here and set back to 1 only after
                    ' the SDK call succeeds.
                    iClsManttoTablas.operacion("UPDATE mgw10008 SET cimpreso=0 WHERE ciddocum01=" & dgvProrrateo.Item(5, i).Value)
                Else
                    iClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=0 WHERE CIDDOCUMENTO=" & dgvProrrateo.Item(1, i).Value)
                End If

                'Modifica Costo Promedio
                iclsFuncionesSDK.iniciaSDK()
                ' The SDK is started and ended around each row's call. A nonzero result shows the
                ' error and ends the method, so rows already done stay saved and the current
                ' document keeps its printed flag at 0.
                lResVal = SDK_ADMW.fModificaCostoEntrada(sIdMov, dCostoReal)

                If lResVal = 0 Then
                    Dim sFolioDocto As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The document folio is placed unquoted in the log insert below.
                        sFolioDocto = iCLSdevuelveDts.DevuelveValor("cfolio", "mgw10008", "WHERE ciddocum01=" & dgvProrrateo.Item(5, i).Value, "S")
                    Else
                        sFolioDocto = iCLSdevuelveDts.DevuelveValor("cfolio", "admDocumentos", "WHERE CIDDOCUMENTO=" & dgvProrrateo.Item(1, i).Value, "S")
                    End If
                    Dim sTipoFichoo As String

                    If rdbCostoAdmin.Checked Then
                        sTipoFichoo = "SA"
                    Else
                        sTipoFichoo = "SP"
                    End If
                    Dim SMonto As Double
                    ' The amount written to tblmovcostos is the rise over the captured cost in
                    ' column 9. For example, 52 - 50 gives 2.
                    SMonto = CDbl(dCostoReal) - CDbl(dgvProrrateo.Item(9, i).Value)

                    'INSERTO EN LA BITACORA DEL COSTO
                    iClsManttoTablas.operacion("INSERT INTO tblprorrateoop(folio,ordprod,foliodocto,costoant,costonue,codigo,descrip,cantidad)VALUES(" & sFoliRelac & ",'" & dgvProrrateo.Item(0, i).Value & "'," & sFolioDocto & "," & CDbl(dgvProrrateo.Item(6, i).Value) & "," & dCostoReal & ",'" & dgvProrrateo.Item(3, i).Value & "','" & dgvProrrateo.Item(10, i).Value & "'," & CDbl(dgvProrrateo.Item(4, i).Value) & ")")
                    'INSERTO EN LOS COSTOS QUE SE VAN A PRORRATEAR
                    iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)VALUES('" & dgvProrrateo.Item(11, i).Value & "'," & SMonto & "," & iIdServicio & "," & dgvProrrateo.Item(5, i).Value & "," & CDbl(dgvProrrateo.Item(2, i).Value) & "," & dgvProrrateo.Item(0, i).Value & ",'" & dtFecha.ToString("MM/dd/yyyy") & "','99','" & sTipoFichoo & "')")

                    'ACTUALIZO EN EL MATERIA PRIMA DE LA ORDEN DE PROD
                    Dim sIdProdM As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The product comes from the movement itself and picks which 'MN' cost
                        ' rows of this order receive the new unit cost.
                        sIdProdM = iCLSdevuelveDts.DevuelveValor("cidprodu01", "mgw10010", "WHERE cidmovim01=" & sIdMov, "S").Trim
                    Else
                        sIdProdM = iCLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admMovimientos", "WHERE CIDMOVIMIENTO=" & sIdMov, "S").Trim
                    End If
                    iClsManttoTablas.operacion("UPDATE tblmovcostos SET costo=" & CDbl(dCostoReal) & " WHERE ordprod='" & dgvProrrateo.Item(11, i).Value & "' and idprodu01=" & sIdProdM & " and tipo='MN'")
                Else
                    MensajeError(lResVal)
                    iclsFuncionesSDK.terminaSDK()
                    Exit Sub
                End If
                iclsFuncionesSDK.terminaSDK()

                'Activo la impresion del documento
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    iClsManttoTablas.operacion("UPDATE mgw10008 SET cimpreso=1 WHERE ciddocum01=" & dgvProrrateo.Item(5, i).Value)
                Else
                    iClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=1 WHERE CIDDOCUMENTO=" & dgvProrrateo.Item(1, i).Value)
                End If
            Next

            If OdbConnection.sTipoSistema = "AdminPAQ" Then

            End If
            MsgBox("La operación se realizó de forma satisfactoria", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns MAX(folio) + 1 over the 'CT' documents, so 41 gives 42. With no documents the result
    ''' is 1. On an exception the message is shown and the result stays 0, which makes the save
    ''' stop.
    ''' </summary>
    Private Function dSiguienteFolio() As Double
        Try
            Dim sFolio As String = iCLSdevuelveDts.DevuelveValor("MAX(folio)", "transacciodocto", "WHERE concep='CT'", "S").Trim
            If sFolio = "NULL" Or sFolio = "" Then
                dSiguienteFolio = 1
            Else
                dSiguienteFolio = CInt(sFolio) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Every keystroke in the amount box passes through iCLSLlenaControl.numeros before it is
    ''' accepted.
    ''' </summary>
    Private Sub txtImporte_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        iCLSLlenaControl.numeros(e, txtImporte, 2)
    End Sub

    Private Sub LblInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInfo.LostFocus
        ' Leaving the message label clears the message that the validations showed.
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        nuevo()
        tsbGuardar.Enabled = True
    End Sub
    ''' <summary>
    ''' Clears the inputs and the prorating grid and resets the date to now. The order grids and
    ''' combos keep their contents.
    ''' </summary>
    Private Sub nuevo()
        TxtCodigo.Text = ""
        TxtDescrip.Text = ""
        txtCodConcep.Text = ""
        txtDesConcep.Text = ""
        txtCodAlm.Text = ""
        txtDesAlm.Text = ""
        txtImporte.Text = ""
        dtpFecha.Value = Now()
        dgvProrrateo.Rows.Clear()
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Returns a new list that holds the given values in order. An empty call gives an empty list.
    ''' </summary>
    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As List(Of T)
        Dim lista As List(Of T) = New List(Of T)
        lista.AddRange(valores)
        Return lista
    End Function

    ''' <summary>
    ''' The last character of the picture name picks the slot, so ptbOpc2 reads index 1 in expanded
    ''' and grSize. Only three pictures are wired to this handler, so the digit is 1 to 3.
    ''' </summary>
    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ptbOpc1.Click, ptbOpc2.Click, ptbOpc3.Click

        pic = TryCast(sender, System.Windows.Forms.PictureBox)
        ' Each cast that fails returns before any state changes.
        If pic Is Nothing Then Return
        expanderPanel = TryCast(pic.Parent, System.Windows.Forms.Panel)
        If (expanderPanel Is Nothing) Then Return
        expanderGroup = TryCast(expanderPanel.Parent, System.Windows.Forms.GroupBox)
        If (expanderGroup Is Nothing) Then Return
        Dim nombre As Integer = CInt(Microsoft.VisualBasic.Right(pic.Name, 1)) - 1
        Dim expandido As Boolean = expanded(nombre)
        Dim tamaño_panel As System.Drawing.Size = grSize(nombre)

        ' The comparison flips the stored state. Expanding restores the group's saved size, and
        ' collapsing shrinks it to its panel's size.
        expandido = expandido = False
        If expandido Then
            pic.Image = My.Resources.Resources.ExpanderUp
            expanderGroup.Size = tamaño_panel
        Else
            pic.Image = My.Resources.Resources.ExpanderDown
            expanderGroup.Size = expanderPanel.Size
        End If
        expanded(nombre) = expandido

    End Sub
    ''' <summary>
    ''' Each of the three handlers clears the other two, so exactly one filter mode is checked.
    ''' tsbAceptarMovEnl reads that mode when it builds its condition.
    ''' </summary>
    Private Sub rdbFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.Click
        rdbFolio.Checked = False
        rdbLibre.Checked = False
        rdbFecha.Checked = True
    End Sub

    Private Sub rdbFolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.Click
        rdbFecha.Checked = False
        rdbLibre.Checked = False
        rdbFolio.Checked = True
    End Sub

    Private Sub rdbLibre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.Click
        rdbFolio.Checked = False
        rdbFecha.Checked = False
        rdbLibre.Checked = True
    End Sub

    ''' <summary>
    ''' The start combo's text is cut just before the clave from tblconceptostk. For example, "12"
    ''' followed by the clave leaves "12", and the end list is then reloaded with orders from 12
    ''' upward. Text without the clave makes Substring throw, and the Catch shows the message.
    ''' </summary>
    Private Sub cmbFolioInicio_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedValueChanged
        Try
            Dim sSerieDoc As String = iCLSdevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            Dim sFolio As String = cmbFolioInicio.Text
            sFolio = sFolio.Substring(0, sFolio.IndexOf(sSerieDoc))
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' This filter leaves out the bcierrecos=0 test that the first load of the end list
                ' uses.
                Me.cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & sFolio & " AND padre='0' and ent_prod>0", 0).Tables(0)
            Else
                Me.cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & sFolio & " AND padre='0' and ent_prod>0", 1).Tables(0)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected order, folio and ident, into dgvDestino. Free selection mode builds its
    ''' ident list from column 1 of dgvDestino.
    ''' </summary>
    Private Sub btnAgregaUno_Click(sender As Object, e As EventArgs) Handles btnAgregaUno.Click
        'Agregar un renglon
        If dgvFuente.RowCount > 0 Then
            dgvDestino.Rows.Add(dgvFuente.Item(0, dgvFuente.CurrentRow.Index).Value, dgvFuente.Item(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If
    End Sub
    ''' <summary>
    ''' Copies every order in turn and then empties the source, so an order is never in both grids.
    ''' </summary>
    Private Sub btnAgregaTodo_Click(sender As Object, e As EventArgs) Handles btnAgregaTodo.Click
        For i As Integer = 0 To dgvFuente.RowCount - 1
            dgvDestino.Rows.Add(dgvFuente.Item(0, i).Value, dgvFuente.Item(1, i).Value)
        Next
        dgvFuente.Rows.Clear()
    End Sub

End Class
End Namespace
