' Prices one product for the cost reports and handles the form's cancel, concept search and date
' controls. dCostoDir reads the product's existence-control value. From it, the function either
' averages the cost layers tied to an order, takes the latest last cost, or falls back to the
' product's costing method. rptEntregas calls it when the system-cost option is checked. The
' concept button refreshes sIdConcep and the filters through shared search fields, which must be
' set before BuscaF3 runs and read after it returns.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlCommand
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by the form's load, which initializes the form through it, and by the concept search
    ''' below.
    ''' </summary>
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    ' Costing methods of a product (CMETODOCOSTEO) that dCostoDir tells apart; 3 is written as is.
    Private Const Dm_Ultimo As String = "1"
    Private Const Dm_PromPond As String = "2"
    Private Const Dm_CostoEstandar As String = "6"
    Private Const Dm_PrecioUBase As String = "7"
    ''' <summary>
    ''' Returns the cost rounded to OdbConnection.iDecimalesCostos decimals. Every lookup is a
    ''' single-value query, against either the AdminPAQ tables or the adm tables as sTipoSistema
    ''' selects. A "NULL" result ends as 0, and a costing method with no matching case keeps the
    ''' initial "0".
    ''' </summary>
    Public Function dCostoDir(ByRef sCodProd As String, ByRef sIdProd As String, Optional ByRef sOrdProd As String = "") As Double
        Dim sTipoCosteo As String = ""
        Dim sCosto As String = "0"
        ' Every historic-cost lookup is bounded by today's date, so costs dated later are not
        ' read.
        Dim dDia As DateTime = Now
        Dim iDecimProd As Integer = OdbConnection.iDecimalesCostos
        Dim sCostSelec As String = ""
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sCostSelec = iCLSdevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where Cidprodu01=" + sIdProd, "S").Trim
        Else
            sCostSelec = iCLSdevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CIDPRODUCTO=" + sIdProd, "S").Trim
        End If
        ' Control values 17 and 9 average ccosto over the cost layers of the movements whose extra
        ' text 1 equals sOrdProd. Quotes in sOrdProd are doubled so the literal stays closed.
        If sCostSelec = "17" Or sCostSelec = "9" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sCosto = iCLSdevuelveDts.DevuelveValor("avg(ccosto) as costo", "mgw10010 INNER JOIN mgw10028 ON mgw10010.cidmovim01=mgw10028.cidmovim01 INNER JOIN mgw10025 ON mgw10028.cidcapa=mgw10025.cidcapa", "WHERE ctextoex01='" & Replace(sOrdProd, "'", "''") & "' AND mgw10010.cidprodu01=" & sIdProd, "S").Trim
            Else
                sCosto = iCLSdevuelveDts.DevuelveValor("avg(ccosto) as costo", "admmovimientos INNER JOIN admMovimientosCapas ON admmovimientos.CIDMOVIMIENTO=admMovimientosCapas.CIDMOVIMIENTO INNER JOIN admCapasProducto ON admMovimientosCapas.cidcapa=admCapasProducto.cidcapa", "WHERE CTEXTOEXTRA1='" & Replace(sOrdProd, "'", "''") & "' AND admMovimientos.CIDPRODUCTO=" & sIdProd, "S").Trim
            End If
        ElseIf sCostSelec = "4" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Control value 4 takes the last cost of warehouse 0. The descending date order
                ' puts the newest cost dated today or earlier first. AdminPAQ dates are written as
                ' {^yyyy/MM/dd} literals and the other system's as 'yyyyMMdd' strings.
                sCosto = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dDia.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
            Else
                sCosto = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dDia.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
            End If
        Else
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Any other control value defers to the product's costing method.
                sTipoCosteo = iCLSdevuelveDts.DevuelveValor("Cmetodoc01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
            Else
                sTipoCosteo = iCLSdevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
            End If

            Select Case sTipoCosteo
                Case Dm_Ultimo
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Method 1 reads the historic cost column, not the last-cost column, of
                        ' warehouse 0.
                        sCosto = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dDia.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCosto = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dDia.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                Case Dm_PromPond
                    Dim iTConfGastos As Integer
                    ' Method 2 takes its warehouse from configuration row 48/102. A "NULL" there
                    ' becomes -1, which stops with a message and returns 0. The message appears on
                    ' every call, so a report that prices many such products shows it once per
                    ' product.
                    Dim sTConfGastos As String = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=48 AND ctipodoc=102", "S")
                    If sTConfGastos = "NULL" Then sTConfGastos = "-1"
                    iTConfGastos = CInt(sTConfGastos)
                    If iTConfGastos = -1 Then
                        MsgBox("Debes de configurar el almacén para obtener el costo promedio por almacén", MsgBoxStyle.OkOnly)
                        Return 0
                    End If
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE cidprodu01=" & sIdProd & " AND cidalmacen=" & iTConfGastos & " AND Cfechaco01<=" & dDia.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S")
                    Else
                        sCosto = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=" & iTConfGastos & " AND CFECHACOSTOH<='" & dDia.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                ' Method 3 uses the same last-cost lookup as control value 4.
                Case 3
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dDia.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCosto = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dDia.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                ' Methods 6 and 7 both use the product's standard cost, which has no date history.
                Case Dm_CostoEstandar, Dm_PrecioUBase
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = iCLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
                    Else
                        sCosto = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
                    End If
            End Select
        End If
        ' FormatNumber rounds to the cost decimals, and the text is converted back to Double on
        ' return. For example, "12.3456" with 2 decimals returns 12.35.
        If sCosto <> "NULL" Then
            dCostoDir = FormatNumber(CDbl(sCosto), iDecimProd)
        Else
            dCostoDir = FormatNumber(0, iDecimProd)
        End If
    End Function

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        ' Closes the form and then disposes it.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnConcep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcep.Click

        ' The lookup table, its code, name and id fields, and the condition reach BuscaF3 through
        ' shared OdbConnection fields, so they are set before it runs. The condition keeps
        ' documents of type 2 and ends in an open "and ".
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "ccodigoc01"
            OdbConnection.GCampo2 = "cnombrec01"
            OdbConnection.GCampo3 = "cidconce01"
            OdbConnection.Gtabla = "mgw10006"
            OdbConnection.GCondicion = "WHERE ciddocum01=2 and "
        Else
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCondicion = "where CIDDOCUMENTODE=2 and "
        End If

        ICLSConfiguraControl.BuscaF3(Me.txtCodConcep, 0, 0, Nothing)

        ' The chosen code and name are read back from shared fields of FrmGen002_Busquedas once
        ' BuscaF3 returns.
        Me.txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        Me.txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion

        ' An empty identifier becomes "0" and is converted to the Integer sIdConcep. The date
        ' filter in tsbAceptarMovEnl_Click uses this value to match P movements by concept.
        sIdConcep = IIf(FrmGen002_Busquedas.Gidentificador = "", "0", FrmGen002_Busquedas.Gidentificador)

        ' Refills the filters for the new concept, just as the load does at its end.
        llenarFiltros()
    End Sub

    Private Sub FrmRpCos01_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub dtpFechaI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaI.ValueChanged
        ' Keeps the end date from being earlier than the start date. If the end date is already
        ' lower, the DateTimePicker raises it to the new minimum.
        Me.dtpFechaF.MinDate = Me.dtpFechaI.Value
    End Sub
End Class
End Namespace
