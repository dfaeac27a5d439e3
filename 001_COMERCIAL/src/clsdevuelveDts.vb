' Builds SELECT statements from caller-supplied field, table and condition text and returns the
' results as a DataSet. When OdbConnection.sTipoSistema is "AdminPAQ", the query goes to a web
' service on port 9870 when the data source is a UNC path, and otherwise through OLE DB after a
' series of SET commands. Any other system type queries SQL Server. DevuelveBand, DevuelveValor
' and RevBloqueo all call DevuelveDTS and reduce its first table to a flag, a single trimmed value
' or a lock result.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.ServiceModel
Imports System.ServiceModel.Channels


Namespace COMERCIAL
Public Class CLSdevuelveDts
    ''' <summary>
    ''' Errors of the three caught kinds are shown in a message box, and the DataSet is returned as
    ''' far as it was filled, possibly with no table. DevuelveBand and DevuelveValor then raise an
    ''' exception when they index Tables(0).
    ''' </summary>
    Public Function DevuelveDTS(ByVal campos As String, ByVal tabla As String, Optional ByVal condicion As String = "", Optional ByVal estatus As Byte = 0) As DataSet
        Dim oledCon As OleDbConnection = Nothing
        Dim ds As New DataSet
        Dim ServicioPRINOVIO As String = ""
        Dim index As Int32
        Dim sVerify As String
        Dim direccionPAQ As String
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                oledCon = OdbConnection.getConnection
                If oledCon.State = ConnectionState.Closed Then
                    oledCon.Open()
                End If
                direccionPAQ = oledCon.DataSource
                ' A data source that starts with \\ is a UNC path, so the query is forwarded to
                ' the service on that host instead of being opened over the share.
                If direccionPAQ.StartsWith("\\") = True Then
                    ' Sets process-wide that HTTP requests are sent without waiting for a
                    ' 100-Continue reply.
                    System.Net.ServicePointManager.Expect100Continue = False
                    ' The host is taken from OdbConnection.ruta: for "\\SRV\Data\X", Mid from
                    ' position 3 gives "SRV\Data\X", IndexOf finds the backslash at 3, and
                    ' Mid(…,1,3) gives "SRV". A ruta with no backslash after the host gives an
                    ' index of -1, and Mid then throws ArgumentException.
                    ServicioPRINOVIO = Mid(OdbConnection.ruta, 3)
                    index = ServicioPRINOVIO.IndexOf("\")
                    ServicioPRINOVIO = Mid(ServicioPRINOVIO, 1, index)

                    Dim endpoint = New EndpointAddress("http://" & ServicioPRINOVIO & ":9870/Servicios/ServicioPRINOVIO")
                    Dim binding = New BasicHttpBinding
                    Dim swfRutaGlobal As String = OdbConnection.ruta

                    Dim client As ServicioPRINOVIOClient
                    client = New ServicioPRINOVIOClient(binding, endpoint)
                    ' Allows replies up to Int32.MaxValue bytes so large tables can be received.
                    binding.MaxReceivedMessageSize = 2147483647
                    Dim dts As DataTable = client.DevuelveDTS(OdbConnection.ruta, campos, tabla, condicion).Informacion
                    ds.Tables.Add(dts)

                    sVerify = "SELECT " + campos + " From " + tabla + " " + condicion
                    client.Close()
                Else
                    ' These commands, in Visual FoxPro syntax, set exact string comparison, shared
                    ' access with record locking, a one-second lock retry, hidden deleted records
                    ' and version-7 engine behavior on the same connection before the SELECT runs.
                    Dim Comando As New OleDbCommand("", oledCon)
                    Comando.CommandText = "SET EXACT ON"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET ANSI ON"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET EXCLUSIVE OFF"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET MULTILOCKS ON"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET REPROCESS TO 1 SECONDS"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET DELETE ON"
                    Comando.ExecuteNonQuery()
                    Comando.CommandText = "SET ENGINEBEHAVIOR 70"
                    Comando.ExecuteNonQuery()
                    ' The parts are joined as given, so condicion must carry its own WHERE
                    ' keyword: fields "A,B", table "T" and condicion "WHERE A=1" give "SELECT A,B
                    ' From T WHERE A=1".
                    sVerify = "SELECT " + campos + " From " + tabla + " " + condicion
                    Dim rsTablas As New OleDbDataAdapter(sVerify, oledCon)
                    rsTablas.Fill(ds)
                End If
            Else
                ' The shared SQL connection is replaced from getConnectionSQL and opened if it is
                ' closed. The result goes into a table named "Tabla", and the command times out
                ' after 60 seconds.
                OdbConnection.SQLConnection = OdbConnection.getConnectionSQL
                If OdbConnection.SQLConnection.State = ConnectionState.Closed Then
                    OdbConnection.SQLConnection.Open()
                End If
                sVerify = "SELECT " + campos + " From " + tabla + " " + condicion
                Dim adaptorTablas As New SqlDataAdapter()
                Dim comandoSql As New SqlCommand(sVerify, OdbConnection.SQLConnection)
                comandoSql.CommandTimeout = 60
                adaptorTablas.SelectCommand = comandoSql
                adaptorTablas.Fill(ds, "Tabla")
            End If


        Catch ex As System.ServiceModel.EndpointNotFoundException
            MessageBox.Show(ex.Message)
        Catch ex As FaultException(Of ServidorPRINOVIO.ErrorPRINOVIO)
            MessageBox.Show(ex.Detail.Mensaje)
        Catch err As OleDbException
                MessageBox.Show(err.Message)
        Finally
            ' The null-conditional close covers the SQL path, where oledCon stays Nothing.
            oledCon?.Close()
            OdbConnection.SQLConnection.Close()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Sends a command string to the same service, deriving the host from OdbConnection.ruta just
    ''' as DevuelveDTS does. Only endpoint and service faults are caught, and nothing is returned.
    ''' </summary>
    Sub operacion(cadena As String)
        Try
            Dim ds As New DataSet
            Dim ServicioPRINOVIO As String = ""
            Dim index As Int32
            ServicioPRINOVIO = Mid(OdbConnection.ruta, 3)
            index = ServicioPRINOVIO.IndexOf("\")
            ServicioPRINOVIO = Mid(ServicioPRINOVIO, 1, index)
            Dim endpoint = New EndpointAddress("http://" & ServicioPRINOVIO & ":9870/Servicios/ServicioPRINOVIO")
            Dim binding = New BasicHttpBinding
            Dim swfRutaGlobal As String = OdbConnection.ruta
            Dim client As ServicioPRINOVIOClient
            client = New ServicioPRINOVIOClient(binding, endpoint)
            binding.MaxReceivedMessageSize = 2147483647
            client.Operacion(OdbConnection.ruta, cadena)
            client.Close()
        Catch ex As System.ServiceModel.EndpointNotFoundException
            MessageBox.Show(ex.Message)
        Catch ex As FaultException(Of ServidorPRINOVIO.ErrorPRINOVIO)
            MessageBox.Show(ex.Detail.Mensaje)
        End Try
    End Sub
    Public Function DevuelveBand(ByVal campos As String, ByVal tabla As String, ByVal condicion As String) As Byte
        Dim dtsTabla As DataTable
        ' Any row in the first table gives 1, and a table with no rows gives 0.
        dtsTabla = DevuelveDTS(campos, tabla, condicion, 1).Tables(0)
        If dtsTabla.Rows.Count > 0 Then
            DevuelveBand = 1
        Else
            DevuelveBand = 0
        End If
    End Function
    ''' <summary>
    ''' opcion picks the placeholder for a missing value: "S" gives "NULL", "I" gives "0", "B" gives
    ''' the text "False", and "D" gives " / / " only when there are no rows. Any other letter leaves
    ''' an empty string.
    ''' </summary>
    Public Function DevuelveValor(ByVal campos As String, ByVal tabla As String, Optional ByVal condicion As String = "", Optional ByVal opcion As String = "S") As String

        Dim dtsTabla As DataTable
        dtsTabla = DevuelveDTS(campos, tabla, condicion, 0).Tables(0)
        Dim cadena As String = ""
        If dtsTabla.Rows.Count > 0 Then
            ' With AdminPAQ the first column of the first row is returned trimmed even when it is
            ' empty. Only the SQL path replaces an empty value with a placeholder, and it has no
            ' "D" case.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cadena = Trim(dtsTabla.Rows(0).Item(0).ToString)
            Else
                If dtsTabla.Rows(0).Item(0).ToString = "" Then
                    If opcion = "S" Then
                        cadena = "NULL"
                    ElseIf opcion = "I" Then
                        cadena = "0"
                    ElseIf opcion = "B" Then
                        cadena = False
                    End If
                Else
                    cadena = Trim(dtsTabla.Rows(0).Item(0).ToString)
                End If
            End If
        Else
            If opcion = "S" Then
                cadena = "NULL"
            ElseIf opcion = "I" Then
                cadena = "0"
            ElseIf opcion = "B" Then
                cadena = False
            ElseIf opcion = "D" Then
                cadena = " / / "
            End If
        End If
        Return cadena
    End Function
    Public Function RevBloqueo(ByVal tabla As String, ByVal condicion As String) As Boolean
        Dim bloq As Boolean = False
        ' The first row's LOCK() value, converted with CBool, decides the result. With no rows the
        ' default "NULL" reaches CBool, which throws InvalidCastException.
        If CBool(DevuelveValor(" LOCK() as bloqueo ", tabla, condicion)) = False Then
            bloq = False
        Else
            bloq = True
        End If
        Return bloq
    End Function
    ''' <summary>
    ''' Shows the report form modally, and after it closes renames a ReportesPRINOVIO1 folder under
    ''' the startup path to ReportesPRINOVIO if that folder exists. The rename throws IOException if
    ''' the target name is already taken.
    ''' </summary>
    Public Sub activaReporte(ByVal repFrm As Form)
        repFrm.ShowDialog()
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath + "\ReportesPRINOVIO1") Then
            My.Computer.FileSystem.RenameDirectory(Application.StartupPath + "\ReportesPRINOVIO1", "ReportesPRINOVIO")
        End If
    End Sub

    ''' The estatus argument of DevuelveDTS under the name some callers use.
    Public Enum DataSetDevuelve As Byte
        ''' <summary>
        ''' DevuelveValor passes this value. DevuelveBand passes 1, which has no name here.
        ''' </summary>
        DEVUELVEDATTABLE = 0
    End Enum
End Class
End Namespace
