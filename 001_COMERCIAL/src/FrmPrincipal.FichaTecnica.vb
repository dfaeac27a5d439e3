' Code of the main form that opens most feature dialogs from menu items, toggles an expandable
' group box, and runs a technical-sheet panel that lists and opens documents attached to a
' product. The sheet flow runs in order: M21015_Click_1 shows pnlFichaTec and locks the menus, and
' btnOper1_Click sets shared search globals and lets the user pick a product. It then asks
' buscarArchivos whether a matching document exists, copies the matches into a temporary folder,
' fills ListView1 from that folder and deletes it. ListView1_MouseDoubleClick opens a listed name
' from the company document folder, and btnAceptar_Click hides the panel and unlocks the menus.
' Several menu handlers set shared variables such as tipoMovimiento, bDevolucion or a report title
' just before ShowDialog, so one dialog serves more than one menu entry.
Imports System.IO

Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles one expander. Its state sits in slot 0 of the shared expanded array, and its open
    ''' size sits in slot 0 of grSize.
    ''' </summary>
    Private Sub ptbOpc2_Click(sender As System.Object, e As System.EventArgs) Handles btnExpan.Click, ptbOpc2.Click
        ' pic is a shared field, so the control chosen here is still held after the handler
        ' returns.
        pic = TryCast(sender, PictureBox)
        Dim I As Integer
        Dim visible As Boolean

        ' A click on btnExpan is redirected to ptbOpc2. Whichever control was clicked, the arrow
        ' image and the parent lookups below then work from ptbOpc2.
        If pic.Name = "btnExpan" Then
            pic = ptbOpc2
        End If

        If pic Is Nothing Then Return
        ' The chain must be picture, then Panel, then GroupBox. If any link has another type, the
        ' handler returns without changing anything.
        expanderPanel = TryCast(pic.Parent, Panel)
        If expanderPanel Is Nothing Then Return
        expanderGroup = TryCast(expanderPanel.Parent, GroupBox)
        If expanderGroup Is Nothing Then Return

        ' Only index 0 is ever used, so both triggering controls share one open or closed state.
        I = 0
        visible = expanded(I)
        Dim Tam As Size = grSize(I)
        ' The new state is the inverse of the stored one. The stored value is only updated at the
        ' end, after the layout has been changed.
        visible = Not visible

        If visible = True Then
            pic.Image = My.Resources.ExpanderUp
            expanderGroup.Size = Tam
            ' When open, flpTwitter is sized from flpLargo. For example, an flpLargo of 800 gives
            ' a height of 650.
            flpTwitter.Height = flpLargo - 150
            pnlExpand.Visible = True
            flpTwitter.Visible = True
        Else
            pic.Image = My.Resources.ExpanderDown
            ' When closed, the group box shrinks to the size of its inner panel, so only the
            ' header strip with the arrow remains visible. flpTwitter goes back to a fixed height
            ' of 500 and is hidden.
            expanderGroup.Size = expanderPanel.Size
            flpTwitter.Height = 500
            pnlExpand.Visible = False
            flpTwitter.Visible = False
        End If

        expanded(I) = visible
    End Sub

#Region "Comercial"

    Private Sub MarbetesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FrmIng21.ShowDialog()
    End Sub

    Private Sub M50020_Click(sender As System.Object, e As System.EventArgs) Handles M50020.Click
        FrmRptIng21.ShowDialog()
    End Sub

    Private Sub AsignacionDeCuponesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FrmGen22.ShowDialog()
    End Sub

    Private Sub M50021_Click(sender As System.Object, e As System.EventArgs) Handles M50021.Click
        FrmRpCmp01.ShowDialog()
    End Sub

    Private Sub M60007_Click(sender As System.Object, e As System.EventArgs)
        FrmEti01.ShowDialog()
    End Sub

    Private Sub M50022_Click(sender As System.Object, e As System.EventArgs) Handles M50022.Click
        FrmGen11.ShowDialog()
    End Sub


    Private Sub M42006_Click(sender As System.Object, e As System.EventArgs) Handles M42006.Click
        FrmIng22.ShowDialog()
    End Sub


    Private Sub Destajo3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles M50233.Click
        FrmRptDsj03.ShowDialog()
    End Sub

    Private Sub M50231_Click(sender As System.Object, e As System.EventArgs) Handles M50231.Click
        ' The same report form serves two menu entries. The only thing told apart is the title
        ' text, which must be set before ShowDialog.
        FrmRptDsj01.lblTitulo.Text = "Nómina General"
        FrmRptDsj01.ShowDialog()
    End Sub

    Private Sub M50232_Click(sender As System.Object, e As System.EventArgs) Handles M50232.Click
        FrmRptDsj01.lblTitulo.Text = "Nómina por Operario"
        FrmRptDsj01.ShowDialog()
    End Sub

    Private Sub M50024_Click(sender As System.Object, e As System.EventArgs) Handles M50024.Click
        FrmRptIng22.ShowDialog()
    End Sub

    Private Sub SaldoCeroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FrmGen23.ShowDialog()
    End Sub


    Private Sub M60008_Click(sender As System.Object, e As System.EventArgs)
        FrmGen24.ShowDialog()
    End Sub
    Private Sub M21013_Click(sender As System.Object, e As System.EventArgs)
        FrmGen25.ShowDialog()
    End Sub
    Private Sub M21014_Click(sender As System.Object, e As System.EventArgs)
        FrmGen26.ShowDialog()
    End Sub

