' Prints two kinds of reports for the production order picked on this form: a raw-material report
' grouped by section, and product labels. Both handlers first call SelOrden and stop if it returns
' False. They then read several columns of the selected order by switching cboOrdenP.ValueMember
' before each SelectedValue read. Next they fetch the customer header with a query shaped for the
' active system, and pass values as parameters to a FrmReportes02 instance. Each run ends in a
' loop that calls activaReporte again for as long as OdbConnection.bErrorRep comes back set.
Imports System.Data.OleDb
Imports System.IO

Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

#Region "Variables de Clases"
#End Region
#Region "Variables Propias"
#End Region

#Region "Metodos"
#End Region

#Region "Eventos de Botones"

    'Agrupado por materia prima->clientes
    Private Sub AgrupadoComponentesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsmAgrupadoComponentes.Click
        ' Builds the raw-material report: the planned lines of the order are joined with products
        ' and units, quantities are scaled by the produced share, and customer data goes in as
        ' report parameters.
        Try

            Dim sCliente As String = "", sNombreConcepto As String = "CRAZONSO01"
            Dim dtFechaCliente As String
            Dim sPadre As String = "", sNombrePadre As String = ""
            Dim sOFCliente As String = ""
            Dim iOrden As Integer
            Dim iIdCliente As Integer

            Dim sRazonSoc As String = Trim(FrmPrincipal.PNomEmpresa)

            Dim strFiltroOC As String

            Dim sMaquina As String

            Dim iMolde As Integer

            Dim sMolde As String
            Dim sOrdenProd As String

            Dim sCodigoP01 As String

            Dim dtFechaIn As String
            Dim dtFechaFin As String

            Dim sconcep As String

            Dim dttReportes As DataTable

            strFiltroOC = txtSerieDoc.Text.Trim

            'Seleccion de Orden/Producto a imprimir
            If SelOrden() = False Then Return

            ' SelectedValue follows the current ValueMember, so each column is read right after
            ' switching to it; reordering these pairs would read the wrong column.
            cboOrdenP.ValueMember = "LOTE"
            sOrdenProd = "*" & Trim(cboOrdenP.SelectedValue) & "*"
            sconcep = Trim(cboOrdenP.SelectedValue)
            ' Keeps the text after the last ">", for example "X>OP" gives "OP"; with no ">"
            ' LastIndexOf returns -1 and the whole value is kept.
            sconcep = sconcep.Substring((sconcep.LastIndexOf(">")) + 1)

            strFiltroOC = Trim(cboOrdenP.SelectedValue)

            ' Cuts the lot at its first underscore, for example "1045_B" becomes "1045"; this
            ' value then goes to CanWhere through the query.
            If strFiltroOC.Contains("_") = True Then
                strFiltroOC = strFiltroOC.Substring(0, strFiltroOC.IndexOf("_"))
            End If

            cboOrdenP.ValueMember = "CFECHAEX01"
            dtFechaCliente = cboOrdenP.SelectedValue

            cboOrdenP.ValueMember = "ORDEN"
            iOrden = cboOrdenP.SelectedValue

            cboMaquina.ValueMember = "CLAVE_MAQ"
            sMaquina = Trim(cboMaquina.SelectedValue)

            cboMolde.ValueMember = "ID_MOLDE"
            iMolde = cboMolde.SelectedValue

            cboMolde.ValueMember = "CODIGO_MO"
            sMolde = Trim(cboMolde.SelectedValue)

            Dim sCodigo As String = Trim(grdPartidas.CurrentRow.Cells("CODIGO").Value)
            sCodigoP01 = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value)

            dtFechaIn = dtpFechaI.Value & "  T" & txtTurnoI.Text
            dtFechaFin = dtpFechaF.Value & "  T" & txtTurnoF.Text

            ' AdminPAQ reads the mgw tables, and any other system reads the adm tables. The adm
            ' columns are aliased to the AdminPAQ names, so the code that follows reads one set of
            ' names. The OP concept comes from transacciodocto and has no extra text, so
            ' CTEXTOEX01 is an empty literal there.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                If sconcep = "OP" Then
                    sNombreConcepto = "CRAZONSO01,'' as CTEXTOEX01,CIDCLIEN01"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "transacciodocto " & _
                                                      "INNER JOIN mgw10002 ON " & _
                                                      "transacciodocto.codcteprov=mgw10002.ccodigoc01", _
                                                      "WHERE folio=" & iOrden & " AND " & _
                                                      "concep='OP'", 0).Tables(0)
                Else
                    sNombreConcepto = "CRAZONSO01, CTEXTOEX01, CIDCLIEN01"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "MGW10008", "WHERE CFOLIO=" & iOrden & " AND CIDCONCE01=2").Tables(0)
                End If
            Else
                If sconcep = "OP" Then
                    sNombreConcepto = "CRAZONSOCIAL as CRAZONSO01,'' as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "transacciodocto inner join admClientes on " & _
                                                              "transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", _
                                                              "where folio=" & iOrden & " and concep='OP'", 0).Tables(0)
                Else
                    sNombreConcepto = "CRAZONSOCIAL as CRAZONSO01,CTEXTOEXTRA1 as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "admDocumentos", "WHERE CFOLIO=" & iOrden & " AND CIDCONCEPTODOCUMENTO=2", 0).Tables(0)
                End If
            End If
            ' With no header row, the customer name and order text stay empty and iIdCliente stays
            ' 0.
            If dttReportes.Rows.Count >= 1 Then
                sCliente = Trim(dttReportes.Rows(0).Item("CRAZONSO01"))
                sOFCliente = Trim(dttReportes.Rows(0).Item("CTEXTOEX01"))
                iIdCliente = dttReportes.Rows(0).Item("CIDCLIEN01")
            End If

            ' Every grid row with PADRE "0" overwrites the parent code and name, so the last such
            ' row wins; with none, both stay empty.
            For i As Integer = 0 To grdPartidas.Rows.Count - 1
                If grdPartidas.Rows(i).Cells("PADRE").Value = "0" Then
                    sPadre = Trim(grdPartidas.Rows(i).Cells("CCODIGOP01").Value)
                    sNombrePadre = Trim(grdPartidas.Rows(i).Cells("CNOMBREP01").Value)
                End If
            Next


            ' Works out to produced quantity over total quantity, for example 50 and 200 give 5000
            ' / 200 / 100 = 0.25. The text boxes are converted to numbers implicitly.
            Dim varFactorP As Double = (txtCantidadP.Text * 100) / TxtTotal.Text / 100

            ' Inner joins drop any planned line whose product or unit has no match. CantRequerida
            ' is the line amount times the factor, while CantRequeridaE keeps the unscaled amount
            ' as text. The rows are ordered by the SECCION of the planned line, not by the
            ' product's section text.
            Dim Consulta = (From OrdenProd In dttPlaneaProd Join Productos In dttProductos
                           On OrdenProd("IDPRODU01") Equals Productos("CIDPRODU01")
                           Join UMEDIDA In DTTM26 On OrdenProd("UNIDAD") Equals UMEDIDA("CIDUNIDAD") Where (CanWhere(strFiltroOC, OrdenProd))
                           Order By OrdenProd("SECCION") Select
          Codigo = Trim(OrdenProd("CODIGO")),
          Orden = Trim(OrdenProd("FOLIO")),
          Producto = OrdenProd("CNOMBREP01"),
          CantRequerida = OrdenProd("CIMPORTE01") * varFactorP,
          CantRequeridaE = Trim(OrdenProd("CIMPORTE01")),
          Folio = Productos("CREFEREN01"),
          UnidadM = Trim(UMEDIDA("CNOMBREU01")),
          Seccion = Productos("CTEXTOEX03"),
          Machote = Productos("CTEXTOEX01"),
          Formula = Productos("CTEXTOEX02"),
          Tipo = Productos("CMETODOC01")).ToArray

            ' The query result is the report's data source; everything else reaches the report as
            ' named parameters.
            Dim frmReporte As New FrmReportes02("rtp OP MP.rdlc", "dtsReportes_dttReportes", Consulta.ToArray, "DtsReportes_dttImagen", Nothing)
            With frmReporte
                .addParametros("sEmpresa", sRazonSoc)
                .addParametros("sOrdenProd", sOrdenProd)
                .addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
                .addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
                .addParametros("sCrazonSocial", sCliente)
                .addParametros("sOCCliente", sOFCliente)
                .addParametros("dtFechaCliente", dtFechaCliente)
                .addParametros("sSerieOpMp", txtSerie.Text)

                Dim sIdent As String = Trim(grdPartidas.CurrentRow.Cells("IDENT").Value)
                ' Reads the planned quantity of the current grid row's IDENT from
                ' planea_produccion and scales it by the same factor as the report lines.
                Dim dCantidadP As Double = CDbl(ICLSDevuelveDts.DevuelveValor("cantidad", _
                                                                        "planea_produccion", _
                                                                        "WHERE ident=" & Trim(grdPartidas.CurrentRow.Cells("IDENT").Value), _
                                                                        "S").Trim()) * varFactorP
                ' Runs the report and repeats it while activaReporte leaves bErrorRep set. The
                ' flag is cleared before each retry, so the loop ends after the first run that
                ' does not set it.
                Do
                    ICLSDevuelveDts.activaReporte(frmReporte)
                    If OdbConnection.bErrorRep = True Then
                        OdbConnection.bErrorRep = False
                    Else
                        Exit Do
                    End If
                Loop
            End With
        Catch ex As Exception
            ' Any failure in the steps above, including a missing current row or a failed
            ' conversion, is only shown as a message and no report opens.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    'Fin de Agrupa por materia prima->clientes

    ''' <summary>
    ''' The lines of the order picked in cboOrdenP with the given document series, as the grid
    ''' lists them.
    ''' </summary>
    Private Function CanWhere(ByVal sSerieDoc As String, ByVal OrdenProd As DataRow) As Boolean
        ' Takes the FOLIO text of the current grid row, drops its first character and converts the
        ' rest with Val, for example "P123" gives 123. Text with no leading digits gives 0. That
        ' number, the series and the row are passed to ValidaRegistro.
        Return ValidaRegistro(OrdenProd, sSerieDoc, Val(Mid(Trim(grdPartidas.CurrentRow.Cells("FOLIO").Value.ToString), 2)))
    End Function

    ''' <summary>
    ''' The two label menu items differ only in the report definition passed to imprimeEtiquetas.
    ''' </summary>
    Private Sub EtiquetasDeProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsmEtiquetasDeProductos.Click
        imprimeEtiquetas("rpt Eti 03.rdlc")
    End Sub

    Private Sub EtiquetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsmEtiqueta.Click
        imprimeEtiquetas("rpt Eti 04.rdlc")
    End Sub
    ''' <summary>
    ''' Prints labels for the current grid row. Unlike the report above, it sends no rows and takes
    ''' all its values from parameters. The report name is only read, even though it is passed
    ''' ByRef.
    ''' </summary>
    Private Sub imprimeEtiquetas(ByRef Reporte As String)
        Try
            Dim sRutaReportes As String
