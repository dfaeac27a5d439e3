' Fills a tree grid with the product structure of the production order selected in CmbOrdPro. Each
' ESTRUC_PRODUCTO row under a given parent code becomes a child node showing its code, a label,
' and totalprod, entregado and saldo formatted to OdbConnection.iDecimalesUnidades. In "General"
' mode only rows with proceso 4, N_Optimo 2 or Rh 1 are added. Each of those rows is expanded and
' walked again from its product's top-level structure code, so the tree descends level by level
' through nested sub-assemblies.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    Public Structure datosCorreo
        Dim sOrdenProd As String
        Dim sCodigProd As String
        Dim sDescrProd As String
        Dim sCodigoMaq As String
        Dim sDescriMaq As String
        Dim sFechaInic As String
        Dim sTurnoInic As String
        Dim sFechaFin As String
        Dim sTurnoFin As String
        Dim dCantidad As String
        Dim dCantIngre As String
        Dim sFechaMovi As String
        Dim dCantTotal As Double
        Dim sEstatus As String
        Dim sSerie As String
        Dim bActivo As Byte
    End Structure
    ''' <summary>
    ''' codigoP is passed ByRef and is reassigned before each recursive call, so when the call
    ''' returns the caller's variable holds the last structure code recursed into rather than the
    ''' code it passed in.
    ''' </summary>
    Private Sub recursiveHijo(ByRef codigoP As String, ByRef padreHijo As String, ByRef nodoP As AdvancedDataGridView.TreeGridNode, ByVal sTipo As String)
        Dim nodohijo As New AdvancedDataGridView.TreeGridNode

        Dim dtEstrcPrd As DataTable
        ' The two branches differ only in the catalog table and column names and in the
        ' conditional syntax: IIF for AdminPAQ, CASE otherwise. Both rebuild the order key as
        ' orden+folio+'->'+tipodoc, adding '_'+seriedoc when a series is present. For example,
        ' orden 5, folio 12, tipodoc OP and series A give "512->OP_A", which must equal the
        ' trimmed combo text. Single quotes are doubled before being embedded in the SQL.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtEstrcPrd = iclsDevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,Ccodigop01,M05.Cnombrep01,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre,totalprod,salida_act,totalprod-salida_act saldo,ent_prod,totalprod-ent_prod entregado", _
                                                "ESTRUC_PRODUCTO as EP INNER JOIN mgw10005 M05 ON EP.idprodu01=M05.cidprodu01 INNER JOIN planea_produccion PP ON EP.codigo=PP.codigo", _
                                                "WHERE EP.padre='" & codigoP.Replace("'", "''") & "' AND IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))='" & CmbOrdPro.Text.Trim.Replace("'", "''") & "'", 1).Tables("DTS")
        Else
            dtEstrcPrd = iclsDevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,CCODIGOPRODUCTO,M05.CNOMBREPRODUCTO,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre,totalprod,salida_act,totalprod-salida_act saldo,ent_prod,totalprod-ent_prod entregado", _
                                                "ESTRUC_PRODUCTO as EP INNER JOIN admproductos M05 ON EP.idprodu01=M05.cidproducto INNER JOIN planea_produccion PP ON EP.codigo=PP.codigo", _
                                                "WHERE EP.padre='" & codigoP.Replace("'", "''") & "' and case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "'", 1).Tables("DTS")
        End If


        For Io As Integer = 0 To dtEstrcPrd.Rows.Count - 1
            Dim codigoh As String = dtEstrcPrd.Rows(Io).Item("codigo")
            Dim numProceso As String
            Dim proceBd As String
            ' Reset on every row so that a row skipped by the "General" filter cannot reuse the
            ' previous row's node for ImageIndex or expansion.
            nodohijo = Nothing

            Dim sCantidad As String = dtEstrcPrd.Rows(Io).Item("Cantidad").ToString.Trim
            If sCantidad.Contains("E") Then
                Dim dbl As String = sCantidad.Substring(0, sCantidad.IndexOf("E"))
                Dim int As Integer = sCantidad.Substring(sCantidad.IndexOf("E") + 1)

                If dbl.Contains(".") Then

                    dbl = dbl.Replace(".", "")
                End If

                Dim ceros As String = "0."
                For ii As Integer = 0 To int - 2
                    ceros += "0"
                Next
                ceros += dbl

                sCantidad = ceros

            End If

            If sTipo = "General" Then

                ' In "General" mode only process-4, N_Optimo-2 or Rh-1 rows are shown, and only
                ' these rows are descended into further down.
                If dtEstrcPrd.Rows(Io).Item("proceso").ToString.Trim = "4" Or dtEstrcPrd.Rows(Io).Item("N_Optimo").ToString.Trim = "2" Or dtEstrcPrd.Rows(Io).Item("Rh").ToString.Trim = "1" Then
                    ' Node cells, in order: codigo, nombre, totalprod, entregado
                    ' (totalprod-ent_prod) and saldo (totalprod-salida_act).
                    nodohijo = nodoP.Nodes.Add(dtEstrcPrd.Rows(Io).Item("codigo").ToString.Trim, dtEstrcPrd.Rows(Io).Item("nombre").ToString.Trim, FormatNumber(dtEstrcPrd.Rows(Io).Item("totalprod"), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.False), FormatNumber(dtEstrcPrd.Rows(Io).Item("entregado"), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(dtEstrcPrd.Rows(Io).Item("saldo"), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
                End If
            Else
                ' Outside "General" mode every row is added, labelled with producto instead of
                ' nombre, and no recursion follows.
                nodohijo = nodoP.Nodes.Add(dtEstrcPrd.Rows(Io).Item("codigo").ToString.Trim, dtEstrcPrd.Rows(Io).Item("producto").ToString.Trim, FormatNumber(dtEstrcPrd.Rows(Io).Item("totalprod"), OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.UseDefault), FormatNumber(dtEstrcPrd.Rows(Io).Item("entregado"), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(dtEstrcPrd.Rows(Io).Item("saldo"), OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            End If
            numProceso = dtEstrcPrd.Rows(Io).Item("N_Optimo").ToString.Trim

            ' An empty N_Optimo maps to image index -1. The string is converted to Integer when
            ' assigned to ImageIndex, so a non-numeric value would throw there.
            If numProceso = "" Then
                proceBd = -1
            Else
                proceBd = numProceso
            End If

            If nodohijo IsNot Nothing Then nodohijo.ImageIndex = proceBd

            If sTipo = "General" Then
                If dtEstrcPrd.Rows(Io).Item("proceso").ToString.Trim = "4" Or dtEstrcPrd.Rows(Io).Item("N_Optimo").ToString.Trim = "2" Or dtEstrcPrd.Rows(Io).Item("Rh").ToString.Trim = "1" Then
                    ' Looks up the root structure row for this row's product (N_Optimo=1, padre
                    ' '0') and uses its code as the parent for the next level. The node is
                    ' expanded before its children are added.
                    codigoP = iclsDevuelveDts.DevuelveValor("codigo", "ESTRUC_PRODUCTO", "WHERE Idprodu01=" & Trim(dtEstrcPrd.Rows(Io).Item("idprodu01")) & " and N_Optimo=1 and padre='0'", "S").Trim
                    nodohijo.Expand()
                    recursiveHijo(codigoP, dtEstrcPrd.Rows(Io).Item("codigo").ToString.Trim, nodohijo, sTipo)
                End If
            End If

        Next
    End Sub
    Private Sub txtCodConcep_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodConcep.KeyUp

    End Sub
End Class
End Namespace
