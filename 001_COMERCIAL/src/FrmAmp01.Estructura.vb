' Builds a product-structure tree in TreeGridView1 for the production order selected in CmbOrdPro.
' AgregarNodo adds a root node for a product code. When the node's type index is below 3, it finds
' that product's root structure code (padre='0') and passes it to recursiveHijo. recursiveHijo
' adds one child node per component row, showing planned, issued and remaining quantities, and in
' "General" mode descends into components whose producto value is 1, 2 or 4. sTipoSistema chooses
' between the AdminPAQ catalog tables and columns and the alternative set.
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

#Region "Transferencias"
    ''' <summary>
    ''' codigoP is ByRef and is overwritten before each recursive call, so the caller's variable
    ''' ends up holding the last child structure code looked up. This call's own query has already
    ''' run by then, so its remaining rows are unaffected.
    ''' </summary>
    Private Sub recursiveHijo(ByRef codigoP As String, ByRef padreHijo As String, ByRef nodoP As AdvancedDataGridView.TreeGridNode, ByVal sTipo As String)
        Dim nodoH As New AdvancedDataGridView.TreeGridNode
        Dim dtsProPadre As DataTable
        ' The catalog code and name columns are named differently in the two systems, so the row
        ' reads below go through these names.
        Dim sColCodigo As String = If(sTipoSistema = "AdminPAQ", "ccodigop01", "CCODIGOPRODUCTO")
        Dim sColNombre As String = If(sTipoSistema = "AdminPAQ", "cnombrep01", "CNOMBREPRODUCTO")
        If sTipoSistema = "AdminPAQ" Then
            ' Rows are filtered by parent code and by an order key rebuilt from orden, folio and
            ' tipodoc, with "_" plus seriedoc appended only when a series exists. For example,
            ' orden 12, folio A5 and tipodoc OP give "12A5->OP", and series X gives "12A5->OP_X".
            ' This key must match the combo text exactly. Single quotes are doubled before they
            ' are embedded.
            dtsProPadre = iclsDevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,Ccodigop01,M05.Cnombrep01,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre,totalprod,salida_act,totalprod-salida_act saldo", "ESTRUC_PRODUCTO as EP INNER JOIN mgw10005 M05 ON EP.idprodu01=M05.cidprodu01 INNER JOIN planea_produccion PP ON EP.codigo=PP.codigo", "WHERE EP.padre='" & Replace(codigoP, "'", "''") & "' AND IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))='" & Replace(CmbOrdPro.Text.Trim, "'", "''") & "'", 0).Tables(0)
        Else
            ' Same filter as the other branch, written with CASE and IS NULL instead of IIF.
            dtsProPadre = iclsDevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,CCODIGOPRODUCTO,M05.CNOMBREPRODUCTO,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre,totalprod,salida_act,totalprod-salida_act saldo", "ESTRUC_PRODUCTO as EP INNER JOIN admproductos M05 ON EP.idprodu01=M05.cidproducto INNER JOIN planea_produccion PP ON EP.codigo=PP.codigo", "WHERE EP.padre='" & Replace(codigoP, "'", "''") & "' and case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & Replace(CmbOrdPro.Text.Trim, "'", "''") & "'", 0).Tables(0)
        End If
        For i = 0 To dtsProPadre.Rows.Count - 1
            Dim sPadre As String = CStr(dtsProPadre.Rows(i).Item("codigo"))
            Dim sTextBole As String = Nothing
            Dim sTextFoto As String = Nothing
            Dim dConsumo As String = dtsProPadre.Rows(i).Item("totalprod").ToString.Trim
            If dConsumo.Contains("E") Then
                Dim NuevoNumero As String = dConsumo.Substring(0, dConsumo.IndexOf("E"))
                Dim NumCerosIz As Integer = CDbl(dConsumo.Substring(dConsumo.IndexOf("E") + 1))
                Dim tieneDec As Boolean = NuevoNumero.Contains(".")
                If tieneDec Then NuevoNumero = NuevoNumero.Replace(".", "")
                Dim CadNumCerosIz As String = "0."
                For j = 0 To NumCerosIz - 2
                    CadNumCerosIz += "0"
                Next
                CadNumCerosIz = CadNumCerosIz & NuevoNumero
                dConsumo = CadNumCerosIz
            End If
            ' The child row shows code, name, totalprod, salida_act and saldo (totalprod minus
            ' salida_act). Each quantity is formatted with iDecimalesUnidades decimals, a leading
            ' zero, parentheses for negatives and digit grouping.
            nodoH = nodoP.Nodes.Add(dtsProPadre.Rows(i).Item(sColCodigo).ToString.Trim, dtsProPadre.Rows(i).Item(sColNombre).ToString.Trim, FormatNumber(dtsProPadre.Rows(i).Item("totalprod"), iDecimalesUnidades, TriState.True, TriState.True, TriState.True), FormatNumber(dtsProPadre.Rows(i).Item("salida_act"), iDecimalesUnidades, TriState.True, TriState.True, TriState.True), FormatNumber(dtsProPadre.Rows(i).Item("saldo"), iDecimalesUnidades, TriState.True, TriState.True, TriState.True))
            Dim sPro As String = dtsProPadre.Rows(i).Item("producto").ToString.Trim
            Dim iPro As Integer
            ' An empty producto falls back to image 4. A non-numeric value makes CInt throw.
            If sPro = "" Then
                iPro = 4
            Else
                iPro = CInt(sPro)
            End If
            nodoH.ImageIndex = iPro
            If sTipo = "General" Then
                If dtsProPadre.Rows(i).Item("producto").ToString.Trim = "4" Or dtsProPadre.Rows(i).Item("producto").ToString.Trim = "2" Or dtsProPadre.Rows(i).Item("producto").ToString.Trim = "1" Then
                    ' Finds the child product's own optimal root structure (N_Optimo=1, padre='0')
                    ' so that its components can be listed beneath it.
                    codigoP = iclsDevuelveDts.DevuelveValor("codigo", "ESTRUC_PRODUCTO", "WHERE Idprodu01=" & Trim(dtsProPadre.Rows(i).Item("idprodu01")) & " and N_Optimo=1 and padre='0'", "S").Trim
                    nodoH.Expand()
                    Call recursiveHijo(codigoP, dtsProPadre.Rows(i).Item("codigo").ToString.Trim, nodoH, sTipo)
                End If
            End If
        Next
    End Sub
    Private Sub AgregarNodo(ByVal iTipoSec As Integer, ByVal sCodigo As String, ByVal sDescrip As String, ByVal dConsumo As Double, ByVal dEntrega As Double, ByVal sTipo As String)
        ' nodoP is a form-level field, so each call replaces it with the newest root. Root rows
        ' leave the three quantity columns blank.
        nodoP = TreeGridView1.Nodes.Add(sCodigo, sDescrip, "", "", "")
        nodoP.ImageIndex = iTipoSec
        nodoP.Expand()
        ' Products with a type index of 3 or higher are shown without children.
        If iTipoSec < 3 Then
            Dim codigoP As String
            If sTipoSistema = "AdminPAQ" Then
                codigoP = iclsDevuelveDts.DevuelveValor("codigo", "estruc_producto EP inner join mgw10005 M05 on EP.idprodu01=M05.CIDPRODU01", "where CCODIGOP01='" & Replace(sCodigo, "'", "''") & "' and padre='0'", "S").Trim
            Else
                codigoP = iclsDevuelveDts.DevuelveValor("codigo", "estruc_producto EP inner join admProductos M05 on EP.idprodu01=M05.CIDPRODUCTO", "where CCODIGOPRODUCTO='" & Replace(sCodigo, "'", "''") & "' and padre='0'", "S").Trim
            End If
            Call recursiveHijo(codigoP, sCodigo, nodoP, sTipo)
        End If
    End Sub
    ''' <summary>
    ''' Holds a product code, name, quantity and unit together as one value.
    ''' </summary>
    Public Structure acumulado
        Dim sCodigo As String
        Dim sNombre As String
        Dim dCantid As Double
        Dim sUnidad As String
    End Structure
    ''' <summary>
    ''' Pairs a parent code with a child code and a quantity, stored through plain get/set
    ''' properties.
    ''' </summary>
    Public Class cSustitutos
        Private s_CodigoP As String
        Private s_CodigoH As String
        Private d_Cantidad As Double

        Public Property sCodigoP() As String
            Get
                sCodigoP = s_CodigoP
            End Get
            Set(value As String)
                s_CodigoP = value
            End Set
        End Property

        Public Property sCodigoH() As String
            Get
                sCodigoH = s_CodigoH
            End Get
            Set(value As String)
                s_CodigoH = value
            End Set
        End Property

        Public Property dCantidad() As Double
            Get
                dCantidad = d_Cantidad
            End Get
            Set(value As Double)
                d_Cantidad = value
            End Set
        End Property
    End Class
#End Region
End Class
End Namespace