#End Region


    Private Sub M50234_Click(sender As System.Object, e As System.EventArgs) Handles M50234.Click
        FrmRpDsj07.ShowDialog()
    End Sub

    Private Sub M50025_Click(sender As System.Object, e As System.EventArgs) Handles M50025.Click
        FrmRptDsj04.ShowDialog()
    End Sub

    Private Sub M50235_Click(sender As System.Object, e As System.EventArgs) Handles M50235.Click
        FrmRptDsj06.ShowDialog()
    End Sub


    Private Sub M50236_Click(sender As System.Object, e As System.EventArgs) Handles M50236.Click
        FrmRptDsj05.ShowDialog()
    End Sub

    Private Sub M50023_Click(sender As System.Object, e As System.EventArgs) Handles M50023.Click
    End Sub

#Region "Ficha Tecnica"

#Region "Botones"

    Private Sub btnOper1_Click(sender As System.Object, e As System.EventArgs) Handles btnOper1.Click
        Try
            ' The two branches query different product schemas. Each sets the same five shared
            ' globals: code column, name column, id column, joined table and filter. BuscaF3 then
            ' runs the product search from those globals.
            If sTipoSistema = "AdminPAQ" Then
                GCampo1 = "Ccodigop01"
                GCampo2 = "Cnombrep01"
                GCampo3 = "Cidprodu01"
                Gtabla = "estruc_producto INNER JOIN mgw10005 ON estruc_producto.idprodu01=mgw10005.cidprodu01"
                ' Both filter strings end with "AND ", so they are only complete once more text
                ' follows them.
                GCondicion = "WHERE padre='0' AND cstatusp01 = 1 AND ccodigop01 <> '(Ninguno)' AND "
            Else
                GCampo1 = "CCODIGOPRODUCTO"
                GCampo2 = "CNOMBREPRODUCTO"
                GCampo3 = "CIDPRODUCTO"
                Gtabla = "estruc_producto INNER JOIN admProductos ON estruc_producto.idprodu01=admProductos.cidproducto"
                GCondicion = "WHERE padre='0' AND CSTATUSPRODUCTO = 1 AND CCODIGOPRODUCTO <> '(Ninguno)' AND "
            End If
            Call ICLSConfiguracontrol.BuscaF3(txtCodProd, 0, 0, Nothing)
            ' An empty GCodigo after the search means nothing was picked. In that case the code
            ' box, description and list are left as they were.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodProd.Text = FrmGen002_Busquedas.GCodigo
                txtDesProd.Text = FrmGen002_Busquedas.GDescripcion
                ' The list is cleared as soon as a product is chosen. If the product has no
                ' documents, the list stays empty.
                ListView1.Items.Clear()

                ' The folder is only scanned and copied when buscarArchivos finds at least one
                ' file for this product.
                If buscarArchivos() > 0 Then
                    Dim ruta As String

                    If sTipoSistema = "AdminPAQ" Then
                        ' In this branch PRutaEmpresa is used as given. In the other branch it is
                        ' joined under the application folder.
                        ruta = PRutaEmpresa & "\Documentos\EstrucProducto\"
                    Else
                        ruta = PRutaEmpresa
                        ruta = My.Application.Info.DirectoryPath & "\" & ruta & "\Documentos\EstrucProducto\"
                    End If
                    Dim folderInfo As New DirectoryInfo(ruta)

                    ' The copies go to the system's temporary folder, which a drive letter does not name under Mono.
                    Dim temporal As String = Path.Combine(Path.GetTempPath(), "Temporal")
                    ' The folder is created so that CopyTo has a target.
                    If System.IO.Directory.Exists(temporal) = False Then
                        System.IO.Directory.CreateDirectory(temporal)
                    End If
                    For Each file In folderInfo.GetFiles
                        ' The check for "-" is needed because LastIndexOf returns -1 without one,
                        ' and Substring(0, -1) would throw.
                        If file.Name.Contains("-") Then
                            ' The part of the name before the last "-" must equal the product code
                            ' followed by "_1". For code A100, "A100_1-plano.pdf" matches.
                            ' "A100_1-x-y.pdf" does not, because it cuts to "A100_1-x".
                            If file.Name.Substring(0, file.Name.LastIndexOf("-")) = txtCodProd.Text.Trim & "_" & "1" Then
                                ' CopyTo does not overwrite. A file of the same name already in
                                ' the temporary folder raises an IOException, which the Catch shows as a
                                ' message.
                                file.CopyTo(Path.Combine(temporal, file.Name))
                            End If
                        End If

                    Next

                    Dim folderInfo2 As New DirectoryInfo(temporal)

                    ' Every file in the temporary folder is listed, not only the ones copied in this pass.
                    For Each file In folderInfo2.GetFiles
                        ' The icon image list is keyed by file extension. Only the first file of
                        ' each extension pays for ExtractAssociatedIcon, and later files reuse the
                        ' cached image.
                        Dim MyIcon As Icon = SystemIcons.WinLogo

                        ' Image index 0 given here is replaced when ImageKey is set below.
                        Dim li As ListViewItem = New ListViewItem(file.Name, 0)
                        If ImageList1.Images.ContainsKey(file.Extension) = False Then
                            MyIcon = Icon.ExtractAssociatedIcon(file.FullName)
                            ImageList1.Images.Add(file.Extension, MyIcon)
                        End If
                        ' Files with no extension all share one key, and so share one icon.
                        li.ImageKey = file.Extension


                        ListView1.Items.Add(li)
                    Next
                    'PARA ELIMINAR LA CARPETA 
                    Directory.Delete(temporal, True)

                End If

            End If

        Catch ex As Exception
            ' Any error stops the listing and is shown here. The rmdir after the list is then
            ' skipped, so the temporary folder keeps its files.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 as soon as any file in the product's document folder matches the code_1 prefix
    ''' rule that btnOper1_Click uses, or 0 if none does. It has no declared return type, so the
    ''' result is an Object.
    ''' </summary>
    Function buscarArchivos()
        Dim ruta As String = PRutaEmpresa & "\Documentos\EstrucProducto\"

        ' The app-directory prefix is added for every value other than AdminPAQ, as btnOper1_Click and
        ' the double-click handler add it, so the three look in one folder.
        If sTipoSistema <> "AdminPAQ" Then
            ruta = My.Application.Info.DirectoryPath & "\" & ruta
        End If

        ' A missing folder is created rather than reported. A first run therefore returns 0
        ' instead of failing in GetFiles.
        If System.IO.Directory.Exists(ruta) = False Then
            System.IO.Directory.CreateDirectory(ruta)
        End If

        Dim folderInfo2 As New DirectoryInfo(ruta)
        Dim bandera As Integer = 0

        For Each file In folderInfo2.GetFiles
            Dim Nombre1, Nombre2, Nombre3 As String
            If file.Name.Contains("-") Then
                Nombre1 = file.Name.Substring(0, file.Name.LastIndexOf("-"))
                Nombre2 = txtCodProd.Text.Trim
                Nombre3 = "1"
                ' This is the same test as the copy loop in btnOper1_Click: the name up to its
                ' last "-" must equal the trimmed code plus "_1". The two must stay in step, or a
                ' product could pass this check and still copy nothing.
                If Nombre1 = txtCodProd.Text.Trim & "_" & Nombre3 Then
                    bandera = 1
                    Exit For
                End If
            End If
        Next

        ' The loop stops at the first match, so the result is a flag, not a count.
        buscarArchivos = bandera

    End Function

    Private Sub M21015_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click
        ' Reverses M21015_Click_1: it hides the sheet panel and re-enables the menu and toolbar
        ' that were locked while the panel was open.
        pnlFichaTec.Visible = False
        tsmPrincipal.Enabled = True
        ToolStrip1.Enabled = True
    End Sub

#End Region

#Region "Extras"

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Opens the selected file from the company document folder, not from the temporary copies,
    ''' which btnOper1_Click has already deleted. Only the file name is taken from the list item.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            Dim ruta As String
            If sTipoSistema = "AdminPAQ" Then
                ' SelectedItems(0) throws when nothing is selected. The Catch then shows that
                ' error as a message.
                ruta = PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text
            Else
                ' This path is built from Application.StartupPath, while the other two places
                ' build it from My.Application.Info.DirectoryPath.
                ruta = Application.StartupPath & "\" & PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text
            End If

            ' Process.Start is given the document path and opens it with whatever the system
            ' associates with its type.
            Process.Start(ruta)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#End Region



    Private Sub M21000_Click(sender As System.Object, e As System.EventArgs)
    End Sub


