' Drives the loading side of the sales-order release form. On load it reads the current user's key
' from the parent folder's database, then reconnects to the company database, fills the reason
' list, locks the form and starts a background worker. The worker fills the shared document and
' product tables; its completion handler unlocks the form, or closes it if loading failed. An
' order number is typed or picked with F3 or the search button, and a non-empty number is passed
' to llenar. The tipoDocto and bandera fields carry state between these handlers.
Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    Private Sub FrmVts01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FrmVts001_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sRuta As String = FrmPrincipal.PRutaEmpresa
            ' Mid is 1-based and LastIndexOf is 0-based, so the index works as a length that drops
            ' the last backslash and what follows: "C:\Emp\A" gives index 6 and "C:\Emp".
            Dim sRutai = Mid(sRuta, 1, sRuta.LastIndexOf("\"))
            OdbConnection.CreaConnection(sRutai, OdbConnection.sTipoSistema)
            claveUser = IClsDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")

            ' The connection must be switched back here, because every later query, including the
            ' worker's, reads the company database.
            OdbConnection.CreaConnection(sRuta, OdbConnection.sTipoSistema)

            CmbMotivo.DataSource = IClsDevuelveDts.DevuelveDTS("Ident,Descrip", "tblconceptostk", "WHERE clave = 'V' AND Ctipodoc = 40", 1).Tables(0)

            IClsConfiguraControl.InicializaForm(Me, "Liberación de Pedido Ventas")

            BackColor = SystemColors.Control
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Espere un momento... proceso activo", 2)
            IClsLlenaControl.BloqueaControl(Me, 1)

            ' tipoDocto must be set before the worker starts, since LlenarTablas and buscaTipo
            ' both filter on it.
            tipoDocto = DocumentosMgw.PedidoVtas
            LblEdo.Text = ""
            BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread, so it only fills fields and never touches controls.
        LlenarTablas()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", 2)
        ' Any exception from LlenarTablas arrives here; the form closes, because without the
        ' tables it cannot work.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
            Close()
            Exit Sub
        End If
        IClsLlenaControl.BloqueaControl(Me, 0)
        bandera = TipoOperacion.Nuevo
        ' A number already in the box is shown again from the fresh tables.
        If TxtNoPedido.Text <> "" Then
            limpia()
            llenar()
        End If
        TxtNoPedido.Focus()
    End Sub

    Private Sub LlenarTablas()

        campo = "M8.cfolio,M8.Cfecha,M8.cidclien01,M8.crazonso01,M8.crfc,M8.cfechave01," &
        "M8.cneto,M8.CIMPUESTO1,M8.CTOTAL,M8.CTEXTOEX01,M8.ccancelado,M8.cunidade01," &
        "M10.CIDPRODU01,M10.CUNIDADES,M10.CPRECIO,M10.CNETO,M10.CIMPUESTO1,M10.CRETENCI01," &
        "M10.CTOTAL,M10.CIMPORTE01,M10.CFECHAEX01,M10.COBSERVA01,M10.CIDDOCUM01,M10.Cidalmacen,M10.Cidmovim01"

        tablas = "(Mgw10008 AS M8 INNER JOIN MGW10010 AS M10 ON M10.CIDDOCUM01=M8.CIDDOCUM01)"

        ' Keeps only movement rows with cafectae01 = 3 for the current document type, ordered by
        ' folio.
        dtDocumento = IClsDevuelveDts.DevuelveDTS(campo, tablas, " WHERE M8.ciddocum02 = " & tipoDocto & " AND M10.cafectae01=3 order by cfolio", 1).Tables(0)
        dtProducto = IClsDevuelveDts.DevuelveDTS("CidProdu01,Ccodigop01,Cnombrep01", "mgw10005", "", 1).Tables(0)
    End Sub

    Private Sub TxtNoPedido_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtNoPedido.GotFocus
        If bandera = TipoOperacion.Actualiza Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", 2)
        End If
    End Sub
    Private Sub TxtNoPedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNoPedido.KeyPress
        IClsLlenaControl.Letras(e, TxtNoPedido)
    End Sub

    Private Sub TxtNoPedido_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNoPedido.KeyUp
        If e.KeyCode = Keys.F3 Then
            buscaTipo()
        End If
    End Sub

    Private Sub buscaTipo()
        Try
            OdbConnection.GCampo1 = "alltrim(str(cfolio))"
            OdbConnection.GCampo2 = "Crazonso01"
            OdbConnection.GCampo3 = "Cfolio"
            OdbConnection.Gtabla = "Mgw10008"
            ' The trailing AND is left open for the search to complete.
            OdbConnection.GCondicion = " WHERE Ciddocum02 = " & tipoDocto & " AND "
            IClsConfiguraControl.BuscaF3(TxtNoPedido, OdbConnection.MODULO_VENTAS, OdbConnection.CAMPORETORNO1, Nothing)
            ' GCodigo is read after the search closes; an empty value means nothing was chosen and
            ' nothing is loaded.
            TxtNoPedido.Text = Trim(FrmGen002_Busquedas.GCodigo)
            If TxtNoPedido.Text <> "" Then
                llenar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        buscaTipo()
        GrpMotivo.Enabled = TipoOperacion.Nuevo
    End Sub

End Class
End Namespace
