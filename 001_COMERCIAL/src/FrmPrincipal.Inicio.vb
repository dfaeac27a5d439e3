' Runs the main form's startup once a company has been chosen. It sets up the menus and toolbar
' from the user's permissions, shows or hides menu items from rows of tblconfiguraciontk, and adds
' configuration rows that are missing. It then lays out the side panels against the screen's
' working area. For the "AdminPAQ" system type, it also replays pending document transactions:
' llenaGrid copies each pending header's transacciomovi lines into DgvEntradas, and the SDK call
' reads that grid to create the document. OdbConnection is shared state throughout: its system
' type picks the branches, its connection is switched and restored, and its sTransac text is shown
' as failure reasons after the replay.
Imports Comercial.FuncionesGlobales
Imports Comercial.ClibFunciones
Imports Comercial.ClibNotificaciones
Imports Comercial.FuncionesGlobales2
Imports Comercial.DSODataContext
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel


Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub FRMPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The company dialog must close before anything else runs. If it leaves PRutaEmpresa
            ' empty, every step below is skipped, including making this form visible.
            FrmGen001_Empresas.ShowDialog()
            If PRutaEmpresa <> "" Then

                Dim toolTip As New ToolTip()
                ' Set up the ToolTip text
                With toolTip
                    .IsBalloon = False
                    .ToolTipIcon = ToolTipIcon.Info
                    .ToolTipTitle = "LORLEREL i® Producción"
                    .AutomaticDelay = 200
                    .InitialDelay = 200
                End With
                'configura menu asigando permisos
                ICLSConfiguracontrol.configuraMenu(tsmPrincipal, Usuario)
                ' The data path is set before the toolbar helpers run, so they work against the
                ' company just chosen.
                aem.StrRutaDatos = PRutaEmpresa

                'configura barra de botoens
                aem.AgregaIconosBotones(tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8, bole)
                aem.BIconos(bole, tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8)
                aem.HabilitaBoton(tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8, Usuario, bole)

                ' The items in this first group are all hidden through the shared flag. Unlike the
                ' flag set further down, it is not read from configuration.
                Dim vis = False

                M21009.Visible = vis
                M21010.Visible = vis
                M21011.Visible = vis
                M21012.Visible = vis
                M21013.Visible = vis
                M21014.Visible = vis
                M31005.Visible = vis
                M42006.Visible = vis
                M50023.Visible = vis

                M50025.Visible = vis

                M60007.Visible = vis
                M60008.Visible = vis
                M38000.Visible = vis

                M41000.Visible = False
                M43000.Visible = False

                M21017.Visible = False
                M31003.Visible = False
                M37000.Visible = False
                M44009.Visible = False

                M44010.Visible = False

                M38000.Visible = False

                ' The trimmed text is converted implicitly to Boolean, so "True", "False" or a
                ' numeric string are expected. Text that converts to neither raises an exception,
                ' which ends the whole load in the Catch below.
                Dim vals As Boolean = Trim(iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "Where ident=44 and ctipodoc=102", "S"))
                If vals = True Then
                    tst3.Enabled = True
                    tst7.Enabled = True
                Else
                    tst3.Enabled = False
                    tst7.Enabled = False
                End If

                M80000.Visible = vis
                M50015.Visible = True
                M45000.Visible = True

                ' ''para los grupos de producción 
                If Susuario = 1 Or Susuario = 0 Then
                    M44000.Enabled = True
                    M50010.Enabled = True
                    M50011.Enabled = False
                    M21012.Enabled = True
                    M50023.Enabled = True
                    M50233.Enabled = True

                End If
                ' The trimmed string is compared with the number 2, so VB converts it to a number
                ' first: "2" and "2.0" both show the item.
                If iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk",
                                        "where ident = 42", "S").Trim() = 2 Then

                    M41006.Visible = True
                Else
                    M41006.Visible = False

                End If

                ' The validar text is used directly as the condition, so it goes through the same
                ' implicit Boolean conversion as above.
                If iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk",
                                        "WHERE ctipodoc=102 AND ident=40", "S").Trim() Then

                    M32004.Visible = True
                Else
                    M32004.Visible = False
                End If
                Dim q As String
                Dim strQuery As String
                Dim tabla As String

                ''''''para el ident 45 cierre de orden de produccion por recosteo
                q = iCLSdevuelveDts.DevuelveValor("ident", "tblconfiguraciontk", "WHERE ctipodoc=102 AND ident=45", "S").Trim()
                If q = "NULL" Then
                    tabla = "0"
                    ' For the "AdminPAQ" system type, the false value is written as the xBase
                    ' literal ".F." instead of 0.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        tabla = ".F."

                    End If
                    strQuery = "INSERT INTO tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc)values(45,0,'Cierre de orden de producción por recosteo'," & tabla & ",102)"
                    iCLSManttoTablas.operacion(strQuery)
                End If
                ' The ident 45 row is read again after the possible insert, so a freshly added row
                ' hides M44008 instead of failing the check.
                If iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk",
                                       "WHERE ctipodoc=102 AND ident=45", "S").Trim() Then

                    M44008.Visible = True
                Else
                    M44008.Visible = False
                End If
                ''''''''''''''''''************** para el ident 48 costo promedio por almacen
                q = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=48 AND ctipodoc=102", "S")
                If q = "NULL" Then
                    tabla = "0"
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        tabla = ".F."

                    End If
                    strQuery = "INSERT INTO tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc)values(48,0,'Costo promedio por almacén'," & tabla & ",102)"
                    iCLSManttoTablas.operacion(strQuery)
                End If
                ' The same ident 44 validar flag that enabled tst3 and tst7 now drives this whole
                ' group of menu items together.
                vis = iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk",
                                        "WHERE ident=44 AND ctipodoc=102", "B").Trim()
                M20001.Visible = vis
                M21004.Visible = vis
                M21005.Visible = vis
                M32002.Visible = vis
                M50026.Visible = vis
                M50009.Visible = vis
                M50005.Visible = vis
                M42002.Visible = vis
                M21003.Visible = vis
                M44002.Visible = vis
                M44003.Visible = vis
                M44004.Visible = vis
                M44005.Visible = vis
                M50004.Visible = vis
                M50007.Visible = vis
                M21002.Visible = vis
                M21008.Visible = False
                M31002.Visible = False
                M31006.Visible = False
                M34005.Visible = False
                M43001.Visible = False
                M60006.Visible = False

                If iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk",
                                        "WHERE ident=44 AND ctipodoc=102", "B").Trim() Then

                    M44011.Visible = True
                Else
                    M44011.Visible = False
                End If

                'Solo los grupos 1 y 0 tiene acceso a estas opciones
                If Susuario = 1 Or Susuario = 0 Then
                    M10002.Enabled = True
                    M70002.Enabled = True
                    M50018.Enabled = True
                    M50021.Enabled = True
                    M50022.Enabled = True


                End If
                M20002.Visible = False

                ' The access row whose idacceso matches the menu item hidden just above is set to
                ' edoitem 0.
                iCLSManttoTablas.operacion("update tblaccesostks set edoitem = 0 where idacceso = 'M20002'")
                ' area de display
                Dim Ancho = Screen.PrimaryScreen.WorkingArea.Width
                Dim Alto = Screen.PrimaryScreen.WorkingArea.Height
                ' The form is centred in the working area. With a 1920 by 1040 area and a 1000 by
                ' 600 form, it lands at (460, 220).
                Me.Location = New Point((Ancho - Me.Width) / 2, (Alto - Me.Height) / 2)
                ' The Twitter panel sits 15 pixels in from the right edge, starting 80 pixels
                ' down. Its height is derived from the working area height.
                Me.flpTwitter.Location = New Point(Ancho - flpTwitter.Width - 15, 80)
                Me.flpTwitter.Height = Alto - 60
                flpLargo = Alto
                grb02.Height = Alto - 60
                Me.WebInfo.Height = Alto - 45
                Me.flpTwitter.Visible = True
                ' These fields are seeded with one entry each: False for expanded, and grb02's
                ' current size for grSize.
                expanded = crearLista(Of Boolean)(False)
                grSize = crearLista(Of Size)(grb02.Size)

                Me.pnlExpand.Location = New Point(Ancho - pnlExpand.Width - 10, 0)
                Me.Visible = True
                decimales()
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    M10004.Visible = True
                End If
                'para el proceso de actualizar 1 solo decimal
                Dim ssql As String = iCLSdevuelveDts.DevuelveValor(" valor ", " tblconfiguraciontk ", "WHERE ident=26 AND ctipodoc=120", "S")

                If ssql <> OdbConnection.iDecimalesUnidades Then
                    iCLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & OdbConnection.iDecimalesUnidades & " WHERE ident=26 AND ctipodoc=120")
                End If
                ''validar si hay transacciones programadas
                Dim iddocto As String, Codigo As String
                ' sTransac is cleared before the replay, so any text left from earlier does not
                ' show up as a failure reason.
                OdbConnection.sTransac = ""

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' A single pending header outside concepts OP and CT is enough to start the
                    ' replay. The loop below then reads every header with edotrans=0, without this
                    ' concept filter.
                    Codigo = iCLSdevuelveDts.DevuelveValor("iddocto", "transacciodocto", "WHERE edotrans=0 and (concep<>'OP' and concep<>'CT')", "S").Trim()
                    If Codigo <> "NULL" Then

                        Dim rutaEmpresa As String = PRutaEmpresa
                        Dim rutaConexion As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The connection root is the company path cut at its last backslash.
                            ' For example, "C:\Datos\Empresa1" gives "C:\Datos", since LastIndexOf
                            ' returns 8 and Mid keeps 8 characters.
                            rutaConexion = Mid(rutaEmpresa, 1, rutaEmpresa.LastIndexOf("\"))
                        Else
                            rutaConexion = "CompacWAdmin"
                        End If
                        ' The connection is switched to the parent folder only to read the user's
                        ' clave. It is switched back to the company path before any document work,
                        ' which queries company tables.
                        OdbConnection.CreaConnection(rutaConexion, OdbConnection.sTipoSistema)
                        Dim cusr As String = iCLSdevuelveDts.DevuelveValor("clave", "tbl00001tk", "WHERE iduser=" & Usuario, "S")
                        OdbConnection.CreaConnection(rutaEmpresa, OdbConnection.sTipoSistema)
                        ' Only whether the user's autoproces is above 0 decides 2 here, so the process
                        ' number only has to be one that divides: 1.
                        Dim var As Integer = iclsLlenaControl.AutorizaProceso(cusr, 1)
                        If var = 2 Then
                            MsgBox("Existen Transacciones pendientes... Favor de avisar al administrador", vbCritical)
                            ' sTransac holds "%" while the batch runs. Whatever it holds afterward
                            ' is shown to the user, then it is reset.
                            OdbConnection.sTransac = "%"
                            Dim MtableO As DataTable = iCLSdevuelveDts.DevuelveDTS("*", "transacciodocto", "WHERE edotrans=0").Tables(0)
                            ' With Maximum 2, the progress value (r+1)*2/Count reaches 2 on the
                            ' last header. For example, two headers give 1 and then 2.
                            pgbTransac.Maximum = 2
                            pnlTransac.Visible = True
                            For r As Integer = 0 To MtableO.Rows.Count - 1
                                ' Header columns are read by position: 0 is the document id, 1 the
                                ' movement type, 2 to 6 the data passed to the SDK and to the PT
                                ' or MP choice, and 7 the id used to mark the header done.
                                iddocto = MtableO(r)(0).ToString().Trim()
                                Dim Mtable As DataTable = iCLSdevuelveDts.DevuelveDTS("*", "transacciomovi", "WHERE iddocto=" & iddocto).Tables(0)
                                ' The grid is emptied before each header. The SDK call reads the
                                ' whole grid, and llenaGrid writes rows from index 0.
                                DgvEntradas.Rows.Clear()
                                llenaGrid(Mtable)
                                OdbConnection.tipoMovimiento = MtableO(r)(1).ToString().Trim()
                                Dim op As String = MtableO(r)(2).ToString().Trim()
                                Dim MovFolio As String = MtableO(r)(3).ToString().Trim()
                                Dim serie As String = MtableO(r)(4).ToString().Trim()
                                Dim concep As String = MtableO(r)(5).ToString().Trim()
                                Dim cve As String = MtableO(r)(6).ToString().Trim()
                                pgbTransac.Value = ((r + 1) * 2) / (MtableO.Rows.Count)


                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' For "AdminPAQ", the SDK is started and stopped around each
                                    ' document instead of once for the batch.
                                    iclsFuncionesSDK.iniciaSDK()


                                End If
                                Dim resultado As Long = iclsFuncionesSDK.documentoAltonivel(op, MovFolio, Me.DgvEntradas, serie, 35, concep, "", 1)

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    iclsFuncionesSDK.terminaSDK()

                                End If

                                ' A result of 0 counts as success. Only then does post-processing
                                ' run and edotrans become 1. Any other result leaves edotrans at
                                ' 0, so that header is picked up again on the next load.
                                If resultado = 0 Then
                                    'si es movto de producto terminado
                                    If cve = "PT" Then
                                        ' For finished-product movements (PT), stock totals are
                                        ' accumulated from the lines in the grid.
                                        iclsFuncionesSDK.AcumuladoExistencias(Me.DgvEntradas)

                                    ElseIf cve = "MP" Then
                                        ' With an empty filter, DevuelveValor reads Cdecimal01
                                        ' from mgw10000 without a condition. The trimmed text is
                                        ' converted to Integer and used as the folio for the
                                        ' planning update.
                                        Dim folio As Integer = iCLSdevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim()

                                        iclsFuncionesSDK.actualizaPlaneacion(Me.DgvEntradas, folio)
                                    End If

                                    iCLSManttoTablas.operacion("UPDATE transacciodocto SET edotrans=1 WHERE iddocto=" & MtableO(r)(7).ToString().Trim())
                                End If

                            Next

                            If (OdbConnection.sTransac.Length > 0) Then
                                MsgBox("Algunas transacciones no se llevaron acabo por las siguientes razones:" & Chr(13) & OdbConnection.sTransac, vbExclamation)
                            End If
                            pnlTransac.Visible = False
                            OdbConnection.sTransac = ""
                        End If

                    End If

                End If

            End If
        Catch ex As Exception
            ' The progress panel is hidden here too, so a failure mid-replay does not leave it on
            ' screen.
            pnlTransac.Visible = False
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends one DgvEntradas row per DataTable row, copying columns 2, 3, 4 and 13 to 19 by
    ''' position into named grid columns. Values are written at index i, so the grid must start
    ''' empty, as the caller ensures by clearing it first. An empty table adds no rows.
    ''' </summary>
    Private Sub llenaGrid(dtDatos As DataTable)
        Dim i As Integer

        For i = 0 To dtDatos.Rows.Count - 1

            ' The row is added before its cells are set. Otherwise index i would not exist yet.
            DgvEntradas.Rows.Add()
            Me.DgvEntradas("codigo", i).Value = dtDatos(i)(2)
            Me.DgvEntradas(almacen.Index, i).Value = dtDatos(i)(3)
            Me.DgvEntradas(cant.Index, i).Value = dtDatos(i)(4)
            Me.DgvEntradas(Column5.Index, i).Value = dtDatos(i)(13)
            Me.DgvEntradas(idProd1.Index, i).Value = dtDatos(i)(14)
            Me.DgvEntradas(idAlm1.Index, i).Value = dtDatos(i)(15)
            Me.DgvEntradas(idUnidad1.Index, i).Value = dtDatos(i)(16)

            Me.DgvEntradas(lote2.Index, i).Value = dtDatos(i)(17)
            Me.DgvEntradas(DocExt.Index, i).Value = dtDatos(i)(18)
            Me.DgvEntradas(cseries.Index, i).Value = dtDatos(i)(19)

        Next


    End Sub


End Class
End Namespace
