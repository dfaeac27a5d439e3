' Lets the user pick a company from a grid and opens it as the program's working company. On load
' the form briefly connects to the database that lists companies, fills GrdEmpresas through a
' BindingSource, and then restores the previous connection. Opening a company, by button, double
' click or Enter, closes any active company and builds the company path for the system type. It
' then opens the connection, publishes the company's name, path and id on FrmPrincipal, brings its
' tables up to the executable's version from tblActualiza, and closes the form. bInicializaPri
' records how the form was left, and the HandleDestroyed handler uses it to decide whether the
' main form closes too.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports ExpandableGridView.ExpandableGridView
Imports Microsoft.Win32

Namespace COMERCIAL
Public Class FrmGen001_Empresas
    Dim iRegistroAdminPaq As New RegistroAdminPaq
    'Declaramos todas las subrutinas que utilizaremos para llenar
    Dim ClsCreaConnect As New CLSdevuelveDts
    Dim ClsLlenaControlI As New CLSLlenaControl
    Dim iClsGeneraTablas As New ClsGeneraTablas
    Dim iCLSArchivo As New CLSArchivo
    Dim iClsManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' Points at the report folder that SeleccionaEmpresa produces by renaming ReportesPRINOVIO.
    ''' </summary>
    Dim appPath As String = Application.StartupPath & "\ReportesPRINOVIO1\"
    Private WithEvents bdsDatos As New BindingSource
    Private dtsEnlaza As DataSet
    Dim oleConexion As OleDbConnection
    Dim StrCadRuta As String
    Dim StrCadPrograma As String

    ''' <summary>
    ''' Exit state read by the HandleDestroyed handler: Salir sets 0 and a successful company
    ''' selection sets 2; only the value 3 disposes oleConexion, calls rushSK.Destruir and closes
    ''' FrmPrincipal.
    ''' </summary>
    Dim bInicializaPri As Byte = 0
    Dim StrRutaDatos As String
    ''' <summary>
    ''' Field initialisers run in declaration order, so this receives StrRutaDatos as it is at
    ''' construction, which is Nothing; the Load handler copies it again.
    ''' </summary>
    Dim StrRutaDatosAnt As String = StrRutaDatos

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salir.Click
        ' The SDK is shut down only when OdbConnection records that it was started, and this
        ' happens before the form closes.
        If OdbConnection.bIniciaSDK = True Then
            SDK_ADMW.fTerminaSDK()
        End If
        bInicializaPri = 0
        Me.Close()
    End Sub
    Private Sub Abrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abrir.Click
        'abrimos el arvhivo de la empresa para trabajar con la misma
        SeleccionaEmpresa()
    End Sub
    Private Sub GrdEmpresas_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdEmpresas.CellContentDoubleClick
        SeleccionaEmpresa()
    End Sub

    Private Sub GrdEmpresas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdEmpresas.KeyDown
        If e.KeyCode = Keys.Enter Then
            SeleccionaEmpresa()
        End If
    End Sub
    Private Sub GrdEmpresas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdEmpresas.Click
        ' CurrentRow is Nothing when the grid has no rows, and the labels then keep their text.
        If GrdEmpresas.CurrentRow Is Nothing Then Exit Sub
        Mensajes.Text = GrdEmpresas.CurrentRow.Cells("CrutaDatos").Value
        Label1.Text = GrdEmpresas.CurrentRow.Cells("Crutares01").Value
    End Sub

    Private Sub GrdEmpresas_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdEmpresas.CellEnter
        ' Runs on every cell entry, so moving through the grid with the keyboard also updates the
        ' data and report paths shown in Mensajes and Label1.
        Mensajes.Text = GrdEmpresas.CurrentRow.Cells("CrutaDatos").Value
        Label1.Text = GrdEmpresas.CurrentRow.Cells("Crutares01").Value
    End Sub

    Private Sub SeleccionaEmpresa()
        Dim StrRutaEmpresa As String
        Dim sNombreEmpresa As String
        Dim sIdEmpresa As String

        Try
            'Invocamos la subrutina para activar el mensaje
            ClsLlenaControlI.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", 3)
            'si existe una ruta de empresa activa, la cerramos
            If FrmPrincipal.PRutaEmpresa <> "" Then
                ' The active company is closed before the new row is read, so only one company is
                ' open at a time.
                CerrarEmpresa()
            End If

            'obtenemos la ruta de la empresa para poder abrirla
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                StrRutaEmpresa = Trim(GrdEmpresas.CurrentRow.Cells("CrutaDatos").Value)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                StrRutaEmpresa = Trim(GrdEmpresas.CurrentRow.Cells("CrutaDatos").Value)
                ' Keeps only the last path segment, e.g. C:\Empresas\adDEMO becomes adDEMO; with
                ' no backslash LastIndexOf gives -1 and the whole string stays.
                StrRutaEmpresa = StrRutaEmpresa.Substring(StrRutaEmpresa.LastIndexOf("\") + 1)
            Else
                ' Any other system type ignores the grid path and opens the database named in
                ' sBaseDatos.
                StrRutaEmpresa = OdbConnection.sBaseDatos
            End If


            OdbConnection.StrRutaDatos2 = GrdEmpresas.CurrentRow.Cells("CrutaDatos").Value.ToString.Trim()
            'obtenemos el nombre de la empresa para poder activarlo en la principal
            sNombreEmpresa = GrdEmpresas.CurrentRow.Cells("Cnombree01").Value.ToString.Trim()
            'obtenemos el id de la empresa
            sIdEmpresa = GrdEmpresas.CurrentRow.Cells("CidEmpresa").Value.ToString.Trim()
            ' CInt throws if the id cell is not numeric; the Catch below reports it and the form
            ' stays open.
            OdbConnection.iIdEmpresa = CInt(sIdEmpresa)
            'entramos a la empresa con la ruta seleccionada
            OdbConnection.CreaConnection(StrRutaEmpresa, OdbConnection.sTipoSistema)


            'activamos en el formulario principal el nombre el id y ruta de la empresa
            'para que esta informacion pueda ser cacturada de cualquier proceso
            FrmPrincipal.Text = Mid(FrmPrincipal.Text, 1, 33) & Space(1) & sNombreEmpresa
            ' The title was just cut to its first 33 characters plus a space and the company name,
            ' so opening another company replaces the old name instead of appending to it.
            FrmPrincipal.PNomEmpresa = sNombreEmpresa
            FrmPrincipal.PRutaEmpresa = StrRutaEmpresa
            FrmPrincipal.PIdEmpresa = sIdEmpresa
            Dim StrRutaEmpresa2 As String = StrRutaEmpresa
            Dim sEmpresaBase As String = Nothing
            Dim LogActualiza As String = System.Windows.Forms.Application.StartupPath & "\ReportesPRINOVIO\"

            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                ' This path is where 32-bit programs' keys sit on 64-bit Windows. The key is
                ' opened read-only.
                Dim ubicacionClave As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
                ' Si estamos en una version de 32 bits, esta clave no existe
                If ubicacionClave Is Nothing Then
                    ubicacionClave = Registry.LocalMachine.OpenSubKey("SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
                End If

                Dim versionMultiEmp As String = Nothing
                If ubicacionClave IsNot Nothing Then
                    versionMultiEmp = CStr(ubicacionClave.GetValue("TIPOINSTALACION"))
                    ubicacionClave.Close()
                End If

                ' versionMultiEmp stays Nothing when neither registry key exists; VB compares
                ' Nothing as an empty string, so the tables are then generated as for any value
                ' other than "4".
                If versionMultiEmp <> "4" Then
                    iClsGeneraTablas.GeneraTablasAdminPAQ(StrRutaEmpresa)
                    verifica_datos()
                End If

                iClsGeneraTablas.GenereArchivoRespaldo(StrRutaEmpresa)
                ' Only one report folder is kept. A fresh ReportesPRINOVIO becomes ReportesPRINOVIO1, which
                ' appPath points to, or is discarded if ReportesPRINOVIO1 already exists.
                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\ReportesPRINOVIO") = True Then
                    If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\ReportesPRINOVIO1") = True Then
                        My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\ReportesPRINOVIO", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Else
                        My.Computer.FileSystem.RenameDirectory(Application.StartupPath & "\ReportesPRINOVIO", "ReportesPRINOVIO1")
                    End If

                End If


            Else
                ' Same folder handling as the other branch, but done before the table generation
                ' rather than after the backup.
                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\ReportesPRINOVIO") = True Then
                    If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\ReportesPRINOVIO1") = True Then
                        My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\ReportesPRINOVIO", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Else
                        My.Computer.FileSystem.RenameDirectory(Application.StartupPath & "\ReportesPRINOVIO", "ReportesPRINOVIO1")
                    End If
                End If

                iClsGeneraTablas.GeneraTablaComercial(StrRutaEmpresa2)
                verifica_datos()
            End If

            ' Opens the connection again with the same path and system type once table generation
            ' and version checks have run.
            OdbConnection.CreaConnection(StrRutaEmpresa, OdbConnection.sTipoSistema)
            ' Set before Close so the HandleDestroyed handler sees 2 and leaves FrmPrincipal open.
            bInicializaPri = 2
            Me.Close()

        Catch ex As Exception
            ' A failure only shows the message; steps already done, such as closing the previous
            ' company or setting FrmPrincipal properties, are not undone.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs every tblActualiza row still pending (estatus '0') and marks each one done after its
    ''' statement succeeds. Outside the first system type double quotes become single quotes, e.g.
    ''' WHERE a = "x" becomes WHERE a = 'x'. When a statement throws, the Catch also marks the row
    ''' held in ident as done, so it is skipped next time, while later rows keep status 0 and run on
    ''' the next call.
    ''' </summary>
    Private Sub actualizaEstructuraTabla(ByRef ruta As String)
        Dim ident As String = ""
        Try
            Dim datos As DataTable = Nothing
            datos = ClsCreaConnect.DevuelveDTS("operacion,version,ident", "tblActualiza", "Where estatus='0'", 0).Tables(0)

            For i = 0 To datos.Rows.Count - 1
                ident = datos(i).Item("ident").ToString().Trim()
                Dim sQuery As String = datos(i).Item("operacion").ToString().Trim()
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sQuery = Replace(sQuery, Chr(34), "'")
                End If
                iClsManttoTablas.operacion(sQuery)
                iClsManttoTablas.operacion("UPDATE tblActualiza SET estatus='1' WHERE ident=" & ident)
            Next

        Catch ex As Exception
            iClsManttoTablas.operacion("UPDATE tblActualiza SET estatus='1' WHERE ident=" & ident)
            MessageBox.Show(ex.Message & Chr(13) & "Vuelva a iniciar la aplicación para que reanude el proceso de actualización")
        End Try
    End Sub

    Private Sub FRMGEN001_Empresas_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' When disposal is already under way the handler returns at once, so Dispose(False) below
        ' is not called again.
        If Disposing Then Return

        Try
            Dispose(False)

            If bInicializaPri = 3 Then
                oleConexion?.Dispose()
                rushSK.Destruir()
                FrmPrincipal.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    'verificamos que en la emrpesa donde esta entrando este al dia con todas las versiones de esta aplicacion
    Private Sub verifica_datos()
        ' Brings the open company's tables up to the executable version. It ensures the version
        ' row exists and keeps the tblActualiza rows newer than the stored version. It applies
        ' each ALTER, UPDATE or INSERT only when the target state is missing, fills seguimiento
        ' partidas if that column was just added, and then stores the executable version.
        Dim version As String

        verifica_campo_version()

        ' Generar un numero sin los puntos
        Dim fullAssemblyV As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim version_exe As String = Replace(System.Diagnostics.FileVersionInfo.GetVersionInfo(fullAssemblyV).FileVersion, ".", "")

        version = Nothing
        Dim iVersion As Short = 0
        Dim partidatemporal As Byte = 0

        ' version is Nothing here, which VB compares as an empty string, so the block runs
        ' whenever the executable has a non-empty file version.
        If version <> version_exe Then

            'verificamos si esta version esta en las tablas
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                version = ClsCreaConnect.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc = 666", "S")
                ' The text round-trips through CInt, e.g. "0012" becomes "12", matching the form
                ' the other branch gets from the SQL cast.
                version = CInt(version)
            Else
                version = ClsCreaConnect.DevuelveValor("cast(valor as int)", "tblconfiguraciontk", "where ctipodoc = 666", "S")
            End If

            Dim sDatos As DataTable = ClsCreaConnect.DevuelveDTS("*", "tblActualiza", "", 0).Tables(0)

            If sDatos.Rows.Count > 0 Then

                If version IsNot Nothing Then
                    Dim detallesVersiones = From d As DataRow In sDatos
                                            Where CInt(Replace(d.Field(Of String)("Version"), ".", "")) > Replace(version, ".", "")

                    If detallesVersiones.Count > 0 Then
                        sDatos = detallesVersiones.CopyToDataTable()
                    Else
                        ' With no newer rows the table is empty, so the loop below does nothing.
                        sDatos = New DataTable
                    End If
                    ' Marks that a stored version was read and used for filtering; the version
                    ' update at the end depends on it.
                    iVersion = 1
                End If

                Dim Opciones As DataTable

                Dim ident As String
                Dim tabla As String
                Dim campo As String
                Dim registro As String
                Dim operacion As String
                Dim tipo As String
                Dim verCampo As String = ""

                For i = 0 To sDatos.Rows.Count - 1

                    ident = Trim(sDatos.Rows(i)("Id").ToString)
                    tabla = Trim(sDatos.Rows(i)("Tabla").ToString)
                    campo = Trim(sDatos.Rows(i)("Campo").ToString)
                    registro = Trim(sDatos.Rows(i)("Registro").ToString)
                    ' Operacion is upper-cased before use, so the statement runs in upper case and
                    ' the ADD, ALTER COLUMN and DROP COLUMN checks do not depend on the original
                    ' case.
                    operacion = Trim(sDatos.Rows(i)("Operacion").ToString).ToUpper
                    tipo = Trim(sDatos.Rows(i)("Tipo").ToString).ToUpper

                    If tipo = "ALTER" Then
                        ' The whole table is loaded only to read its column list.
                        Opciones = ClsCreaConnect.DevuelveDTS("*", tabla, "", 0).Tables(0)
                        If Opciones.Columns.Contains(campo) = False Then
                            ' A missing column accepts only ADD statements and an existing one
                            ' accepts only ALTER COLUMN or DROP COLUMN, so running the same row
                            ' again does not repeat an applied column change.
                            If operacion.Contains("ADD") Then
                                iClsManttoTablas.operacion(operacion)
                            End If

                            If tabla = "seguimiento" And campo = "partida" Then
                                ' Adding seguimiento.partida leaves existing rows without
                                ' partidas; the flag makes creaPartida fill them after the loop.
                                partidatemporal = 1
                            End If
                        Else

                            If operacion.Contains("ALTER COLUMN") Or operacion.Contains("DROP COLUMN") Then
                                iClsManttoTablas.operacion(operacion)
                            End If

                        End If

                    ElseIf tipo = "UPDATE" Or tipo = "INSERT" Then

                        ' registro goes into the WHERE clause exactly as written; a "NULL" result
                        ' is taken as no matching row, and only then does the statement run.
                        verCampo = ClsCreaConnect.DevuelveValor(campo, tabla, " where " & campo & " = " & registro, "S")

                        If verCampo = "NULL" Then
                            iClsManttoTablas.operacion(operacion)
                        End If

                    End If

                Next

                If partidatemporal = 1 Then
                    creaPartida()
                End If

                ' The stored version is overwritten when the filtered table has at least two rows,
                ' or when no version was read. E.g. a single newer row gives 0 > 0, so with
                ' iVersion 1 the stored version stays as it was.
                If (sDatos.Rows.Count - 1) > 0 Or iVersion = 0 Then
                    iClsManttoTablas.operacion("update tblconfiguraciontk set valor = " & version_exe & " where ctipodoc = 666")
                End If

            Else

                ' An empty tblActualiza leaves the stored version untouched.
                MessageBox.Show("La tabla tblActualiza esta vacia.")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Ensures the ctipodoc 666 row exists, seeding valor 0 so that every tblActualiza row counts
    ''' as newer on the first check.
    ''' </summary>
    Private Sub verifica_campo_version()
        Dim sDatos As String
        sDatos = ClsCreaConnect.DevuelveValor("*", "tblconfiguraciontk", " where ctipodoc = 666", "S")

        If sDatos = "NULL" Then
            iClsManttoTablas.operacion("insert into tblconfiguraciontk(ident, valor, descrip, validar, ctipodoc) values (0, 0, 'Version', 1, 666)")
        End If
    End Sub

    ''' <summary>
    ''' Fills the seguimiento log with one entry per movement of each tracked document, numbered
    ''' from 1 to the count. For tipodoc P, movements are counted by serie and cfolio against
    ''' document type 2, in tables chosen by system type. Other rows count OP transactions by serie,
    ''' with explo as the folio. E.g. a count of 3 writes entries with partida 1, 2 and 3.
    ''' </summary>
    Private Sub creaPartida()

        Dim sDatos As DataTable = ClsCreaConnect.DevuelveDTS("cfolio,estado,depto,etiquetas,agrupa_lot,observacio,fecha,tipodoc,serie,partida,explo", "seguimiento", "", 0).Tables(0)

        'para lo siguiente tendremos que hacer una consulta en los campos que tienen esta cantidad
        Dim ncant As String
        Dim cant As Integer
        Dim ultimo As Integer = sDatos.Rows.Count - 1
        For i = 0 To ultimo
            If Trim(sDatos(i).Item("tipodoc").ToString.Trim) = "P" Then

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ncant = ClsCreaConnect.DevuelveValor("count(mgw10008.ciddocum01)", "mgw10008 INNER JOIN mgw10010 ON mgw10008.ciddocum01=mgw10010.ciddocum01", "WHERE cseriedo01='" & Trim(sDatos(i).Item("serie").ToString.Trim) & "' AND cfolio=" & Trim(sDatos(i).Item("cfolio").ToString.Trim) & " AND mgw10008.ciddocum02=2", "S").Trim
                Else
                    ncant = ClsCreaConnect.DevuelveValor("count(admDocumentos.CIDDOCUMENTO)", "admdocumentos inner join admMovimientos on admDocumentos.CIDDOCUMENTO=admMovimientos.CIDDOCUMENTO", "WHERE CSERIEDOCUMENTO='" & Trim(sDatos(i).Item("serie").ToString.Trim) & "' AND cfolio=" & Trim(sDatos(i).Item("cfolio").ToString.Trim) & " AND admDocumentos.CIDDOCUMENTODE=2", "S").Trim
                End If

                If ncant = "NULL" Or ncant = "" Then
                    ' A missing count becomes zero; this replacement happens only in the P branch.
                    ncant = "0"
                End If
            Else
                ncant = ClsCreaConnect.DevuelveValor("count(transacciodocto.iddocto)", "transacciodocto inner join transacciomovi on transacciodocto.iddocto=transacciomovi.iddocto", "WHERE serie='" & Trim(sDatos(i).Item("serie").ToString.Trim) & "' AND folio=" & Trim(sDatos(i).Item("explo").ToString.Trim) & " AND concep='OP'", "S").Trim
            End If

            ' The string converts implicitly to Integer; a non-numeric result throws.
            cant = ncant

            'hacemos un ciclo donde agregaremos el numero de registros a esta tabla
            If cant > 0 Then
                ' Each entry passes the fixed values 1, Nothing, "-1", ".F." and ".F." with the
                ' row's cfolio, estado, serie and depto, and j as the partida.
                For j = 1 To cant
                    iClsManttoTablas.mtoSeguimientoLog(CDbl(Trim(sDatos(i).Item("cfolio").ToString.Trim)), CInt(Trim(sDatos(i).Item("estado").ToString.Trim)), 1, Nothing, "-1", ".F.", ".F.", Trim(sDatos(i).Item("serie").ToString.Trim), Trim(sDatos(i).Item("depto").ToString.Trim), j)
                Next
            End If

        Next


    End Sub


    Private Sub FRMGEN0001_Empresas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StrRutaDatosAnt = StrRutaDatos
        ' The company list is read from the database that lists them; the current connection is
        ' restored afterwards.
        Dim sRutaActual As String = OdbConnection.ruta
        ' The first system type reads MGW00001, skipping CidEmpresa 1 and below; the others read
        ' the Empresas table in the base database.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.CreaConnection(iRegistroAdminPaq.get_information_winpaq(2, "AdminPAQ"), OdbConnection.sTipoSistema)
            dtsEnlaza = ClsCreaConnect.DevuelveDTS("CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01", "MGW00001", "WHERE CidEmpresa>1")
        Else
            OdbConnection.CreaConnection(OdbConnection.sBaseDatos, OdbConnection.sTipoSistema)
            dtsEnlaza = ClsCreaConnect.DevuelveDTS("CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01", "Empresas", "")
        End If
        ' Restores the connection saved above, so a company that is already open stays connected
        ' while the list is shown.
        OdbConnection.CreaConnection(sRutaActual, OdbConnection.sTipoSistema)
        bdsDatos.DataSource = dtsEnlaza.Tables(0)
        ' The query's column names (CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01) are the grid
        ' cells that the handlers above read by name.
        ClsLlenaControlI.llenarGrid(GrdEmpresas, bdsDatos)
    End Sub
End Class
End Namespace
