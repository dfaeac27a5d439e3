' Writes tracking and rescheduling records by building SQL text and sending each statement through
' one executor, operacion, which picks a route from OdbConnection.sTipoSistema. For AdminPAQ it
' either forwards the statement to the ServicioPRINOVIO web service on a host taken from
' OdbConnection.ruta or runs it over OleDb; any other setting runs it on a SqlConnection.
' mtoSeguimientoLog and mtoLog_Reprograma format literals per setting: Visual FoxPro {^...} dates
' and .T./.F. logicals for AdminPAQ, quoted yyyyMMdd dates and 1/0 otherwise. Each statement opens
' and closes its own connection, so consecutive calls do not share a transaction.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ServiceModel.Channels
Imports System.ServiceModel
Imports COMERCIAL.ServidorPRINOVIO


Namespace COMERCIAL
Public Class ClsManttoTablas

    Public clave, nombre As String
    Public consumoKw, precioKw As Double
    Public linea As Integer

    Public id_molde As Integer
    Public cve_molde, nombreM As String
    Public n_cav As Integer
    Public codigo_m As String

    Public estado, proceso, observ, propiedad As String


    Public Gclave, Gturno As Integer
    Public Gdias As Double
    Public Gproceso, Gmaquinas As String


    '-----------------------Estructura_Detallado---------------------
    Public estpadre, estcodigo, estproducto, estidprodu01, estid_molde As String
    Public estnombre, estlineas, estrh As String
    Public estcomp_mt As String

    Public estunidad, estcantidad As Double

    Public estproceso, estn_optimo, estpeso_u, estpeso_c, estrango As String
    Public RetirarMP As String
    '-----fin

    Sub operacion(ByVal cadena As String)

        ' Runs one SQL statement given as text and returns nothing. cn stays Nothing unless the
        ' OleDb branch runs, which is why the Finally block uses ?. on it. cn2 is always created,
        ' so it can be closed directly, and closing a SqlConnection that was never opened does
        ' nothing.
        Dim cn As OleDbConnection = Nothing
        Dim cn2 As New SqlConnection
        Try

            Dim RutaVB As String = ""
            Dim objp As RegistroAdminPaq = New RegistroAdminPaq
            Dim ds As New DataSet

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Keeps the first 8 characters of the AdminPAQ data path, and comparing them with
                ' "\\" picks the web service or direct OleDb. Substring throws if the path is
                ' shorter than 8 characters, and that exception is not caught here.
                RutaVB = objp.get_information_winpaq(RegistroAdminPaq.TipoInformacion.RutaDatos, "AdminPAQ").Substring(0, 8)
                If RutaVB <> "\\" Then
                    'Pasamos la cadena al WebService

                    Dim Ipservidor As String = Mid(OdbConnection.ruta, 1)
                    ' Mid is 1-based, so this takes text starting at the second character of ruta,
                    ' as many characters as the zero-based position of its first backslash, and
                    ' uses it as the host in the URL.
                    Ipservidor = Mid(Ipservidor, 2, Ipservidor.IndexOf("\"))

                    ' BasicHttpBinding over plain HTTP to port 9870 of that host; the full ruta is
                    ' sent along with the statement in the call below.
                    Dim direccion As EndpointAddress = New EndpointAddress("http://" + Ipservidor + ":9870/Servicios/ServicioPRINOVIO")
                    Dim enlace As New BasicHttpBinding()
                    Dim ruta As String = OdbConnection.ruta

                    'Creamos una instancia del servicio
                    Dim client As New ServicioPRINOVIOClient(enlace, direccion)
                    ' 2147483647 is Int32.MaxValue, the upper bound this property accepts.
                    enlace.MaxReceivedMessageSize = 2147483647 ' Tamaño del archivo que se va a procesar
                    'Hacemos la llamada al webservice

                    client.Operacion(OdbConnection.ruta, cadena)
                    ' Reached only when Operacion returns normally.
                    client.Close()
                Else

                    cn = OdbConnection.getConnection
                    cn.Open()

                    Dim cmd As New OleDbCommand(cadena, cn)
                    cmd.ExecuteNonQuery()

                End If

            Else

                ' Any sTipoSistema other than AdminPAQ is treated as SQL Server.
                cn2 = OdbConnection.getConnectionSQL
                cn2.Open()

                Dim cmd2 As New SqlCommand(cadena, cn2)
                cmd2.ExecuteNonQuery()


            End If

        Catch ex As EndpointNotFoundException
            ' Only endpoint and service-fault errors get a message box, and both are rethrown so
            ' callers still see the failure; OleDb, SQL and other exceptions pass up with no
            ' message here.
            MessageBox.Show(ex.Message)
            Throw
        Catch ex As FaultException(Of ErrorPRINOVIO)
            ' For a typed fault the text shown is Mensaje from the ErrorPRINOVIO detail, not the
            ' generic fault message.
            MessageBox.Show(ex.Detail.Mensaje)
            Throw
        Finally

            cn?.Close()
            cn2.Close()

        End Try

    End Sub


    Sub mtoSeguimientoLog(ByRef folioR As Double, ByRef EstadoR As Integer, ByRef BandInsert As Byte, Optional ByVal observacioR As Int16 = 0, _
                       Optional ByVal deptoR As String = "", Optional ByVal EtiquetasR As String = ".F.", _
                       Optional ByVal agrupa_LotR As String = ".F.", Optional ByVal sTipoDoc As String = "", Optional ByVal sSerieDoc As String = "", _
                       Optional ByVal iPartida As Integer = 0)
        ' Records a state change for a document line keyed by folio, tipodoc, serie and partida.
        ' Every call appends a SEGUIMIENTOLOG row, while SEGUIMIENTO gets one row per key on first
        ' sight and may be updated later. Any exception is shown and swallowed, and because each
        ' statement is a separate operacion call, rows written before a failure stay written.
        Try
            Dim objl As New CLSLlenaControl
            Dim obj As New CLSdevuelveDts
            ' Read once so every row written in this call carries the same timestamp.
            Dim Fecha As Date = objl.FechaServer
            Dim depto As String
            Dim cve_explo As Byte

            ' With no department passed, it is looked up in tblconceptostk by state number with
            ' ctipodoc=10 and trimmed.
            If deptoR = "" Then
                depto = Trim(obj.DevuelveValor("Depto", "tblconceptostk", " where ident=" & EstadoR & " and ctipodoc=10", "S"))
            Else
                depto = deptoR
            End If

            ' The check uses all four key columns. A result of 0 takes the first-insert path, and
            ' any other value takes the append-and-update path.
            cve_explo = obj.DevuelveBand("Cfolio", "seguimiento", " where cfolio=" & folioR & " and tipodoc='" & sTipoDoc & "' and serie='" & sSerieDoc & "' and partida=" & iPartida)

            If cve_explo = 0 Then

                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' AdminPAQ form: {^yyyy/MM/dd HH:mm:ss} is the FoxPro strict date-time
                    ' literal, and the two flags go in unquoted as FoxPro logicals. explo is set
                    ' to 1 only in these first inserts; the updates below never touch it.
                    operacion("INSERT INTO SEGUIMIENTO (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida,explo) VALUES (" & folioR & "," & EstadoR & ",'" & _
                                depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                                "{^" & Fecha.ToString("yyyy/MM/dd HH:mm:ss") & "},'" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ",1)")

                    operacion("INSERT INTO SEGUIMIENTOLOG (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida) VALUES (" & _
                              folioR & "," & EstadoR & ",'" & depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                              "{^" & Fecha.ToString("yyyy/MM/dd HH:mm:ss") & "},'" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ")")
                Else
                    ' SQL Server has no .T./.F. literals, so exactly ".T." becomes 1 and anything
                    ' else, including the default ".F.", becomes 0. These parameters are ByVal, so
                    ' the caller's strings are unchanged.
                    If EtiquetasR = ".T." Then
                        EtiquetasR = "1"
                    Else
                        EtiquetasR = "0"
                    End If
                    If agrupa_LotR = ".T." Then
                        agrupa_LotR = "1"

                    Else
                        agrupa_LotR = "0"
                    End If

                    ' Same rows as the AdminPAQ branch, with the date written as a quoted yyyyMMdd
                    ' HH:mm:ss string, a form SQL Server reads the same under any language
                    ' setting.
                    operacion("INSERT INTO SEGUIMIENTO (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida,explo) VALUES (" & folioR & "," & EstadoR & ",'" & _
                                depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                                "'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "','" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ",1)")

                    operacion("INSERT INTO SEGUIMIENTOLOG (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida) VALUES (" & _
                              folioR & "," & EstadoR & ",'" & depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                              "'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "','" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ")")

                End If

            Else

                ' The key already exists. The log row is appended first, and SEGUIMIENTO changes
                ' only according to BandInsert; for other values the existing row is left as it
                ' is.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    operacion("INSERT INTO SEGUIMIENTOLOG (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida) VALUES (" & _
                                  folioR & "," & EstadoR & ",'" & depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                                 Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ",'" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ")")
                Else
                    If EtiquetasR = ".T." Then
                        EtiquetasR = "1"

                    Else
                        EtiquetasR = "0"
                    End If
                    If agrupa_LotR = ".T." Then
                        agrupa_LotR = "1"

                    Else
                        agrupa_LotR = "0"
                    End If
                    operacion("INSERT INTO SEGUIMIENTOLOG (CFOLIO, ESTADO, DEPTO, ETIQUETAS, AGRUPA_LOT, OBSERVACIO, FECHA,tipodoc,serie,partida) VALUES (" & _
                              folioR & "," & EstadoR & ",'" & depto & "'," & EtiquetasR & "," & agrupa_LotR & "," & observacioR & "," & _
                             "'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "','" & sTipoDoc & "','" & sSerieDoc & "'," & iPartida & ")")
                End If

                ' Value 1 refreshes state, department, date and observation, and keeps the
                ' existing labels and grouping flags.
                If BandInsert = 1 Then

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        operacion("UPDATE SEGUIMIENTO SET ESTADO=" & EstadoR & ", DEPTO='" & depto & "', FECHA=" & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ", OBSERVACIO=" & observacioR & _
                                    " WHERE CFOLIO=" & folioR & " and tipodoc='" & sTipoDoc & "' and serie='" & sSerieDoc & "' and partida=" & iPartida)

                    Else
                        operacion("UPDATE SEGUIMIENTO SET ESTADO=" & EstadoR & ", DEPTO='" & depto & "', FECHA='" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "', OBSERVACIO=" & observacioR & _
                                    " WHERE CFOLIO=" & folioR & " and tipodoc='" & sTipoDoc & "' and serie='" & sSerieDoc & "' and partida=" & iPartida)
                    End If

                End If

                ' This variant also overwrites ETIQUETAS and AGRUPA_LOT along with the fields of
                ' the update above.
                If BandInsert = -11 Then

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        operacion("UPDATE SEGUIMIENTO SET ESTADO=" & EstadoR & ", DEPTO='" & depto & "', FECHA=" & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ", OBSERVACIO=" & observacioR & ", ETIQUETAS=" & EtiquetasR & ", AGRUPA_LOT" & _
                        "=" & agrupa_LotR & " WHERE CFOLIO=" & folioR & " and tipodoc='" & sTipoDoc & "' and serie='" & sSerieDoc & "' and partida=" & iPartida)
                    Else
                        If EtiquetasR = ".T." Then
                            EtiquetasR = "1"

                        Else
                            EtiquetasR = "0"
                        End If
                        If agrupa_LotR = ".T." Then
                            agrupa_LotR = "1"

                        Else
                            agrupa_LotR = "0"
                        End If
                        operacion("UPDATE SEGUIMIENTO SET ESTADO=" & EstadoR & ", DEPTO='" & depto & "', FECHA='" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "', OBSERVACIO=" & observacioR & ", ETIQUETAS=" & EtiquetasR & ", AGRUPA_LOT" & _
                        "=" & agrupa_LotR & " WHERE CFOLIO=" & folioR & " and tipodoc='" & sTipoDoc & "' and serie='" & sSerieDoc & "' and partida=" & iPartida)
                    End If

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Appends one Log_Reprograma row from the given user, order, product id, reason, type, extra
    ''' hours and sOrden_Mov, stamped with objl.FechaServer. The ByRef parameters are only read, and
    ''' with no Try here, a failure from operacion reaches the caller.
    ''' </summary>
    Sub mtoLog_Reprograma(ByRef sUsuario As String, ByRef sOrden As String, ByRef iId_Produ01B As Integer, ByRef iMotivo_Reprog As Integer, _
                       ByRef bTipo_Reprogramacion As Integer, ByRef dHoras_ext As Double, ByRef sOrden_Mov As String)

        Dim objl As New CLSLlenaControl
        Dim Fecha As Date = objl.FechaServer


        ' Only the date literal differs between the branches: {^...} for AdminPAQ and a quoted
        ' yyyyMMdd HH:mm:ss string otherwise.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            operacion("Insert into Log_Reprograma (Usuario, Orden, Producto, Motivo, Tipo_Rep, Horas_Ext, Orden_mov, Fecha) VALUES ('" & _
            sUsuario & "','" & sOrden & "'," & iId_Produ01B & "," & iMotivo_Reprog & "," & bTipo_Reprogramacion & "," & dHoras_ext & ",'" & sOrden_Mov & "'," & _
            Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ")")
        Else

            operacion("Insert into Log_Reprograma (Usuario, Orden, Producto, Motivo, Tipo_Rep, Horas_Ext, Orden_mov, Fecha) VALUES ('" & _
            sUsuario & "','" & sOrden & "'," & iId_Produ01B & "," & iMotivo_Reprog & "," & bTipo_Reprogramacion & "," & dHoras_ext & ",'" & sOrden_Mov & "'," & _
            "'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "'" & ")")
        End If

    End Sub

End Class
End Namespace
