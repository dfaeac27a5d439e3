' Builds a tree of a product's structure from ESTRUC_PRODUCTO into TreeGridView1 when the form
' loads. The product code comes in through Gcodigo or DCodigo. It is turned into a catalog id
' using one of three product tables, chosen by OdbConnection.sTipoSistema. estructura adds the
' root rows and hands each one to recursiveHijo, which reads child rows through the shared field
' padre and descends into flagged children, so padre must be set before each call. Three picture
' boxes resize their group boxes using the expanded and grSize lists, which the Load handler fills
' first.
Imports System.Data.SqlClient
Imports System.math

Namespace COMERCIAL
Public Class FrmIng14

#Region "Objetos / Variables"
    'Implementar los objetos 
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenaControl As New CLSLlenaControl
    Private IClsFuncionesTK As New ClsFuncionesTK
    ''' <summary>
    ''' Structure code whose child rows recursiveHijo reads. estructura seeds it from the first root
    ''' row, and recursiveHijo overwrites it before each descent, so after a build it holds the last
    ''' code visited.
    ''' </summary>
    Private padre As String

    ''' <summary>
    ''' Product code the tree is built for. Set it, directly or through DCodigo, before the form
    ''' loads, because Load reads it once.
    ''' </summary>
    Public Gcodigo As String
#End Region

    Public Sub New()
        InitializeComponent()
        ' Load is attached here instead of with Handles. FrmIng14_Load must run before any
        ' expander click, because it fills the lists those clicks index.
        AddHandler Load, AddressOf FrmIng14_Load
    End Sub

#Region "Propiedades"

    Public Property DCodigo() As String
        Get
            Return Gcodigo
        End Get
        Set(ByVal Value As String)
            Gcodigo = Value
        End Set
    End Property

#End Region

    Private Sub FrmIng14_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Scans every row of dgvProceso with no early exit and returns True when any cell in column 2
    ''' equals proceso, otherwise False. The result is returned untyped, and an empty grid yields
    ''' False.
    ''' </summary>
    Public Function buscaPro(ByRef proceso As String)
        Dim resultado
        resultado = False
        For i As Integer = 0 To dgvProceso.RowCount - 1 Step +1
            If dgvProceso.Item(2, i).Value = proceso Then
                resultado = True
            End If
        Next
        Return resultado
    End Function

    ''' <summary>
    ''' Adds one level of children under nodoP and recurses for flagged children. The query filters
    ''' on the field padre, so the caller must assign it first.
    ''' </summary>
    Private Sub recursiveHijo(ByRef codigoP As String, ByRef padreHijo As String, ByRef nodoP As AdvancedDataGridView.TreeGridNode)
        Dim nodoH As New AdvancedDataGridView.TreeGridNode
        Dim fontHijo As New System.Drawing.Font(TreeGridView1.DefaultCellStyle.Font, FontStyle.Regular)
        Dim dtLocal As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then  'administrativo
            ' Code and name come back as empty placeholders. They are filled per row below from
            ' the catalog that matches the system type; every system other than AdminPAQ takes the
            ' second branch.
            dtLocal = iCLSdevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,'' Ccodigop01,'' Cnombrep01,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre", "ESTRUC_PRODUCTO as EP", "WHERE EP.padre='" & Replace(padre, "'", "''") & "'", 0).Tables(0)
        Else 'es contable
            dtLocal = iCLSdevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,'' CCODIGOPRODUCTO ,'' CNOMBREPRODUCTO,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.n_optimo,EP.nombre", "ESTRUC_PRODUCTO as EP", "WHERE EP.padre='" & Replace(padre, "'", "''") & "'", 0).Tables(0)
        End If

        For j As Integer = 0 To dtLocal.Rows.Count - 1 Step +1
            Dim idProducto As String = dtLocal.Rows(j).Item(3)
            Dim strProductoR As String
            ' Reads the process name of the child's own root structure entry (padre='0', same
            ' N_optimo). The literal text "NULL" is shown as N/A.
            strProductoR = iCLSdevuelveDts.DevuelveValor("procesos.nombre", "ESTRUC_PRODUCTO INNER JOIN procesos ON estruc_producto.proceso=procesos.clave", "WHERE idprodu01=" & dtLocal.Rows(j).Item(3) & " AND padre='0' and n_optimo=" & OdbConnection.GCampo1, "S").Trim
            If strProductoR = "NULL" Then strProductoR = "N/A"


            Dim cCodigoP As String = Nothing 'codigo del producto hijo
            Dim dNombreP As String = Nothing 'nombre del producto hijo
            ' PROD-1 and PROD-2 rows are extra expenses, not products. Their code is looked up in
            ' tblgextras by the Proceso column (11) and their name by the n_optimo column (12),
            ' and they get no process.
            If dtLocal(j).Item(1).ToString.Trim = "PROD-1" Or dtLocal(j).Item(1).ToString.Trim = "PROD-2" Then
                cCodigoP = iCLSdevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dtLocal(j)(11), "S").Trim
                dNombreP = iCLSdevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dtLocal(j)(12), "S").Trim
                strProductoR = "N/A"
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then  'administrativo
                    cCodigoP = iCLSdevuelveDts.DevuelveValor("ccodigop01", "mgw10005", "where cidprodu01=" & dtLocal(j)(3), "S").Trim
                    dNombreP = iCLSdevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "where cidprodu01=" & dtLocal(j)(3), "S").Trim
                Else
                    If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        cCodigoP = iCLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtLocal(j)(3), "S").Trim
                        dNombreP = iCLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtLocal(j)(3), "S").Trim
                    Else
                        cCodigoP = iCLSdevuelveDts.DevuelveValor("ProductKey", "orgProduct", "where ProductID=" & dtLocal(j)(3), "S").Trim
                        dNombreP = iCLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", "where ProductID=" & dtLocal(j)(3), "S").Trim
                    End If

                End If
            End If

            ' Rewrites a negative-exponent scientific value as plain decimal text before
            ' formatting. For example, "1.5E-05" gives Num1 "15" and Num2 5, then four zeros
            ' follow "0.", giving "0.000015". The character right after E is skipped as the sign.
            Dim CantP As String = dtLocal.Rows(j)(6).ToString.Trim
            If CantP.Contains("E") Then
                Dim Num1 = CantP.Substring(0, CantP.IndexOf("E"))
                Dim Num2 As Integer = CDbl(CantP.Substring(CantP.IndexOf("E") + 2))
                Dim Num3 = CantP.Substring(CantP.IndexOf("E") + 2, 1)

                If Num1.Contains(".") Then
                    Num1 = Num1.Replace(".", "")
                End If
                Dim Resultadof As String = "0."
                For k As Integer = 1 To Num2 - 1 Step +1
                    Resultadof = Resultadof & "0"
                Next
                Resultadof = Resultadof & Num1
                CantP = Resultadof
            End If
            ' FormatNumber uses OdbConnection.iDecimalesUnidades decimals, drops the leading zero
            ' of values below one and puts negatives in parentheses. The last column is Rh.
            nodoH = nodoP.Nodes.Add(New Object() {cCodigoP, dNombreP, FormatNumber(CantP, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True), strProductoR.Trim, dtLocal.Rows(j)(9).ToString.Trim})
            ' The select lists comp_mt twice, so column 10 reads the same value as the quantity in
            ' column 6.
            Dim row As String = dtLocal.Rows(j)(10).ToString.Trim
            Dim ind As Integer
            ' A blank value picks image 0 for children; any other text is converted to Integer.
            If row = "" Then ind = 0 Else ind = row
            nodoH.ImageIndex = ind


            ' Descends when Rh is 4, n_optimo is 2 or Id_Molde is 1. padre becomes the codigo of
            ' the child's own root structure, so the nested call lists that product's components.
            ' dtLocal is already loaded, so changing padre does not affect the rows left in this
            ' loop.
            If dtLocal.Rows(j)(9).ToString.Trim = "4" Or dtLocal.Rows(j)(12).ToString.Trim = "2" Or dtLocal.Rows(j)(8).ToString.Trim = "1" Then
                padre = iCLSdevuelveDts.DevuelveValor("codigo", "ESTRUC_PRODUCTO", "WHERE Idprodu01=" & Trim(dtLocal.Rows(j)(3)) & " and N_Optimo=" & OdbConnection.GCampo1 & " and padre='0'", "S").Trim
                nodoH.Expand()
                recursiveHijo(padre, dtLocal.Rows(j)(13).ToString.Trim, nodoH)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the form, then disposes the background worker and the form itself.
    ''' </summary>
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
        bgwEstructura.Dispose()
        Dispose()
    End Sub

    ''' <summary>
    ''' Builds the root nodes for Gcodigo and expands each one through recursiveHijo. Any exception
    ''' is shown as a message, and nodes added before it stay in the tree.
    ''' </summary>
    Private Sub estructura()
        Try
            Dim nodoP As New AdvancedDataGridView.TreeGridNode
            Dim optm As String
            Dim nod As Integer
            Dim itemProveedor As String
            optm = OdbConnection.GCampo1
            Dim fontP As New System.Drawing.Font(TreeGridView1.DefaultCellStyle.Font, FontStyle.Bold) 'hacer nuevo estilo

            Dim dtLocal As DataTable
            Dim idPro As String
            ' Translates the product code into the catalog id, quoting it with single quotes
            ' doubled.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then  'administrativo
                idPro = iCLSdevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & Replace(Gcodigo, "'", "''") & "'", "S")
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    idPro = iCLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & Replace(Gcodigo, "'", "''") & "'", "S")
                Else
                    idPro = iCLSdevuelveDts.DevuelveValor("ProductID", "orgProduct", "WHERE ProductKey='" & Replace(Gcodigo, "'", "''") & "'", "S")
                End If
            End If
            If OdbConnection.sTipoSistema = "AdminPAQ" Then  'administrativo
                ' idPro and optm are joined into the text unquoted. The inner join leaves out
                ' structure rows whose id has no catalog entry.
                dtLocal = iCLSdevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,M5.Ccodigop01,M5.Cnombrep01,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.nombre", "ESTRUC_PRODUCTO as EP INNER JOIN Mgw10005 as M5 ON EP.idprodu01=M5.Cidprodu01", "WHERE idprodu01=" & idPro & "  AND Padre='0' AND N_optimo=" & optm, 0).Tables(0)
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtLocal = iCLSdevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,M5.CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.nombre", "ESTRUC_PRODUCTO as EP INNER JOIN admProductos as M5 ON EP.idprodu01=M5.CIDPRODUCTO", "WHERE idprodu01=" & idPro & "  AND Padre='0' AND N_optimo=" & optm, 0).Tables(0)
                Else
                    dtLocal = iCLSdevuelveDts.DevuelveDTS("EP.padre,EP.codigo,EP.producto,EP.idprodu01,M5.ProductKey,M5.ProductName,EP.Comp_mt,EP.Cantidad,EP.Id_Molde,EP.Rh,comp_mt,EP.Proceso,EP.nombre", "ESTRUC_PRODUCTO as EP INNER JOIN orgProduct as M5 ON EP.idprodu01=M5.ProductID", "WHERE idprodu01=" & idPro & "  AND Padre='0' AND N_optimo=" & optm, 0).Tables(0)
                End If
            End If
            If dtLocal.Rows.Count > 0 Then
                ' The first root row's codigo seeds padre for the child query.
                padre = Trim(dtLocal.Rows(0).Item(1))
                Dim strProducto As String
                For j As Integer = 0 To dtLocal.Rows.Count - 1 Step +1 'nodo principal
                    strProducto = iCLSdevuelveDts.DevuelveValor("nombre", "procesos", "WHERE clave='" & Replace(dtLocal.Rows(j).Item(11).ToString, "'", "''") & "'", "S").Trim

                    If strProducto = "NULL" Then strProducto = "N/A"
                    ' GCampo2 ends up holding the nombre column of the last root row; it is
                    ' cleared when no structure exists.
                    OdbConnection.GCampo2 = dtLocal.Rows(j).Item(12).ToString.Trim

                    Dim CantP As String = dtLocal.Rows(j)(6).ToString.Trim
                    ' Same scientific-notation rewrite as in recursiveHijo, for example "2E-03"
                    ' becomes "0.002".
                    If CantP.Contains("E") Then
                        Dim Num1 = CantP.Substring(0, CantP.IndexOf("E"))
                        Dim Num2 As Integer = CDbl(CantP.Substring(CantP.IndexOf("E") + 2))
                        Dim Num3 = CantP.Substring(CantP.IndexOf("E") + 3, 1)

                        If Num1.Contains(".") Then
                            Num1 = Num1.Replace(".", "")
                        End If
                        Dim Resultadof As String = "0."
                        For k As Integer = 1 To Num2 - 1 Step +1
                            Resultadof = Resultadof & "0"
                        Next
                        Resultadof = Resultadof & Num1
                        CantP = Resultadof
                    End If

                    nodoP = TreeGridView1.Nodes.Add(New Object() {dtLocal.Rows(j)(4).ToString.Trim, dtLocal.Rows(j)(5).ToString.Trim, FormatNumber(CantP, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True), strProducto.Trim, dtLocal.Rows(j)(9).ToString.Trim})

                    Dim row As String = dtLocal.Rows(j)(10).ToString.Trim
                    Dim ind As Integer
                    ' A blank value picks image 14 for root nodes, unlike 0 for children.
                    If row = "" Then ind = 14 Else ind = row
                    nodoP.ImageIndex = ind
                    nodoP.Expand()
                    recursiveHijo(padre, dtLocal.Rows(j)(12).ToString.Trim, nodoP)
                Next
                Dim docel As String
                ' Reads a flag from the product catalog for the first root row; systems other than
                ' the two named ones take 0.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    docel = iCLSdevuelveDts.DevuelveValor("CBANCARA01", "Mgw10005", "WHERE Ccodigop01='" & Replace(dtLocal(0).Item(4).ToString, "'", "''") & "'", "S").Trim
                Else
                    If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        docel = iCLSdevuelveDts.DevuelveValor("CBANCARACTERISTICAS", "admProductos", "WHERE CCODIGOPRODUCTO='" & Replace(dtLocal(0).Item(3).ToString, "'", "''") & "'", "S").Trim
                    Else
                        docel = 0
                    End If
                End If
                If docel = "1" Then 'se define si la contabilidad es principal o no
                End If
            Else
                ' No root row matched the product and N_optimo, so nothing is added to the tree.
                MsgBox("El producto no cuenta con estructura", MsgBoxStyle.OkOnly)
                OdbConnection.GCampo2 = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the given values in a new List(Of T), in the order they were passed; calling it with
    ''' no arguments yields an empty list.
    ''' </summary>
    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As List(Of T)
        'valores: representa una colección de opciones que se les da a la funcion
        Dim lista As New List(Of T)  'crea una nueva lista
        lista.AddRange(valores) 'agrega las pociones que se le dam
        Return lista
    End Function
    ''' <summary>
    ''' Last picture box clicked, kept between clicks.
    ''' </summary>
    Dim pic As PictureBox
    ''' <summary>
    ''' expanded and grSize are parallel lists indexed by the picture's trailing digit minus one:
    ''' the expanded state and the designed size of each group box.
    ''' </summary>
    Dim expanded As New List(Of Boolean)
    Dim grSize As New List(Of Size)

    ''' <summary>
    ''' Each picture sits in a Panel inside a GroupBox. The click is ignored unless that nesting
    ''' holds.
    ''' </summary>
    Private Sub pic1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pic3.Click, pic2.Click, pic1.Click

        pic = TryCast(sender, PictureBox)
        If pic Is Nothing Then Return

        expanderPanel = TryCast(pic.Parent, Panel)
        If expanderPanel Is Nothing Then Return

        expanderGroup = TryCast(expanderPanel.Parent, GroupBox)
        If expanderGroup Is Nothing Then Return

        ' The index comes from the last character of the control name, so pic2 maps to 1. Names
        ' must end in 1 to 3 to match the lists.
        Dim index As Integer = CInt(Microsoft.VisualBasic.Right(pic.Name, 1)) - 1
        Dim isExpanded As Boolean = expanded(index)
        Dim siz As Size = grSize(index)
        ' Negates the stored state.
        isExpanded = isExpanded = False
        If isExpanded Then
            pic.Image = My.Resources.ExpanderUp
            ' Expanded restores the group box to the size recorded at load time.
            expanderGroup.Size = siz
        Else
            pic.Image = My.Resources.ExpanderDown
            ' Collapsed shrinks the group box to its header panel.
            expanderGroup.Size = expanderPanel.Size
        End If
        expanded(index) = isExpanded
    End Sub

    Dim expanderGroup As GroupBox
    Dim expanderPanel As Panel

    Private Sub TreeGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TreeGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Records each collapsible group as expanded at its designed size, then builds the tree of
    ''' the product in Gcodigo.
    ''' </summary>
    Private Sub FrmIng14_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The pictures are added in number order, so each list position matches the index derived
        ' from its name.
        For Each p As PictureBox In New PictureBox() {pic1, pic2, pic3}
            expanded.Add(True)
            grSize.Add(p.Parent.Parent.Size)
        Next
        estructura()
    End Sub
End Class
End Namespace