#Region "Consulto Datos de la Empresa para OP y MP"
            ' The report path depends on the system, so AdminPAQ uses the company path and other
            ' systems use StrRutaDatos2.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sRutaReportes = FrmPrincipal.PRutaEmpresa
            Else
                sRutaReportes = OdbConnection.StrRutaDatos2
            End If

            Dim sCliente As String = "", sNombreConcepto As String = "CRAZONSO01"
            Dim sOFCliente As String = "", sFormula As String = "", sSeccion As String = "", sUMedida As String = ""
            Dim iOrden As Integer
            Dim strFiltroOC As String
            Dim dttReportes As DataTable

            'Seleccion de Orden/Producto a imprimir
            If SelOrden() = False Then Return

            cboOrdenP.ValueMember = "LOTE"
            strFiltroOC = Trim(cboOrdenP.SelectedValue)
            ' Only the concept after the last ">" is kept here; the full lot is read again further
            ' down for the sOrdenProd parameter.
            strFiltroOC = strFiltroOC.Substring((strFiltroOC.LastIndexOf(">")) + 1)

            ' Labels need a selected grid row that has ASIGNA_T set; otherwise the method warns
            ' and returns before any query runs.
            If grdPartidas.CurrentRow.Selected = False Then
                MessageBox.Show("Seleccione una Orden/Producto planeado", _
                                "Atención", MessageBoxButtons.OK)
                Exit Sub
            Else
                If grdPartidas.CurrentRow.Cells("ASIGNA_T").Value = False Then
                    MessageBox.Show("La Orden/Producto no esta planeada", _
                                      "Atención", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' ValueMember is set to LOTE again before the full lot is read, so this read does not
            ' depend on what the earlier lines left in the combo.
            cboOrdenP.ValueMember = "LOTE"
            Dim sOrdenProd As String = Trim(cboOrdenP.SelectedValue)

            cboOrdenP.ValueMember = "ORDEN"
            iOrden = cboOrdenP.SelectedValue

            ' Three query shapes are used: AdminPAQ, "LORLEREL I COMERCIAL", and any other system,
            ' which reads docDocument with fixed type, module and owner filters. Every branch
            ' aliases its columns to the same five names. For the OP concept and the third system,
            ' the extra text columns are empty literals.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                If strFiltroOC = "OP" Then
                    sNombreConcepto = "CRAZONSO01,'' as CTEXTOEX01,CIDCLIEN01,'' as CTEXTOEX03,'' as CTEXTOEX02"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "transacciodocto inner join mgw10002 ON " & "transacciodocto.codcteprov=mgw10002.ccodigoc01", _
                                                              "WHERE folio=" & iOrden & " AND " & _
                                                              "concep='" & "OP" & "'", 0).Tables(0)
                Else
                    sNombreConcepto = "CRAZONSO01, CTEXTOEX01, CIDCLIEN01,CTEXTOEX03,CTEXTOEX02"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "MGW10008", "WHERE CFOLIO=" & iOrden & " AND CIDCONCE01=2").Tables(0)
                End If
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                If strFiltroOC = "OP" Then
                    sNombreConcepto = "CRAZONSOCIAL as CRAZONSO01,' ' as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01,'' as CTEXTOEX03,'' as CTEXTOEX02"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "transacciodocto inner join admClientes on " & "transacciodocto.codcteprov=admClientes.CCODIGOCLIENTE", _
                                                              "where folio=" & iOrden & " and concep='OP'", 0).Tables(0)
                Else
                    sNombreConcepto = "CRAZONSOCIAL as CRAZONSO01,CTEXTOEXTRA1 as CTEXTOEX01,CIDCLIENTEPROVEEDOR as CIDCLIEN01,CTEXTOEXTRA3 as CTEXTOEX03,CTEXTOEXTRA2 as CTEXTOEX02"
                    dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "admDocumentos", "WHERE CFOLIO=" & iOrden & " AND CIDCONCEPTODOCUMENTO=2", 0).Tables(0)
                End If
            Else
                sNombreConcepto = "OfficialName as CRAZONSO01,'' CTEXTOEX01,orgBusinessEntity.BusinessEntityID as CIDCLIEN01,'' CTEXTOEX03,'' CTEXTOEX02"
                dttReportes = ICLSDevuelveDts.DevuelveDTS(sNombreConcepto, "docDocument M8 inner join orgBusinessEntity on M8.BusinessEntityID=orgBusinessEntity.BusinessEntityID", _
                       "where DocumentTypeID=40 and ModuleID=967 and OwnedBusinessEntityID=1 and FOLIO=" & iOrden, 0).Tables(0)
            End If
            ' With no header row, all five label texts stay empty strings.
            If dttReportes.Rows.Count >= 1 Then
                sCliente = Trim(dttReportes.Rows(0).Item("CRAZONSO01"))
                sOFCliente = Trim(dttReportes.Rows(0).Item("CTEXTOEX01"))
                sFormula = Trim(dttReportes.Rows(0).Item("CTEXTOEX03"))
                sSeccion = Trim(dttReportes.Rows(0).Item("CTEXTOEX02"))
                ' sUMedida is filled from CTEXTOEX01, the same column as the customer order text.
                sUMedida = Trim(dttReportes.Rows(0).Item("CTEXTOEX01"))

            End If
