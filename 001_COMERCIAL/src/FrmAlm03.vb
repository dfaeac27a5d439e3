' Reopens a posted stock-movement document so its line quantities can be edited, a line removed or
' the whole document deleted, keeping lot balances and production-plan totals in step. The user
' picks one of four movement kinds in cmbTipo. buscaTipo then fills the shared search fields and
' picks a concept, and folio or the folio box picks a document whose lines llenaGrid loads. On
' accept, movimientoPT and movimientoMP check each changed line against the lot, warehouse and
' plan totals, and modificacion writes the new quantity through the SDK and updates the side
' tables. ValAnt and ValNue are form fields shared by these steps, so they must be set before the
' check functions run, and table and column names switch throughout between the Mgw-prefixed and
' adm-prefixed schemas on OdbConnection.sTipoSistema.
Namespace COMERCIAL
Public Class FrmAlm03
    ''' <summary>
    ''' Helper instances live as long as the form. Elsewhere in this form a DevuelveValor result of
    ''' "NULL" is treated as no row found.
    ''' </summary>
    Dim iclsDevuelveDts As New CLSdevuelveDts
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iclsFuncionesSDK As New ClsFuncionesSDK
    Dim iclsManttoTablas As New ClsManttoTablas
    Dim iclsFuncionesTk As New ClsFuncionesTK
    ''' <summary>
    ''' Code of the concept picked in buscaTipo. It is compared with two tblconceptostk keys to
    ''' decide whether the lote2 column shows.
    ''' </summary>
    Private serie As String
    ''' <summary>
    ''' Concept id from the same pick. It filters every document search and stays Nothing until a
    ''' concept is chosen, which txtOrdP_LostFocus checks.
    ''' </summary>
    Private idMov1 As String
    ''' <summary>
    ''' Id of the loaded document, set by folio or txtOrdP_LostFocus and read by llenaGrid,
    ''' modificacion and the plan-state checks.
    ''' </summary>
    Private idDocto As Long
    ''' <summary>
    ''' Old and new quantity of the row being checked. movimientoPT and movimientoMP read these
    ''' fields instead of taking parameters, so callers must set them first.
    ''' </summary>
    Private ValAnt As Double
    Private ValNue As Double
    ''' <summary>
    ''' Signed quantity change last computed by movimientoPT.
    ''' </summary>
    Private cantidad As Double
    ''' <summary>
    ''' Return code of the last modificacion call. tsbEliminar_Click resets it to 0 and abandons the
    ''' delete if ajustePrinovio leaves it non-zero.
    ''' </summary>
    Private rcAjuste As Long

    ''' <summary>
    ''' Disposes the worker when the window handle goes away, the same dispose tsbSalir does before
    ''' closing.
    ''' </summary>
    Private Sub FrmApt03_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    ''' <summary>
    ''' Sets up the form, locks it and starts the worker. BackgroundWorker1_RunWorkerCompleted
    ''' unlocks it when the worker ends.
    ''' </summary>
    Private Sub FrmApt03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Modificación seguimiento Producción")
        Me.BackColor = SystemColors.Control
        ' buscaTipo compares these exact texts, including the two spaces after "Salida", so any
        ' wording change must be made in both places.
        cmbTipo.Items.Add("Registro de Entrada <<Producto Terminado>>")
        cmbTipo.Items.Add("Registro de Salida  <<Producto Terminado>>")
        cmbTipo.Items.Add("Registro de Entrada <<Insumos>>")
        cmbTipo.Items.Add("Registro de Salida  <<Insumos>>")
        cmbTipo.SelectedIndex = 0
        iclsLlenaControl.Mensaje(LblInfo, picMsg, "", 8)
        iclsLlenaControl.Mensaje(LblInfo, picMsg, "Espere un momento... Proceso activo", 2)
        ' The form stays locked until RunWorkerCompleted calls BloqueaControl with False.
        iclsLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub llenarTablas()
        Dim strDatos1 As String = ""
        Dim strDatos2 As String = ""
        Dim strDatos3 As String = ""
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and only calls llenarTablas, so it must not touch controls.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        llenarTablas()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once the worker is done. It unlocks the form but keeps TxtTipo
    ''' disabled, so the concept can be set only through the btnTipoMov search.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            iclsLlenaControl.Mensaje(LblInfo, picMsg, "", 4)
            iclsLlenaControl.BloqueaControl(Me, False)
            TxtTipo.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After the concept pick, focus moves to the folio box so the user can type a folio or press
    ''' F3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoMov.Click
        buscaTipo()
        txtOrdP.Focus()
    End Sub

    ''' <summary>
    ''' Prepares the shared search fields on OdbConnection for concepts of the chosen movement kind,
    ''' runs the BuscaF3 search on TxtTipo and reads the pick back from FrmGen002_Busquedas. It also
    ''' decides which lot column layout the grid uses.
    ''' </summary>
    Private Sub buscaTipo()
        Try
            Dim strpared1 As String
            Dim strpared2 As String
            Dim CamposCodConcep As String
            Dim strid1 As String
            Dim strid2 As String
            ' GCampo1 to GCampo3 and Gtabla name the code, name and id columns of the concepts
            ' table in whichever schema is active.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigoc01"
                OdbConnection.GCampo2 = "Cnombrec01"
                OdbConnection.Gtabla = "Mgw10006"
                OdbConnection.GCampo3 = "Cidconce01"
            Else
                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.Gtabla = "admConceptos"
                OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            End If
            ' tipoMovimiento is global and drives the branch taken in llenaGrid, tsbAceptar_Click
            ' and ajustePrinovio, so it must be set before a document is loaded or saved.
            If cmbTipo.Text = "Registro de Entrada <<Producto Terminado>>" Then
                OdbConnection.tipoMovimiento = "EntradaPT"
            ElseIf cmbTipo.Text = "Registro de Salida  <<Producto Terminado>>" Then
                OdbConnection.tipoMovimiento = "salidaPT"
            ElseIf cmbTipo.Text = "Registro de Entrada <<Insumos>>" Then
                OdbConnection.tipoMovimiento = "EntradaMP"
            ElseIf cmbTipo.Text = "Registro de Salida  <<Insumos>>" Then
                OdbConnection.tipoMovimiento = "salidaMP"
            End If
            strpared1 = ""
            strpared2 = ""
            ' When ElaboraFiltro returns "0" there is no concept filter, and the condition limits
            ' only the document type. Every condition built here ends with an open AND.
            If OdbConnection.tipoMovimiento = "EntradaPT" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(137, "Ccodigoc01", "'", "")
                Else
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(138, "CCODIGOCONCEPTO", "", "")
                End If
                If CamposCodConcep <> "0" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND Ciddocum01 = 32 AND "
                        Else
                            OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND CIDDOCUMENTODE = 32 AND "
                        End If
                    Else
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND Ciddocum01 = 32 AND "
                        Else
                            OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND CIDDOCUMENTODE = 32 AND "
                        End If
                    End If
                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE Ciddocum01 = 32 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 32 AND "

                    End If
                End If
                ' strpared1 and strpared2 are ident values looked up in tblconceptostk after the
                ' pick. The entry kinds use one pair and the exit kinds the other.
                strpared1 = "7"
                strpared2 = "8"
            ElseIf OdbConnection.tipoMovimiento = "salidaPT" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(139, "Ccodigoc01", "'", "")
                Else
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(140, "CCODIGOCONCEPTO", "", "")
                End If

                If CamposCodConcep <> "0" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND Ciddocum01 = 33 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND CIDDOCUMENTODE = 33 AND "
                    End If
                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE Ciddocum01 = 33 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 33 AND "
                    End If
                End If
                strpared1 = "9"
                strpared2 = "10"

            ElseIf OdbConnection.tipoMovimiento = "EntradaMP" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(141, "Ccodigoc01", "'", "")
                Else
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(13, "CCODIGOCONCEPTO", "", "")
                End If

                If CamposCodConcep <> "0" Then

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND Ciddocum01 = 32 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND CIDDOCUMENTODE = 32 AND "
                    End If
                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE Ciddocum01 = 32 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 32 AND "
                    End If
                End If
                strpared1 = "7"
                strpared2 = "8"

            ElseIf OdbConnection.tipoMovimiento = "salidaMP" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(143, "Ccodigoc01", "'", "")
                Else
                    CamposCodConcep = iclsLlenaControl.ElaboraFiltro(144, "CCODIGOCONCEPTO", "", "")
                End If

                If CamposCodConcep <> "0" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND Ciddocum01 = 33 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE " & CamposCodConcep & " AND CIDDOCUMENTODE = 33 AND "
                    End If
                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCondicion = "WHERE Ciddocum01 = 33 AND "
                    Else
                        OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 33 AND "
                    End If
                End If
                strpared1 = "9"
                strpared2 = "10"
            End If


            ' BuscaF3 runs with the fields set above. Its selection is read back through
            ' FrmGen002_Busquedas.GDescripcion, GCodigo and Gidentificador.
            iclsConfiguraControl.BuscaF3(TxtTipo, 0, 0, Nothing)
            iclsLlenaControl.limpiarControl(Me, True)
            txtOrdP.Enabled = True

            TxtTipo.Text = FrmGen002_Busquedas.GDescripcion
            serie = FrmGen002_Busquedas.GCodigo
            idMov1 = FrmGen002_Busquedas.Gidentificador
            ' Fetches the two tblconceptostk keys for this movement kind. When the picked concept
            ' code equals either one, lote2 is shown and descrip shrinks from 388 to 250 to make
            ' room.
            strid1 = Trim(iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 AND ident=" & strpared1, "S"))
            strid2 = Trim(iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 AND ident=" & strpared2, "S"))
            If serie = strid1 Or serie = strid2 Then
                lote2.Visible = True
                descrip.Width = 250

            Else
                lote2.Visible = False
                descrip.Width = 388
            End If
            ' The date shown comes from the server, not the local clock, and the box is made
            ' read-only.
            TxtFecha.Text = Format(iclsLlenaControl.FechaServer, "dd/MM/yyyy")
            TxtFecha.Enabled = False

            iclsLlenaControl.Mensaje(LblInfo, picMsg, "", 2)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolio.Click
        folio()
    End Sub

    ''' <summary>
    ''' Searches documents of the chosen concept dated from dtpModif up to now and lets the user
    ''' pick one. It loads the lines only if a movement's first extra text contains the key stored
    ''' in tblconceptostk at ident 3, or contains an X.
    ''' </summary>
    Private Sub folio()
        Try
            Dim hoy As Date
            Dim ahora As Date
            Dim strCe As String

            iclsLlenaControl.Mensaje(LblInfo, picMsg, "", 4)
            ' Without a concept there is no idMov1 to filter on, so the user is told to pick a
            ' movement kind first.
            If TxtTipo.Text <> "" Then
                hoy = dtpModif.Value
                ahora = Now
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The Mgw-schema branch uses braced date literals. The adm-schema branch uses
                    ' quoted yyyyMMdd strings and aliases the adm tables with the Mgw names, so
                    ' column references such as Mgw10008.CIDDOCUMENTO still work.
                    OdbConnection.GCampo1 = "alltrim(str(Cfolio))"
                    OdbConnection.GCampo2 = "Cnombrec01"
                    OdbConnection.Gtabla = "Mgw10008 INNER JOIN Mgw10006 ON Mgw10008.CidConce01 = Mgw10006.Cidconce01 "
                    OdbConnection.GCampo3 = "Mgw10008.Ciddocum01"
                    OdbConnection.GCondicion = "WHERE Mgw10008.CidConce01 = " & idMov1 & " AND Cfecha Between " & hoy.ToString("{^yyyy/MM/dd}") & " AND " & ahora.ToString("{^yyyy/MM/dd}") & " AND "
                Else

                    OdbConnection.GCampo1 = "RTRIM(LTRIM(str(Cfolio)))"
                    OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                    OdbConnection.GCampo3 = "Mgw10008.CIDDOCUMENTO"
                    OdbConnection.Gtabla = "admDocumentos" & " " & "Mgw10008 INNER JOIN admConceptos Mgw10006 ON Mgw10008.CIDCONCEPTODOCUMENTO = Mgw10006.CIDCONCEPTODOCUMENTO"
                    OdbConnection.GCondicion = "WHERE Mgw10008.CIDCONCEPTODOCUMENTO = " & idMov1 & " AND Cfecha Between '" & hoy.ToString("yyyyMMdd") & "' AND '" & ahora.ToString("yyyyMMdd") & "' AND "
                End If
                iclsConfiguraControl.BuscaF3(txtOrdP, 0, 0, Nothing)
                ' An empty GCodigo means the search closed without a pick, and nothing changes.
                If FrmGen002_Busquedas.GCodigo <> "" Then
                    txtOrdP.Text = FrmGen002_Busquedas.GCodigo
                    idDocto = FrmGen002_Busquedas.Gidentificador
                    ' strCe is escaped with TextoSql before it goes inside the LIKE pattern.
                    strCe = iclsDevuelveDts.DevuelveValor("Clave", "tblconceptostk", "WHERE ident=3 AND Ctipodoc=1000", "S").Trim()
                    Dim strdevuel As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        strdevuel = iclsDevuelveDts.DevuelveValor("ctextoex01", "mgw10010", "WHERE Ciddocum01=" & idDocto & " AND (ctextoex01 like '%" & TextoSql(strCe) & "%' OR ctextoex01 like '%X%')", "S").Trim
                    Else
                        strdevuel = iclsDevuelveDts.DevuelveValor("CTEXTOEXTRA1", "admDocumentos", "WHERE CIDDOCUMENTO=" & idDocto & " AND (CTEXTOEXTRA1 like '%" & TextoSql(strCe) & "%' OR CTEXTOEXTRA1 like '%X%')", "S").Trim
                    End If
                    ' When no movement matches, DevuelveValor gives "NULL". Such documents are
                    ' refused with a message and the grid keeps its old content.
                    If strdevuel <> "NULL" Then
                        llenaGrid()
                    Else
                        MsgBox("Es un movimiento administrativo y no se puede hacer modificaciones")
                    End If
                End If
            Else
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "Debe selecionar el tipo de movimiento", 11)
                picMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the grid from document idDocto joined with its movements, products and warehouses.
    ''' Result columns used by index: 0 product code, 1 product name, 2 warehouse id, 4 warehouse
    ''' name, 5 units, 6 first extra text, 7 movement id, 8 product id, 9 and 11 third extra amount,
    ''' 10 second extra text.
    ''' </summary>
    Private Sub llenaGrid()
        Dim strcons As DataTable
        Dim conta As Integer
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            strcons = iclsDevuelveDts.DevuelveDTS("M5.Ccodigop01,M5.Cnombrep01,M3.Cidalmacen,M3.Ccodigoa01,M3.Cnombrea01,M10.CUnidades,M10.Ctextoex01,M10.Cidmovim01,M5.Cidprodu01,M10.Cimporte03,M10.Ctextoex02,M10.Cimporte03", "Mgw10008 as M8 INNER JOIN Mgw10010 as M10 ON M8.Ciddocum01=M10.Ciddocum01 INNER JOIN Mgw10005 as M5 ON M10.Cidprodu01=M5.Cidprodu01 INNER JOIN Mgw10003 as M3 ON M10.Cidalmacen=M3.Cidalmacen", "WHERE M8.Ciddocum01=" & idDocto, 0).Tables(0)
        Else
            strcons = iclsDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M3.Cidalmacen,M3.CCODIGOALMACEN,M3.CNOMBREALMACEN,M10.CUnidades,M10.CTEXTOEXTRA1,M10.CIDMOVIMIENTO,M5.CIDPRODUCTO,M10.CIMPORTEEXTRA3,M10.CTEXTOEXTRA2,M10.CIMPORTEEXTRA3", "admDocumentos M8 INNER JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO INNER JOIN admProductos M5 ON M10.CIDPRODUCTO=M5.CIDPRODUCTO INNER JOIN admAlmacenes M3 ON M10.Cidalmacen=M3.Cidalmacen", "WHERE M8.CIDDOCUMENTO=" & idDocto, 0).Tables(0)
        End If
        ' Rows are cleared first so a reload never appends, and conta follows the row just added.
        conta = 0
        DgvMovAlmacen.Rows.Clear()
        For Each regs As DataRow In strcons.AsEnumerable          'Llenado del grid

            DgvMovAlmacen.Rows.Add()
            DgvMovAlmacen.Item(0, conta).Value = Trim(regs.Item(0))
            DgvMovAlmacen.Item(1, conta).Value = Trim(regs.Item(1))
            DgvMovAlmacen.Item(2, conta).Value = Trim(regs.Item(4))
            DgvMovAlmacen.Item(3, conta).Value = Trim(regs.Item(5))
            ' Column 4 joins the first extra text and the third extra amount with "-->".
            ' LoteRenglon later cuts the text part back out and uses it as the lot.
            DgvMovAlmacen.Item(4, conta).Value = Trim(regs.Item(6)) & "-->" & regs.Item(9)
            Dim serieP As String = Nothing
            ' Column 10 becomes "<third extra amount>-<plan ident>". For finished goods the ident
            ' is found in Planea_Produccion by matching the first extra text against orden, folio,
            ' "->" and tipodoc, together with product and series. For supplies it is the text
            ' after the last dash of the second extra text, so amount 1 and text "AB-45" give
            ' "1-45".
            If OdbConnection.tipoMovimiento = "EntradaPT" Or OdbConnection.tipoMovimiento = "salidaPT" Then
                serieP = iclsDevuelveDts.DevuelveValor("ident", "Planea_Produccion", "WHERE RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio) + '->' + tipodoc) ='" & TextoSql(regs.Item(6)) & "' AND Idprodu01=" & NumeroSql(regs.Item(8)) & " AND Serie=" & NumeroSql(regs.Item(10)), "S")

                serieP = regs.Item(11) & "-" & serieP.Trim
            ElseIf OdbConnection.tipoMovimiento = "EntradaMP" Or OdbConnection.tipoMovimiento = "salidaMP" Then
                serieP = regs.Item(10).ToString.Substring(regs.Item(10).ToString.LastIndexOf("-") + 1)
                serieP = regs.Item(11) & "-" & serieP.Trim
            End If
            DgvMovAlmacen.Item(10, conta).Value = serieP
            ' Column 9 keeps the loaded quantity as the baseline that tsbAceptar_Click compares
            ' column 3 against. modificacion refreshes it after each successful save.
            DgvMovAlmacen.Item(9, conta).Value = Trim(regs.Item(5))
            ' These hidden columns are read by name later: idmov by modificacion and the line
            ' delete, idAlm1 and idProd1 by the stock and lot queries.
            DgvMovAlmacen.Item("idmov", conta).Value = Trim(regs.Item(7))
            DgvMovAlmacen.Item("idAlm1", conta).Value = Trim(regs.Item(2))
            DgvMovAlmacen.Item("idProd1", conta).Value = Trim(regs.Item(8))

            conta = conta + 1
        Next
    End Sub

    ''' <summary>
    ''' Records the row's quantity before the edit and turns delete off while a cell is being
    ''' edited.
    ''' </summary>
    Private Sub DgvMovAlmacen_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvMovAlmacen.CellBeginEdit
        ValAnt = DgvMovAlmacen.Item(3, DgvMovAlmacen.CurrentRow.Index).Value
        tsbEliminar.Enabled = False
    End Sub

    ''' <summary>
    ''' Delete is enabled only when the grid has rows. Leaving the grid turns it off again.
    ''' </summary>
    Private Sub DgvMovAlmacen_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMovAlmacen.CellClick
        If DgvMovAlmacen.RowCount = 0 Then
            Exit Sub
        Else
            tsbEliminar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the edited quantity. tsbAceptar_Click re-reads both values from columns 3 and 9
    ''' before using them, so these two handlers only matter between edits.
    ''' </summary>
    Private Sub DgvMovAlmacen_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMovAlmacen.CellEndEdit
        Try
            ValNue = DgvMovAlmacen.Item(3, DgvMovAlmacen.CurrentRow.Index).Value
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the plan total after the edit, read from planea_produccion at the ident after the
    ''' first dash of column 10: Ent_prod for tipo "E", Salida_act otherwise. ValNue - ValAnt is
    ''' added whatever the tipo, so Salida_act 30 with a row edited from 10 to 4 gives 24. A
    ''' negative result shows a message and returns 0. An exception also ends with 0, since the
    ''' function falls out of the Catch without a value, and callers treat 0 as a refusal.
    ''' </summary>
    Public Function movimientoMP(ByVal tipo As String, ByVal iPos As Integer) As Double
        Dim existeAlmacen As Double
        Dim Existenciasproduc As Double
        Dim salidavalor As Double
        Dim strNumserie As String
        Dim strsalidaalma As Double
        Try
            existeAlmacen = iclsFuncionesTk.ExistenciasAdmin(DgvMovAlmacen.Item("idProd1", iPos).Value, "cidalmacen=" & NumeroSql(DgvMovAlmacen.Item("idAlm1", iPos).Value))

            Existenciasproduc = existeAlmacen
            salidavalor = 0
            strsalidaalma = 0
            strNumserie = Trim(DgvMovAlmacen.Item(10, iPos).Value)
            ' Mid is 1-based and IndexOf is 0-based, so adding 2 starts just past the first dash:
            ' "1-45" gives "45".
            strNumserie = Mid(strNumserie, strNumserie.IndexOf("-") + 2)
            If tipo = "E" Then
                strsalidaalma = iclsDevuelveDts.DevuelveValor("Ent_prod", "planea_produccion", "WHERE Ident=" & NumeroSql(strNumserie), "S")
            Else
                strsalidaalma = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & NumeroSql(strNumserie), "S")
            End If

            salidavalor = ValNue - ValAnt
            Existenciasproduc = Existenciasproduc + salidavalor
            strsalidaalma = strsalidaalma + salidavalor

            If strsalidaalma < 0 Then
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede realizar este movimiento, debido a que tendría existencias negativas en LORLEREL i® PRODUCCION", 13)
                picMsg.Focus()
                Return 0
            End If
            Return strsalidaalma
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Returns the lot balance in acumuladolotestk after the edit, for the row's product, lot and
    ''' warehouse. It returns 0 when that balance or the warehouse stock from ExistenciasAdmin would
    ''' go negative, and also when anything throws, since the Catch leaves the default value.
    ''' </summary>
    Public Function movimientoPT(ByVal tipo As String, ByVal iPos As Integer) As Double
        Dim existeAlmacen As Double
        Dim Existenciasproduc As Double
        Dim salidavalor As Double
        Dim strdevuelvep As String
        Try


            salidavalor = 0
            ' If column 4 has no "--", LoteRenglon throws. The Catch then shows the message and the
            ' function returns 0.
            strdevuelvep = LoteRenglon(iPos)
            salidavalor = iclsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & NumeroSql(DgvMovAlmacen.Item("idProd1", iPos).Value) & " AND Lote='" & TextoSql(strdevuelvep) & "' AND CidAlmacen=" & NumeroSql(DgvMovAlmacen.Item("idAlm1", iPos).Value), "S")

            existeAlmacen = iclsFuncionesTk.ExistenciasAdmin(DgvMovAlmacen.Item("idProd1", iPos).Value, "cidalmacen=" & NumeroSql(DgvMovAlmacen.Item("idAlm1", iPos).Value))

            Existenciasproduc = existeAlmacen
            ' The lot balance and the warehouse stock both move by the same amount. With a lot of
            ' 12, a warehouse of 5 and an entry line edited from 10 to 7, they become 9 and 2.
            ' An exit line moves them the other way.
            If tipo = "S" Then
                cantidad = ValAnt - ValNue
            Else
                cantidad = ValNue - ValAnt
            End If
            salidavalor = salidavalor + cantidad
            Existenciasproduc = Existenciasproduc + cantidad
            If salidavalor < 0 Then
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede realizar este movimiento, debido a que tendria existencias negativas en Renvoro", 4)
                picMsg.Focus()
                Return 0
            End If

            If Existenciasproduc < 0 Then
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede realizar este movimiento, debido a que tendria existencias negativas en Adminpaq", 9)
                picMsg.Focus()
                Return 0
            End If

            Return salidavalor
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Applies a new quantity to one grid row and carries the totals along. With operacion 0 it
    ''' opens the SDK, finds the movement by idmov, sets Cunidades to valor and saves, and closes
    ''' the SDK whatever the outcome. Any other operacion skips the SDK and counts as success. rc is
    ''' copied to rcAjuste. On success, column 9 takes column 3's value, the lot row may take
    ''' existenciaLote, and for tipo 10 or 14 the plan row named in column 10 takes existenciasProd.
    ''' Other tipo values stop after the lot step.
    ''' </summary>
    Private Sub modificacion(ByVal valor As Double, ByVal existenciaLote As Double, ByRef existenciasProd As Double, _
                             ByVal tipo As Byte, ByRef posAct As Integer, ByRef operacion As Byte)
        Dim rc As Long
        Dim aLlave As SDK_ADMW.tLlaveDocto
        Dim idnc As Long

        aLlave = New SDK_ADMW.tLlaveDocto()

        Dim tr As System.Text.UTF8Encoding
        tr = New System.Text.UTF8Encoding()
        idnc = DgvMovAlmacen.Item("idmov", posAct).Value
        If operacion = 0 Then
            iclsFuncionesSDK.iniciaSDK()
            rc = SDK_ADMW.fBuscarIdMovimiento(idnc)
            If rc = WS_SERVICIO.SIN_ERROR Then
                ' The document's Cimpreso flag is set to 0 before the edit and back to 1 after it.
                ' If fEditarMovimiento fails, the flag stays at 0.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    iclsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=0 WHERE Ciddocum01=" & idDocto)
                Else
                    iclsManttoTablas.operacion("UPDATE admDocumentos SET Cimpreso=0 WHERE CIDDOCUMENTO=" & idDocto)
                End If
                rc = SDK_ADMW.fEditarMovimiento()
                If rc = WS_SERVICIO.SIN_ERROR Then
                    ' Only the fGuardaMovimiento return code is kept, because it overwrites the
                    ' fSetDatoMovimiento result.
                    rc = SDK_ADMW.fSetDatoMovimiento("Cunidades", valor)
                    rc = SDK_ADMW.fGuardaMovimiento()
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        iclsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDocto)
                    Else
                        iclsManttoTablas.operacion("UPDATE admDocumentos SET Cimpreso=1 WHERE CIDDOCUMENTO=" & idDocto)
                    End If
                End If
            End If
            iclsFuncionesSDK.terminaSDK()
        Else
            rc = 0
        End If
        rcAjuste = rc
        If rc = 0 Then
            Dim parte() As String
            DgvMovAlmacen.Item(9, posAct).Value = DgvMovAlmacen.Item(3, posAct).Value
            If existenciaLote < 0 = 0 Then
                iclsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & existenciaLote & " WHERE Cidprodu01=" & NumeroSql(DgvMovAlmacen.Item("idProd1", posAct).Value) & " AND Lote='" & TextoSql(LoteRenglon(posAct)) & "' AND CidAlmacen=" & NumeroSql(DgvMovAlmacen.Item("idAlm1", posAct).Value))
            End If
            ' parte(0) is the plan kind and parte(1) the plan ident, so "1-45" splits into "1" and
            ' "45".
            parte = New String(3) {}
            parte = Split(DgvMovAlmacen.Item(10, posAct).Value, "-")
            ' For finished-goods entries the new Ent_prod is stored. If the plan's Estado is "1"
            ' it is reset to 0 with an empty close date, written as CTOD of a blank date in the
            ' Mgw schema.
            If tipo = 10 Then
                iclsManttoTablas.operacion("UPDATE planea_produccion SET Ent_prod =" & existenciasProd & " WHERE Ident =" & NumeroSql(parte(1)))
                If iclsDevuelveDts.DevuelveValor("Estado", "planea_produccion", " WHERE Ident =" & NumeroSql(parte(1)), "S").Trim = "1" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre =CTOD('    /  /  ') WHERE Ident =" & NumeroSql(parte(1)))
                        Else
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre='' WHERE Ident =" & NumeroSql(parte(1)))
                        End If


                    Else
                        iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre='' WHERE Ident =" & NumeroSql(parte(1)))
                    End If
                End If
            ElseIf tipo = 14 Then
                If parte(0) = 1 Then
                    '*********************************************ACTUALIZAR PORCESO PT*******************************************************
                    iclsManttoTablas.operacion("UPDATE planea_produccion SET Salida_act =" & existenciasProd & " WHERE Ident =" & NumeroSql(parte(1)))
                    If iclsDevuelveDts.DevuelveValor("Estado", "planea_produccion", " WHERE Ident =" & NumeroSql(parte(1)), "S").Trim = "1" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre =CTOD('    /  /  ') WHERE Ident =" & NumeroSql(parte(1)))
                        Else
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre ='' WHERE Ident =" & NumeroSql(parte(1)))
                        End If
                    End If
                Else
                    iclsManttoTablas.operacion("UPDATE planeaseries SET Salida_act =" & existenciasProd & " WHERE Ident =" & NumeroSql(parte(1)) & " AND idprodu01=" & NumeroSql(DgvMovAlmacen.Item(5, posAct).Value))
                    If iclsDevuelveDts.DevuelveValor("Estado", "planea_produccion", " WHERE Ident =" & NumeroSql(parte(1)), "S").Trim = "1" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre =CTOD('    /  /  ') WHERE Ident =" & NumeroSql(parte(1)))
                        Else
                            iclsManttoTablas.operacion("UPDATE planea_produccion SET Estado=0,fcierre ='' WHERE Ident =" & NumeroSql(parte(1)))
                        End If
                    End If
                End If
            End If

        Else
            ' Any non-zero SDK code is shown through MensajeError and no table is touched.
            Funciones_Globales.MensajeError(rc)
        End If
    End Sub

    ''' <summary>
    ''' Saves every edited row. Nothing is written if any row's plan already has Estado "1", checked
    ''' by buscaCerrarOrd before the loop. The button stays disabled during the loop and is enabled
    ''' again at the end or in the Catch.
    ''' </summary>
    Private Sub tsbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click
        Try
            If DgvMovAlmacen.RowCount > 0 Then

                If buscaCerrarOrd() = 0 Then
                    tsbAceptar.Enabled = False
                    Me.Refresh()
                    Dim totalentra As Double
                    Dim totalEntra2 As Double
                    For c = 0 To DgvMovAlmacen.RowCount - 1
                        ValNue = DgvMovAlmacen.Item(3, c).Value
                        ValAnt = DgvMovAlmacen.Item(9, c).Value
                        ' Column 9 holds the quantity as loaded or last saved, so only rows whose quantity
                        ' cell differs from it are written. ValNue and ValAnt are set first
                        ' because movimientoPT and movimientoMP read these fields, not parameters.
                        If DgvMovAlmacen.Item(3, c).Value <> DgvMovAlmacen.Item(9, c).Value Then
                            ' The movement kind decides which checks run and which tipo
                            ' modificacion receives. Only 10 and 14 make modificacion update plan
                            ' rows.
                            If OdbConnection.tipoMovimiento = "EntradaPT" Then
                                ' Finished-goods rows check both the lot balance and the order
                                ' total. Both results must be above 0 for the write to happen.
                                totalentra = movimientoPT("E", c)
                                totalEntra2 = movimientoMP("E", c)
                                If totalentra > 0 And totalEntra2 > 0 Then
                                    modificacion(ValNue, totalentra, totalEntra2, 10, c, 0)
                                End If

                            ElseIf OdbConnection.tipoMovimiento = "salidaPT" Then
                                totalentra = movimientoPT("S", c)
                                totalEntra2 = movimientoMP("S", c)
                                If totalentra > 0 And totalEntra2 > 0 Then
                                    modificacion(ValNue, totalentra, totalEntra2, 14, c, 0)
                                End If

                            ElseIf OdbConnection.tipoMovimiento = "EntradaMP" Then
                                ' Supply rows check only the plan total, and the lot argument is
                                ' passed as 0.
                                totalEntra2 = movimientoMP("E", c)
                                If totalEntra2 > 0 Then
                                    modificacion(ValNue, 0, totalEntra2, 13, c, 0)
                                End If

                            ElseIf OdbConnection.tipoMovimiento = "salidaMP" Then
                                totalEntra2 = movimientoMP("S", c)
                                If totalEntra2 > 0 Then
                                    modificacion(ValNue, 0, totalEntra2, 2, c, 0)
                                End If
                            End If
                        End If
                    Next
                    ' The success message is shown after the loop whether or not each row was
                    ' written.
                    iclsLlenaControl.Mensaje(LblInfo, picMsg, "la operación se realizó de forma exitosa", 1)
                    picMsg.Focus()
                    tsbAceptar.Enabled = True
                    MyClass.Refresh()
                Else

                    MsgBox("No se pueden modificar las partidas del documento por que se ha cerrado la orden de producción", 64 + 256)
                End If

            Else
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "No hay datos cargados", 1)
                picMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            tsbAceptar.Enabled = True
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Disposes the worker before closing the form.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        BackgroundWorker1.Dispose()
        MyClass.Close()
    End Sub

    Private Sub DgvMovAlmacen_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMovAlmacen.LostFocus
        tsbEliminar.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes the selected line. For plan kind 1 it refuses when the plan's Estado is 1. It then
    ''' asks for confirmation (MsgBox result 6 is Yes) and reverses the line through ajustePrinovio
    ''' with operacion 0, which also sets the movement's units to 0 through the SDK. Only if that
    ''' leaves rcAjuste at 0 are the movement row and the grid row deleted.
    ''' </summary>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            Dim strPosicion As String
            Dim strTipoPlanea As String
            strPosicion = DgvMovAlmacen.Item(10, DgvMovAlmacen.CurrentRow.Index).Value
            ' For column 10 "1-45", the text before the first dash is the plan kind "1" and the
            ' text after the last dash is the ident "45".
            strTipoPlanea = Mid(strPosicion, 1, strPosicion.IndexOf("-"))
            strPosicion = Mid(strPosicion, strPosicion.LastIndexOf("-") + 2)
            If strTipoPlanea = 1 Then
                If iclsDevuelveDts.DevuelveValor("Estado", "planea_produccion", "WHERE Ident=" & NumeroSql(strPosicion), "S").Trim = 1 Then
                    MsgBox("La partida seleccionada no se puede eliminar ya que su orden de producción ha sido cerrada", 16 + 256)
                    Exit Sub
                End If
            End If
            ' 36 + 256 asks a Yes/No question with the second button as default.
            If MsgBox("Deseas eliminar la partida seleccionada", 36 + 256) = 6 Then
                Dim strPosRen As Integer = DgvMovAlmacen.CurrentRow.Index
                rcAjuste = 0
                ajustePrinovio(strPosRen, 0)
                ' A failed SDK edit leaves both the table row and the grid row in place.
                If rcAjuste <> 0 Then
                    Exit Sub
                End If
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    iclsManttoTablas.operacion("DELETE FROM MGW10010 WHERE Cidmovim01=" & NumeroSql(DgvMovAlmacen.Item("idmov", DgvMovAlmacen.CurrentRow.Index).Value))
                Else
                    iclsManttoTablas.operacion("DELETE FROM admMovimientos WHERE CIDMOVIMIENTO=" & NumeroSql(DgvMovAlmacen.Item("idmov", DgvMovAlmacen.CurrentRow.Index).Value))
                End If
                DgvMovAlmacen.Rows.RemoveAt(DgvMovAlmacen.CurrentRow.Index)
            End If
            tsbEliminar.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes one row's quantity back out of the lot and plan totals and passes the results to
    ''' modificacion with quantity 0. A missing lot row ("NULL") counts as 0. Finished-goods entries
    ''' subtract the row from the lot and from Ent_prod: Ent_prod 50 and a row of 10 give 40.
    ''' Finished-goods exits add the row back to the lot and subtract it from Salida_act. For
    ''' supplies, the plan kind in column 10 chooses planea_produccion or planeaseries.
    ''' </summary>
    Private Sub ajustePrinovio(ByRef posRen As Integer, ByRef bOperacion As Byte)
        Dim cantAlm As Double
        Dim cantAlm2 As Double
        Dim cantprod As Double
        Dim concepact As String
        Dim dtsAcumul As String = ""
        Dim concep() As String
        concep = New String(1) {}
        dtsAcumul = iclsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & NumeroSql(DgvMovAlmacen.Item("idProd1", posRen).Value) & " AND Lote='" & TextoSql(LoteRenglon(posRen)) & "' AND CidAlmacen=" & NumeroSql(DgvMovAlmacen.Item("idAlm1", posRen).Value), "S")
        If dtsAcumul = "NULL" Then
            cantAlm = 0
        Else
            cantAlm = dtsAcumul
        End If
        concepact = DgvMovAlmacen.Item(10, posRen).Value
        Dim delimitador() As Char = {"-"} ' se define el arreglo de caracteres a omitir
        Dim s As String
        s = DgvMovAlmacen.Item(10, posRen).Value.ToString()
        concep = s.Split(delimitador)
        ' With bOperacion 6 from the document delete, modificacion skips the SDK and only updates
        ' the tables. With 0 it also zeroes the movement through the SDK.
        If OdbConnection.tipoMovimiento = "EntradaPT" Then
            cantAlm = cantAlm - DgvMovAlmacen.Item(3, posRen).Value
            cantprod = iclsDevuelveDts.DevuelveValor("Ent_prod", "planea_produccion", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            cantprod = cantprod - DgvMovAlmacen.Item(3, posRen).Value
            modificacion(0, cantAlm, cantprod, 10, posRen, bOperacion)
        ElseIf OdbConnection.tipoMovimiento = "salidaPT" Then
            cantAlm = cantAlm + DgvMovAlmacen.Item(3, posRen).Value
            cantprod = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            cantprod = cantprod - DgvMovAlmacen.Item(3, posRen).Value
            modificacion(0, cantAlm, cantprod, 14, posRen, bOperacion)
        ElseIf OdbConnection.tipoMovimiento = "EntradaMP" Then
            If concep(0) = 1 Then
                cantprod = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            Else
                cantprod = iclsDevuelveDts.DevuelveValor("Salida_act", "planeaseries", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            End If
            cantprod = cantprod + DgvMovAlmacen.Item(3, posRen).Value
            ' Supply entries call modificacion only when the new Salida_act is above 0. Supply
            ' exits call it whatever the result.
            If cantprod > 0 Then
                modificacion(0, 0, cantprod, 13, posRen, bOperacion)
            End If
        ElseIf OdbConnection.tipoMovimiento = "salidaMP" Then
            If concep(0) = 1 Then
                cantprod = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            Else
                cantprod = iclsDevuelveDts.DevuelveValor("Salida_act", "planeaseries", "WHERE Ident=" & NumeroSql(concep(1)), "S")
            End If
            cantprod = cantprod - DgvMovAlmacen.Item(3, posRen).Value
            modificacion(0, 0, cantprod, 17, posRen, bOperacion)
        End If
    End Sub

    Private Sub txtOrdP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrdP.GotFocus
    End Sub

    ''' <summary>
    ''' Enter sends a TAB when the box has text, which moves focus and fires txtOrdP_LostFocus and
    ''' its folio lookup.
    ''' </summary>
    Private Sub txtOrdP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrdP.KeyPress
        iclsLlenaControl.numeros(e, txtOrdP, 30, 8)
        If e.KeyChar = Chr(13) Then
            If txtOrdP.Text <> "" Then
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Key code 114 is Keys.F3, which opens the same document search as btnFolio.
    ''' </summary>
    Private Sub txtOrdP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrdP.KeyUp
        If e.KeyCode = 114 Then
            folio()
            btnFolio.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads a typed folio. The folio must exist for the chosen concept, and its date must fall
    ''' between the first day of the server's current month and the last day of the month two after
    ''' the local current month. Current month 3 gives DateSerial(year, 6, 0), which is the last day
    ''' of month 5.
    ''' </summary>
    Private Sub txtOrdP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrdP.LostFocus
        Dim data As DataTable
        If txtOrdP.Text <> "" Then
            If idMov1 = Nothing Then
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "Debes de seleccionar el movimiento", 3)
                picMsg.Focus()
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Val turns non-numeric folio text into 0 and a partial number such as "12a"
                    ' into 12.
                    data = iclsDevuelveDts.DevuelveDTS("Ciddocum01,Cfecha", "Mgw10008", "WHERE Cfolio=" & Val(txtOrdP.Text) & " AND Cidconce01=" & idMov1, 0).Tables(0)
                Else
                    data = iclsDevuelveDts.DevuelveDTS("CIDDOCUMENTO,CFECHA", "admDocumentos", "WHERE Cfolio=" & Val(txtOrdP.Text) & " AND CIDCONCEPTODOCUMENTO=" & idMov1, 2).Tables(0)
                End If
                If data.Rows.Count = 0 Then
                    iclsLlenaControl.Mensaje(LblInfo, picMsg, "El número de folio no existe", 2)
                    picMsg.Focus()
                    DgvMovAlmacen.Rows.Clear()
                Else
                    For Each regs As DataRow In data.AsEnumerable
                        Dim fechaDoc As String
                        Dim mesActual As Date
                        Dim mesactual2 As Date
                        ' Replaces the first two characters of the server date text with "01", so
                        ' it relies on that text starting with a two-digit day.
                        mesActual = CDate("01" + Mid(iclsLlenaControl.FechaServer, 3))
                        mesactual2 = DateSerial(Year(Now), Month(Now) + 3, 0)
                        fechaDoc = Trim(regs.Item(1).ToString)
                        idDocto = Trim(regs.Item(0))
                        ' fechaDoc is text compared with Date values, so VB converts it to a date
                        ' using the current culture.
                        If fechaDoc >= mesActual And fechaDoc <= mesactual2 Then
                            llenaGrid()
                        Else
                            iclsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede hacer modificaciones a esté Seguimiento de Producción,debido a que no se ecuentra dentro del mes", 2)
                            picMsg.Focus()
                            DgvMovAlmacen.Rows.Clear()
                        End If

                    Next

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the picker into TxtFecha. The picker's value is the lower date bound in folio's
    ''' search.
    ''' </summary>
    Private Sub dtpModif_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpModif.ValueChanged
        TxtFecha.Text = dtpModif.Value
    End Sub

    ''' <summary>
    ''' Deletes the whole loaded document through the SDK after confirmation, and refuses when any
    ''' line's plan has Estado 1. The document key is built from the concept code of idMov1, an
    ''' empty series and the folio typed in txtOrdP. After a successful delete, each row is reversed
    ''' with ajustePrinovio and operacion 6, so no SDK edit is tried on the removed movements.
    ''' sdkIniciado makes sure terminaSDK runs if an exception follows iniciaSDK.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBorrar.Click
        Dim sdkIniciado As Boolean = False
        Try
            If DgvMovAlmacen.RowCount > 0 Then
                Dim tr As System.Text.UTF8Encoding
                Dim concepc As String
                Dim serie As String
                Dim rc As Integer
                Dim aLlave As SDK_ADMW.tLlaveDocto
                tr = New System.Text.UTF8Encoding()

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    concepc = iclsDevuelveDts.DevuelveValor("Ccodigoc01", "Mgw10006", "WHERE Cidconce01=" & idMov1, "S").Trim
                Else
                    concepc = iclsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=" & idMov1, "S").Trim
                End If
                serie = ""
                aLlave = New SDK_ADMW.tLlaveDocto()
                If buscaCerrarOrd() = 1 Then
                    MsgBox("Lo sentimos pero el documento no se puede borrar ya que en una de sus partidas ya se cerro la orden de producción")
                    Exit Sub

                End If
                If MsgBox("Realmente deseas borrar el documento", 36 + 256) = 6 Then
                    iclsFuncionesSDK.iniciaSDK()
                    sdkIniciado = True
                    ' The key buffers hold 30 and 20 bytes. GetBytes writes the UTF-8 text at the
                    ' start, leaves the rest as zero bytes and throws if the text does not fit.
                    ReDim aLlave.aCodConcepto(29)
                    ReDim aLlave.aSerie(19)
                    tr.GetBytes(concepc, 0, concepc.Length, aLlave.aCodConcepto, 0)
                    tr.GetBytes(serie, 0, serie.Length, aLlave.aSerie, 0)

                    ' CDbl throws on non-numeric folio text. The Catch shows the message and
                    ' closes the SDK.
                    aLlave.aFolio = CDbl(txtOrdP.Text)

                    rc = SDK_ADMW.fBuscaDocumento(aLlave)
                    If rc = WS_SERVICIO.SIN_ERROR Then

                        ' The document is marked as not printed before fBorraDocumento. Only the
                        ' delete's return code is checked.
                        rc = SDK_ADMW.fDocumentoImpreso(False)

                        rc = SDK_ADMW.fBorraDocumento()

                        ' Positive codes are errors. Zero or negative counts as success here and
                        ' starts the per-row reversal.
                        If rc > 0 Then
                            Funciones_Globales.MensajeError(rc)
                        Else
                            For c = 0 To DgvMovAlmacen.RowCount - 1
                                ajustePrinovio(c, 6)
                            Next
                        End If
                    Else
                        Funciones_Globales.MensajeError(rc)
                    End If
                    ' The form is cleared whether or not the delete succeeded.
                    DgvMovAlmacen.Rows.Clear()
                    TxtTipo.Text = ""
                    txtOrdP.Text = ""
                    dtpModif.Value = Now
                    iclsFuncionesSDK.terminaSDK()
                    sdkIniciado = False
                End If
            Else
                iclsLlenaControl.Mensaje(LblInfo, picMsg, "No se ha cargado ningun documento", 17)
                picMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If sdkIniciado Then
                iclsFuncionesSDK.terminaSDK()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns 1 as soon as any row's plan ident, the text after the first dash of column 10, has
    ''' Estado "1" in planea_produccion. Otherwise it returns 0, including for an empty grid.
    ''' </summary>
    Public Function buscaCerrarOrd() As Byte
        Dim strval As String
        Dim resta As Integer
        buscaCerrarOrd = 0
        For c = 0 To DgvMovAlmacen.RowCount - 1
            strval = DgvMovAlmacen.Item(10, c).Value
            resta = strval.IndexOf("-")
            strval = Mid(strval, strval.IndexOf("-") + 2)

            If iclsDevuelveDts.DevuelveValor("Estado", "planea_produccion", "WHERE Ident = " & NumeroSql(strval), "S").Trim = "1" Then
                buscaCerrarOrd = 1
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Clears the message area once it loses focus.
    ''' </summary>
    Private Sub picMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMsg.LostFocus
        iclsLlenaControl.Mensaje(LblInfo, picMsg, "", 19)
    End Sub

    Private Sub DgvMovAlmacen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMovAlmacen.CellContentClick

    End Sub

    ''' <summary>
    ''' Each time the cell editor appears, the handler is removed and then added, so it stays
    ''' attached once even when the grid reuses the same TextBox.
    ''' </summary>
    Private Sub DgvMovAlmacen_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvMovAlmacen.EditingControlShowing
        Dim validar As TextBox
        validar = CType(e.Control, TextBox)
        RemoveHandler validar.KeyPress, AddressOf validar_Keypress
        AddHandler validar.KeyPress, AddressOf validar_Keypress
    End Sub

    ''' <summary>
    ''' Only column 3, the quantity, gets the numeros key filter. Keys in other columns pass
    ''' through.
    ''' </summary>
    Private Sub validar_Keypress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim columna As Integer = DgvMovAlmacen.CurrentCell.ColumnIndex 'Columna actual
        Select Case columna 'Columna en la que se va a validar
            Case 3
                iclsLlenaControl.numeros(e, CType(sender, TextBox), 30, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Refuses to leave a cell of the column named "cant" while it is empty by cancelling
    ''' validation. Other columns are not checked.
    ''' </summary>
    Private Sub DgvMovAlmacen_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvMovAlmacen.CellValidating
        Dim HeaderText As String = DgvMovAlmacen.Columns(e.ColumnIndex).Name
        Select Case HeaderText
            Case "cant"
                If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal: it's becomes it''s.
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Val reads the leading number of the text, and the invariant culture writes it with a dot
    ''' decimal. So "12abc" gives "12", "3.5" gives "3.5", and empty text or Nothing gives "0".
    ''' </summary>
    Private Function NumeroSql(ByVal valor As Object) As String
        Return Val(Convert.ToString(valor)).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' "L23--&gt;5" has "--" at index 3, so Mid returns the first 3 characters, "L23".
    ''' </summary>
    Private Function LoteRenglon(ByVal iPos As Integer) As String
        ' Column 4 is the lot text, then "-->", then the amount.
        Dim texto As String = Convert.ToString(DgvMovAlmacen.Item(4, iPos).Value)
        Return Mid(texto, 1, texto.IndexOf("--"))
    End Function


End Class
End Namespace
