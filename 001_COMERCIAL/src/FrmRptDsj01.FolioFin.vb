' Builds a pick list of top-level production-planning folios and writes the chosen one into the
' end-folio fields. Two queries feed it: 'P' rows linked through movements and documents to the
' concept in sIdConcep, and 'OP' rows taken from the planning table alone, each written for the
' SQL dialect that sTipoSistema selects. The rows are merged, sorted by Identificador and handed
' to BuscaF3, then the code and identifier left in FrmGen002_Busquedas are read back. Finally the
' end identifier is compared with the start one, and incidencia is set to record the result.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Math
Imports System.Data.OleDb

Namespace COMERCIAL
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    Private Sub btnFolioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioFin.Click
        Dim iCdoc As String = Nothing
        Dim iDdoc As String = Nothing
        Dim idtsA As New DataTable
        Dim idtsB As New DataTable
        Dim idtsC As New DataTable


        If OdbConnection.sTipoSistema = "AdminPAQ" Then

            ' Codigo is the trimmed order plus folio, then "->" and the type, plus "_" and the
            ' series when one exists; orden 12, folio "7", tipodoc "P", seriedoc "B" gives
            ' "127->P_B".
            idtsA = iCLSdevuelveDts.DevuelveDTS("distinct IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p inner join MGW10010 m on p.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCE01 = " & sIdConcep & " ORDER BY p.ident", 1).Tables(0)
            idtsB = iCLSdevuelveDts.DevuelveDTS("distinct IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident", 5).Tables(0)
        Else


            ' CASE replaces IIF here, and a NULL series is treated like an empty one, so it gets
            ' no "_" suffix.
            idtsA = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p inner join admMovimientos m on p.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & sIdConcep & " ORDER BY p.ident", 3).Tables(0)
            idtsB = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident", 6).Tables(0)


        End If

        ' Both queries alias the same three columns, so the 'P' rows append into the 'OP' table's
        ' shape.
        idtsB.Merge(idtsA)

        Dim dv As DataView = New DataView(idtsB)
        ' Sorting interleaves 'P' and 'OP' rows by identifier instead of leaving them grouped by
        ' type.
        dv.Sort = " Identificador ASC"

        idtsC = dv.ToTable()
        ICLSConfiguraControl.BuscaF3(txtFolioFin, 5, 1, idtsC)


        iCdoc = Trim(FrmGen002_Busquedas.GCodigo)
        iDdoc = Trim(FrmGen002_Busquedas.Gidentificador)

        ' An empty code means nothing was chosen, so both text boxes keep their earlier values.
        If iCdoc <> "" Then
            txtFolioFin.Text = iCdoc
            txtFolioFinId.Text = iDdoc

            If txtFolioIni.Text <> "" Then
                ' An empty identifier counts as 0; start 40 and end 35 show the error and set
                ' incidencia to 1.
                If CInt(IIf(txtFolioFinId.Text <> "", txtFolioFinId.Text, 0)) < CInt(IIf(txtFolioIniId.Text <> "", txtFolioIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", 8)
                    incidencia = 1

                Else
                    ' Passing an empty text clears any earlier error message.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If

    End Sub

End Class
End Namespace
