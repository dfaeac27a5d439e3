' Handlers on a report filter form let the user pick start and end values for three ranges
' (document folios, users and label types) and keep the end date from preceding the start date.
' Each button handler loads a DataTable with Codigo, Descripcion and Identificador columns and
' passes it to BuscaF3 with the target text box. It then reads the choice back from the shared
' Gidentificador and GCodigo fields of FrmGen002_Busquedas, putting the code in the visible box
' and the identifier in its companion Id box. Range checks compare the Id boxes as integers, show
' a message in LblInfo and set incidencia. User lookups briefly point the shared OdbConnection at
' another database and restore it afterwards.
Imports Microsoft.Office.Interop


Namespace COMERCIAL
Partial Public Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    Private Sub btnFolioIni_Click(sender As Object, e As EventArgs) Handles btnFolioIni.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable
        ' The product name and key columns depend on the system type: AdminPAQ joins mgw10005 on
        ' CIDPRODU01, and any other type joins admProductos on CIDPRODUCTO. Both branches return
        ' the same three aliased columns.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dt = iCLSdevuelveDts.DevuelveDTS("distinct bc.folio_doc as Codigo, p.CNOMBREP01 as Descripcion, bc.id_doc as Identificador", "tblBitacora_Cupones bc inner join planea_produccion pp on bc.id_doc = pp.ident inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "order by bc.id_doc asc", 0).Tables(0)
        Else
            dt = iCLSdevuelveDts.DevuelveDTS("distinct bc.folio_doc as Codigo, p.CNOMBREPRODUCTO as Descripcion, bc.id_doc as Identificador", "tblBitacora_Cupones bc inner join planea_produccion pp on bc.id_doc = pp.ident inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "order by bc.id_doc asc", 0).Tables(0)
        End If

        ' The selection is read from FrmGen002_Busquedas as soon as BuscaF3 returns, so the lookup
        ' must have finished and stored its result in those shared fields by then.
        ICLSConfiguraControl.BuscaF3(txtFolioIni, 0, 0, dt)

        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        ' An empty code leaves both boxes, the message and incidencia as they were.
        If codigo <> "" Then
            txtFolioIniId.Text = id
            txtFolioIni.Text = codigo
            ' The check runs only once the other end of the range has a value. It compares the Id
            ' boxes (bc.id_doc), not the folio text, and an empty Id counts as 0. For example,
            ' start id 12 and end id 7 gives 7 < 12, so the message shows and incidencia becomes
            ' 1. Equal ids count as valid.
            If txtFolioFin.Text <> "" Then
                If CInt(IIf(txtFolioFinId.Text <> "", txtFolioFinId.Text, "0")) < CInt(IIf(txtFolioIniId.Text <> "", txtFolioIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", 1)
                    ' incidencia records whether the current folio range is invalid (1) or valid
                    ' (0).
                    incidencia = 1
                Else
                    ' An empty message with flag 0 clears any earlier range warning.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If

    End Sub

    Private Sub btnFolioFin_Click(sender As Object, e As EventArgs) Handles btnFolioFin.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dt = iCLSdevuelveDts.DevuelveDTS("distinct bc.folio_doc as Codigo, p.CNOMBREP01 as Descripcion, bc.id_doc as Identificador", "tblBitacora_Cupones bc inner join planea_produccion pp on bc.id_doc = pp.ident inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "order by bc.id_doc asc", 0).Tables(0)
        Else
            dt = iCLSdevuelveDts.DevuelveDTS("distinct bc.folio_doc as Codigo, p.CNOMBREPRODUCTO as Descripcion, bc.id_doc as Identificador", "tblBitacora_Cupones bc inner join planea_produccion pp on bc.id_doc = pp.ident inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "order by bc.id_doc asc", 0).Tables(0)
        End If
        ICLSConfiguraControl.BuscaF3(txtFolioFin, 0, 0, dt)

        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        If codigo <> "" Then
            txtFolioFin.Text = codigo
            txtFolioFinId.Text = id
            If txtFolioIni.Text <> "" Then

                ' This is the same rule as in the start handler, run after the end values are
                ' stored, so picking either end re-validates the pair.
                If CInt(IIf(txtFolioFinId.Text <> "", txtFolioFinId.Text, "0")) < CInt(IIf(txtFolioIniId.Text <> "", txtFolioIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", 1)
                    incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    Private Sub btnUsuarioIni_Click(sender As Object, e As EventArgs) Handles btnUsuarioIni.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable
        ' The company path is kept so the connection can be restored after the user lookup.
        Dim rutaBDAd As String = FrmPrincipal.PRutaEmpresa
        Dim nombreBD As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Mid is 1-based and starts at the 20th character, using the 0-based index of the last
            ' backslash as the length. If the last "\" is at index 30, up to 30 characters from
            ' position 20 are taken, or fewer if the path ends first.
            nombreBD = Mid(rutaBDAd, 20, rutaBDAd.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            ' This system type always reads users from a fixed database name.
            nombreBD = "CompacWAdmin"
        Else
            ' For any other system type, the path itself is used as the database name.
            nombreBD = rutaBDAd
        End If

        ' The user table tbl00001tk is read from the database chosen above rather than from the
        ' company database, so the connection is switched first.
        OdbConnection.CreaConnection(nombreBD, OdbConnection.sTipoSistema)
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Codigo is only the first name, so two users who share a first name show the same
            ' code. iduser is what tells them apart in the Id box and in the range check.
            dt = iCLSdevuelveDts.DevuelveDTS("distinct ALLTRIM(nombre) as Codigo, ALLTRIM(nombre) + ' ' + ALLTRIM(paterno) as Descripcion, iduser as Identificador", "tbl00001tk", "order by iduser asc", 0).Tables(0)
        Else
            ' ISNULL turns a missing nombre or paterno into an empty string before trimming. This
            ' keeps the SQL Server concatenation from yielding NULL for the whole description.
            dt = iCLSdevuelveDts.DevuelveDTS("distinct RTRIM(LTRIM(ISNULL(nombre, ''))) as Codigo, RTRIM(LTRIM(ISNULL(nombre, ''))) + ' ' + RTRIM(LTRIM(ISNULL(paterno, ''))) as Descripcion, iduser as Identificador", "tbl00001tk", "order by iduser asc", 0).Tables(0)
        End If
        ' Restoring the connection to the company path keeps later lookups, such as folios and
        ' types, running against the company data.
        OdbConnection.CreaConnection(rutaBDAd, OdbConnection.sTipoSistema)

        ICLSConfiguraControl.BuscaF3(txtUsuarioIni, 0, 0, dt)
        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        If codigo <> "" Then
            txtUsuarioIniId.Text = id
            txtUsuarioIni.Text = codigo
            If txtUsuarioFin.Text <> "" Then
                ' User ranges are compared by iduser. For example, start 5 and end 3 is rejected,
                ' while start 3 and end 3 passes.
                If CInt(IIf(txtUsuarioFinId.Text <> "", txtUsuarioFinId.Text, "0")) < CInt(IIf(txtUsuarioIniId.Text <> "", txtUsuarioIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario final no puede ser menor al inicial", 1)
                    incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    Private Sub btnUsuarioFin_Click(sender As Object, e As EventArgs) Handles btnUsuarioFin.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable
        Dim rutaBDAd As String = FrmPrincipal.PRutaEmpresa
        Dim nombreBD As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            nombreBD = Mid(rutaBDAd, 20, rutaBDAd.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            nombreBD = "CompacWAdmin"
        Else
            nombreBD = rutaBDAd
        End If

        ' The database is switched the same way as for the start user and restored right after the
        ' query.
        OdbConnection.CreaConnection(nombreBD, OdbConnection.sTipoSistema)
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dt = iCLSdevuelveDts.DevuelveDTS("distinct ALLTRIM(nombre) as Codigo, ALLTRIM(nombre) + ' ' + ALLTRIM(paterno) as Descripcion, iduser as Identificador", "tbl00001tk", "order by iduser asc", 0).Tables(0)
        Else
            dt = iCLSdevuelveDts.DevuelveDTS("distinct RTRIM(LTRIM(ISNULL(nombre, ''))) as Codigo, RTRIM(LTRIM(ISNULL(nombre, ''))) + ' ' + RTRIM(LTRIM(ISNULL(paterno, ''))) as Descripcion, iduser as Identificador", "tbl00001tk", "order by iduser asc", 0).Tables(0)
        End If
        OdbConnection.CreaConnection(rutaBDAd, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.BuscaF3(txtUsuarioFin, 0, 0, dt)

        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        If codigo <> "" Then
            txtUsuarioFin.Text = codigo
            txtUsuarioFinId.Text = id
            If txtUsuarioIni.Text <> "" Then
                If CInt(IIf(txtUsuarioFinId.Text <> "", txtUsuarioFinId.Text, "0")) < CInt(IIf(txtUsuarioIniId.Text <> "", txtUsuarioIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario final no puede ser menor al inicial", 1)
                    incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    Private Sub btnTipoIni_Click(sender As Object, e As EventArgs) Handles btnTipoIni.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable
        ' Label types come from tbletiqueta with no system-type branch. Abrevia is shown as the
        ' code, and Tipo is the identifier that the range check converts with CInt.
        dt = iCLSdevuelveDts.DevuelveDTS("distinct Abrevia as Codigo, Descrip as Descripcion, Tipo as Identificador", "tbletiqueta", "order by Tipo asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(txtTipoIni, 0, 0, dt)

        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        If codigo <> "" Then
            txtTipoIniId.Text = id
            txtTipoIni.Text = codigo
            If txtTipoFin.Text <> "" Then
                ' Types are ordered by Tipo, not by the abbreviation shown. For example, a start
                ' Tipo of 4 and an end Tipo of 2 is rejected.
                If CInt(IIf(txtTipoFinId.Text <> "", txtTipoFinId.Text, "0")) < CInt(IIf(txtTipoIniId.Text <> "", txtTipoIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El tipo final no puede ser menor al inicial", 1)
                    incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If


    End Sub

    Private Sub btnTipoFin_Click(sender As Object, e As EventArgs) Handles btnTipoFin.Click
        Dim id As String = Nothing
        Dim codigo As String = Nothing
        Dim dt As New DataTable
        ' The end picker uses the same query as the start, so both ends choose from one list.
        dt = iCLSdevuelveDts.DevuelveDTS("distinct Abrevia as Codigo, Descrip as Descripcion, Tipo as Identificador", "tbletiqueta", "order by Tipo asc", 0).Tables(0)
        ICLSConfiguraControl.BuscaF3(txtTipoFin, 0, 0, dt)

        id = Trim(FrmGen002_Busquedas.Gidentificador)
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        If codigo <> "" Then
            txtTipoFin.Text = codigo
            txtTipoFinId.Text = id
            If txtTipoIni.Text <> "" Then
                ' The same comparison runs after the end type is stored, with an empty Id treated
                ' as 0.
                If CInt(IIf(txtTipoFinId.Text <> "", txtTipoFinId.Text, "0")) < CInt(IIf(txtTipoIniId.Text <> "", txtTipoIniId.Text, "0")) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El tipo final no puede ser menor al inicial", 1)
                    incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    Private Sub dtpFechaIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaIni.ValueChanged
        ' Raising MinDate whenever the start changes stops the end date from being set earlier. If
        ' the end value is already earlier than the new start, DateTimePicker moves it up to
        ' MinDate.
        dtpFechaFin.MinDate = dtpFechaIni.Value '...Valida fecha inicial
    End Sub
End Class
End Namespace
