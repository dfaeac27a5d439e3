' Handles the lookup buttons that fill range filters (start and end) for parent products,
' production lots, commercial lots and raw materials. Each handler builds a candidate table with
' iCLSdevuelveDts.DevuelveDTS and passes it with its target text box to
' ICLSConfiguraControl.BuscaF3. It then reads the chosen code and identifier back from
' FrmGen002_Busquedas into a paired code/Id text box. When the other end of the range is already
' filled, it compares the two Ids numerically. It sets the shared incidencia flag and the
' LblInfo/PicMsg message to show whether the range is in order.
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Consulta de Productos"

    ''' <summary>
    ''' Fills the end of the parent-product range. Candidates are distinct products joined from
    ''' planea_produccion with seccion = 1 and padre = '0', ordered by product Id.
    ''' </summary>
    Private Sub btnProdPadreFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdPadreFin.Click
        Dim vlsCveProdSel As String = Nothing
        Dim vlsCveProdPadreSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        ' The product table and column names depend on OdbConnection.sTipoSistema. The "AdminPAQ"
        ' value reads mgw10005 with its short column names, and any other value reads
        ' admProductos. Both branches alias the columns to Codigo, Descripcion and Identificador,
        ' so the code after the If does not care which branch ran.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOP01 as Codigo, p.CNOMBREP01 as Descripcion, p.CIDPRODU01 as Identificador", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODU01 asc", 1).Tables(0)
        Else
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOPRODUCTO as Codigo, p.CNOMBREPRODUCTO as Descripcion, p.CIDPRODUCTO as Identificador", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODUCTO asc", 1).Tables(0)
        End If
        ' The selection is read from FrmGen002_Busquedas.GCodigo and Gidentificador after this
        ' call, so these shared fields must hold the choice made for this lookup.
        ICLSConfiguraControl.BuscaF3(txtProdPadreFin, 0, 1, iDtsBusquedas)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdPadreSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        ' An empty code means nothing was chosen. In that case the text boxes, the message and
        ' incidencia all keep their previous values.
        If vlsCveProdSel <> "" Then
            txtProdPadreFin.Text = vlsCveProdSel
            txtProdPadreFinId.Text = vlsCveProdPadreSelId
            ' The order check runs only when the start code box is filled. Choosing the end first
            ' sets nothing and clears nothing.
            If txtProdPadreIni.Text <> "" Then
                ' The Ids are compared, not the codes, and an empty Id counts as 0. For example, a
                ' start Id of 12 and an end Id of 7 give 7 < 12, which shows the warning. Equal
                ' Ids pass the check.
                If CInt(IIf(txtProdPadreFinId.Text <> "", txtProdPadreFinId.Text, 0)) < CInt(IIf(txtProdPadreIniId.Text <> "", txtProdPadreIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El producto final no puede ser menor al inicial", code.advertencia)
                    ' The rejected value has already been written to the text boxes above, so
                    ' incidencia = 1 is what marks the range as out of order.
                    incidencia = 1
                    Exit Sub
                Else
                    ' Passing an empty text with code.ninguno clears any earlier warning.
                    ' Resetting incidencia to 0 undoes a flag left by any of the handlers, because
                    ' they all share it.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

#End Region

#Region "Consulta de Lotes"

    ''' <summary>
    ''' Fills the start of the production-lot range. Unlike the product lookups, this one does not
    ''' branch on sTipoSistema.
    ''' </summary>
    Private Sub btnLoteProdIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoteProdIni.Click
        Dim vlsCveProdSel As String = Nothing
        Dim vlsCveProdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        ' The loteprod text serves as both Codigo and Descripcion. Identificador is max(Id) over
        ' the tblMovExt rows of that lot, so each lot appears once and carries its highest
        ' movement Id.
        iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("loteprod as Codigo, loteprod as Descripcion, max(Id) as Identificador", "tblMovExt", "where loteprod is not null  group by loteprod order by loteprod asc", 0).Tables(0)
        ICLSConfiguraControl.BuscaF3(txtLoteProdIni, 0, 1, iDtsBusquedas)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCveProdSel <> "" Then
            txtLoteProdIni.Text = vlsCveProdSel
            txtLoteProdIniId.Text = vlsCveProdSelId
            ' The check runs only when the end lot is filled, mirroring btnLoteProdFin_Click,
            ' which checks when the start is filled.
            If txtLoteProdFin.Text <> "" Then
                ' Lots are ordered by their max(Id), not by their text. For example, if lot "A"
                ' has max Id 50 and lot "B" has max Id 30, picking A to B gives 30 < 50 and warns,
                ' even though the list sorts B after A.
                If CInt(IIf(txtLoteProdFinId.Text <> "", txtLoteProdFinId.Text, 0)) < CInt(IIf(txtLoteProdIniId.Text <> "", txtLoteProdIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El lote final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the end of the production-lot range, using the same query as btnLoteProdIni_Click so
    ''' that both ends come from the same Id scale.
    ''' </summary>
    Private Sub btnLoteProdFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoteProdFin.Click
        Dim vlsCveProdSel As String = Nothing
        Dim vlsCveProdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("loteprod as Codigo, loteprod as Descripcion, max(Id) as Identificador", "tblMovExt", "where loteprod is not null  group by loteprod order by loteprod asc", 0).Tables(0)
        ICLSConfiguraControl.BuscaF3(txtLoteProdFin, 0, 1, iDtsBusquedas)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCveProdSel <> "" Then
            txtLoteProdFin.Text = vlsCveProdSel
            txtLoteProdFinId.Text = vlsCveProdSelId
            If txtLoteProdIni.Text <> "" Then
                ' Same comparison as the start handler: end Id below start Id warns, and an empty
                ' Id counts as 0.
                If CInt(IIf(txtLoteProdFinId.Text <> "", txtLoteProdFinId.Text, 0)) < CInt(IIf(txtLoteProdIniId.Text <> "", txtLoteProdIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El lote final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the start of the commercial-lot range. It groups tblMovExt by lotecom instead of
    ''' loteprod, and otherwise follows the production-lot handlers.
    ''' </summary>
    Private Sub btnLoteComIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoteComIni.Click
        Dim vlsCveProdSel As String = Nothing
        Dim vlsCveProdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        ' Each lotecom value appears once, with max(Id) as its identifier. Rows where lotecom is
        ' null are excluded.
        iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("lotecom as Codigo, lotecom as Descripcion, max(Id) as Identificador", "tblMovExt", "where lotecom is not null  group by lotecom order by lotecom asc", 0).Tables(0)
        ICLSConfiguraControl.BuscaF3(txtLoteComIni, 0, 1, iDtsBusquedas)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCveProdSel <> "" Then
            txtLoteComIni.Text = vlsCveProdSel
            txtLoteComIniId.Text = vlsCveProdSelId
            If txtLoteComFin.Text <> "" Then
                If CInt(IIf(txtLoteComFinId.Text <> "", txtLoteComFinId.Text, 0)) < CInt(IIf(txtLoteComIniId.Text <> "", txtLoteComIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El lote final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the end of the commercial-lot range. The check runs only when the start lot is
    ''' present.
    ''' </summary>
    Private Sub btnLoteComFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoteComFin.Click
        Dim vlsCveProdSel As String = Nothing
        Dim vlsCveProdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("lotecom as Codigo, lotecom as Descripcion, max(Id) as Identificador", "tblMovExt", "where lotecom is not null  group by lotecom order by lotecom asc", 0).Tables(0)
        ICLSConfiguraControl.BuscaF3(txtLoteComFin, 0, 1, iDtsBusquedas)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCveProdSel <> "" Then
            txtLoteComFin.Text = vlsCveProdSel
            txtLoteComFinId.Text = vlsCveProdSelId
            ' Here the start box being non-empty gates the comparison. The comparison itself
            ' always puts the end Id on the left.
            If txtLoteComIni.Text <> "" Then
                If CInt(IIf(txtLoteComFinId.Text <> "", txtLoteComFinId.Text, 0)) < CInt(IIf(txtLoteComIniId.Text <> "", txtLoteComIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El lote final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

#End Region

#Region "Consulta de materia prima"

    ''' <summary>
    ''' Fills the start of the raw-material range. Candidates come from planea_produccion rows with
    ''' seccion = 3 and padre other than '0'.
    ''' </summary>
    Private Sub btnMPIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMPIni.Click
        Dim vlsCvePrdSel As String = Nothing
        Dim vlsCvePrdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        ' The sTipoSistema switch works as in the parent-product lookup. Only the seccion and
        ' padre filter differs.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOP01 as Codigo, p.CNOMBREP01 as Descripcion, p.CIDPRODU01 as Identificador", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODU01 asc", 0).Tables(0)
        Else
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOPRODUCTO as Codigo, p.CNOMBREPRODUCTO as Descripcion, p.CIDPRODUCTO as Identificador", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODUCTO asc", 0).Tables(0)
        End If
        ICLSConfiguraControl.BuscaF3(txtMPIni, 0, 1, iDtsBusquedas)
        vlsCvePrdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCvePrdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCvePrdSel <> "" Then
            txtMPIni.Text = vlsCvePrdSel
            txtMPIniId.Text = vlsCvePrdSelId
            If txtMPFin.Text <> "" Then
                If CInt(IIf(txtMPFinId.Text <> "", txtMPFinId.Text, 0)) < CInt(IIf(txtMPIniId.Text <> "", txtMPIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El producto final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the end of the raw-material range and stores the code and Id in txtMPFin/txtMPFinId
    ''' for the comparison below.
    ''' </summary>
    Private Sub btnMPFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMPFin.Click
        Dim vlsCvePrdSel As String = Nothing
        Dim vlsCvePrdSelId As String = Nothing
        Dim iDtsBusquedas As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOP01 as Codigo, p.CNOMBREP01 as Descripcion, p.CIDPRODU01 as Identificador", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODU01 asc", 1).Tables(0)
        Else
            iDtsBusquedas = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOPRODUCTO as Codigo, p.CNOMBREPRODUCTO as Descripcion, p.CIDPRODUCTO as Identificador", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODUCTO asc", 0).Tables(0)
        End If
        ICLSConfiguraControl.BuscaF3(txtMPFin, 0, 1, iDtsBusquedas)
        vlsCvePrdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCvePrdSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCvePrdSel <> "" Then
            txtMPFin.Text = vlsCvePrdSel
            txtMPFinId.Text = vlsCvePrdSelId
            If txtMPIni.Text <> "" Then
                ' The end Id must not be below the start Id. If it is, the warning shows and
                ' incidencia becomes 1; otherwise both are cleared.
                If CInt(IIf(txtMPFinId.Text <> "", txtMPFinId.Text, 0)) < CInt(IIf(txtMPIniId.Text <> "", txtMPIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El producto final no puede ser menor al inicial", code.advertencia)
                    incidencia = 1
                    Exit Sub
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", code.ninguno)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
