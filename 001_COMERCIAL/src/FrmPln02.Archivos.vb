' Manages the product-document panel on the production-plan form, plus a few checks on its grid of
' planned orders. limpiaGridArr joins the plan table with the product catalog and binds the sorted
' result to grdPartidas. The other routines read the product code from the grid's current row.
' Hovering the toolbar fills a list of files whose names start with that code plus "_1", built
' from a temporary copy, and double-clicking an item opens the real file from the company's
' document folder. ValidaUsuario repoints the shared connection to check the user's key, then
' points it back at the company path.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds grdPartidas from dttPlaneaProd joined to dttProductos on product id. Rows are
    ''' ordered by sequence, then product code, then series, all descending. Other routines read the
    ''' CCODIGOP01 and CNOMBREP01 cells, so those property names must stay as they are.
    ''' </summary>
    Private Sub limpiaGridArr()
        Dim Junta1() = (From OrdenProd In dttPlaneaProd _
       Join Productos In dttProductos On OrdenProd("IDPRODU01") Equals Productos("CIDPRODU01") _
       Where OrdenProd.Field(Of Object)("ZSecuencia" _
                                       ) > OrdenProd.Field(Of Object)("ZSecuencia" _
                                       )).OrderByDescending _
           (Function(a) a.OrdenProd("ZSecuencia")).ThenByDescending _
           (Function(a) a.Productos("CCODIGOP01")).ThenByDescending _
           (Function(a) a.OrdenProd("SERIE")) _
       .Select _
           (Function(a) New With {.CCODIGOP01 = a.Productos.Field(Of String)("CCODIGOP01"), .CNOMBREP01 = a.Productos.Field(Of String)("CNOMBREP01"), .ASIGNA_T = a.OrdenProd.Field(Of Object)("ASIGNA_T"), .FINICIAL = a.OrdenProd.Field(Of Date)("FINICIAL"), .TINICIAL = a.OrdenProd.Field(Of Object)("TINICIAL"), .FFINAL = a.OrdenProd.Field(Of Date)("FFINAL"), .TFINAL = a.OrdenProd.Field(Of Object)("TFINAL"), .SERIE = a.OrdenProd.Field(Of Object)("SERIE"), .IDPRODU01 = a.OrdenProd.Field(Of Object)("IDPRODU01"), .CANTIDAD = a.OrdenProd.Field(Of Object)("CANTIDAD"), .CANTIDAD_U = a.OrdenProd.Field(Of Object)("CANTIDAD_U"), .RESERVADO = a.OrdenProd.Field(Of Object)("RESERVADO"), .PRODUCIR = a.OrdenProd.Field(Of Object)("PRODUCIR"), .TOTALPROD = a.OrdenProd.Field(Of Object)("TOTALPROD"), .MOLDE = a.OrdenProd.Field(Of String)("MOLDE"), .MAQUINA = a.OrdenProd.Field(Of String)("MAQUINA"), .BTCAMBIOM = a.OrdenProd.Field(Of Object)("BTCAMBIOM"), .SUFIJO = a.OrdenProd.Field(Of Object)("SUFIJO"), .IDENT = a.OrdenProd.Field(Of Object)("IDENT"), .CODIGO = a.OrdenProd.Field(Of String)("CODIGO"), .ORDEN = a.OrdenProd.Field(Of Object)("ORDEN"), .FOLIO = a.OrdenProd.Field(Of String)("FOLIO"), .BMANTO = a.OrdenProd.Field(Of Object)("BMANTO"), .BNOLABORAL = a.OrdenProd.Field(Of Object)("BNOLABORAL"), .PXHORA = a.OrdenProd.Field(Of Object)("PXHORA"), .PROCESO = a.OrdenProd.Field(Of String)("PROCESO"), .SECCION = a.OrdenProd.Field(Of Object)("SECCION"), .UNIDAD = a.OrdenProd.Field(Of Object)("UNIDAD"), .PADRE = a.OrdenProd.Field(Of String)("PADRE"), .RECHUMANO = a.OrdenProd.Field(Of Object)("RECHUMANO"), .MRP = a.OrdenProd.Field(Of Object)("MRP"), .CTEXTOEX01 = a.Productos.Field(Of String)("CTEXTOEX01"), .CIMPORTE01 = a.Productos.Field(Of Object)("CIMPORTE01"), .CANCEL_VIR = a.OrdenProd.Field(Of Object)("CANCEL_VIR"), .IDPRODU01B = a.OrdenProd.Field(Of Object)("IDPRODU01B"), .PRODUCTO = a.OrdenProd.Field(Of String)("PRODUCTO"), .CFECHAEX01 = a.OrdenProd.Field(Of Date)("CFECHAEX01"), .DURHORAS = a.OrdenProd.Field(Of Object)("DURHORAS"), .HORAS_EXT = a.OrdenProd.Field(Of Object)("HORAS_EXT"), .CIDVALOR04 = a.Productos.Field(Of Object)("CIDVALOR04"), .CIDMOVIM01 = a.OrdenProd.Field(Of Object)("CIDMOVIM01"), .DIAS = a.OrdenProd.Field(Of Object)("DIAS"), .TURNOS = a.OrdenProd.Field(Of Object)("TURNOS"), .TURNO_EX = a.OrdenProd.Field(Of Object)("TURNO_EX"), .SALIDA_ACT = a.OrdenProd.Field(Of Object)("SALIDA_ACT"), .GOP = a.OrdenProd.Field(Of Object)("GOP"), .ZSECUENCIA = a.OrdenProd.Field(Of Object)("ZSecuencia"), .MOVDESTINO = a.OrdenProd.Field(Of Object)("MOVDESTINO"), .TMUERTO = a.OrdenProd.Field(Of Object)("TMuerto"), .TIPODOC = a.OrdenProd.Field(Of Object)("Tipodoc")}).ToArray()
        grdPartidas.DataSource = Junta1.ToArray
        ' The grid's own columns take the anonymous type's properties: ZSECUENCIA goes to the column
        ' named Secuencia, IDENT to IDENT. IDENT is placed after Secuencia so that it ends up in the
        ' first column.
        grdPartidas.Columns("Secuencia").DisplayIndex = 1
        grdPartidas.Columns("IDENT").DisplayIndex = 0

    End Sub
    ''' <summary>
    ''' Checks sUsuario against the stored key of the logged-in user and returns a Byte: 1 on a
    ''' match, 0 otherwise. It also posts the error or clears the message line.
    ''' </summary>
    Private Function ValidaUsuario(ByRef sUsuario As String)
        Dim lValido As Byte = 0
        Dim sRutaActual As String

        sRutaActual = FrmPrincipal.PRutaEmpresa

        ' When sTipoSistema equals the first string tested and cstruc does not start with
        ' ESTRUC_PRODUCTO (in any case), the connection points at the parent of the company path:
        ' for example, C:\Datos\Empresa1 gives C:\Datos. Otherwise it points at the fixed name
        ' CompacWAdmin. IIf evaluates both arguments, so the path slice is computed either way.
        OdbConnection.CreaConnection(IIf(OdbConnection.sTipoSistema = "AdminPAQ" And UCase(Mid(cstruc, 1, 15)) <> "ESTRUC_PRODUCTO", Mid(sRutaActual, 1, sRutaActual.LastIndexOf("\")), "CompacWAdmin"), OdbConnection.sTipoSistema)
        ' The stored key is trimmed but sUsuario is not, so trailing spaces in the typed key make
        ' the match fail.
        If Not sUsuario = Trim(ICLSDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then
            'El usuario No esta identificado en el catalogo de usuarios
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Usuario no identificado, digite nuevamente su clave de acceso", MSG_ERROR)
            lValido = 0
        Else
            lValido = 1
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", MSG_INFO)
        End If

        'La ruta en la que es estan guardando los datos
        OdbConnection.CreaConnection(sRutaActual, OdbConnection.sTipoSistema)

        Return lValido

    End Function
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub pnlArchivos_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlArchivos.MouseLeave

        pnlArchivos.Visible = False
    End Sub

    Private Sub tstGrafico_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tstGrafico.MouseMove
        pnlArchivos.Visible = True
    End Sub

    Private Sub tstDocumentos_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tstDocumentos.MouseMove
        pnlArchivos.Visible = True
    End Sub

    Private Sub pnlMsg_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMsg.MouseMove
        pnlArchivos.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on every mouse move over the button. After the row checks, it acts only when at least
    ''' one file matches the current product and the panel is already showing. In that case it hides
    ''' the panel and refills ListView3.
    ''' </summary>
    Private Sub tstFormatos_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tstFormatos.MouseMove
        Try
            If Not SelOrden() = True Then
                Exit Sub
            End If
            ' Parsed as (Selected = True) = False, so this stops when the current row itself is
            ' not selected, even if another row is.
            If grdPartidas.CurrentRow.Selected = True = False Then
                MessageBox.Show("Seleccione una Orden/Producto planeado", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If buscarArchivos() > 0 Then

                Dim dir As String = FrmPrincipal.PRutaEmpresa + "\Documentos\EstrucProducto\"
                ' For this system type, PRutaEmpresa is treated as relative to the application
                ' folder.
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dir = My.Application.Info.DirectoryPath + dir
                End If

                If pnlArchivos.Visible = True Then
                    pnlArchivos.Visible = False
                    ListView3.Items.Clear()
                    Dim directory_Info As New DirectoryInfo(dir)

                    ' Matching files are copied into a new random folder under the user's temp
                    ' path, and their icons are read from the copies.
                    Dim tmpRuta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
                    Directory.CreateDirectory(tmpRuta)
                    For Each Lista In directory_Info.GetFiles()
                        If Lista.Name.Contains("-") Then
                            ' Compares the name up to its last hyphen with the trimmed code plus
                            ' "_1". For code ABC, ABC_1-plano.pdf matches, but ABC_1-2-plano.pdf
                            ' yields ABC_1-2 and does not.
                            If Lista.Name.Substring(0, Lista.Name.LastIndexOf("-")) = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value & "_1") = True Then
                                ' CopyTo does not overwrite; the folder is new for each listing.
                                Lista.CopyTo(Path.Combine(tmpRuta, Lista.Name))
                            End If
                        End If
                    Next

                    Dim tmpDirectory As New DirectoryInfo(tmpRuta)
                    Dim Item As System.IO.FileSystemInfo
                    Dim icono As System.Drawing.Icon = SystemIcons.WinLogo
                    Dim lvi As ListViewItem
                    For Each Item In tmpDirectory.GetFiles
                        icono = SystemIcons.WinLogo
                        lvi = New ListViewItem(Item.Name, 0)
                        ' Icons are cached in ImageList1 by extension, so an extension's icon is
                        ' extracted only the first time it is seen; each item just references the
                        ' key.
                        If ImageList1.Images.ContainsKey(Item.Extension) = False Then
                            icono = System.Drawing.Icon.ExtractAssociatedIcon(Item.FullName)
                            ImageList1.Images.Add(Item.Extension, icono)
                            icono.Dispose()
                        End If

                        lvi.ImageKey = Item.Extension
                        ListView3.Items.Add(lvi)
                    Next
                    ' Shell does not wait by default, so the hidden cmd removes the temp folder in
                    ' the background. The list items keep only names and icon keys, not the
                    ' copies.
                    Shell("cmd.exe /c rmdir /s /q """ & tmpRuta & """", AppWinStyle.Hide)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Counts files in the document folder whose name before the last hyphen equals the current
    ''' row's code plus "_1", the same rule the listing uses. It creates the folder first when
    ''' missing, so GetFiles has a folder to read. Returns 0 when nothing matches.
    ''' </summary>
    Private Function buscarArchivos()
        Dim dArchivos As Integer
        Dim Item As System.IO.FileInfo
        Dim Carpeta As String
        Dim nombcarp As String


        Carpeta = FrmPrincipal.PRutaEmpresa + "\Documentos\EstrucProducto\"
        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            Carpeta = My.Application.Info.DirectoryPath + Carpeta
        End If

        If Directory.Exists(Carpeta) = False Then
            Directory.CreateDirectory(Carpeta)
        End If

        Dim TmpDirectory As New DirectoryInfo(Carpeta)
        dArchivos = 0
        For Each Item In TmpDirectory.GetFiles
            If Item.Name.Contains("-") Then
                nombcarp = Item.Name.Substring(0, Item.Name.LastIndexOf("-"))
                Dim nombnodo As String = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value & "_1")
                If nombnodo = "" = True Then Continue For

                If nombcarp = nombnodo = True Then dArchivos += 1
            End If

        Next

        Return dArchivos
    End Function

    ''' <summary>
    ''' Opens the selected file through its shell association from the real document folder, not the
    ''' temp copy. With no selection, SelectedItems(0) throws and the message box shows the error.
    ''' </summary>
    Private Sub ListView3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDoubleClick
        Try
            Dim s As String = FrmPrincipal.PRutaEmpresa + "\Documentos\EstrucProducto\" & ListView3.SelectedItems(0).Text
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                s = My.Application.Info.DirectoryPath + s
            End If
            Process.Start(s)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnlArchivos.Visible = False
    End Sub
    ''' <summary>
    ''' Handles tstGrafico.Click. It passes the current product's code and name to FrmIng14 through
    ''' Gcodigo and GCampo2, looks up the product's internal id, and sets GCampo1 before showing the
    ''' dialog modally.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        Try
            If grdPartidas.RowCount > 0 = False Then MessageBox.Show("Seleccione un producto por favor", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub

            Dim clave = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value)
            Dim cDescripcion = Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value)

            If clave <> "" Then
                FrmIng14.Gcodigo = clave
                GCampo2 = cDescripcion
                Dim Producto As String
                If sTipoSistema = "AdminPAQ" Then
                    ' Single quotes in the code are doubled for the SQL literal, so O'Ring becomes
                    ' O''Ring.
                    Producto = ICLSDevuelveDts.DevuelveValor("Cidprodu01", "mgw10005", ("WHERE ccodigop01='" & Replace(clave, "'", "''") & "'"), "S").Trim
                Else
                    Producto = ICLSDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", ("WHERE CCODIGOPRODUCTO='" & Replace(clave, "'", "''") & "'"), "S").Trim
                End If
                ' Producto is inserted unquoted, as a number. GCampo1 gets the largest N_optimo
                ' among the product's top-level rows, those with padre '0'.
                GCampo1 = ICLSDevuelveDts.DevuelveValor("MAX(N_optimo)", "estruc_producto", ("WHERE idprodu01=" & Producto & " AND padre='0'"), "S").Trim
                FrmIng14.ShowDialog()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#Region "Funciones"
    ''' <summary>
    ''' Returns False and posts a hint when the grid is empty or has no selected row; the caller
    ''' stops on False.
    ''' </summary>
    Private Function SelOrden() As Boolean
        Dim lValido As Boolean = True
        If grdPartidas.RowCount > 0 = False Then
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione una Orden de Producción", MSG_INFO)
            lValido = False
        Else
            If Me.grdPartidas.SelectedRows.Count = 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un Producto", MSG_INFO)
                lValido = False
            End If
        End If

        Return lValido
    End Function

#End Region
End Class
End Namespace
