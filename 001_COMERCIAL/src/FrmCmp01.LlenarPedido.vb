' Picks a document folio for the selected concept through a search dialog, then loads that
' document's header and line movements into dtPedido on a background worker. Which table schema
' the SQL uses depends on OdbConnection.sTipoSistema: the mgw tables when it is "AdminPAQ", the
' adm tables otherwise. btnFolio_Click passes the query pieces to Catalogo, which stores them in
' shared OdbConnection fields before opening the search. When a code comes back, llenarPedido
' locks the form and starts bgwLlenar. DoWork runs llenarTabla, and RunWorkerCompleted unlocks the
' form and calls llenar.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    Private Sub btnFolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolio.Click
        Try
            Dim msql As String = ""
            ' Both branches double any single quote in the concept code so it cannot close the SQL
            ' string literal early.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                'tabla, cmp1, cmp2, cmp3, posicion(0 o 1)
                Catalogo("str(Cfolio)", _
                             "Crazonso01", _
                             "mgw10008.Ciddocum01", _
                             "mgw10008 INNER JOIN mgw10006 ON mgw10008.cidconce01=mgw10006.cidconce01", _
                             "WHERE ccodigoc01='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "' AND", txtFolio)
            Else
                Catalogo("str(Cfolio)", _
                             "CRAZONSOCIAL", _
                             "admDocumentos.CRAZONSOCIAL", _
                             "admDocumentos INNER JOIN admConceptos ON admDocumentos.CIDCONCEPTODOCUMENTO=admConceptos.CIDCONCEPTODOCUMENTO", _
                             "WHERE CCODIGOCONCEPTO='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "' AND", txtFolio)
            End If

            ' GCodigo is shared state left by the search form, and a blank value means nothing was
            ' chosen. In that case the current folio is not reloaded.
            If FrmGen002_Busquedas.GCodigo.Trim <> "" Then
                txtFolio.Text = FrmGen002_Busquedas.GCodigo.Trim
                ' idPedido is reset before the reload starts, so no value from a previously loaded
                ' document carries over.
                idPedido = 0
                llenarPedido()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "COMUNES"
    ''' <summary>
    ''' Query pieces travel to the search through shared OdbConnection fields rather than
    ''' parameters, so all five must be set before BuscaF3 runs. The chosen code is then copied into
    ''' txtControl, and pos is passed through unchanged with a default of 0.
    ''' </summary>
    Private Sub Catalogo(ByVal cmp1 As String, ByVal cmp2 As String, ByVal cmp3 As String, ByVal tabla As String, ByVal cond As String, ByRef txtControl As TextBox, Optional ByVal pos As Integer = 0)
        Try
            'tabla, cmp1, cmp2, cmp3, posicion(0 o 1)
            OdbConnection.GCampo1 = cmp1
            OdbConnection.GCampo2 = cmp2
            OdbConnection.GCampo3 = cmp3
            OdbConnection.Gtabla = tabla
            OdbConnection.GCondicion = cond
            IClsConfiguraControl.BuscaF3(txtControl, pos)
            txtControl.Text = FrmGen002_Busquedas.GCodigo.Trim
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "PROCESOS EN HILO"
    ''' <summary>
    ''' The form is locked before RunWorkerAsync because calling it again while bgwLlenar is still
    ''' busy raises InvalidOperationException, and the lock keeps the button from being clicked
    ''' twice.
    ''' </summary>
    Private Sub llenarPedido()
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Espere un momento... proceso activo", MensajeExito)
        picMensajes.Focus()
        ICLSLlenaControl.BloqueaControl(Me, True)
        bgwLlenar.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' This handler runs on the UI thread. The form is unlocked and the message cleared before the
    ''' error check, so a failed load never leaves the form locked, but it does skip llenar.
    ''' </summary>
    Private Sub bgwLlenar_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwLlenar.RunWorkerCompleted
        Try
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", MensajeInfo)
            picMensajes.Focus()
            ICLSLlenaControl.BloqueaControl(Me, False)
            If e.Error IsNot Nothing Then
                MessageBox.Show(e.Error.Message)
                Exit Sub
            End If
            llenar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Any exception thrown by llenarTabla here is not caught locally; it arrives as e.Error in
    ''' RunWorkerCompleted.
    ''' </summary>
    Private Sub bgwLlenar_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwLlenar.DoWork
        llenarTabla()
    End Sub
#End Region
    Private Sub llenarTabla()
        Dim msql As String = ""
        Dim tabla As String
        Dim cond As String

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' The AdminPAQ column names are used as they are. The other branch aliases its longer
            ' names to these same names, so dtPedido has identical columns under either schema.
            msql = "M2.Ccodigoc01,M8.Crazonso01,M34.Cnombrem01,M8.Ctipocam01,M8.Cfecha,M8.Cfechave01,M8.Cfechaen01,M8.Cseriedo01,M8.Cobserva01,M8.Creferen01,M8.Cneto,M8.Cimpuesto1,M8.Ctotal,M8.Cimpreso,M8.CTOTALUN01,M8.CUNIDADE01,M2.Cidclien01,M8.CCANCELADO,M8.Ctextoex01,M8.Ctextoex02,M8.Ctextoex03,M8.Cimporte01,M8.Cimporte02,M8.Cimporte03,M8.Ciddocum01,M8.Cdescuen01,M2.Cidmoneda,M2.Cidmoneda2,M5.Ccodigop01,M5.Cnombrep01,M10.Cunidades,M10.Cprecio,M3.Ccodigoa01,M26.CNOMBREU01,M10.Cneto,M10.Cimpuesto1,M10.Ctotal,M10.Cidmovim01,M10.Cfechaex01,M10.Cobserva01,M10.Cdescuen01,M10.Cporcent06"
            tabla = "mgw10008 as M8 INNER JOIN mgw10002 as M2 ON M8.Cidclien01=M2.Cidclien01 INNER JOIN mgw10034 as M34 ON M8.Cidmoneda=M34.cidmoneda INNER JOIN Mgw10010 as M10 ON M10.Ciddocum01=M8.Ciddocum01 INNER JOIN mgw10005 as M5 ON M10.Cidprodu01=M5.Cidprodu01 INNER JOIN mgw10003 as M3 ON M10.Cidalmacen=M3.Cidalmacen INNER JOIN mgw10026 as M26 ON M10.Cidunidad=M26.Cidunidad INNER JOIN Mgw10006 as M6 ON M8.Cidconce01=M6.cidconce01 "
            ' Val reads the folio's leading digits, for example "12A" gives 12 and "abc" gives 0.
            ' The concept filter uses sCodConcepto, not the combo's current value.
            cond = "WHERE M6.Ccodigoc01='" & sCodConcepto.Trim.Replace("'", "''") & "' AND cfolio=" & Val(txtFolio.Text.Trim)

        Else
            msql = "M2.CCODIGOCLIENTE Ccodigoc01,M8.CRAZONSOCIAL Crazonso01,M34.CNOMBREMONEDA Cnombrem01,M8.CTIPOCAMBIO Ctipocam01,M8.Cfecha,M8.CFECHAVENCIMIENTO Cfechave01,M8.CFECHAENTREGARECEPCION Cfechaen01,M8.CSERIEDOCUMENTO Cseriedo01,M8.COBSERVACIONES Cobserva01,M8.CREFERENCIA Creferen01,M8.Cneto,M8.Cimpuesto1,M8.Ctotal,M8.Cimpreso,M8.CTOTALUNIDADES CTOTALUN01,M8.CUNIDADESPENDIENTES CUNIDADE01,M2.CIDCLIENTEPROVEEDOR Cidclien01,M8.CCANCELADO,M8.CTEXTOEXTRA1 Ctextoex01,M8.CTEXTOEXTRA2 Ctextoex02,M8.CTEXTOEXTRA3 Ctextoex03,M8.CIMPORTEEXTRA1 Cimporte01,M8.CIMPORTEEXTRA2 Cimporte02,M8.CIMPORTEEXTRA3 Cimporte03,M8.CIDDOCUMENTO Ciddocum01,M8.CDESCUENTODOC1 Cdescuen01,M2.Cidmoneda,M2.Cidmoneda2,M5.CCODIGOPRODUCTO Ccodigop01,M5.CNOMBREPRODUCTO Cnombrep01,M10.Cunidades,M10.Cprecio,M3.CCODIGOALMACEN Ccodigoa01,M26.CNOMBREUNIDAD CNOMBREU01,M10.Cneto,M10.Cimpuesto1,M10.Ctotal,M10.CIDMOVIMIENTO Cidmovim01,M10.CFECHAEXTRA Cfechaex01,M10.COBSERVAMOV Cobserva01,M10.CDESCUENTO1 Cdescuen01,M10.CPORCENTAJEIMPUESTO1 Cporcent06"
            tabla = "admDocumentos as M8 INNER JOIN admClientes as M2 ON M8.CIDCLIENTEPROVEEDOR=M2.CIDCLIENTEPROVEEDOR INNER JOIN admMonedas as M34 ON M8.Cidmoneda=M34.cidmoneda" & _
                          " INNER JOIN admMovimientos as M10 ON M10.CIDDOCUMENTO=M8.CIDDOCUMENTO INNER JOIN admProductos as M5 ON M10.CIDPRODUCTO=M5.CIDPRODUCTO" & _
                          " INNER JOIN admAlmacenes as M3 ON M10.Cidalmacen=M3.Cidalmacen INNER JOIN admUnidadesMedidaPeso as M26 ON M10.Cidunidad=M26.Cidunidad" & _
                          " INNER JOIN admConceptos as M6 ON M8.CIDCONCEPTODOCUMENTO=M6.CIDCONCEPTODOCUMENTO"
            cond = "WHERE M6.CCODIGOCONCEPTO='" & sCodConcepto.Trim.Replace("'", "''") & "' AND cfolio=" & Val(txtFolio.Text.Trim)
        End If
        'consulta
        dtPedido = ICLSdevuelveDts.DevuelveDTS(msql, tabla, cond).Tables(0)
    End Sub

End Class
End Namespace