#End Region

            ' An empty string is passed where the other report passes its row array, because
            ' labels are fed only through parameters.
            Dim frmReporte As New FrmReportes02(Reporte, "dtsReportes_dttReportes", "", "DtsReportes_dttImagen", Nothing)
            With frmReporte
                .addParametros("sCrazonSocial", sCliente)
                .addParametros("sCnombreP01", Trim(grdPartidas.CurrentRow.Cells("CNOMBREP01").Value))
                .addParametros("dPiezasEmp", grdPartidas.CurrentRow.Cells("CIMPORTE01").Value)
                .addParametros("sOrdenProd", sOrdenProd)
                .addParametros("sOCCliente", sOFCliente)
                .addParametros("sCcodigoP01", Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value))
                .addParametros("CTEXTOEX03D", sFormula)
                .addParametros("CTEXTOEX02D", sSeccion)
                .addParametros("CTEXTOEX01D", sUMedida)
                Dim img As Image = Nothing
                ''/ Check the file is exited .
                Dim CheckRes = File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.bmp")
                Dim CheckRes1 = File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.jpg")
                Dim CheckRes2 = File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.png")
                Dim CheckRes3 = File.Exists(FrmPrincipal.PRutaEmpresa & "\logoEmpresa.gif")
                If CheckRes = True Then
                .addParametros("Logo", "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.bmp")
                ElseIf CheckRes2 = True Then
                .addParametros("Logo", "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.png")
                ElseIf CheckRes1 = True Then
                .addParametros("Logo", "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.jpg")
                ElseIf CheckRes3 = True Then
                .addParametros("Logo", "file:///" & FrmPrincipal.PRutaEmpresa & "\logoEmpresa.gif")
            Else
                ' With no logo file present, a single space is passed instead.
                .addParametros("Logo", " ")
            End If

            ' Same retry as the raw-material report: activaReporte is called again while it leaves
            ' bErrorRep set, and the flag is cleared before each retry.
            Do
                ICLSDevuelveDts.activaReporte(frmReporte)
                If OdbConnection.bErrorRep = True Then
                    OdbConnection.bErrorRep = False
                Else
                    Exit Do
                End If
            Loop
    End With
        Catch ex As Exception
            ' Errors, such as a missing current row or a failed query, are shown as a message and
            ' no labels are printed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region
End Class
End Namespace
