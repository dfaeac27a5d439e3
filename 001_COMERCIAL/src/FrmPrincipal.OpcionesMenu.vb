' Handles the main window's menu and toolbar clicks, mostly by opening other forms modally, and
' shuts down the database and SDK when the window's handle is destroyed. Several handlers first
' write shared values on OdbConnection (tipoMovimiento, bDevolucion) or set controls on a reused
' report form, so the dialog opens in the right mode; those writes must come before ShowDialog.
' decimales loads the decimal places for units, prices, costs and exchange rates into
' OdbConnection. It takes them from a project override row when one is enabled, or otherwise from
' the parameter table of whichever system sTipoSistema names. Option Compare Text makes every =
' and <> string test in this file ignore case, which affects the system-type checks and the "NULL"
' check.
Option Compare Text

Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the window's native handle is destroyed, which also happens after tsmSalir closes
    ''' the form. The Disposing check skips all cleanup when the handle goes away during disposal,
    ''' so this work is done only on a normal close.
    ''' </summary>
    Private Sub FRMPrincipal_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        If Disposing Then Return
        ' CerrarBD is outside the Try. An exception it raises is not shown by the message box
        ' below and leaves the handler.
        Funciones_Globales.CerrarBD()
        Try
            ' In Visual Basic a String compared with Nothing is compared as an empty string, so
            ' both halves test the same thing. The block runs only when a company path is set.
            If PRutaEmpresa <> "" Or PRutaEmpresa <> Nothing Then
                ' The path is cleared first. A later pass through this handler then finds it empty
                ' and skips the SDK shutdown, rushSK.Destruir and the dispose.
                PRutaEmpresa = ""
                ' The SDK is terminated only for the two system types tested here, and only when
                ' bIniciaSDK shows it was started. For any other sTipoSistema it is left alone.
                ' Both branches make the same call.
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    If OdbConnection.bIniciaSDK = True Then
                        SDK_ADMW.fTerminaSDK()
                    End If
                ElseIf OdbConnection.sTipoSistema = "AdminPAQ" Then
                    If OdbConnection.bIniciaSDK = True Then
                        SDK_ADMW.fTerminaSDK()
                    End If
                End If
                ' Runs after the SDK shutdown and only when a company path was set.
                rushSK.Destruir()
                ' Disposes the form from inside its own handle-destroyed event. It sits in the
                ' company-path branch, so with no path set the form is not disposed here.
                Me.Dispose(True)
            End If
            ' This runs whether or not a company path was set. If ReportesPRINOVIO already exists,
            ' RenameDirectory throws, the message below shows it, and ReportesPRINOVIO1 stays in place.
            If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\ReportesPRINOVIO1") Then
                My.Computer.FileSystem.RenameDirectory(Application.StartupPath & "\ReportesPRINOVIO1", "ReportesPRINOVIO")
            End If
        Catch ex As Exception
            ' Errors from the SDK shutdown, disposal or the folder rename arrive here and are
            ' shown to the user instead of propagating.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
  
    ''' <summary>
    ''' Like most handlers below, this opens the form through its Visual Basic default instance. The
    ''' same form object is reused on every click, and ShowDialog blocks until it closes.
    ''' </summary>
    Private Sub tstVericaLotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmGen03.ShowDialog()
    End Sub

    Private Sub tsmProcesos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng11.ShowDialog()
    End Sub

    Private Sub tsmOperaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng03.ShowDialog()
    End Sub

    Private Sub tsmCentrosDeTrabajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng02.ShowDialog()
    End Sub

    Private Sub tsmMaquinas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng10.ShowDialog()
    End Sub

    Private Sub tsmGrupos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmIng04.ShowDialog()
    End Sub

    Private Sub tsmSustituta_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmIng06.ShowDialog()
    End Sub

    Private Sub tsmFactorC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmIng08.ShowDialog()
    End Sub


    ''' <summary>
    ''' Handles M21008 despite its name. Handler names in this file often differ from the menu item
    ''' they are wired to, so go by the Handles clause.
    ''' </summary>
    Private Sub tsmDoctoR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M21008.Click
        FrmIng12.ShowDialog()
    End Sub

    Private Sub tsmRecursosHumanos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmRh01.ShowDialog()
    End Sub

    Private Sub tsmVentasC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmVts05.ShowDialog()
    End Sub

    Private Sub tsmLogistica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmEmb03.ShowDialog()
    End Sub

    Private Sub tsmPedidosC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmVts01.ShowDialog()
    End Sub
    Private Sub tsmConsultaPedidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmVts03.ShowDialog()
    End Sub

    Private Sub tsmCerrarPedidos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmVts02.ShowDialog()
    End Sub

    Private Sub tsmRemision_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' FrmVts07 serves both this entry and tsmFactura, and the tipoMovimiento value is the only
        ' thing that tells them apart. It is set before ShowDialog so it is in place when the
        ' dialog opens.
        OdbConnection.tipoMovimiento = "Remisiones"
        FrmVts07.ShowDialog()
    End Sub

    Private Sub tsmFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OdbConnection.tipoMovimiento = "Facturas"
        FrmVts07.ShowDialog()
    End Sub

    Private Sub FacturaPosfechadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmVts11.ShowDialog()
    End Sub

    Private Sub tsmListaDeMateriales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmPln01.ShowDialog()
    End Sub

    Private Sub tsmPlaneacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmPln02.ShowDialog()
    End Sub

    Private Sub tsmHojaDeEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmEmb01.ShowDialog()
    End Sub

    Private Sub tsmEntradas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' FrmAmp01 is shared by the entry and exit menu items. Both bDevolucion and tipoMovimiento
        ' are set before showing it, because they are shared values on OdbConnection that keep
        ' their values between openings.
        OdbConnection.bDevolucion = False
        OdbConnection.tipoMovimiento = "Entrada"
        FrmAmp01.ShowDialog()
    End Sub

    Private Sub tsmSalidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OdbConnection.tipoMovimiento = "Salida"
        OdbConnection.bDevolucion = False
        FrmAmp01.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern for FrmApt01: the movement type string is what separates this handler from
    ''' tsmSalidasPT.
    ''' </summary>
    Private Sub tsmEntradasPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OdbConnection.bDevolucion = False
        OdbConnection.tipoMovimiento = "Entrada"
        FrmApt01.ShowDialog()
    End Sub

    Private Sub tsmSalidasPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This handler sets only tipoMovimiento, so bDevolucion keeps whatever value it last had.
        OdbConnection.tipoMovimiento = "Salida"
        FrmApt01.ShowDialog()
    End Sub

    Private Sub tsmTraspasosPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmApt04.ShowDialog()
    End Sub

    Private Sub tsmSalidasAMaquilas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmApt02.ShowDialog()
    End Sub

    Private Sub EntradasAdministrativasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmApt05.ShowDialog()
    End Sub

    Private Sub TesoreriaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmTes01.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired to M30002 and opens FrmAlm03.
    ''' </summary>
    Private Sub M30002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M30002.Click
        FrmAlm03.ShowDialog()
    End Sub

    Private Sub tsmRequisiciones_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmAmp02.ShowDialog()
    End Sub

    ''' <summary>
    ''' Has no _Click suffix, but the Handles clause wires it to M41002.
    ''' </summary>
    Private Sub Exstenciaxsacos(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M41002.Click
        FrmAmp03.ShowDialog()
    End Sub

    Private Sub MovimientosAMaquiladora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmAmp04.ShowDialog()
    End Sub

    Private Sub tsmCargarInventarioPorLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmGen01.ShowDialog()
    End Sub

    Private Sub EstructuraDeProductosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng01.ShowDialog()
    End Sub

    Private Sub ingresarCostosDeProductosPorGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng05.ShowDialog()
    End Sub

    Private Sub IdentificarMPEnEstructurasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmIng15.ShowDialog()
    End Sub

    Private Sub SimuladorDeListaDeMaterialesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmIng13.ShowDialog()
    End Sub

    Private Sub tsmReservadodeMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M43001.Click
        FrmVts04.ShowDialog()
    End Sub

    Private Sub tsmEtiquetasDeProductos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M43002.Click
        FrmGen11.ShowDialog()
    End Sub

    Private Sub tsmExistenciasDeProducto_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmGen04.ShowDialog()
    End Sub

    Private Sub tsmPedidosPendientes_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmGen10.ShowDialog()
    End Sub

    Private Sub tsmEstadoDePedidos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmGen05.ShowDialog()
    End Sub

    Private Sub tsmCalendarioDeFestivos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmGen09.ShowDialog()

    End Sub
    Private Sub tsmPedidosP_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmPln03.ShowDialog()
    End Sub

    Private Sub M50006_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50006.Click
        FrmRptIng22.ShowDialog()
    End Sub

    Private Sub tsmGeneradorDeInventarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmGen13.ShowDialog()
    End Sub

    ''' <summary>
    ''' FRMGEN14 is also opened by the handler wired to M80001, so both entries show the same
    ''' default instance.
    ''' </summary>
    Private Sub M50009_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FRMGEN14.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles M50010, not M50009.
    ''' </summary>
    Private Sub M50009_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50010.Click
        FrmIng19.ShowDialog()
    End Sub

    Private Sub tsmUsuarios_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmGen07.ShowDialog()
    End Sub

    Private Sub tsmPermisos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCng00.ShowDialog()
    End Sub

    Private Sub AccesosDirectosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' One handler serves the eight toolbar buttons tst1 to tst8. sender.ToString tells
    ''' aem.ClicButtons which button was clicked, and bole is passed along with it.
    ''' </summary>
    Private Sub tst1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tst1.Click, tst2.Click, tst3.Click, tst4.Click, tst5.Click, tst6.Click, tst7.Click, tst8.Click
        aem.ClicButtons(sender.ToString, bole)
    End Sub
    Private Sub tsmLogTickets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M60004.Click
        FrmGen08.ShowDialog()
    End Sub

    Private Sub tsmControlDeProcesos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M60005.Click
        FrmCng01.ShowDialog()
    End Sub

    Private Sub tsmRutaDeDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M60006.Click
        FrmCng02.ShowDialog()
    End Sub

    ''' <summary>
    ''' Close ends the main window, which destroys its handle and so runs the shutdown in
    ''' FRMPrincipal_HandleDestroyed.
    ''' </summary>
    Private Sub tsmSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSalir.Click
        Close()
    End Sub

    Private Sub AcercaDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M70001.Click
        FrmGen17.ShowDialog()
    End Sub

    Private Sub LklPagina_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' On the .NET Framework, shell execution is the default, so Process.Start with a web
        ' address opens it in the system's default browser.
        System.Diagnostics.Process.Start("http://www.fabricante.example")
    End Sub

    Private Sub RequeridoVSProducidoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M50008.Click
        FrmRpAlm03.ShowDialog()
    End Sub
    Private Sub RequeridoVSProducidoToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80001.Click
        ' Opens the same FRMGEN14 default instance as M50009_Click_1.
        FRMGEN14.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80002.Click
        FrmIng16.ShowDialog()
    End Sub

    Private Sub CaracteristicasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80003.Click
        FrmIng17.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M80004.Click
        FrmCto01.ShowDialog()
    End Sub

    Private Sub CierreDeOrdenesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80005.Click
        FrmPrd01.ShowDialog()
    End Sub



    Private Sub FacturasSinHojaDeEmbarqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80006.Click
        FrmVts10.ShowDialog()
    End Sub

    Private Sub ApartadoDeCostosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80007.Click
        ' Opens the same FrmCos01 instance as M44001_Click.
        FrmCos01.ShowDialog()
    End Sub

    Private Sub tsmPlanProduccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80008.Click
        FRMPLN04.ShowDialog()
    End Sub

    Private Sub M80009_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80009.Click
        FrmCmp02.ShowDialog()
    End Sub

    Private Sub M80010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80010.Click
        ' FrmCmp01 is also opened by M45001_Click.
        FrmCmp01.ShowDialog()
    End Sub

    Private Sub M80011_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M80011.Click
        FRMPLN05.ShowDialog()
    End Sub

    Private Sub Prueba2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the same form as tsmRecursosHumanos_Click.
        FrmRh01.ShowDialog()
    End Sub

    Private Sub Prueba3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the same form as tsmVentasC_Click.
        FrmVts05.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the four decimal-place settings on OdbConnection. An override row in
    ''' tblconfiguraciontk wins when its validar flag is true; otherwise the values come from the
    ''' table that matches sTipoSistema. Every lookup uses the same DevuelveValor shape: column,
    ''' table, WHERE clause, then "S".
    ''' </summary>
    Sub decimales()
        Dim bvalidar, decimalesproyecto As Boolean
        Dim valordecimalesproyecto As String

        ' The returned value is converted implicitly to Boolean. The validar column must therefore
        ' hold something Visual Basic can convert, such as True, False or a number, or this line
        ' throws.
        bvalidar = iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident= 26 and ctipodoc=120", "S")

        If bvalidar = True Then
            ' Reads the same row as the flag (ident 26, ctipodoc 120). The value is trimmed before
            ' the tests below, so surrounding spaces do not matter.
            valordecimalesproyecto = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ident= 26 and ctipodoc=120", "S").trim

            ' Because of Option Compare Text, this also matches "null" or "Null". Example: "NULL"
            ' becomes "1", giving one decimal for all four settings, while " 3 " trims to "3" and
            ' gives 3.
            If valordecimalesproyecto = "NULL" Then
                valordecimalesproyecto = "1"
            End If
            ' CInt throws on a non-numeric string, and nothing here catches it. It rounds
            ' fractional text to even: "2.5" gives 2, while "3.5" gives 4.
            OdbConnection.iDecimalesUnidades = CInt(valordecimalesproyecto)
            OdbConnection.iDecimalesPrecioVenta = CInt(valordecimalesproyecto)
            OdbConnection.iDecimalesCostos = CInt(valordecimalesproyecto)
            OdbConnection.iDecimalesTipoCambio = CInt(valordecimalesproyecto)

            ' Exit Sub keeps the system-specific lookups below from overwriting the override.
            Exit Sub
        End If

        ' Each system keeps the four settings in its own table and columns. Each returned value is
        ' converted implicitly to the type of the OdbConnection field it is assigned to.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.iDecimalesUnidades = iCLSdevuelveDts.DevuelveValor("Cdecimal01", "MGW10000", "", "S")
            OdbConnection.iDecimalesPrecioVenta = iCLSdevuelveDts.DevuelveValor("Cdecimal02", "MGW10000", "", "S")
            OdbConnection.iDecimalesCostos = iCLSdevuelveDts.DevuelveValor("Cdecimal03", "MGW10000", "", "S")
            OdbConnection.iDecimalesTipoCambio = iCLSdevuelveDts.DevuelveValor("Cdecimal04", "MGW10000", "", "S")
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            OdbConnection.iDecimalesUnidades = iCLSdevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S")
            OdbConnection.iDecimalesPrecioVenta = iCLSdevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA ", "admParametros", "", "S")
            OdbConnection.iDecimalesCostos = iCLSdevuelveDts.DevuelveValor("CDECIMALESCOSTOS ", "admParametros", "", "S")
            OdbConnection.iDecimalesTipoCambio = iCLSdevuelveDts.DevuelveValor("CDECIMALESTIPOSCAMBIO ", "admParametros", "", "S")
        Else
            ' For any other system type, only the unit decimals are set, from the engParameter row
            ' whose Key is CPUnitPriceDecimal. The price, cost and exchange-rate decimals keep
            ' their previous values. The brackets quote Key as an identifier in the WHERE clause.
            OdbConnection.iDecimalesUnidades = iCLSdevuelveDts.DevuelveValor("Value", "engParameter", "where [Key] = 'CPUnitPriceDecimal'", "S").Trim
        End If
    End Sub


    Private Sub CostosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44000.Click
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50011.Click
        FrmIng20.ShowDialog()
    End Sub

    Private Sub M50012_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50012.Click
        FrmRpAlm04.ShowDialog()
    End Sub

    Private Sub M50013_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50013.Click
        FrmRpAlm05.ShowDialog()
    End Sub

    Private Sub M50014_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50014.Click
        FrmRpIng01.ShowDialog()
    End Sub

    Private Sub M41005_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CambiarEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M10002.Click

        ' Calls the form's Load handler directly with this click's sender and arguments, so
        ' whatever the form does at startup runs again.
        FrmPrincipal_Load(sender, e)
    End Sub

    Private Sub M32004_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmPln06.ShowDialog()
    End Sub

    Private Sub M44006_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M44006.Click
        FrmCos07.ShowDialog()
    End Sub

    Private Sub M44007_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M44007.Click
        FrmCos08.ShowDialog()
    End Sub

    Private Sub M44001_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCos01.ShowDialog()
    End Sub

    Private Sub M44002_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCos02.ShowDialog()
    End Sub

    Private Sub M44003_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCos05.ShowDialog()
    End Sub

    Private Sub M44004_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCos03.ShowDialog()
    End Sub

    Private Sub M44005_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmCos04.ShowDialog()
    End Sub

    Private Sub M44008_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44008.Click
        frmCos09.ShowDialog()
    End Sub

    Private Sub M50015_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50015.Click
        frmRptCopper.ShowDialog()
    End Sub

    Private Sub M35000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M35000.Click

    End Sub

    Private Sub ReToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M70002.Click
        ' A new object is created on every click to show its activation wizard, and no reference
        ' to it is kept afterwards.
        Dim appkeyobj As New com.cyvafen.api.CShellApi()
        appkeyobj.showActivationWizard()
    End Sub

    Private Sub M50016_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50016.Click
        FrmRptPnl01.ShowDialog()
    End Sub

    Private Sub M41006_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FrmApt06.ShowDialog()
    End Sub

    Private Sub M52000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FrmUti01.ShowDialog()
    End Sub

    Private Sub Costo1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50171.Click
        ' FrmRpCos01 is one default instance shared by five report entries, so each handler sets
        ' both the title and chkDetallado visibility before ShowDialog. Leaving either out would
        ' carry over the previous entry's setting.
        FrmRpCos01.lblTitulo.Text = "Movimientos por consumo"
        FrmRpCos01.chkDetallado.Visible = False
        FrmRpCos01.ShowDialog()
    End Sub

    Private Sub M50172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50172.Click
        FrmRpCos01.lblTitulo.Text = "Diferencia entre real vs estimado"
        ' This entry and M50175 are the only ones that show the detail checkbox.
        FrmRpCos01.chkDetallado.Visible = True
        FrmRpCos01.ShowDialog()
    End Sub

    Private Sub Costo3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50173.Click
        FrmRpCos01.lblTitulo.Text = "Entregas por orden de producción"
        FrmRpCos01.chkDetallado.Visible = False
        FrmRpCos01.ShowDialog()
    End Sub

    Private Sub InsumosFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50174.Click
        FrmRpCos01.lblTitulo.Text = "Insumos faltantes"
        FrmRpCos01.chkDetallado.Visible = False
        FrmRpCos01.ShowDialog()
    End Sub

    Private Sub M50017_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50017.Click

    End Sub

    Private Sub M50175_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50175.Click

        FrmRpCos01.lblTitulo.Text = "Resumen elementos de costos"
        FrmRpCos01.chkDetallado.Visible = True
        FrmRpCos01.ShowDialog()

    End Sub

    Private Sub M21009_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmGen19.ShowDialog()
    End Sub

    Private Sub M21010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmGen20.ShowDialog()

    End Sub

    Private Sub M50181_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50181.Click
        ' FrmRpOp01 is shared by two entries that differ only in the title set here. Each one sets
        ' it before showing the dialog, since the instance keeps the last title.
        FrmRpOp01.lblTitulo.Text = "Orden de producción"
        FrmRpOp01.ShowDialog()
    End Sub

    Private Sub M50182_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50182.Click
        FrmRpOp01.lblTitulo.Text = "Orden de producción planeada"
        FrmRpOp01.ShowDialog()
    End Sub

    Private Sub M10004_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmUti02.ShowDialog()
    End Sub

    Private Sub M36000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' bDevolucion is cleared before FrmAlm05 opens, as in the entry and exit handlers.
        OdbConnection.bDevolucion = False
        FrmAlm05.ShowDialog()
    End Sub

    Private Sub M50019_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50019.Click
        FrmRpEst01.ShowDialog()
    End Sub

    Private Sub M45001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmCmp01.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds a new List(Of T) from any number of arguments. ParamArray gathers them into an array,
    ''' and AddRange copies them in order. Example: crearLista(1, 2, 3) yields a List(Of Integer)
    ''' holding 1, 2, 3; with no arguments the list is empty.
    ''' </summary>
    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As System.Collections.Generic.List(Of T)
        Dim lista As New System.Collections.Generic.List(Of T)
        lista.AddRange(valores)
        Return lista
    End Function
End Class
End Namespace
