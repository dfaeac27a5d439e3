' Loads document data for a stock-transfer form and lets the user pick a pending order, using one
' of two database schemas depending on OdbConnection.sTipoSistema ("AdminPAQ" or any other value).
' On load it reads the decimal settings and the concept row with id 2, fills the document-type
' combo, locks the form and starts BackgroundWorker1. The worker fills dtDocumento and dtProducto
' with rows whose tracking state is 15, then the form is unlocked and focus moves to TxtNoPedido.
' F3 or Button4 runs buscaTipo, which opens a search, splits the chosen "folio->serie" text, calls
' llenar and checks whether the order's client is still active.
Namespace COMERCIAL
Partial Public Class FrmTes01
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TxtFechaVen As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Txtserie As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TxtNoPedido As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblEdo As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnConcep As System.Windows.Forms.Button
    Friend WithEvents txtCodCon As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtDesCon As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

#Region "***************** Variables Generales****************"
    Dim campo As String
    Dim tablas As String
    ''' <summary>
    ''' Id of the concept row read on load; it filters both the background document query (through
    ''' tipoDocto) and the F3 search.
    ''' </summary>
    Dim iIdConcep As Integer
    Dim tipoDocto As Integer         'Determina el tipo de Documento
    ''' <summary>
    ''' Disposes the worker when the window handle goes away, so the worker is released when the
    ''' form closes.
    ''' </summary>
    Private Sub FrmTes01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        '----------------------------
        'Referenciadas al final
        '----------------------------
        BackgroundWorker1.Dispose()
    End Sub

#End Region

    Private Sub Frmtes01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim rmod As DataTable

            ' Both branches read the same three decimal settings and the same concept (id 2); only
            ' the table and column names differ between the two schemas.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                decCantidad = IClsDevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim
                decPrecio = IClsDevuelveDts.DevuelveValor("Cdecimal02", "mgw10000", "", "S").Trim
                decTipoCa = IClsDevuelveDts.DevuelveValor("Cdecimal04", "mgw10000", "", "S").Trim

                rmod = IClsDevuelveDts.DevuelveDTS("cidconce01,ccodigoc01,cnombrec01", "mgw10006", "WHERE cidconce01=2", 0).Tables(0)
            Else
                decCantidad = IClsDevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S").Trim
                decPrecio = IClsDevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", "admParametros", "", "S").Trim
                decTipoCa = IClsDevuelveDts.DevuelveValor("CDECIMALESTIPOSCAMBIO", "admParametros", "", "S").Trim

                rmod = IClsDevuelveDts.DevuelveDTS("CIDCONCEPTODOCUMENTO,CCODIGOCONCEPTO,CNOMBRECONCEPTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", 0).Tables(0)
            End If

            ' Takes the first row, so an empty result throws here and the Catch shows the message
            ' before the form is locked or the worker is started.
            iIdConcep = rmod(0).Item(0)
            Me.txtCodCon.Text = rmod(0).Item(1)
            Me.txtDesCon.Text = rmod(0).Item(2)

            'Llenar el tipo de documento    |T Transferencias|
            Call IClsLlenaControl.llenaCombo(CmbTipoDoc, "Ident,Descrip", "tblconceptostk ", "WHERE clave = 'T' AND Ctipodoc = 40")
            LblEdo.Text = ""

            'Configura el form
            Call IClsConfiguraControl.InicializaForm(Me, "Determinación de Crédito")

            'Saca el color del Form
            Me.BackColor = System.Drawing.SystemColors.Control

            '************************* BACKGRPOUND STRING*********************
            Call IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... proceso activo", 1)
            ' The form stays locked until RunWorkerCompleted unlocks it, which keeps input out
            ' while the background queries fill the shared tables.
            Call IClsLlenaControl.BloqueaControl(Me, True)

            ' Because the query filters on id 2, tipoDocto is 2 whenever a row was found; it must
            ' be set before RunWorkerAsync, since LlenarTablas reads it.
            tipoDocto = iIdConcep

            BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Runs on a worker thread, so LlenarTablas only fills fields and does not touch controls.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        LlenarTablas()
    End Sub
    ''' <summary>
    ''' Raised after DoWork finishes, whether or not it threw; this is where the message is cleared,
    ''' the lock is lifted and focus is set.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Call IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
        Call IClsLlenaControl.BloqueaControl(Me, False)
        TxtNoPedido.Focus()

    End Sub
    ''' <summary>
    ''' Builds a join of documents, their movements and the Seguimiento table, keeping only
    ''' documents of type tipoDocto whose tracking state is 15. The second branch aliases its
    ''' columns to the AdminPAQ names, so code that reads dtDocumento and dtProducto sees the same
    ''' columns in either mode.
    ''' </summary>
    Private Sub LlenarTablas()

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            campo = "M8.cfolio,M8.Cfecha,M8.cidclien01,M8.crazonso01,M8.crfc,M8.cfechave01,M8.cneto,M8.CIMPUESTO1,M8.CTOTAL,M8.CTEXTOEX01,M8.ccancelado,M8.cunidade01,M10.CIDPRODU01,M10.CUNIDADES,M10.CPRECIO,M10.CNETO,M10.CIMPUESTO1,M10.CRETENCI01,M10.CTOTAL,M10.CIMPORTE01,M10.CFECHAEX01,M10.COBSERVA01,M8.CIDDOCUM01,M8.cseriedo01"
            ' In AdminPAQ movement numbers are matched to PARTIDA times 100: partida 2 matches
            ' movement 200. The other schema compares CNUMEROMOVIMIENTO with PARTIDA directly.
            tablas = "(Mgw10008 AS M8 LEFT JOIN MGW10010 AS M10 ON M10.CIDDOCUM01=M8.CIDDOCUM01) INNER JOIN Seguimiento ON (M8.cfolio=seguimiento.cfolio and M8.cseriedo01=seguimiento.serie and M10.cnumerom01=(seguimiento.PARTIDA)*100 )"

            dtDocumento = IClsDevuelveDts.DevuelveDTS(campo, tablas, " WHERE M8.ciddocum02 = " & tipoDocto & " AND seguimiento.Estado = 15", 0).Tables(0)
            dtProducto = IClsDevuelveDts.DevuelveDTS("CidProdu01,Ccodigop01,Cnombrep01", "mgw10005", "", 0).Tables(0)

        Else
            campo = "M8.cfolio,M8.Cfecha,M8.CIDCLIENTEPROVEEDOR as cidclien01,M8.CRAZONSOCIAL as crazonso01,M8.crfc,M8.CFECHAVENCIMIENTO as cfechave01,M8.cneto,M8.CIMPUESTO1,M8.CTOTAL,M8.CTEXTOEXTRA1 as CTEXTOEX01,M8.ccancelado,M8.CUNIDADESPENDIENTES as cunidade01,M10.CIDPRODUCTO as CIDPRODU01,M10.CUNIDADES,M10.CPRECIO,M10.CNETO,M10.CIMPUESTO1,M10.CRETENCION1 as CRETENCI01,M10.CTOTAL,M10.CIMPORTEEXTRA1 as CIMPORTE01,M10.CFECHAEXTRA as CFECHAEX01,M10.COBSERVAMOV as COBSERVA01,M8.CIDDOCUMENTO as CIDDOCUM01,M8.cseriedocumento as cseriedo01"
            tablas = "(admDocumentos AS M8 LEFT JOIN admMovimientos AS M10 ON M10.CIDDOCUMENTO=M8.CIDDOCUMENTO) INNER JOIN Seguimiento ON (M8.cfolio=seguimiento.cfolio and M8.CSERIEDOCUMENTO=seguimiento.serie and M10.CNUMEROMOVIMIENTO=seguimiento.PARTIDA)"

            dtDocumento = IClsDevuelveDts.DevuelveDTS(campo, tablas, " WHERE M8.CIDDOCUMENTODE = " & tipoDocto & " AND seguimiento.Estado = 15", 0).Tables(0)
            dtProducto = IClsDevuelveDts.DevuelveDTS("CIDPRODUCTO as CidProdu01,CCODIGOPRODUCTO as Ccodigop01,CNOMBREPRODUCTO as Cnombrep01", "admProductos", "", 0).Tables(0)

        End If

    End Sub
    Private Sub TxtNoPedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNoPedido.KeyPress

        ' Every keystroke in the order box goes through IClsLlenaControl.Letras along with the
        ' event args.
        Call IClsLlenaControl.Letras(e, TxtNoPedido)

    End Sub
    Private Sub TxtNoPedido_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNoPedido.KeyUp

        If e.KeyCode = Keys.F3 Then
            buscaTipo()

        End If

    End Sub
    ''' <summary>
    ''' Puts the search settings in the G* globals, opens the F3 search on TxtNoPedido and reads the
    ''' selected code back from FrmGen002_Busquedas.GCodigo.
    ''' </summary>
    Private Sub buscaTipo()
        Try

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The display column joins folio and series with "->"; the split further down
                ' depends on this separator.
                GCampo1 = "alltrim(str(M8.cfolio)+'->'+cseriedo01)"
                GCampo2 = "Crazonso01"
                GCampo3 = "M8.cfolio"
                Gtabla = "Mgw10008 M8 INNER JOIN Seguimiento Sg ON (M8.cfolio=Sg.cfolio and M8.cseriedo01=Sg.serie)"
                ' The condition limits results to orders (tipodoc 'P') in state 15 and to partida
                ' 1, so each document appears once. The condition ends in "AND ", so the search
                ' code must add one more clause after it.
                GCondicion = "WHERE M8.cidconce01 = " & iIdConcep & " AND Sg.Estado = 15 and tipodoc='P' and partida=1 AND "
            Else
                GCampo1 = "rtrim(ltrim(str(M8.cfolio)+'->'+cseriedocumento))"
                GCampo2 = "CRAZONSOCIAL"
                GCampo3 = "M8.cfolio"
                Gtabla = "admDocumentos M8 INNER JOIN Seguimiento Sg ON (M8.cfolio=Sg.cfolio and M8.cseriedocumento=Sg.serie)"
                GCondicion = "WHERE M8.CIDCONCEPTODOCUMENTO = " & iIdConcep & " AND Sg.Estado = 15 and tipodoc='P' and partida=1 AND "
            End If
            Call IClsConfiguraControl.BuscaF3(TxtNoPedido, 4, 8, Nothing)

            TxtNoPedido.Text = FrmGen002_Busquedas.GCodigo

            ' An empty code means nothing was picked, and the form is left as it was.
            If TxtNoPedido.Text <> "" Then
                Dim cTexto As String = TxtNoPedido.Text
                ' For "125->A", IndexOf("-") is 3, so the folio is "125". IndexOf(">") is 4, so
                ' the series is "A". Text without "-" makes Substring throw, and the Catch reports
                ' it.
                TxtNoPedido.Text = cTexto.Substring(0, cTexto.IndexOf("-"))
                Txtserie.Text = cTexto.Substring(cTexto.IndexOf(">") + 1)
                Call IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
                ' llenar runs before the status lookup, which reads the client code from
                ' TxtCodigo.
                Call llenar()
                Dim cestatus As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Single quotes in the code are doubled so the value stays inside the SQL
                    ' string literal.
                    cestatus = IClsDevuelveDts.DevuelveValor("CESTATUS", "MGW10002", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim

                Else
                    cestatus = IClsDevuelveDts.DevuelveValor("CESTATUS", "admClientes", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim

                End If
                ' A status of "0" disables shipping and the document-type choice. Any other value,
                ' including an empty one, enables them again, so the state does not carry over
                ' from the previous order.
                If cestatus = "0" Then
                    Call IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "El cliente de este pedido ha sido dado de baja", 2)
                    TstEmbarque.Enabled = False
                    CmbTipoDoc.Enabled = False
                Else
                    TstEmbarque.Enabled = True
                    CmbTipoDoc.Enabled = True
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Gives the same search as pressing F3 in the order box.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        buscaTipo()
    End Sub

End Class
End Namespace
