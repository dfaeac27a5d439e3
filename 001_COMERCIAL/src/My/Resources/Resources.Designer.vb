Namespace My.Resources

    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("COMERCIAL.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _14_layer_novisible() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("14_layer_novisible", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _3floppy_unmount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("3floppy_unmount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _String() As String
            Get
                Return ResourceManager.GetString("String", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property aceptar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aceptar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AceptarSys() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AceptarSys", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Acercade03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Acercade03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ACTIVAR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ACTIVAR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property actualizar2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("actualizar2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property acumuladolotestk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("acumuladolotestk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property acumuladolotestkC() As String
            Get
                Return ResourceManager.GetString("acumuladolotestkC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property agregar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("agregar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Alert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Alert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property ArchivoConf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ArchivoConf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property Backward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Backward", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bannerIng() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bannerIng", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BarraA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BarraA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property barraB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("barraB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BarraI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BarraI", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BarraM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BarraM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property blanco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blanco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BotonAdmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BotonAdmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property botonManoO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("botonManoO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAcep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnAcep", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAdmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnAdmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAdmin2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnAdmin2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnCan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnCan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnComer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnComer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnComer2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnComer2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property busca1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("busca1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cal2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cal2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calendar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendario() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calendario", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Can_Pedido() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Can_Pedido", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancela_Ped() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancela_Ped", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancelar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancelar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property candadoCerrado() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("candadoCerrado", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cards_stack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cards_stack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cargar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cargar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carritoComp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carritoComp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property cat_sustitutos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("cat_sustitutos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property cat_sustitutosC() As String
            Get
                Return ResourceManager.GetString("cat_sustitutosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property cat_unidades() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("cat_unidades", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property cat_unidadesC() As String
            Get
                Return ResourceManager.GetString("cat_unidadesC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property centroCos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("centroCos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CentroCostos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CentroCostos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cerrar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cerrar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property compatible_lorlerel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("compatible_lorlerel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property conexion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("conexion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property costosInd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("costosInd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property creaTablasGartetra() As String
            Get
                Return ResourceManager.GetString("creaTablasGartetra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property creaTablaUsuario() As String
            Get
                Return ResourceManager.GetString("creaTablaUsuario", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property credit_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("credit_card", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property credito() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("credito", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cross", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property degradado2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("degradado2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deleteit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("deleteit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deleteitsmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("deleteitsmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DESACTIVAR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DESACTIVAR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property dias_no_laborales() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("dias_no_laborales", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property dias_no_laboralesC() As String
            Get
                Return ResourceManager.GetString("dias_no_laboralesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property doc_embarque() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("doc_embarque", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property DOC_EMBARQUE1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("DOC_EMBARQUE1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property doc_embarqueC() As String
            Get
                Return ResourceManager.GetString("doc_embarqueC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_mathematics() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit-mathematics", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_signiture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_signiture", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eliminar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eliminar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eliminar2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EliminarR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EliminarR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Embarque() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Embarque", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EMBLEMA_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EMBLEMA_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eraser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eraser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property estruc_producto() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("estruc_producto", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property estruc_productoC() As String
            Get
                Return ResourceManager.GetString("estruc_productoC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property etiquetas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("etiquetas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExpanderDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ExpanderDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExpanderUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ExpanderUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property expExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expExcel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property expoExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expoExcel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("export", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exportar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property factura() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("factura", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property fecha_cliente() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("fecha_cliente", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property fecha_clienteC() As String
            Get
                Return ResourceManager.GetString("fecha_clienteC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property folder__plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder__plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Formula() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Formula", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Forward", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property grupos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("grupos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property gruposC() As String
            Get
                Return ResourceManager.GetString("gruposC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Guardar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Guardar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guardar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("guardar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Herramientas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Herramientas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iconocomercial() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iconocomercial", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iconocomercial1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iconocomercial1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property import() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("import", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Impresora() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Impresora", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property information_white() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("information_white", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IngProd206() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IngProd206", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IngProd207() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IngProd207", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property insertar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("insertar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kformula_kfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kformula_kfo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property liberar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("liberar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property liberar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("liberar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property liberar2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("liberar2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property lista() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("lista", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property lista_v2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("lista_v2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property lista_v2C() As String
            Get
                Return ResourceManager.GetString("lista_v2C", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property listaC() As String
            Get
                Return ResourceManager.GetString("listaC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property listaMt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("listaMt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property listaMt1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("listaMt1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property listaMt2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("listaMt2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property listaprecio() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("listaprecio", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property listaprecioC() As String
            Get
                Return ResourceManager.GetString("listaprecioC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property loading() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("loading", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_entregas_parciales() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_entregas_parciales", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_entregas_parciales1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_entregas_parciales1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property log_entregas_parcialesC() As String
            Get
                Return ResourceManager.GetString("log_entregas_parcialesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_estruc() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_estruc", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property log_estrucC() As String
            Get
                Return ResourceManager.GetString("log_estrucC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_precios() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_precios", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_precios_v2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_precios_v2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property log_precios_v2C() As String
            Get
                Return ResourceManager.GetString("log_precios_v2C", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property log_preciosC() As String
            Get
                Return ResourceManager.GetString("log_preciosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property log_reprograma() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("log_reprograma", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property log_reprogramaC() As String
            Get
                Return ResourceManager.GetString("log_reprogramaC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Icon similar a (Icono).
        '''</summary>
        Friend ReadOnly Property logo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("logo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Logo_LORLERELi_Produccion_de_GARTETRA_03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo LORLERELi Producción de GARTETRA-03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_LORLERELi_Produccion_de_GARTETRA02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo_LORLERELi_Producción_de_GARTETRA02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGO_RENVORO_EN_CAPAS_2b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOGO_RENVORO_EN_CAPAS_2b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGO_ZALRONOR_v2_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOGO_ZALRONOR_v2_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGO_ZALRONOR_v4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOGO_ZALRONOR_v4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGOTK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOGOTK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property magnifier_zoom_actual_equal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("magnifier_zoom_actual_equal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property mails() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("mails", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property mailsC() As String
            Get
                Return ResourceManager.GetString("mailsC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property maquinas() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("maquinas", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property maquinasC() As String
            Get
                Return ResourceManager.GetString("maquinasC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MatPri() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MatPri", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property modif_datos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("modif_datos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property moldeInt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moldeInt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property moldeintegrador() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("moldeintegrador", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property moldeintegradorC() As String
            Get
                Return ResourceManager.GetString("moldeintegradorC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property moldes() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("moldes", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property moldes_maquina() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("moldes_maquina", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property moldes_maquinaC() As String
            Get
                Return ResourceManager.GetString("moldes_maquinaC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property moldesC() As String
            Get
                Return ResourceManager.GetString("moldesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property motivo_rep() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("motivo_rep", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property motivo_repC() As String
            Get
                Return ResourceManager.GetString("motivo_repC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property mov_embarque() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("mov_embarque", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property mov_embarque1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("mov_embarque1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property mov_embarqueC() As String
            Get
                Return ResourceManager.GetString("mov_embarqueC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Msg01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property msn_blocked() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("msn_blocked", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property noDisponible() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noDisponible", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nodo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nodo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NodoAgregar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NodoAgregar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NodoBorraElem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NodoBorraElem", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NodoBorrar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NodoBorrar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nuevo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nuevo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ojo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ojo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ojo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ojo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property operacion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("operacion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ordenP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ordenP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paper_bag_label() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("paper_bag_label", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pestana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pestana", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property planea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("planea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property planea_produccion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("planea_produccion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property planea_produccionC() As String
            Get
                Return ResourceManager.GetString("planea_produccionC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property planear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("planear", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property planeaseries() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("planeaseries", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property planeaseriesC() As String
            Get
                Return ResourceManager.GetString("planeaseriesC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Portada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Portada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property precios() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("precios", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Proceso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Proceso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property procesos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("procesos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property procesosC() As String
            Get
                Return ResourceManager.GetString("procesosC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property prodCarac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prodCarac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Icon similar a (Icono).
        '''</summary>
        Friend ReadOnly Property produccionico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("produccionico", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property programado() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("programado", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property receipt_excel_text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("receipt-excel-text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property recur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Refresh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Retroceso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Retroceso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_CertificadoCal() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_CertificadoCal", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_Eti_03() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_Eti_03", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_Eti_04() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_Eti_04", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_HojaConsumo() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_HojaConsumo", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_Prod_diario() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_Prod_diario", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rpt_Prod_Diario_Farma() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rpt_Prod_Diario_Farma", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RptAlm04() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RptAlm04", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RptAlm05() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RptAlm05", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptAmp01() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptAmp01", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptCos02() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptCos02", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptCos07() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptCos07", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RPTCTO01() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RPTCTO01", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptEmb1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptEmb1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptEtiq() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptEtiq", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptEtiq2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptEtiq2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptFarmaenvases() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptFarmaenvases", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptGen11() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptGen11", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptGen12() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptGen12", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptHojaConsumoH() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptHojaConsumoH", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptLteKrd1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptLteKrd1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptMovAlmH() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptMovAlmH", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RptOrdProd1H() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RptOrdProd1H", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RPTPedidosPen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RPTPedidosPen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RptPln01() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RptPln01", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RptPln02() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RptPln02", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptReporteEstructuras() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptReporteEstructuras", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptRPFarmaEnvases() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptRPFarmaEnvases", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property RPTTiemposMuertos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("RPTTiemposMuertos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptVts07() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptVts07", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptVts07_borrar() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptVts07_borrar", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptVts071() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptVts071", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rptVts08() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rptVts08", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rtp_OP_MP() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rtp_OP_MP", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rtp_OP_Prod() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rtp_OP_Prod", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rtp_OP_Prod_prinovio() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rtp_OP_Prod_prinovio", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property rtpOrdenProduccion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rtpOrdenProduccion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property salidapt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salidapt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property salir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salir", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scanner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Scanner", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property seguimiento() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("seguimiento", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property seguimientoC() As String
            Get
                Return ResourceManager.GetString("seguimientoC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property seguimientolog() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("seguimientolog", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property seguimientologC() As String
            Get
                Return ResourceManager.GetString("seguimientologC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property seguiprod() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("seguiprod", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property seguiprodC() As String
            Get
                Return ResourceManager.GetString("seguiprodC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property si() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("si", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Solicitud() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Solicitud", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_reservados() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_reservados", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String10() As String
            Get
                Return ResourceManager.GetString("String10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String11() As String
            Get
                Return ResourceManager.GetString("String11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String12() As String
            Get
                Return ResourceManager.GetString("String12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String13() As String
            Get
                Return ResourceManager.GetString("String13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String14() As String
            Get
                Return ResourceManager.GetString("String14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String15() As String
            Get
                Return ResourceManager.GetString("String15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String16() As String
            Get
                Return ResourceManager.GetString("String16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String17() As String
            Get
                Return ResourceManager.GetString("String17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String18() As String
            Get
                Return ResourceManager.GetString("String18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String19() As String
            Get
                Return ResourceManager.GetString("String19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String2() As String
            Get
                Return ResourceManager.GetString("String2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String20() As String
            Get
                Return ResourceManager.GetString("String20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String3() As String
            Get
                Return ResourceManager.GetString("String3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String4() As String
            Get
                Return ResourceManager.GetString("String4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String5() As String
            Get
                Return ResourceManager.GetString("String5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String6() As String
            Get
                Return ResourceManager.GetString("String6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String7() As String
            Get
                Return ResourceManager.GetString("String7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String8() As String
            Get
                Return ResourceManager.GetString("String8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String9() As String
            Get
                Return ResourceManager.GetString("String9", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property subproducto() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("subproducto", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property subproductoC() As String
            Get
                Return ResourceManager.GetString("subproductoC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property suspencion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("suspencion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property suspendido() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("suspendido", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property sustitucionmulti() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("sustitucionmulti", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property sustitucionmultiC() As String
            Get
                Return ResourceManager.GetString("sustitucionmultiC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tablas() As String
            Get
                Return ResourceManager.GetString("Tablas", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tapizProd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapizProd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property TBL00001TK() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TBL00001TK", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbl00001tkC() As String
            Get
                Return ResourceManager.GetString("tbl00001tkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbl00002tk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbl00002tk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbl00002tkC() As String
            Get
                Return ResourceManager.GetString("tbl00002tkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbl00003tk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbl00003tk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbl00003tk1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbl00003tk1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbl00003tkC() As String
            Get
                Return ResourceManager.GetString("tbl00003tkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbl00004tk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbl00004tk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbl00004tkC() As String
            Get
                Return ResourceManager.GetString("tbl00004tkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbl00005tk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbl00005tk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbl00005tkC() As String
            Get
                Return ResourceManager.GetString("tbl00005tkC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tbl00005tksC() As String
            Get
                Return ResourceManager.GetString("tbl00005tksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblaccesostks() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblaccesostks", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblaccesostksC() As String
            Get
                Return ResourceManager.GetString("tblaccesostksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblActividades() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblActividades", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblActividadesC() As String
            Get
                Return ResourceManager.GetString("tblActividadesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblactualiza() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblactualiza", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblactualizaC() As String
            Get
                Return ResourceManager.GetString("tblactualizaC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblasignacion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblasignacion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblasignacionC() As String
            Get
                Return ResourceManager.GetString("tblasignacionC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblBitacora_Cupones() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblBitacora_Cupones", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblBitacora_CuponesC() As String
            Get
                Return ResourceManager.GetString("tblBitacora_CuponesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcalendario() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcalendario", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcalendarioC() As String
            Get
                Return ResourceManager.GetString("tblcalendarioC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcapamov() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcapamov", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcapamovC() As String
            Get
                Return ResourceManager.GetString("tblcapamovC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblCapturaOper() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblCapturaOper", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcapturaoperC() As String
            Get
                Return ResourceManager.GetString("tblcapturaoperC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblconcepgastostks() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblconcepgastostks", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblConcepgastostksC() As String
            Get
                Return ResourceManager.GetString("tblConcepgastostksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblConceptos_Improductivos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblConceptos_Improductivos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblConceptos_ImproductivosC() As String
            Get
                Return ResourceManager.GetString("tblConceptos_ImproductivosC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tblconceptosgastosC() As String
            Get
                Return ResourceManager.GetString("tblconceptosgastosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblconceptostk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblconceptostk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblconceptostkC() As String
            Get
                Return ResourceManager.GetString("tblconceptostkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblconfiguraciontk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblconfiguraciontk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblconfiguraciontkC() As String
            Get
                Return ResourceManager.GetString("tblconfiguraciontkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcostoclasif() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcostoclasif", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcostoclasifC() As String
            Get
                Return ResourceManager.GetString("tblcostoclasifC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcostosetks() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcostosetks", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcostosetksC() As String
            Get
                Return ResourceManager.GetString("tblcostosetksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcostosgraltk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcostosgraltk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcostosgraltkC() As String
            Get
                Return ResourceManager.GetString("tblcostosgraltkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblcostunidmtks() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblcostunidmtks", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblcostunidmtksC() As String
            Get
                Return ResourceManager.GetString("tblcostunidmtksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblCupones() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblCupones", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblCuponesC() As String
            Get
                Return ResourceManager.GetString("tblCuponesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblDepartamentos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblDepartamentos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblDepartamentosC() As String
            Get
                Return ResourceManager.GetString("tblDepartamentosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbldetallecostostk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbldetallecostostk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbldetallecostostkC() As String
            Get
                Return ResourceManager.GetString("tbldetallecostostkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblDistribucion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblDistribucion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblDistribucionC() As String
            Get
                Return ResourceManager.GetString("tblDistribucionC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tblDocumentosPlaneaProduccion() As String
            Get
                Return ResourceManager.GetString("tblDocumentosPlaneaProduccion", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblEtiqueta() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblEtiqueta", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblEtiquetaC() As String
            Get
                Return ResourceManager.GetString("tblEtiquetaC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblfactorserv() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblfactorserv", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblfactorservC() As String
            Get
                Return ResourceManager.GetString("tblfactorservC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblFormulas() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblFormulas", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblFormulasC() As String
            Get
                Return ResourceManager.GetString("tblFormulasC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblgextras() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblgextras", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblgextrasC() As String
            Get
                Return ResourceManager.GetString("tblgextrasC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblMarbetes() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblMarbetes", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblMarbetes1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblMarbetes1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblMarbetesC() As String
            Get
                Return ResourceManager.GetString("tblMarbetesC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblmaxmintk() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblmaxmintk", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblmaxmintkC() As String
            Get
                Return ResourceManager.GetString("tblmaxmintkC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblmonext() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblmonext", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblmonextC() As String
            Get
                Return ResourceManager.GetString("tblmonextC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblmovcostos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblmovcostos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblmovcostosC() As String
            Get
                Return ResourceManager.GetString("tblmovcostosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblMovExt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblMovExt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblMovExtC() As String
            Get
                Return ResourceManager.GetString("tblMovExtC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblNombreFormula() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblNombreFormula", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblNombreFormulaC() As String
            Get
                Return ResourceManager.GetString("tblNombreFormulaC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tbloperarios() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tbloperarios", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tbloperariosC() As String
            Get
                Return ResourceManager.GetString("tbloperariosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblplaneamov() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblplaneamov", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblplaneamovC() As String
            Get
                Return ResourceManager.GetString("tblplaneamovC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblprorrateoop() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblprorrateoop", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblprorrateoopC() As String
            Get
                Return ResourceManager.GetString("tblprorrateoopC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblReservado() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblReservado", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblReservadoC() As String
            Get
                Return ResourceManager.GetString("tblReservadoC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblsegcostoetks() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblsegcostoetks", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblsegcostoetksC() As String
            Get
                Return ResourceManager.GetString("tblsegcostoetksC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblturnos() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblturnos", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblturnosC() As String
            Get
                Return ResourceManager.GetString("tblturnosC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tblvalorformula() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tblvalorformula", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tblValorFormulasC() As String
            Get
                Return ResourceManager.GetString("tblValorFormulasC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tick() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tick", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tick_circle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tick_circle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tiempome() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tiempome", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tiempomeC() As String
            Get
                Return ResourceManager.GetString("tiempomeC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tiempos_de_liberacion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tiempos_de_liberacion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tiempos_de_liberacionC() As String
            Get
                Return ResourceManager.GetString("tiempos_de_liberacionC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tk01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk04", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk05", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk06", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk07", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk08", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk09", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk14", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk17", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk18", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk19", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk27", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk28", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk29() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk29", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk31", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk33", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk34", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk35", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk37", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk38() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk38", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk39", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk40", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk41", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk42", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk43", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk44", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk45() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk45", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk46() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk46", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk47() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk47", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk49() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk49", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk51", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk52() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk52", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk53() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk53", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk54() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk54", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk55() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk55", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk56", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk57() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk57", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk58() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk58", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk59() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk59", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk60", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk61() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk61", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk62() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk62", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk63() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk63", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk65() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk65", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk66() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk66", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk67() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk67", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk68", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk69() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk69", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk70() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk70", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk71() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk71", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tk72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tk72", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property prinovioCaract_valor() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("prinovioCaract_valor", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property prinovioCaract_valorC() As String
            Get
                Return ResourceManager.GetString("prinovioCaract_valorC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property PrinovioCaracteristicas() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("PrinovioCaracteristicas", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property PrinovioCaracteristicasC() As String
            Get
                Return ResourceManager.GetString("PrinovioCaracteristicasC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tksclienprod() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tksclienprod", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tksclienprodC() As String
            Get
                Return ResourceManager.GetString("tksclienprodC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property tksmenu() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tksmenu", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property tksmenuC() As String
            Get
                Return ResourceManager.GetString("tksmenuC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property PrinovioValorCaracteristicas() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("PrinovioValorCaracteristicas", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property PrinovioValorCaracteristicasC() As String
            Get
                Return ResourceManager.GetString("PrinovioValorCaracteristicasC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tranporte1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tranporte1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property transacciodocto() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("transacciodocto", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property transacciodoctoC() As String
            Get
                Return ResourceManager.GetString("transacciodoctoC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property transacciomovi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("transacciomovi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property transacciomoviC() As String
            Get
                Return ResourceManager.GetString("transacciomoviC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TS_LOGO_f_t2_pequeno() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TS_LOGO_f_t2_pequeño", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TS_LOGO_f_t2_pequeno_Admin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TS_LOGO_f_t2_pequeño_Admin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property unidad_conversion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("unidad_conversion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property unidad_conversionC() As String
            Get
                Return ResourceManager.GetString("unidad_conversionC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property unlock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unlock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Usb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Usb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usb2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("usb2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property utilities_system_monitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("utilities_system_monitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VentasT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VentasT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property VFPOLEDBSetup() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("VFPOLEDBSetup", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property GARTETRA01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GARTETRA01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GARTETRA02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GARTETRA02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Icon similar a (Icono).
        '''</summary>
        Friend ReadOnly Property vyrobaico() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("vyrobaico", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property GartetraProd3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GartetraProd3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property palomita() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("palomita", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property marca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("marca", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iError() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iError", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property espera() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("espera", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ident_01() As String
            Get
                Return ResourceManager.GetString("ident_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ident_02() As String
            Get
                Return ResourceManager.GetString("ident_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iInformacion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iInformacion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iExclamacion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iExclamacion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iCargando() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iCargando", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iActualizando() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iActualizando", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("error1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("error2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lapiz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lapiz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property agregar_capa_png() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("agregar_capa_png", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("w10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property agregar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("agregar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