#Region "Almacen"

    Private Sub M37002_Click(sender As System.Object, e As System.EventArgs)
        FrmAlm06.ShowDialog()
    End Sub

    Private Sub M37001_Click(sender As System.Object, e As System.EventArgs)
        FrmAlm07.ShowDialog()
    End Sub

    Private Sub M21016_Click(sender As System.Object, e As System.EventArgs)
        FrmGen27.ShowDialog()
    End Sub

    Private Sub M44009_Click(sender As System.Object, e As System.EventArgs) Handles M44009.Click
        FrmCos10.ShowDialog()
    End Sub

    Private Sub M44010_Click(sender As System.Object, e As System.EventArgs) Handles M44010.Click
        FrmCos12.ShowDialog()
    End Sub

    Private Sub M21017_Click(sender As System.Object, e As System.EventArgs)
        FrmIng23.ShowDialog()
    End Sub

#End Region

#Region "Mantenimiento"

    Private Sub M60001_Click(sender As System.Object, e As System.EventArgs) Handles M60001.Click
        FrmGen07.ShowDialog()
    End Sub

    Private Sub M60002_Click(sender As System.Object, e As System.EventArgs) Handles M60002.Click
        FrmCng00.ShowDialog()
    End Sub

    Private Sub M60003_Click(sender As System.Object, e As System.EventArgs) Handles M60003.Click
        MenuPrinovio.ShowDialog()
        ' After the MenuPrinovio dialog closes, the eight toolbar buttons get their icons and
        ' enabled state rebuilt from bole and the current Usuario.
        aem.AgregaIconosBotones(tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8, bole)
        aem.BIconos(bole, tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8)
        aem.HabilitaBoton(tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8, Usuario, bole)
        ' This is a configuration row lookup. The text returned is compared with True, so Visual
        ' Basic converts it to Boolean: "True" or a nonzero number gives True, and text that
        ' cannot convert raises an InvalidCastException, which nothing here catches.
        If Trim(iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "Where ident=44 and ctipodoc=102", "S")) = True Then
            ' tst3 and tst7 are always set opposite to each other, so exactly one of them is
            ' usable.
            tst3.Enabled = True
            tst7.Enabled = False
        Else
            tst3.Enabled = False
            tst7.Enabled = True
        End If
    End Sub

