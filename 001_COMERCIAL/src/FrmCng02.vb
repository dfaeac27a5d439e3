' Lets the user view, save and test the SQL Server address kept in tblconceptostk. Each action
' runs on its own BackgroundWorker. The first ensures the configuration rows exist and loads the
' address when the form opens. The second writes the text box back, and the third tries to read a
' date from the host typed in the box. Every worker start is paired with a wait message and
' BloqueaControl(Me, True), which the matching RunWorkerCompleted handler undoes with False; the
' save button is enabled by edits and a failed test, and disabled by a successful one.
Imports System.ComponentModel
Imports System.Net.Dns
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.Net.Sockets

Namespace COMERCIAL
Public Class FrmCng02
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' Filled by the first worker with the server row; it stays Nothing when that load throws,
    ''' which its completed handler checks.
    ''' </summary>
    Dim dttDatosServer As DataTable
    Dim dttIPsServers As DataTable

    ''' <summary>
    ''' Text result of the third worker; an empty string is the only failure signal the completed
    ''' handler reads.
    ''' </summary>
    Dim fechaServidor As String = ""
    Dim dirServer As String = ""
    Dim rutactual As String
    Dim rutatemp As String
    Private Sub FRMCNG02_v2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        ' Mid is 1-based and LastIndexOf is 0-based, so this keeps the text before the last "\";
        ' "C:\Emp\E01" gives "C:\Emp". Only an AdminPAQ company is a folder path; the other systems
        ' name a database, as the other configuration forms take it.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        End If
        CreaConnection(rutactual, sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Fecha del Servidor")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Disposes all three workers when the window handle is destroyed.
    ''' </summary>
    Private Sub FRMCNG02_v2_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
        BackgroundWorker3.Dispose()
    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
    Private Sub CargarDatosServer()
        Try
            ' Each row is inserted only when missing, so reopening the form never duplicates it; a
            ' new server row has an empty clave, which later shows as an empty box.
            If ICLSDevuelveDts.DevuelveBand("clave", "tblconceptostk", "WHERE ident = 2 AND ctipodoc = 5001") = False Then 'BUSCO SI EXISTE RUTA DE SERVER
                ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES( 2, '', 'Dirección del Servidor SQL Server', 'Admin', 5001, 0)") 'CREO RUTA DE SERVER POR DEFAULT
            End If
            ' Only the server row is loaded; the companies-folder row is just ensured to exist.
            dttDatosServer = ICLSDevuelveDts.DevuelveDTS("*", "tblconceptostk", "WHERE ident = 2 AND ctipodoc = 5001", 0).Tables(0)
            If ICLSDevuelveDts.DevuelveBand("clave", "tblconceptostk", "WHERE ident = 3 AND ctipodoc = 5002") = False Then 'BUSCO SI EXISTE RUTA DE EMPRESAS
                ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES( 3, '', 'Ruta de la Carpeta de Empresas', 'Admin', 5002, 1)") 'CREO RUTA DE EMPRESAS POR DEFAULT SI NO EXISTE
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarDatosServer()
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim dirIpserver As Array
        ' When the load failed there is no row to show, so the form is only unlocked and the box
        ' left untouched.
        If dttDatosServer Is Nothing Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            ICLSLlenaControl.BloqueaControl(Me, False)
            Exit Sub
        End If
        ' Keeps just the host part of clave: splitting on ":" drops a port and splitting on "\"
        ' drops an instance, so "SRV01\SQLEXPRESS:1433" gives "SRV01\SQLEXPRESS", then "SRV01".
        ' Setting the box raises TextChanged, which enables save.
        dirIpserver = Trim(dttDatosServer.Rows(0)("clave")).Split(":")
        If dirIpserver(0) = "" Then
            txtIPServidor.Text = ""
        Else
            Dim loPartes As Array = dirIpserver(0).Split("\")
            txtIPServidor.Text = loPartes(0)
        End If
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub
    Private Sub cmdComprobarConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Any change, including ones made in code, clears the message and re-enables save, so a
    ''' changed address can be stored again.
    ''' </summary>
    Private Sub txtIPServidor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPServidor.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        tstGuardar.Enabled = True
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ICLSLlenaControl.BloqueaControl(Me, True)
        dirServer = txtIPServidor.Text.Trim()

        BackgroundWorker2.RunWorkerAsync()
    End Sub
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        GuardarDatosServer()
    End Sub
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar")
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub
    Private Sub GuardarDatosServer()
        Try
            'GUARDO RUTA DE SERVER
            ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 0, clave = '" & Replace(txtIPServidor.Text.Trim(), "'", "''") & "' WHERE ident = 2 AND ctipodoc = 5001")
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Try
            Dim dtFecha As DateTime = New DateTime()
            ' A DateTime.MinValue result and any exception both end as an empty fechaServidor,
            ' which the completed handler reports as a connection error.
            dtFecha = ICLSLlenaControl.GetNetRemoteTOD(txtIPServidor.Text.Trim())
            If dtFecha = DateTime.MinValue Then
                fechaServidor = ""
            Else
                ' Assigning a DateTime to this String converts it with the current culture's date
                ' format.
                fechaServidor = dtFecha
            End If
        Catch ex As Exception
            fechaServidor = ""

        End Try

    End Sub
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        If fechaServidor = "" Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error al tratar de conectar al servidor, verifique su IP")
            lblFechaSrv.Text = ""
            ' After a failed test save stays enabled, so an address can be stored even if it could
            ' not be reached.
            tstGuardar.Enabled = True
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Conexión al servidor exitosa... Puede continuar")
            lblFechaSrv.Text = "Fecha del Servidor: " & fechaServidor
            ' An empty box is filled with this machine's IPv4 address; that assignment raises
            ' TextChanged, which enables save, so the line after it disables it again.
            If txtIPServidor.Text = "" Then
                txtIPServidor.Text = GetLocalHostIP()
            End If
            tstGuardar.Enabled = False
        End If
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    Private Function GetLocalHostIP() As String
        ' Each octet must be 0 to 255, so entries with no dotted IPv4 text are skipped; the first
        ' matching address in resolution order is returned, or an empty string when none matches.
        Dim rxIP As New Regex("\b(?:(?:25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.){3}(?:25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b")
        Dim rxMatch As Match
        Dim host As IPHostEntry = GetHostEntry(GetHostName())
        For Each ip As IPAddress In host.AddressList
            rxMatch = rxIP.Match(ip.ToString)
            If rxMatch.Success() Then
                Return ip.ToString
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Starts the connection test with the same wait message and lock used on load and save.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker3.RunWorkerAsync()
    End Sub
End Class
End Namespace
