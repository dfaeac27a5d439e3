' Loads sales order data off the UI thread while the form is locked, then shows one grid row per
' order folio. Load locks the controls and starts the worker. The worker fills the dttPedidos,
' dttProductos and dttMgw26 tables through cargarDatos. The completion handler reads dttPedidos on
' the UI thread, binds the grid and unlocks the controls.
Namespace COMERCIAL
Partial Public Class FrmVts04
    Inherits System.Windows.Forms.Form

#Region "METODOS PERSONALIZADOS"

#End Region


    Private Sub FRMVTS04_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub


    ''' <summary>
    ''' The controls stay locked from here until RunWorkerCompleted unlocks them, so the user cannot
    ''' act before the tables are loaded.
    ''' </summary>
    Private Sub FRMVTS04_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.ICLSConfiguraControl.InicializaForm(Me, "Requerimientos de Material - Ventas")
            Me.ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "Espere un momento... Proceso activo", EnumTiposMensaje.PROCESOACTIVO)
            'ocultar controles(bloqueo de controles)
            Me.ICLSLlenaControl.BloqueaControl(Me, True)
            Me.BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs on a thread-pool thread, so cargarDatos only fills the table fields and leaves the
    ''' grid to the completion handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Me.cargarDatos()
    End Sub

    Sub cargarDatos()
        Try

            Dim intCliente As Integer = CInt(Me.ICLSDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", " Where ident=14", "S")) ' Guarde el cliente principal de los remisionados

            ' Documents of the client read above only pass if their movement date is on or after
            ' FECHA_LIMITE; other clients pass regardless of date. For example, with intCliente 5,
            ' a client-5 document dated before the limit is dropped, while one for client 7 is
            ' kept. Because M10 is left-joined, a document with no movements gets a null date and
            ' can pass only through the client test.
            dttPedidos = ICLSDevuelveDts.DevuelveDTS("M8.CFOLIO, alltrim(M8.CRAZONSO01) as CRAZONSO01, alltrim(M8.CTEXTOEX01) as CTEXTOEX01, M8.CUNIDADE01, M10.CIDMOVIM01, M10.CUNIDADE03, M10.CFECHAEX01, M10.CIDPRODU01, M2.CCODIGOC01, M10.CIMPORTE01 AS EXPLOSION, M8.CIDDOCUM01, M10.COBSERVA01",
                                                                " MGW10002 M2 RIGHT JOIN MGW10008 M8 ON M2.CIDCLIEN01=M8.CIDCLIEN01 LEFT JOIN MGW10010 M10 ON M8.CIDDOCUM01=M10.CIDDOCUM01",
                                                                " WHERE (M10.CFECHAEX01>={^" & FECHA_LIMITE & "} OR M8.CidClien01!=" & intCliente & ") AND M8.CUNIDADE01>.01 AND M8.CIDCONCE01=2 AND M8.CCANCELADO=0 AND M8.CFOLIO  IN (SELECT CFOLIO FROM SEGUIMIENTO WHERE ESTADO=21) ORDER BY M8.CFOLIO ASC",
                                                                 3).Tables(0)

            ' The left join keeps products that have no UNIDAD_CONVERSION row, in which case
            ' FactConv is null.
            Me.dttProductos = Me.ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODU01, M5.Ccodigop01, M5.Cnombrep01, M5.Cimporte02, M5.CIDUNIDA01, UC.FactConv",
                                                             "MGW10005 M5 LEFT JOIN UNIDAD_CONVERSION UC ON M5.CIDPRODU01=UC.CIDPRODU01",
                                                             " Where CTIPOPRO01=1 and CSTATUSP01=1",
                                                             3).Tables(0)
            ' The empty filter loads every row of MGW10026.
            Me.dttMgw26 = Me.ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD, CDESPLIE01",
                                                            "MGW10026",
                                                            "",
                                                            CInt(3)).Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is raised on the thread that started the worker, so the grid and controls can be
    ''' updated here.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Each movement row repeats its document's header columns, so grouping on those columns
        ' collapses them into one row per folio and drops the movement columns. Trim here is
        ' applied to the column name, not the value; values come trimmed from alltrim in the
        ' query.
        Dim RESUMEN_FOLIOS = From Pedidos In Me.dttPedidos
    Group Pedidos By Cfolio = Pedidos.Field(Of Double)("CFOLIO"), CRAZONSO01P = Pedidos.Field(Of String)("CRAZONSO01"), CTEXTOEX01P = Pedidos.Field(Of String)(Trim("CTEXTOEX01")), CUNIDADE01P = Pedidos.Field(Of Double)("CUNIDADE01"), CCODIGOC01P = Pedidos.Field(Of String)(Trim("CCODIGOC01")), CIDDOCUM01P = Pedidos.Field(Of Decimal)("CIDDOCUM01")
    Into gCfolio = Group
    Select Cfolio, CRAZONSO01 = CRAZONSO01P, CTEXTOEX01 = CTEXTOEX01P, CUNIDADE01 = CUNIDADE01P, CCODIGOC01 = CCODIGOC01P, CIDDOCUM01 = CIDDOCUM01P

        'Renombre el DataSource del DataGridView y asigne el query'
        Me.grdFolios.DataSource = RESUMEN_FOLIOS.ToArray


        'Desbloquea el Control
        Me.ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "")
        'Mostrar controles(desbloqueo de controles)
        Me.ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

End Class
End Namespace