#End Region

#Region "Utilerias"


    Private Sub M10004_Click_1(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub M10003_Click(sender As System.Object, e As System.EventArgs) Handles M10003.Click
        FrmUti01.ShowDialog()
    End Sub

    Private Sub M10005_Click(sender As System.Object, e As System.EventArgs) Handles M10005.Click
        FrmGen23.ShowDialog()
    End Sub

    Private Sub SalirToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles M10008.Click
        Me.Close()
    End Sub

#End Region

    Private Sub M41004_Click(sender As System.Object, e As System.EventArgs) Handles M41004.Click
        FrmGen01.ShowDialog()
    End Sub

    Private Sub M21015_Click_1(sender As System.Object, e As System.EventArgs) Handles M21015.Click
        ' Shows the technical-sheet panel and disables the main menu and toolbar, so it behaves
        ' like a modal screen until btnAceptar_Click runs.
        pnlFichaTec.Visible = True
        tsmPrincipal.Enabled = False
        ToolStrip1.Enabled = False
    End Sub

    Private Sub M10001_Click(sender As System.Object, e As System.EventArgs) Handles M10001.Click
        FrmGen03.ShowDialog()
    End Sub

    Private Sub M50001_Click(sender As System.Object, e As System.EventArgs) Handles M50001.Click
        FrmGen04.ShowDialog()
    End Sub


    Private Sub M42003_Click_1(sender As System.Object, e As System.EventArgs) Handles M42003.Click
        FrmIng15.ShowDialog()
    End Sub


    Private Sub M50002_Click(sender As System.Object, e As System.EventArgs) Handles M50002.Click
        FrmGen10.ShowDialog()
    End Sub


    Private Sub M50003_Click(sender As System.Object, e As System.EventArgs) Handles M50003.Click
        FrmGen05.ShowDialog()
    End Sub

    Private Sub M50005_Click(sender As System.Object, e As System.EventArgs) Handles M50005.Click
        FrmPln03.ShowDialog()
    End Sub

    Private Sub M50007_Click(sender As System.Object, e As System.EventArgs) Handles M50007.Click
        FrmGen13.ShowDialog()
    End Sub

    Private Sub M21001_Click(sender As System.Object, e As System.EventArgs) Handles M21001.Click
        ' Dispose after the dialog closes releases the form. Reopening it later works only if
        ' FrmIng11 then yields a fresh instance, as Visual Basic default form instances do.
        FrmIng11.ShowDialog()
        FrmIng11.Dispose()
    End Sub

    Private Sub M21002_Click(sender As System.Object, e As System.EventArgs) Handles M21002.Click
        FrmIng03.ShowDialog()
    End Sub

    Private Sub M21003_Click(sender As System.Object, e As System.EventArgs) Handles M21003.Click
        FrmIng02.ShowDialog()
    End Sub


    Private Sub M42001_Click(sender As System.Object, e As System.EventArgs) Handles M42001.Click
        FrmIng01.ShowDialog()
    End Sub

    Private Sub M21004_Click(sender As System.Object, e As System.EventArgs) Handles M21004.Click
        FrmIng10.ShowDialog()
    End Sub


    Private Sub M21005_Click(sender As System.Object, e As System.EventArgs) Handles M21005.Click
        FrmIng04.ShowDialog()
    End Sub

    Private Sub M42002_Click(sender As System.Object, e As System.EventArgs) Handles M42002.Click
        FrmIng05.ShowDialog()
    End Sub

    Private Sub M21006_Click(sender As System.Object, e As System.EventArgs) Handles M21006.Click
        FrmIng06.ShowDialog()
    End Sub

    Private Sub M41005_Click_1(sender As System.Object, e As System.EventArgs) Handles M41005.Click
        FrmAmp05.ShowDialog()
    End Sub

    Private Sub M41006_Click_1(sender As System.Object, e As System.EventArgs) Handles M41006.Click
        FrmApt06.ShowDialog()
    End Sub

    Private Sub M20003_Click(sender As System.Object, e As System.EventArgs) Handles M20003.Click
        FrmEmb03.ShowDialog()
    End Sub

    Private Sub M21007_Click_1(sender As System.Object, e As System.EventArgs) Handles M21007.Click
        FrmIng08.ShowDialog()
    End Sub

    Private Sub M20001_Click(sender As System.Object, e As System.EventArgs) Handles M20001.Click
        FrmRh01.ShowDialog()
    End Sub

    Private Sub M20002_Click(sender As System.Object, e As System.EventArgs) Handles M20002.Click
        FrmVts05.ShowDialog()
    End Sub

    Private Sub M21010_Click_1(sender As System.Object, e As System.EventArgs) Handles M21010.Click
        FrmGen20.ShowDialog()
    End Sub

    Private Sub M21011_Click(sender As System.Object, e As System.EventArgs) Handles M21011.Click
        FrmGen21.ShowDialog()
    End Sub

    Private Sub M21009_Click_1(sender As System.Object, e As System.EventArgs) Handles M21009.Click
        FrmGen19.ShowDialog()
    End Sub

    Private Sub M21013_Click_1(sender As System.Object, e As System.EventArgs) Handles M21013.Click
        FrmGen25.ShowDialog()
    End Sub

    Private Sub M21014_Click_1(sender As System.Object, e As System.EventArgs) Handles M21014.Click
        FrmGen26.ShowDialog()
    End Sub

    Private Sub M31001_Click(sender As System.Object, e As System.EventArgs) Handles M31001.Click
        FrmVts01.ShowDialog()
    End Sub

    Private Sub M31002_Click(sender As System.Object, e As System.EventArgs) Handles M31002.Click
        FrmVts03.ShowDialog()
    End Sub

    Private Sub M31003_Click(sender As System.Object, e As System.EventArgs) Handles M31003.Click
        FrmVts02.ShowDialog()
    End Sub

    Private Sub M31004_Click(sender As System.Object, e As System.EventArgs) Handles M31004.Click
        ' FrmVts07 is opened from both M31004 and M31005. The shared tipoMovimiento value, set
        ' just before ShowDialog, is the only thing that differs between the two.
        tipoMovimiento = "Remisiones"
        FrmVts07.ShowDialog()
    End Sub

    Private Sub M31005_Click(sender As System.Object, e As System.EventArgs) Handles M31005.Click
        tipoMovimiento = "Facturas"
        FrmVts07.ShowDialog()
    End Sub

    Private Sub M31006_Click(sender As System.Object, e As System.EventArgs) Handles M31006.Click
        FrmVts11.ShowDialog()
    End Sub

    Private Sub M30001_Click(sender As System.Object, e As System.EventArgs) Handles M30001.Click
        FrmTes01.ShowDialog()
    End Sub

    Private Sub M32001_Click(sender As System.Object, e As System.EventArgs) Handles M32001.Click
        FrmPln01.ShowDialog()
    End Sub

    Private Sub M32002_Click(sender As System.Object, e As System.EventArgs) Handles M32002.Click
        FrmPln02.ShowDialog()
    End Sub

    Private Sub M32003_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub M32004_Click(sender As System.Object, e As System.EventArgs) Handles M32004.Click
        FrmPln06.ShowDialog()
    End Sub

    Private Sub M33001_Click(sender As System.Object, e As System.EventArgs) Handles M33001.Click
        ' FrmAmp01 is opened for both directions. Entrada sets bDevolucion to 0, while Salida
        ' below sets it to 1.
        bDevolucion = 0
        tipoMovimiento = "Entrada"
        FrmAmp01.ShowDialog()
    End Sub

    Private Sub M33002_Click(sender As System.Object, e As System.EventArgs) Handles M33002.Click
        tipoMovimiento = "Salida"
        bDevolucion = 1
        FrmAmp01.ShowDialog()
    End Sub

    ''' <summary>
    ''' For FrmApt01, the Entrada entry sets bDevolucion to 1.
    ''' </summary>
    Private Sub M34001_Click(sender As System.Object, e As System.EventArgs) Handles M34001.Click
        bDevolucion = 1
        tipoMovimiento = "Entrada"
        FrmApt01.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Salida entry does not set bDevolucion. The dialog sees whatever value the last handler
    ''' that set it left behind.
    ''' </summary>
    Private Sub M34002_Click(sender As System.Object, e As System.EventArgs) Handles M34002.Click
        tipoMovimiento = "Salida"
        FrmApt01.ShowDialog()
    End Sub

    Private Sub M34003_Click(sender As System.Object, e As System.EventArgs) Handles M34003.Click
        FrmApt04.ShowDialog()
    End Sub

    Private Sub M34004_Click(sender As System.Object, e As System.EventArgs) Handles M34004.Click
        FrmApt02.ShowDialog()
    End Sub

    Private Sub M34005_Click(sender As System.Object, e As System.EventArgs) Handles M34005.Click
        FrmApt05.ShowDialog()
    End Sub

    Private Sub M36000_Click_2(sender As System.Object, e As System.EventArgs) Handles M36000.Click
        ' FrmAlm05 is opened with bDevolucion set to 2, a value no other handler here uses.
        bDevolucion = 2
        FrmAlm05.ShowDialog()
    End Sub

    Private Sub M37001_Click_2(sender As System.Object, e As System.EventArgs) Handles M37001.Click
        FrmAlm07.ShowDialog()
    End Sub

    Private Sub M37002_Click_2(sender As System.Object, e As System.EventArgs) Handles M37002.Click
        FrmAlm06.ShowDialog()
    End Sub

    Private Sub M32003_Click_1(sender As System.Object, e As System.EventArgs)
        FrmEmb01.ShowDialog()
    End Sub

    Private Sub M45001_Click_1(sender As System.Object, e As System.EventArgs) Handles M45001.Click
        FrmCmp01.ShowDialog()
    End Sub

    Private Sub M42004_Click(sender As System.Object, e As System.EventArgs) Handles M42004.Click
        FrmIng13.ShowDialog()
    End Sub

    Private Sub M41003_Click(sender As System.Object, e As System.EventArgs) Handles M41003.Click
        FrmAmp04.ShowDialog()
    End Sub

    Private Sub M41001_Click(sender As System.Object, e As System.EventArgs) Handles M41001.Click
        FrmAmp02.ShowDialog()
    End Sub

    Private Sub M42005_Click(sender As System.Object, e As System.EventArgs) Handles M42005.Click
        FrmIng21.ShowDialog()
    End Sub

End Class
End Namespace
