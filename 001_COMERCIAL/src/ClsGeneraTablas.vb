' Turns embedded resources into installed data: table and memo files, one image and report layouts
' are written to disk, table scripts are sent to SQL Server, and missing patterns are appended to
' a backup list file. Every file write goes through Genera_Archivo, which truncates whatever it
' opens, so the File.Exists test in front of each call is what keeps existing files as they are.
' Every SQL script goes through iClsManttoTablas.operacion, but only after existeTabla reports the
' table absent. The public methods do not call one another and can run in any order.
' GeneraTablasAdminPAQ is the one that sets StrRutaDatos, while appPath is fixed by the
' constructor and read by GeneraReportes and Genera_Archivo. existeTabla works through the shared
' OdbConnection object and opens and closes its SqlConnection once for each table checked.
Imports System.Data.SqlClient
Imports System.Resources
Imports System.IO


Namespace COMERCIAL
''' <summary>
''' Installs the add-on's data on three targets: dBase/FoxPro tables in the company folder, SQL
''' Server tables in a named database, and report layouts in the ReportesPRINOVIO folder. Each step
''' creates only what is absent, except tblActualiza, which every run replaces.
''' </summary>
Public Class ClsGeneraTablas
    Private ICLSArchivo As CLSArchivo
    ''' <summary>
    ''' Runs every table script in GeneraTablaComercial, including the drop of tblActualiza. The one
    ''' instance built in the constructor serves all calls made on this object.
    ''' </summary>
    Private iClsManttoTablas As ClsManttoTablas
    ''' <summary>
    ''' The company data folder. Every file name appended to it starts with "\". It is Nothing until
    ''' GeneraTablasAdminPAQ assigns it, and each call to that method replaces it with the folder
    ''' passed in.
    ''' </summary>
    Private StrRutaDatos As String
    ''' <summary>
    ''' Read by GeneraReportes and Genera_Archivo. Nothing in this class changes it after New.
    ''' </summary>
    Private appPath As String
    Private StrRutaDatosAnt As String
    Private OleDbConexion As OleDb.OleDbConnection

    ''' <summary>
    ''' Builds the helpers and fixes the report folder. The data folder is only known once
    ''' GeneraTablasAdminPAQ receives it.
    ''' </summary>
    Sub New()
        ICLSArchivo = New CLSArchivo
        iClsManttoTablas = New ClsManttoTablas
        ' The trailing backslash stays in appPath. For a startup path of C:\App this gives
        ' "C:\App\ReportesPRINOVIO\", and a report name such as "\RptAlm05.rdlc" then becomes
        ' "C:\App\ReportesPRINOVIO\\RptAlm05.rdlc". Windows path handling collapses the doubled
        ' separator.
        appPath = Application.StartupPath & "\ReportesPRINOVIO\"
        ' StrRutaDatos has not been assigned yet at this point, so StrRutaDatosAnt begins as
        ' Nothing and nothing later in this class reassigns it.
        StrRutaDatosAnt = StrRutaDatos
    End Sub


    ''' <summary>
    ''' Adds any missing table pattern to the ADMINRESP.dat backup list in the given folder. Lines
    ''' already in the file are neither removed nor reordered. New entries go at the end, in the
    ''' order of strTablas.
    ''' </summary>
    Public Sub GenereArchivoRespaldo(ByRef strCadRuta As String)
        'Validar que exista todas las tablas
        Dim strTablas(60) As String
        ' strTablas(60) declares 61 slots, indices 0 to 60. Each entry is written to the list
        ' exactly as typed, so ".*" and ".dbf" forms stay as they are here.
        strTablas(0) = "acumuladolotestk.*"
        ' The entries match, name for name and in the same order, the 61 tables
        ' GeneraTablasAdminPAQ copies from acumuladolotestk through tblReservado. Adding a table
        ' here means raising the bound 60 in the declaration too, or writing to the new index
        ' throws IndexOutOfRangeException.
        strTablas(1) = "cat_sustitutos.*"
        strTablas(2) = "cat_unidades.*"
        ' dias_no_laborales, doc_embarque, planea_produccion and seguimiento are the four entries
        ' written with .dbf instead of .*. Matching is by exact text, so switching one of them to
        ' .* makes the next run append the new form while the old line stays in the file.
        strTablas(3) = "dias_no_laborales.dbf"
        strTablas(4) = "doc_embarque.dbf"
        strTablas(5) = "estruc_producto.*"
        strTablas(6) = "fecha_cliente.*"
        strTablas(7) = "grupos.*"
        strTablas(8) = "lista.*"
        strTablas(9) = "lista_v2.*"
        strTablas(10) = "listaprecio.*"
        strTablas(11) = "log_entregas_parciales.*"
        strTablas(12) = "log_estruc.*"
        strTablas(13) = "log_precios.*"
        strTablas(14) = "log_precios_v2.*"
        strTablas(15) = "log_reprograma.*"
        strTablas(16) = "mails.*"
        strTablas(17) = "maquinas.*"
        strTablas(18) = "moldeintegrador.*"
        strTablas(19) = "moldes.*"
        strTablas(20) = "moldes_maquina.*"
        strTablas(21) = "motivo_rep.*"
        strTablas(22) = "mov_embarque.*"
        strTablas(23) = "planea_produccion.dbf"
        strTablas(24) = "planeaseries.*"
        strTablas(25) = "procesos.*"
        strTablas(26) = "seguimiento.dbf"
        strTablas(27) = "seguimientolog.*"
        strTablas(28) = "seguiprod.*"
        strTablas(29) = "sustitucionmulti.*"
        strTablas(30) = "tbl00002tk.*"
        strTablas(31) = "tbl00003tk.*"
        strTablas(32) = "tbl00004tk.*"
        strTablas(33) = "tbl00005tk.*"
        strTablas(34) = "tblaccesostks.*"
        ' Mixed case counts here. tblConcepGastosPrinovio.* is found only if the file holds it
        ' with exactly these capitals.
        strTablas(35) = "tblConcepGastosPrinovio.*"
        strTablas(36) = "tblconceptostk.*"
        strTablas(37) = "tblconfiguraciontk.*"
        strTablas(38) = "tblcostosetks.*"
        strTablas(39) = "tblcostosgraltk.*"
        strTablas(40) = "tblcostunidmtks.*"
        strTablas(41) = "tbldetallecostostk.*"
        strTablas(42) = "tblmaxmintk.*"
        strTablas(43) = "tblsegcostoetks.*"
        strTablas(44) = "tblturnos.*"
        strTablas(45) = "tiempome.*"
        strTablas(46) = "tiempos_de_liberacion.*"
        ' prinovioCaract_valor starts with a lowercase p, while the two Prinovio entries around it
        ' start with a capital. Each is matched exactly as written.
        strTablas(47) = "prinovioCaract_valor.*"
        strTablas(48) = "PrinovioCaracteristicas.*"
        strTablas(49) = "tksclienprod.*"
        strTablas(50) = "tksmenu.*"
        strTablas(51) = "PrinovioValorCaracteristicas.*"
        strTablas(52) = "transacciodocto.*"
        strTablas(53) = "transacciomovi.*"
        strTablas(54) = "unidad_conversion.*"
        strTablas(55) = "tblgextras.*"
        strTablas(56) = "tblmonext.*"
        strTablas(57) = "tblprorrateoop.*"
        strTablas(58) = "tblmovcostos.*"
        strTablas(59) = "tblcapamov.*"
        strTablas(60) = "tblReservado.*"
        Dim CadenaBD As String = Nothing
        Dim NombreTabla As String = Nothing
        ' Holds every line read from ADMINRESP.dat. It is only compared against afterwards and is
        ' never written back.
        Dim ArrEncontradas = New ArrayList()
        ' Collects the patterns that had no matching line, in strTablas order. It stays empty when
        ' the file already lists all 61 entries.
        Dim ArrNoEncontradas = New ArrayList()
        'Verificamos el archivo de tablas de ADMINPAQ existen
        Dim sr As StreamWriter
        ' ADMINRESP.dat must already exist. File.ReadAllLines throws FileNotFoundException when it
        ' does not, and then nothing is appended. Every whole line, including blank ones, becomes
        ' one entry to compare against.
        Dim results As String() = System.IO.File.ReadAllLines(strCadRuta & "\ADMINRESP.dat")
        ' Lines are copied in file order. Duplicate lines stay as separate entries, which costs an
        ' extra comparison but changes nothing, since the inner loop stops at the first match.
        For index = 0 To results.Length - 1
            Dim resultData As String = results(index)
            ArrEncontradas.Add(resultData)
        Next
        ' Every entry of strTablas is checked, from index 0 to its last.
        For iteml As Integer = 0 To strTablas.Length - 1
            ' The flag is reset for each pattern, so a match found for one entry never carries
            ' over to the next. Example: if the file lists only grupos.*, index 7 ends with the
            ' flag at 1 and is skipped, while every other index leaves it at 0 and is queued.
            Dim bndExiste As Byte = 0
            ' Each pattern scans the list from the top until it finds a match, so the work is at
            ' most 61 times the number of lines in the file.
            For Each item In ArrEncontradas
                ' This is a whole-string comparison. Under the default binary Option Compare it is
                ' case-sensitive, so a line that differs only in case or spacing counts as absent
                ' and the pattern is appended again.
                If strTablas(iteml) = item Then
                    bndExiste = 1
                    Exit For
                End If
            Next
            ' A pattern is appended only when no line matched. Running this twice in a row
            ' therefore adds nothing the second time, as long as the earlier lines were written in
            ' the same form.
            If bndExiste = 0 Then ArrNoEncontradas.Add(strTablas(iteml))
        Next
        ' AppendText opens the file at its end. It creates the file if it has been deleted since
        ' it was read above.
        sr = System.IO.File.AppendText(strCadRuta & "\ADMINRESP.dat")
        ' Entries go out in the order they were queued. When nothing is missing, this loop writes
        ' nothing and the content of the file is unchanged. If the file's last line has no line
        ' break, the first new entry is joined to it. For example, a last line "tblcapamov.*"
        ' followed by a queued "tblReservado.*" becomes one line "tblcapamov.*tblReservado.*".
        ' That line matches neither pattern, so the next run appends both again.
        For Each item In ArrNoEncontradas
            ' WriteLine ends each entry with Environment.NewLine, a carriage return and line feed
            ' on Windows. ReadAllLines on the next run therefore splits the entries back into
            ' single lines.
            sr.WriteLine(item)
        Next
        ' StreamWriter buffers its output, and Close is what flushes the appended lines to disk.
        ' Without it the new entries may never be written.
        sr.Close()
    End Sub


    ''' <summary>
    ''' Copies every add-on table that is missing into the company data folder from the embedded
    ''' resources. Existing tables and memo files are left untouched, so company data already in
    ''' them survives, except tblActualiza. The folder must exist, or the first write throws
    ''' DirectoryNotFoundException.
    ''' </summary>
    Public Sub GeneraTablasAdminPAQ(ByVal StrCadRuta As String)

        ' One buffer variable is reused for every resource. Each assignment replaces the
        ' reference, so only the resource currently being written is held here.
        Dim byteArrayInputStream() As Byte

        ' This keeps the folder in the field as well. Genera_Archivo still writes to the path
        ' passed to it, because the type argument is "dbf".
        StrRutaDatos = StrCadRuta

        ' Every block follows this pattern. File.Exists also returns False when the path cannot be
        ' checked, for example without read permission, and in that case the write that follows
        ' raises the real error.
        If System.IO.File.Exists(StrRutaDatos & "\acumuladolotestk.dbf") = False Then
            ' The bytes come from My.Resources, the project's strongly typed wrapper over its
            ' embedded resources.
            byteArrayInputStream = My.Resources.acumuladolotestk
            ' Passing "dbf" makes Genera_Archivo write to the data folder. Genera_Archivo
            ' truncates the file it opens, so the File.Exists test above is the only thing that
            ' keeps an existing table from being overwritten.
            Genera_Archivo(StrRutaDatos, "\acumuladolotestk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\cat_sustitutos.dbf") = False Then
            ' Resource and file base name are the same for this table and most others. In this
            ' method the exceptions are the memo resources ending in 1, tblconcepgastostks,
            ' tblactualiza in lowercase, and tblCapturaOper.
            byteArrayInputStream = My.Resources.cat_sustitutos
            Genera_Archivo(StrRutaDatos, "\cat_sustitutos.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\cat_unidades.dbf") = False Then
            byteArrayInputStream = My.Resources.cat_unidades
            Genera_Archivo(StrRutaDatos, "\cat_unidades.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\dias_no_laborales.dbf") = False Then
            byteArrayInputStream = My.Resources.dias_no_laborales
            Genera_Archivo(StrRutaDatos, "\dias_no_laborales.dbf", byteArrayInputStream, "dbf")
        End If

        ' doc_embarque.dbf is tested by its lowercase name and its memo by DOC_EMBARQUE.FPT. On
        ' the default Windows file system names are not case-sensitive, so either spelling finds a
        ' file written under the other.
        If System.IO.File.Exists(StrRutaDatos & "\doc_embarque.dbf") = False Then
            byteArrayInputStream = My.Resources.doc_embarque
            Genera_Archivo(StrRutaDatos, "\doc_embarque.dbf", byteArrayInputStream, "dbf")
        End If
        ' The .FPT file is the FoxPro memo file that belongs to the .dbf of the same name. Its
        ' resource carries a trailing "1". The table and its memo are checked separately, so when
        ' only one of the pair is present, only the other one is written. "dbf" is passed here too
        ' because that argument chooses the target folder, not the file type.
        If System.IO.File.Exists(StrRutaDatos & "\DOC_EMBARQUE.FPT") = False Then
            byteArrayInputStream = My.Resources.DOC_EMBARQUE1
            Genera_Archivo(StrRutaDatos, "\DOC_EMBARQUE.FPT", byteArrayInputStream, "dbf")
        End If
        ' Each block is independent. If one write throws, the method stops there and the files
        ' already written stay in place. The next run then writes only whatever is still missing.
        If System.IO.File.Exists(StrRutaDatos & "\estruc_producto.dbf") = False Then
            byteArrayInputStream = My.Resources.estruc_producto
            Genera_Archivo(StrRutaDatos, "\estruc_producto.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\fecha_cliente.dbf") = False Then
            byteArrayInputStream = My.Resources.fecha_cliente
            Genera_Archivo(StrRutaDatos, "\fecha_cliente.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\grupos.dbf") = False Then
            byteArrayInputStream = My.Resources.grupos
            Genera_Archivo(StrRutaDatos, "\grupos.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\lista.dbf") = False Then
            byteArrayInputStream = My.Resources.lista
            Genera_Archivo(StrRutaDatos, "\lista.dbf", byteArrayInputStream, "dbf")
        End If

        ' lista and lista_v2 are separate files. File.Exists takes the name literally, so the
        ' presence of one never satisfies the check for the other.
        If System.IO.File.Exists(StrRutaDatos & "\lista_v2.dbf") = False Then
            byteArrayInputStream = My.Resources.lista_v2
            Genera_Archivo(StrRutaDatos, "\lista_v2.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\listaprecio.dbf") = False Then
            byteArrayInputStream = My.Resources.listaprecio
            Genera_Archivo(StrRutaDatos, "\listaprecio.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\log_entregas_parciales.dbf") = False Then
            byteArrayInputStream = My.Resources.log_entregas_parciales
            Genera_Archivo(StrRutaDatos, "\log_entregas_parciales.dbf", byteArrayInputStream, "dbf")
        End If

        ' Memo file for log_entregas_parciales.dbf. It is checked separately from the table, like
        ' every memo file here.
        If System.IO.File.Exists(StrRutaDatos & "\log_entregas_parciales.FPT") = False Then
            byteArrayInputStream = My.Resources.log_entregas_parciales1
            Genera_Archivo(StrRutaDatos, "\log_entregas_parciales.FPT", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\log_estruc.dbf") = False Then
            byteArrayInputStream = My.Resources.log_estruc
            Genera_Archivo(StrRutaDatos, "\log_estruc.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\log_precios.dbf") = False Then
            byteArrayInputStream = My.Resources.log_precios
            Genera_Archivo(StrRutaDatos, "\log_precios.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\log_precios_v2.dbf") = False Then
            byteArrayInputStream = My.Resources.log_precios_v2
            Genera_Archivo(StrRutaDatos, "\log_precios_v2.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\log_reprograma.dbf") = False Then
            byteArrayInputStream = My.Resources.log_reprograma
            Genera_Archivo(StrRutaDatos, "\log_reprograma.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\mails.dbf") = False Then
            byteArrayInputStream = My.Resources.mails
            Genera_Archivo(StrRutaDatos, "\mails.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\maquinas.dbf") = False Then
            byteArrayInputStream = My.Resources.maquinas
            Genera_Archivo(StrRutaDatos, "\maquinas.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\moldeintegrador.dbf") = False Then
            byteArrayInputStream = My.Resources.moldeintegrador
            Genera_Archivo(StrRutaDatos, "\moldeintegrador.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\moldes.dbf") = False Then
            byteArrayInputStream = My.Resources.moldes
            Genera_Archivo(StrRutaDatos, "\moldes.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\moldes_maquina.dbf") = False Then
            byteArrayInputStream = My.Resources.moldes_maquina
            Genera_Archivo(StrRutaDatos, "\moldes_maquina.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\motivo_rep.dbf") = False Then
            byteArrayInputStream = My.Resources.motivo_rep
            Genera_Archivo(StrRutaDatos, "\motivo_rep.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\mov_embarque.dbf") = False Then
            byteArrayInputStream = My.Resources.mov_embarque
            Genera_Archivo(StrRutaDatos, "\mov_embarque.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\mov_embarque.FPT") = False Then
            byteArrayInputStream = My.Resources.mov_embarque1
            Genera_Archivo(StrRutaDatos, "\mov_embarque.FPT", byteArrayInputStream, "dbf")
        End If

        ' GeneraTablaComercial also creates a table named documentos_planea_produccion, which has
        ' no .dbf counterpart anywhere in this method.
        If System.IO.File.Exists(StrRutaDatos & "\planea_produccion.dbf") = False Then
            byteArrayInputStream = My.Resources.planea_produccion
            Genera_Archivo(StrRutaDatos, "\planea_produccion.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\planeaseries.dbf") = False Then
            byteArrayInputStream = My.Resources.planeaseries
            Genera_Archivo(StrRutaDatos, "\planeaseries.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\procesos.dbf") = False Then
            byteArrayInputStream = My.Resources.procesos
            Genera_Archivo(StrRutaDatos, "\procesos.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\seguimiento.dbf") = False Then
            byteArrayInputStream = My.Resources.seguimiento
            Genera_Archivo(StrRutaDatos, "\seguimiento.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\seguimientolog.dbf") = False Then
            byteArrayInputStream = My.Resources.seguimientolog
            Genera_Archivo(StrRutaDatos, "\seguimientolog.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\seguiprod.dbf") = False Then
            byteArrayInputStream = My.Resources.seguiprod
            Genera_Archivo(StrRutaDatos, "\seguiprod.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\sustitucionmulti.dbf") = False Then
            byteArrayInputStream = My.Resources.sustitucionmulti
            Genera_Archivo(StrRutaDatos, "\sustitucionmulti.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tbl00002tk.dbf") = False Then
            byteArrayInputStream = My.Resources.tbl00002tk
            Genera_Archivo(StrRutaDatos, "\tbl00002tk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tbl00003tk.dbf") = False Then
            byteArrayInputStream = My.Resources.tbl00003tk
            Genera_Archivo(StrRutaDatos, "\tbl00003tk.dbf", byteArrayInputStream, "dbf")
        End If
        ' Memo file for tbl00003tk.dbf. It is checked separately from its table.
        If System.IO.File.Exists(StrRutaDatos & "\tbl00003tk.FPT") = False Then
            byteArrayInputStream = My.Resources.tbl00003tk1
            Genera_Archivo(StrRutaDatos, "\tbl00003tk.FPT", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tbl00004tk.dbf") = False Then
            byteArrayInputStream = My.Resources.tbl00004tk
            Genera_Archivo(StrRutaDatos, "\tbl00004tk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tbl00005tk.dbf") = False Then
            byteArrayInputStream = My.Resources.tbl00005tk
            Genera_Archivo(StrRutaDatos, "\tbl00005tk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblaccesostks.dbf") = False Then
            byteArrayInputStream = My.Resources.tblaccesostks
            Genera_Archivo(StrRutaDatos, "\tblaccesostks.dbf", byteArrayInputStream, "dbf")
        End If

        ' The file is saved as tblConcepGastosPrinovio.dbf from a resource named
        ' tblconcepgastostks. The existence test and the written name are the same, so later runs
        ' find the file, and the resource name plays no part in that.
        If System.IO.File.Exists(StrRutaDatos & "\tblConcepGastosPrinovio.dbf") = False Then
            byteArrayInputStream = My.Resources.tblconcepgastostks
            Genera_Archivo(StrRutaDatos, "\tblConcepGastosPrinovio.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblconceptostk.dbf") = False Then
            byteArrayInputStream = My.Resources.tblconceptostk
            Genera_Archivo(StrRutaDatos, "\tblconceptostk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblconfiguraciontk.dbf") = False Then
            byteArrayInputStream = My.Resources.tblconfiguraciontk
            Genera_Archivo(StrRutaDatos, "\tblconfiguraciontk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblcostosetks.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcostosetks
            Genera_Archivo(StrRutaDatos, "\tblcostosetks.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblcostosgraltk.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcostosgraltk
            Genera_Archivo(StrRutaDatos, "\tblcostosgraltk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblcostunidmtks.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcostunidmtks
            Genera_Archivo(StrRutaDatos, "\tblcostunidmtks.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tbldetallecostostk.dbf") = False Then
            byteArrayInputStream = My.Resources.tbldetallecostostk
            Genera_Archivo(StrRutaDatos, "\tbldetallecostostk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblmaxmintk.dbf") = False Then
            byteArrayInputStream = My.Resources.tblmaxmintk
            Genera_Archivo(StrRutaDatos, "\tblmaxmintk.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblsegcostoetks.dbf") = False Then
            byteArrayInputStream = My.Resources.tblsegcostoetks
            Genera_Archivo(StrRutaDatos, "\tblsegcostoetks.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblturnos.dbf") = False Then
            byteArrayInputStream = My.Resources.tblturnos
            Genera_Archivo(StrRutaDatos, "\tblturnos.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tiempome.dbf") = False Then
            byteArrayInputStream = My.Resources.tiempome
            Genera_Archivo(StrRutaDatos, "\tiempome.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tiempos_de_liberacion.dbf") = False Then
            byteArrayInputStream = My.Resources.tiempos_de_liberacion
            Genera_Archivo(StrRutaDatos, "\tiempos_de_liberacion.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\prinovioCaract_valor.dbf") = False Then
            byteArrayInputStream = My.Resources.prinovioCaract_valor
            Genera_Archivo(StrRutaDatos, "\prinovioCaract_valor.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\PrinovioCaracteristicas.dbf") = False Then
            byteArrayInputStream = My.Resources.PrinovioCaracteristicas
            Genera_Archivo(StrRutaDatos, "\PrinovioCaracteristicas.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tksclienprod.dbf") = False Then
            byteArrayInputStream = My.Resources.tksclienprod
            Genera_Archivo(StrRutaDatos, "\tksclienprod.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tksmenu.dbf") = False Then
            byteArrayInputStream = My.Resources.tksmenu
            Genera_Archivo(StrRutaDatos, "\tksmenu.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\PrinovioValorCaracteristicas.dbf") = False Then
            byteArrayInputStream = My.Resources.PrinovioValorCaracteristicas
            Genera_Archivo(StrRutaDatos, "\PrinovioValorCaracteristicas.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\transacciodocto.dbf") = False Then
            byteArrayInputStream = My.Resources.transacciodocto
            Genera_Archivo(StrRutaDatos, "\transacciodocto.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\transacciomovi.dbf") = False Then
            byteArrayInputStream = My.Resources.transacciomovi
            Genera_Archivo(StrRutaDatos, "\transacciomovi.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\unidad_conversion.dbf") = False Then
            byteArrayInputStream = My.Resources.unidad_conversion
            Genera_Archivo(StrRutaDatos, "\unidad_conversion.dbf", byteArrayInputStream, "dbf")
        End If

        ' tblgextras through tblReservado come in the same order as entries 55 to 60 of
        ' GenereArchivoRespaldo's list.
        If System.IO.File.Exists(StrRutaDatos & "\tblgextras.dbf") = False Then
            byteArrayInputStream = My.Resources.tblgextras
            Genera_Archivo(StrRutaDatos, "\tblgextras.dbf", byteArrayInputStream, "dbf")
        End If

        If System.IO.File.Exists(StrRutaDatos & "\tblmonext.dbf") = False Then
            byteArrayInputStream = My.Resources.tblmonext
            Genera_Archivo(StrRutaDatos, "\tblmonext.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblprorrateoop.dbf") = False Then
            byteArrayInputStream = My.Resources.tblprorrateoop
            Genera_Archivo(StrRutaDatos, "\tblprorrateoop.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblmovcostos.dbf") = False Then
            byteArrayInputStream = My.Resources.tblmovcostos
            Genera_Archivo(StrRutaDatos, "\tblmovcostos.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblcapamov.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcapamov
            Genera_Archivo(StrRutaDatos, "\tblcapamov.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblReservado.dbf") = False Then
            byteArrayInputStream = My.Resources.tblReservado
            Genera_Archivo(StrRutaDatos, "\tblReservado.dbf", byteArrayInputStream, "dbf")
        End If

        ' subproducto is the first table with no line in GenereArchivoRespaldo's list. From here
        ' to the end, the files this method writes are never appended to ADMINRESP.dat.
        If System.IO.File.Exists(StrRutaDatos & "\subproducto.dbf") = False Then
            byteArrayInputStream = My.Resources.subproducto
            Genera_Archivo(StrRutaDatos, "\subproducto.dbf", byteArrayInputStream, "dbf")
        End If
        ' tblActualiza is the one table always replaced. When it exists it is deleted and
        ' rewritten, so any rows it held are lost and it always matches the embedded copy.
        If System.IO.File.Exists(StrRutaDatos & "\tblActualiza.dbf") = False Then
            ' Both branches load the same tblactualiza resource. This branch covers a folder where
            ' the file has never been written.
            byteArrayInputStream = My.Resources.tblactualiza
            Genera_Archivo(StrRutaDatos, "\tblActualiza.dbf", byteArrayInputStream, "dbf")
        Else
            ' The file must not be held open by another program. Otherwise File.Delete throws and
            ' the fresh copy is never written.
            System.IO.File.Delete(StrRutaDatos & "\tblActualiza.dbf")
            byteArrayInputStream = My.Resources.tblactualiza
            Genera_Archivo(StrRutaDatos, "\tblActualiza.dbf", byteArrayInputStream, "dbf")
        End If
        ''Plano electronico
        If System.IO.File.Exists(StrRutaDatos & "\tblasignacion.dbf") = False Then
            ' tblasignacion, tbloperarios and tblActividades also have scripts in
            ' GeneraTablaComercial, where they are checked in this same order right after
            ' tblActualiza.
            byteArrayInputStream = My.Resources.tblasignacion
            Genera_Archivo(StrRutaDatos, "\tblasignacion.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tbloperarios.dbf") = False Then
            byteArrayInputStream = My.Resources.tbloperarios
            Genera_Archivo(StrRutaDatos, "\tbloperarios.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblActividades.dbf") = False Then
            byteArrayInputStream = My.Resources.tblActividades
            Genera_Archivo(StrRutaDatos, "\tblActividades.dbf", byteArrayInputStream, "dbf")
        End If

        ' Image.Save with only a path does not take the format from the ".jpg" extension. The file
        ' is written in the bitmap's own format.
        If System.IO.File.Exists(StrRutaDatos & "\blanco.jpg") = False Then
            ' blanco.jpg is the only file here not written through Genera_Archivo, so the "dbf"
            ' folder choice does not apply. It goes straight to StrRutaDatos and has no SQL or
            ' backup-list counterpart.
            Dim img As Bitmap
            ' This resource comes back as a Bitmap object rather than a byte array, which is why
            ' Image.Save is used instead of a byte write.
            img = My.Resources.blanco
            img.Save(StrRutaDatos & "\blanco.jpg")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblMarbetes.dbf") = False Then
            byteArrayInputStream = My.Resources.tblMarbetes
            Genera_Archivo(StrRutaDatos, "\tblMarbetes.dbf", byteArrayInputStream, "dbf")
        End If
        ' Memo file for tblMarbetes.dbf, checked separately from the table.
        If System.IO.File.Exists(StrRutaDatos & "\tblMarbetes.FPT") = False Then
            byteArrayInputStream = My.Resources.tblMarbetes1
            Genera_Archivo(StrRutaDatos, "\tblMarbetes.FPT", byteArrayInputStream, "dbf")
        End If
        ''tblcapturaoper
        If System.IO.File.Exists(StrRutaDatos & "\tblcapturaoper.dbf") = False Then
            ' The resource name tblCapturaOper differs only in case from the file name. The file
            ' is written under the lowercase tblcapturaoper.dbf.
            byteArrayInputStream = My.Resources.tblCapturaOper
            Genera_Archivo(StrRutaDatos, "\tblcapturaoper.dbf", byteArrayInputStream, "dbf")
        End If
        ' tblFormulas is checked again further down. That later check finds the file written here
        ' and does nothing.
        If System.IO.File.Exists(StrRutaDatos & "\tblFormulas.dbf") = False Then
            byteArrayInputStream = My.Resources.tblFormulas
            Genera_Archivo(StrRutaDatos, "\tblFormulas.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblEtiqueta.dbf") = False Then
            byteArrayInputStream = My.Resources.tblEtiqueta
            Genera_Archivo(StrRutaDatos, "\tblEtiqueta.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblCupones.dbf") = False Then
            byteArrayInputStream = My.Resources.tblCupones
            Genera_Archivo(StrRutaDatos, "\tblCupones.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblMovExt.dbf") = False Then
            byteArrayInputStream = My.Resources.tblMovExt
            Genera_Archivo(StrRutaDatos, "\tblMovExt.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblcalendario.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcalendario
            Genera_Archivo(StrRutaDatos, "\tblcalendario.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblDepartamentos.dbf") = False Then
            byteArrayInputStream = My.Resources.tblDepartamentos
            Genera_Archivo(StrRutaDatos, "\tblDepartamentos.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblConceptos_Improductivos.dbf") = False Then
            byteArrayInputStream = My.Resources.tblConceptos_Improductivos
            Genera_Archivo(StrRutaDatos, "\tblConceptos_Improductivos.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblBitacora_Cupones.dbf") = False Then
            byteArrayInputStream = My.Resources.tblBitacora_Cupones
            Genera_Archivo(StrRutaDatos, "\tblBitacora_Cupones.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblfactorserv.dbf") = False Then
            byteArrayInputStream = My.Resources.tblfactorserv
            Genera_Archivo(StrRutaDatos, "\tblfactorserv.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblDistribucion.dbf") = False Then
            byteArrayInputStream = My.Resources.tblDistribucion
            Genera_Archivo(StrRutaDatos, "\tblDistribucion.dbf", byteArrayInputStream, "dbf")
        End If
        If System.IO.File.Exists(StrRutaDatos & "\tblcostoclasif.dbf") = False Then
            byteArrayInputStream = My.Resources.tblcostoclasif
            Genera_Archivo(StrRutaDatos, "\tblcostoclasif.dbf", byteArrayInputStream, "dbf")
        End If
        ''formula productos terminados
        If System.IO.File.Exists(StrRutaDatos & "\tblNombreFormula.dbf") = False Then
            ' tblNombreFormula, tblvalorformula and tblFormulas form one group here. tblFormulas
            ' was already written earlier in this method, so at this point only the first two can
            ' actually be created.
            byteArrayInputStream = My.Resources.tblNombreFormula
            Genera_Archivo(StrRutaDatos, "\tblNombreFormula.dbf", byteArrayInputStream, "dbf")
        End If
        ' The file is tblvalorformula.dbf in lowercase. GeneraTablaComercial checks the same table
        ' as tblValorFormula and creates it from tblValorFormulasC.
        If System.IO.File.Exists(StrRutaDatos & "\tblvalorformula.dbf") = False Then
            byteArrayInputStream = My.Resources.tblvalorformula
            Genera_Archivo(StrRutaDatos, "\tblvalorformula.dbf", byteArrayInputStream, "dbf")
        End If
        ' Once the earlier tblFormulas check has run, this file exists and the block is skipped.
        If System.IO.File.Exists(StrRutaDatos & "\tblFormulas.dbf") = False Then
            byteArrayInputStream = My.Resources.tblFormulas
            Genera_Archivo(StrRutaDatos, "\tblFormulas.dbf", byteArrayInputStream, "dbf")
        End If
        ''Regresar cantidades distintas
        If System.IO.File.Exists(StrRutaDatos & "\tblplaneamov.dbf") = False Then
            ' tblplaneamov is the last file checked. If a write anywhere earlier throws, it stays
            ' unwritten until a later run gets past that point.
            byteArrayInputStream = My.Resources.tblplaneamov
            Genera_Archivo(StrRutaDatos, "\tblplaneamov.dbf", byteArrayInputStream, "dbf")
        End If


    End Sub

    ''' <summary>
    ''' Creates each missing add-on table in the SQL Server database sBaseDatos by running its
    ''' embedded script. Tables that already exist keep their structure and rows, except
    ''' tblActualiza. Failures are handled by iClsManttoTablas.operacion, not here.
    ''' </summary>
    Public Sub GeneraTablaComercial(ByRef sBaseDatos As String)
        ' Holds the script text for the current table. Each block overwrites it before use.
        Dim strSQL As String
        Dim NombreTabla As String

        ' NombreTabla is reused for every table and is read only by existeTabla. The script
        ' resource is chosen by name in each block, independently of NombreTabla.
        NombreTabla = "acumuladolotestk"
        ' Every block follows this pattern: check with existeTabla, then prepend a USE so the
        ' script runs against sBaseDatos rather than the connection's default database.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            ' Script resources are read as strings, unlike the byte-array resources
            ' GeneraTablasAdminPAQ writes. Most carry a C suffix after the table name.
            strSQL = My.Resources.acumuladolotestkC
            ' Example: for a database named Ventas, the batch sent is "USE [Ventas]" + CR + the
            ' script text. The name is inserted here without doubling "]", unlike in existeTabla.
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            ' Each script is sent as its own call, so tables are created one at a time. Tables
            ' created before a later check throws stay in the database.
            iClsManttoTablas.operacion(strSQL)
        End If


        NombreTabla = "cat_sustitutos"
        ' existeTabla receives NombreTabla and sBaseDatos ByRef but assigns neither of them, so
        ' both keep their values from block to block.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.cat_sustitutosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "cat_unidades"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.cat_unidadesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "dias_no_laborales"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.dias_no_laboralesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "doc_embarque"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.doc_embarqueC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "estruc_producto"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.estruc_productoC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "fecha_cliente"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.fecha_clienteC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "grupos"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.gruposC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        ' Name checks go through existeTabla's LIKE, where "_" matches any single character.
        ' "lista_v2" would therefore also match a table named, say, "listaXv2".
        NombreTabla = "lista_v2"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.lista_v2C
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        ' "lista" holds no wildcard characters, so LIKE must match the whole name. An existing
        ' lista_v2 table does not satisfy this check.
        NombreTabla = "lista"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.listaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "listaprecio"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.listaprecioC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "log_entregas_parciales"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.log_entregas_parcialesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "log_estruc"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.log_estrucC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        ' log_precios_v2 is checked before log_precios here, the reverse of the .dbf order. The
        ' checks are independent, so the order only decides which script is sent first.
        NombreTabla = "log_precios_v2"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.log_precios_v2C
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "log_precios"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.log_preciosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "log_reprograma"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.log_reprogramaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "mails"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.mailsC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "maquinas"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.maquinasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "moldeintegrador"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.moldeintegradorC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "moldes_maquina"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.moldes_maquinaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        ' As with lista, "moldes" has no wildcard, so an existing moldes_maquina table does not
        ' count as moldes.
        NombreTabla = "moldes"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.moldesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "motivo_rep"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.motivo_repC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "mov_embarque"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.mov_embarqueC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        ' LIKE without % matches from the first character to the last.
        ' documentos_planea_produccion, created further down, therefore never counts as
        ' planea_produccion.
        NombreTabla = "planea_produccion"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.planea_produccionC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "planeaseries"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.planeaseriesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "procesos"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.procesosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "seguimiento"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.seguimientoC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "seguimientolog"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.seguimientologC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "seguiprod"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.seguiprodC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "sustitucionmulti"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.sustitucionmultiC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        ' tbl00001tk and tbl00005tks are created only on the SQL side.
        ' GeneraTablasAdminPAQ writes no .dbf for them.
        NombreTabla = "tbl00001tk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00001tkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tbl00002tk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00002tkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        NombreTabla = "tbl00003tk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00003tkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tbl00004tk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00004tkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        ' For the same reason, "tbl00005tk" does not match an existing tbl00005tks, so the two
        ' tables are checked and created independently.
        NombreTabla = "tbl00005tk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00005tkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tbl00005tks"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbl00005tksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        NombreTabla = "tblaccesostks"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblaccesostksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        ' The cost concepts that the cost screens (FrmCos01, FrmCos04, FrmCos05, FrmCos06) read and write.
        NombreTabla = "tblConcepGastosPrinovio"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            ' Existence is tested as tblConcepGastosPrinovio, so the script in tblConcepgastostksC
            ' must create a table under that name. Otherwise the check returns False on every
            ' later run and the script is sent again.
            strSQL = My.Resources.tblConcepgastostksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblconceptostk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblconceptostkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        NombreTabla = "tblconfiguraciontk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblconfiguraciontkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblcostosetks"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcostosetksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblcostosgraltk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcostosgraltkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblcostunidmtks"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcostunidmtksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tbldetallecostostk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbldetallecostostkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblgextras"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblgextrasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblmaxmintk"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblmaxmintkC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblmonext"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblmonextC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblmovcostos"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblmovcostosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblprorrateoop"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblprorrateoopC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblsegcostoetks"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblsegcostoetksC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblturnos"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblturnosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tiempome"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tiempomeC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tiempos_de_liberacion"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tiempos_de_liberacionC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "prinovioCaract_valor"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.prinovioCaract_valorC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        NombreTabla = "PrinovioCaracteristicas"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.PrinovioCaracteristicasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tksclienprod"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tksclienprodC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tksmenu"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tksmenuC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "PrinovioValorCaracteristicas"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.PrinovioValorCaracteristicasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "transacciodocto"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.transacciodoctoC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "transacciomovi"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.transacciomoviC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "unidad_conversion"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.unidad_conversionC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        ' tblcapamov and tblReservado are checked here, after unidad_conversion. The rest of the
        ' cost group (tblgextras, tblmonext, tblmovcostos and tblprorrateoop) was checked earlier.
        NombreTabla = "tblcapamov"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcapamovC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblReservado"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblReservadoC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        'Etiquetas 
        NombreTabla = "subproducto"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.subproductoC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblActualiza"
        ' As with the .dbf copy, tblActualiza is rebuilt on every run.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            ' This branch runs for a database that has never had tblActualiza. It sends the same
            ' script the Else branch sends after the drop.
            strSQL = My.Resources.tblactualizaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        Else
            ' The drop and the create are sent as two separate calls. The rows in tblActualiza are
            ' lost, and the table comes back empty or with whatever the script inserts.
            Dim sRespaldo As String = My.Resources.tblactualizaC
            Dim sDrop = ""
            ' The drop is limited to the dbo schema, while existeTabla matches the name in any
            ' schema. A tblActualiza that exists only under another schema is not the one dropped
            ' here.
            sDrop = "USE [" & sBaseDatos & "]; " & vbCr & "drop table dbo.tblActualiza;"
            iClsManttoTablas.operacion(sDrop)
            ' This USE carries a semicolon, unlike the other blocks. In T-SQL the semicolon is an
            ' optional statement terminator, so the batch runs the same either way.
            sRespaldo = "USE [" & sBaseDatos & "]; " & vbCr & sRespaldo
            iClsManttoTablas.operacion(sRespaldo)
        End If
        ''Plano electronico
        NombreTabla = "tblasignacion"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblasignacionC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tbloperarios"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tbloperariosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblActividades"
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblActividadesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If


        ' Existence is checked under the name in NombreTabla. The resource name differs, and only
        ' NombreTabla decides whether the script runs.
        NombreTabla = "documentos_planea_produccion"

        ' documentos_planea_produccion has no .dbf copy in GeneraTablasAdminPAQ, and its resource
        ' tblDocumentosPlaneaProduccion has no C suffix.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblDocumentosPlaneaProduccion
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblMarbetes"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblMarbetesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblcapturaoper"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcapturaoperC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblEtiqueta"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblEtiquetaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblCupones"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblCuponesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblMovExt"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblMovExtC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblcalendario"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcalendarioC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblDepartamentos"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblDepartamentosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblConceptos_Improductivos"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblConceptos_ImproductivosC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblBitacora_Cupones"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblBitacora_CuponesC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblfactorserv"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblfactorservC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblDistribucion"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblDistribucionC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblcostoclasif"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblcostoclasifC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblNombreFormula"

        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblNombreFormulaC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        ' NombreTabla and the resource name differ here too. The check uses "tblValorFormula".
        NombreTabla = "tblValorFormula"

        ' The .dbf side writes this table as tblvalorformula.dbf.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblValorFormulasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If
        NombreTabla = "tblFormulas"

        ' tblFormulas is checked once here, whereas GeneraTablasAdminPAQ tests its .dbf twice.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblFormulasC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

        NombreTabla = "tblplaneamov"

        ' tblplaneamov is the last check. A SqlException thrown by existeTabla for any earlier
        ' table ends the method before reaching it.
        If existeTabla(NombreTabla, sBaseDatos) = False Then
            strSQL = My.Resources.tblplaneamovC
            strSQL = "USE [" & sBaseDatos & "]" & vbCr & strSQL
            iClsManttoTablas.operacion(strSQL)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one entry in INFORMATION_SCHEMA.TABLES of sBaseDato matches
    ''' sTabla. That view lists views as well as tables and covers every schema, so a view or a
    ''' table in another schema with the same name also counts as existing. Whether case matters
    ''' depends on the database collation.
    ''' </summary>
    Function existeTabla(ByRef sTabla As String, ByRef sBaseDato As String) As Boolean
        'Verificamos si existe la tabla
        Dim Existe As Boolean
        ' This reassigns the OleDb field on every call. The query below runs on
        ' OdbConnection.SQLConnection instead.
        OleDbConexion = OdbConnection.CreaConnection(sBaseDato, OdbConnection.sTipoSistema)
        ' Doubling "]" keeps the whole database name inside the brackets. For example, "a]b"
        ' becomes "[a]]b]".
        Dim sSQL = " USE [" & Replace(sBaseDato, "]", "]]") & "] " & _
                  "SELECT * " & _
                  "FROM INFORMATION_SCHEMA.TABLES " & _
                  "where TABLE_NAME Like @Tabla"

        Dim SQLCommand As SqlCommand
        Dim sdaM As SqlDataReader
        ' The connection lives on the shared OdbConnection object, so every caller of this method
        ' uses the same SqlConnection.
        OdbConnection.SQLConnection = OdbConnection.getConnectionSQL

        ' The connection is opened only when it is closed, but it is always closed at the end. A
        ' connection that was already open before the call is closed as well.
        If OdbConnection.SQLConnection.State = ConnectionState.Closed Then
            ' Open throws a SqlException when the server cannot be reached. The exception leaves
            ' existeTabla and also ends the calling GeneraTablaComercial.
            OdbConnection.SQLConnection.Open()
        End If

        ' USE and SELECT go to the server as one batch on this command, so the SELECT reads the
        ' catalog of sBaseDato. A database name that does not exist makes the USE fail, and
        ' ExecuteReader throws.
        SQLCommand = New SqlCommand(sSQL, OdbConnection.SQLConnection)
        ' The name travels as a parameter, so its text never becomes part of the SQL. LIKE
        ' wildcards in it still apply: "_" matches any one character and "%" matches any run.
        ' Nothing is sent as an empty string because a parameter whose value is Nothing counts as
        ' not supplied, and the command would fail.
        SQLCommand.Parameters.AddWithValue("@Tabla", If(sTabla, ""))
        ' USE returns no result set, so the reader's first result is the SELECT. Example: sTabla
        ' is "lista" and the database holds both lista and lista_v2. Only the lista row matches,
        ' HasRows is True, and the caller skips the script.
        sdaM = SQLCommand.ExecuteReader()
        ' HasRows is True for one match or many. The rows themselves are never read.
        Existe = sdaM.HasRows
        ' Closing the connection also ends the open reader.
        OdbConnection.SQLConnection.Close()
        ' GeneraTablaComercial takes False as the signal to send the table's script.
        Return Existe

    End Function


    ''' <summary>
    ''' Writes every missing report layout (.rdlc) into appPath. Layouts already there are kept, so
    ''' local edits to them survive. The ReportesPRINOVIO folder must exist, or the first write throws
    ''' DirectoryNotFoundException.
    ''' </summary>
    Public Sub GeneraReportes()

        Dim byteArrayInputStream() As Byte
        'REPORTE DE ALMACEN
        If System.IO.File.Exists(appPath + "\RptAlm05.rdlc") = False Then
            ' Genera_Archivo joins appPath and the file name in the same way as this test, so the
            ' path checked and the path written are the same string.
            byteArrayInputStream = My.Resources.RptAlm05
            ' The "reporte" argument makes Genera_Archivo write to appPath, whatever folder is
            ' passed as its first argument.
            Genera_Archivo(appPath, "\RptAlm05.rdlc", byteArrayInputStream, "reporte")
        End If
        If System.IO.File.Exists(appPath + "\rptMovAlmH.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptMovAlmH
            Genera_Archivo(appPath, "\rptMovAlmH.rdlc", byteArrayInputStream, "reporte")
        End If

        ' The file names contain spaces. Resource names cannot, so the matching resource uses
        ' underscores instead.
        If System.IO.File.Exists(appPath + "\rpt Eti 03.rdlc") = False Then
            byteArrayInputStream = My.Resources.rpt_Eti_03
            Genera_Archivo(appPath, "\rpt Eti 03.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rpt Eti 04.rdlc") = False Then
            byteArrayInputStream = My.Resources.rpt_Eti_04
            Genera_Archivo(appPath, "\rpt Eti 04.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rpt HojaConsumo.rdlc") = False Then
            byteArrayInputStream = My.Resources.rpt_HojaConsumo
            Genera_Archivo(appPath, "\rpt HojaConsumo.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rpt Prod diario.rdlc") = False Then
            byteArrayInputStream = My.Resources.rpt_Prod_diario
            Genera_Archivo(appPath, "\rpt Prod diario.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rpt Prod Diario_Farma.rdlc") = False Then
            ' Both the spaces and the underscore in this file name appear as underscores in the
            ' resource name, rpt_Prod_Diario_Farma.
            byteArrayInputStream = My.Resources.rpt_Prod_Diario_Farma
            Genera_Archivo(appPath, "\rpt Prod Diario_Farma.rdlc", byteArrayInputStream, "reporte")
        End If

        ' rpt_CertificadoCal.rdlc already uses underscores, so its resource name is the same as
        ' the file's base name.
        If System.IO.File.Exists(appPath + "\rpt_CertificadoCal.rdlc") = False Then
            byteArrayInputStream = My.Resources.rpt_CertificadoCal
            Genera_Archivo(appPath, "\rpt_CertificadoCal.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptAmp01.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptAmp01
            Genera_Archivo(appPath, "\rptAmp01.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RptAlm04.rdlc") = False Then
            byteArrayInputStream = My.Resources.RptAlm04
            Genera_Archivo(appPath, "\RptAlm04.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptCos02.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptCos02
            Genera_Archivo(appPath, "\rptCos02.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RPTCTO01.rdlc") = False Then
            byteArrayInputStream = My.Resources.RPTCTO01
            Genera_Archivo(appPath, "\RPTCTO01.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptEmb1.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptEmb1
            Genera_Archivo(appPath, "\rptEmb1.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptEtiq.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptEtiq
            Genera_Archivo(appPath, "\rptEtiq.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptEtiq2.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptEtiq2
            Genera_Archivo(appPath, "\rptEtiq2.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptFarmaenvases.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptFarmaenvases
            Genera_Archivo(appPath, "\rptFarmaenvases.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptGen11.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptGen11
            Genera_Archivo(appPath, "\rptGen11.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptGen12.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptGen12
            Genera_Archivo(appPath, "\rptGen12.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptHojaConsumoH.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptHojaConsumoH
            Genera_Archivo(appPath, "\rptHojaConsumoH.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptLteKrd1.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptLteKrd1
            Genera_Archivo(appPath, "\rptLteKrd1.rdlc", byteArrayInputStream, "reporte")
        End If

        ' rptMovAlmH is checked again here. After the earlier block has run, the file exists and
        ' this block does nothing.
        If System.IO.File.Exists(appPath + "\rptMovAlmH.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptMovAlmH
            Genera_Archivo(appPath, "\rptMovAlmH.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RptOrdProd1H.rdlc") = False Then
            byteArrayInputStream = My.Resources.RptOrdProd1H
            Genera_Archivo(appPath, "\RptOrdProd1H.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RPTPedidosPen.rdlc") = False Then
            byteArrayInputStream = My.Resources.RPTPedidosPen
            Genera_Archivo(appPath, "\RPTPedidosPen.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptReporteEstructuras.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptReporteEstructuras
            Genera_Archivo(appPath, "\rptReporteEstructuras.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptRPFarmaEnvases.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptRPFarmaEnvases
            Genera_Archivo(appPath, "\rptRPFarmaEnvases.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptVts07.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptVts07
            Genera_Archivo(appPath, "\rptVts07.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptVts08.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptVts08
            Genera_Archivo(appPath, "\rptVts08.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rptVts071.rdlc") = False Then
            byteArrayInputStream = My.Resources.rptVts071
            Genera_Archivo(appPath, "\rptVts071.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rtp OP MP.rdlc") = False Then
            byteArrayInputStream = My.Resources.rtp_OP_MP
            Genera_Archivo(appPath, "\rtp OP MP.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rtp OP Prod prinovio.rdlc") = False Then
            byteArrayInputStream = My.Resources.rtp_OP_Prod_prinovio
            Genera_Archivo(appPath, "\rtp OP Prod prinovio.rdlc", byteArrayInputStream, "reporte")
        End If

        ' rtp OP Prod.rdlc is tested by its full name, so the longer rtp OP Prod prinovio.rdlc
        ' written just before does not satisfy this check.
        If System.IO.File.Exists(appPath + "\rtp OP Prod.rdlc") = False Then
            byteArrayInputStream = My.Resources.rtp_OP_Prod
            Genera_Archivo(appPath, "\rtp OP Prod.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\rtpOrdenProduccion.rdlc") = False Then
            byteArrayInputStream = My.Resources.rtpOrdenProduccion
            Genera_Archivo(appPath, "\rtpOrdenProduccion.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RptPln01.rdlc") = False Then
            byteArrayInputStream = My.Resources.RptPln01
            ' RptPln01 and RptPln02 come last. If any earlier write throws, these layouts stay
            ' unwritten until a later run gets past that point.
            Genera_Archivo(appPath, "\RptPln01.rdlc", byteArrayInputStream, "reporte")
        End If

        If System.IO.File.Exists(appPath + "\RptPln02.rdlc") = False Then
            byteArrayInputStream = My.Resources.RptPln02
            Genera_Archivo(appPath, "\RptPln02.rdlc", byteArrayInputStream, "reporte")
        End If

    End Sub


    ''' <summary>
    ''' Writes one embedded resource to disk. NombreArch must begin with "\" because it is appended
    ''' to the folder with no separator added.
    ''' </summary>
    Private Sub Genera_Archivo(ByVal RutaArch As String, ByVal NombreArch As String, ByVal byteArrayInputStream As Array, ByVal stipo As String)

        Dim sRuta As String

        ' Only the exact value "dbf" selects RutaArch. Any other value, such as "reporte", ignores
        ' RutaArch and uses appPath.
        If stipo = "dbf" Then
            ' RutaArch is used as given. If it is Nothing, the path becomes just NombreArch, such
            ' as "\acumuladolotestk.dbf", which Windows resolves against the root of the current
            ' drive.
            sRuta = RutaArch
        Else
            ' Every GeneraReportes call also passes appPath as RutaArch, so for those calls both
            ' branches give the same folder.
            sRuta = appPath
        End If
        'para escribir el contenido de datos en archivos. 
        Dim fs As New FileStream(sRuta + NombreArch, FileMode.Create, FileAccess.Write)
        ' FileMode.Create creates the file or truncates an existing one, so these bytes replace
        ' all of its previous content.
        fs.Write(byteArrayInputStream, 0, byteArrayInputStream.Length)
        ' Flush pushes the bytes still held in FileStream's buffer out to the file before the
        ' handle is released below.
        fs.Flush()
        ' Close releases the file handle. Without it the file stays locked until finalization, and
        ' later File.Exists or Delete calls on it may behave unexpectedly.
        fs.Close()
    End Sub

End Class
End Namespace
