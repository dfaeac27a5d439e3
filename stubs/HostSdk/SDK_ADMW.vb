' Plain stand-in for the host accounting system's SDK module SDK_ADMW (not the real SDK).
' The host program cannot run here. Its SDK is replaced by this module, written from the program's
' calls: it keeps one open company, one current document, movement and product, and writes them into
' the host's own tables (admDocumentos, admMovimientos, admProductos, admCapasProducto, ...) of the
' company database, so that what the program makes through the SDK is found by its own queries.
' Searches, folios and stock are answered from the same tables.
'
' The company: fAbreEmpresa gets the company's data path; its last folder names the company database
' (as FrmGen001_Empresas.SeleccionaEmpresa takes it). The host would read its own server settings; the
' stand-in works on the SQL Server the program itself is connected to (the instance, user and password
' the program holds in COMERCIAL.OdbConnection).
'
' Field names given to fSetDato* are columns of the table; the older short names the program also
' passes (CIDDOCUM02, CIDCLIEN01, ...) are taken as the program's own aliases show them. A field that is
' no column of the table is accepted and not stored. Error codes above 0 have their text in fError.
'
' The module is in the global namespace, so the program reaches it as SDK_ADMW.x from any namespace
' and its members unqualified (as CLSMovimiento calls them) with no Imports.
Imports System.Globalization
Imports System.Text

Public Module SDK_ADMW

#Region "Estructuras"
    Public Structure tLlaveDocto
        Public aCodConcepto() As Byte
        Public aSerie() As Byte
        Public aFolio As Double
    End Structure

    Public Structure tDocumento
        Public aFolio As Double
        Public aNumMoneda As Integer
        Public aTipoCambio As Double
        Public aImporte As Double
        Public aDescuentoDoc1 As Double
        Public aDescuentoDoc2 As Double
        Public aSistemaOrigen As Integer
        Public aCodConcepto As String
        Public aSerie As String
        Public aFecha As String
        Public aCodigoCteProv As String
        Public aCodigoAgente As String
        Public aReferencia As String
        Public aAfecta As Integer
        Public aGasto1 As Double
        Public aGasto2 As Double
        Public aGasto3 As Double
    End Structure

    Public Structure tMovimiento
        Public aConsecutivo As Integer
        Public aUnidades As Double
        Public aPrecio As Double
        Public aCosto As Double
        Public aCodProdSer As String
        Public aCodAlmacen As String
        Public aReferencia As String
        Public aCodClasificacion As String
    End Structure

    Public Structure tCaracteristicas
        Public aUnidades As Double
        Public aValorCaracteristica1 As String
    End Structure

    Public Structure tSeriesCapas
        Public aUnidades As Double
        Public aSeries As String
        Public aPedimento As String
        Public aAgencia As String
        Public aFechaPedimento As String
        Public aNumeroLote As String
        Public aFechaFabricacion As String
        Public aFechaCaducidad As String
    End Structure

    Public Structure tDireccion
        Public cCodCteProv() As Char
        Public cTipoCatalogo As Integer
        Public cTipoDireccion As Integer
        Public cNombreCalle() As Char
        Public cNumeroExterior() As Char
        Public cNumeroInterior() As Char
        Public cColonia() As Char
        Public cCodigoPostal() As Char
        Public cTelefono1() As Char
        Public cTelefono2() As Char
        Public cTelefono3() As Char
        Public cTelefono4() As Char
        Public cEmail() As Char
        Public cDireccionWeb() As Char
        Public cPais() As Char
        Public cEstado() As Char
        Public cCiudad() As Char
        Public cTextoExtra() As Char
    End Structure
#End Region

#Region "Constantes"
    Public Const NO_HAY_ERROR As Integer = 0
    Public Const NO_ERROR_CATALOGO As Integer = 0
    ' Codes of the program's own checks (CLSDocumento): zero or less, so it words them itself.
    Public Const CONCEPTO_NOEXISTE As Integer = -1
    Public Const DOCUMENTO_NOEXISTE As Integer = -2
    Public Const DOCUMENTO_EXISTE As Integer = -3
    Public Const TAG_NO_VALIDO As Integer = -4
    Public Const OPCION_INVALIDA As Integer = -5
    Public Const FUNCION_NO_ADMITE_PARAMETROS As Integer = -6

    Public Const CERR_IDMENSAJE As Integer = 350
    Public Const CERR_MENSAJE As Integer = 350

    ' Field widths: the program pads codes to these sizes and sizes the key arrays by them.
    Public Const tamCONCEPTO As Integer = 31
    Public Const tamSERIE As Integer = 12
    Public Const tamCODIGO As Integer = 31
    Public Const tamREFERENCIA As Integer = 51

    ' The stand-in's own errors, worded by fError.
    Private Const ERR_SIN_EMPRESA As Integer = 1
    Private Const ERR_CONCEPTO As Integer = 2
    Private Const ERR_DOCUMENTO As Integer = 3
    Private Const ERR_DOCUMENTO_EXISTE As Integer = 4
    Private Const ERR_PRODUCTO As Integer = 5
    Private Const ERR_ALMACEN As Integer = 6
    Private Const ERR_MOVIMIENTO As Integer = 7
    Private Const ERR_SIN_REGISTRO As Integer = 8
    Private Const ERR_CARACTERISTICA As Integer = 9
    Private Const ERR_BASE_DATOS As Integer = 10
#End Region

#Region "Estado"
    Private mConexion As String = Nothing
    Private mUltimoError As String = ""

    ' The current record of each kind: its id (0 = a new one not yet saved) and the fields set on it.
    Private mIdDocumento As Integer = 0
    Private mDocumento As Dictionary(Of String, Object) = Nothing
    Private mIdMovimiento As Integer = 0
    Private mMovimiento As Dictionary(Of String, Object) = Nothing
    Private mIdProducto As Integer = 0
    Private mProducto As Dictionary(Of String, Object) = Nothing

    Private ReadOnly mColumnas As New Dictionary(Of String, Dictionary(Of String, Type))(StringComparer.OrdinalIgnoreCase)

    ' Older short field names, as the program's own queries alias them to the host's columns.
    Private ReadOnly mAlias As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"CIDDOCUM01", "CIDDOCUMENTO"}, {"CIDDOCUM02", "CIDDOCUMENTODE"}, {"CIDCONCE01", "CIDCONCEPTODOCUMENTO"},
        {"CIDCLIEN01", "CIDCLIENTEPROVEEDOR"}, {"CRAZONSO01", "CRAZONSOCIAL"}, {"CSERIEDO01", "CSERIEDOCUMENTO"},
        {"CREFEREN01", "CREFERENCIA"}, {"CFECHAVE01", "CFECHAVENCIMIENTO"}, {"CFECHAEN01", "CFECHAENTREGARECEPCION"},
        {"CTIPOCAM01", "CTIPOCAMBIO"}, {"CTOTALUN01", "CTOTALUNIDADES"}, {"CTEXTOEX01", "CTEXTOEXTRA1"},
        {"CTEXTOEX02", "CTEXTOEXTRA2"}, {"CTEXTOEX03", "CTEXTOEXTRA3"}, {"CIMPORTE01", "CIMPORTEEXTRA1"},
        {"CIMPORTE02", "CIMPORTEEXTRA2"}, {"CIMPORTE03", "CIMPORTEEXTRA3"}, {"CIMPORTE04", "CIMPORTEEXTRA4"},
        {"CIDMOVIM01", "CIDMOVIMIENTO"}, {"CIDMOVTO02", "CIDMOVTOORIGEN"}, {"CIDPRODU01", "CIDPRODUCTO"},
        {"CNUMEROM01", "CNUMEROMOVIMIENTO"}, {"CFECHAEX01", "CFECHAEXTRA"}, {"CPORCENT01", "CPORCENTAJEIMPUESTO1"},
        {"CCODIGOP01", "CCODIGOPRODUCTO"}, {"CNOMBREP01", "CNOMBREPRODUCTO"}, {"CIDUNIDA01", "CIDUNIDADBASE"},
        {"CCOSTOES01", "CCOSTOESTANDAR"}, {"CAFECTAE01", "CAFECTAEXISTENCIA"}, {"CMOVTOOC01", "CMOVTOOCULTO"}}
#End Region

#Region "Empresa"
    ''' <summary>Opens the company whose data path is given; its last folder is the database.</summary>
    Public Function fAbreEmpresa(ByVal aDirectorioEmpresa As String) As Integer
        fCierraEmpresa()
        Dim ruta As String = If(aDirectorioEmpresa, "").Trim().TrimEnd("\"c, "/"c)
        Dim baseDatos As String = ruta.Substring(Math.Max(ruta.LastIndexOf("\"c), ruta.LastIndexOf("/"c)) + 1)
        Dim instancia As String = Nothing, usuario As String = Nothing, clave As String = Nothing
        For Each ensamblado In AppDomain.CurrentDomain.GetAssemblies()
            Dim datos As Type = ensamblado.GetType("COMERCIAL.OdbConnection", False)
            If datos IsNot Nothing Then
                instancia = CStr(datos.GetField("sInstancia").GetValue(Nothing))
                usuario = CStr(datos.GetField("sUsuario").GetValue(Nothing))
                clave = CStr(datos.GetField("sPassword").GetValue(Nothing))
                Exit For
            End If
        Next
        If baseDatos = "" Or String.IsNullOrEmpty(instancia) Then Return Falla(ERR_SIN_EMPRESA, "No hay empresa abierta: " & aDirectorioEmpresa)
        Dim cadena As New SqlConnectionStringBuilder()
        cadena.DataSource = instancia
        cadena.InitialCatalog = baseDatos
        cadena.UserID = If(usuario, "")
        cadena.Password = If(clave, "")
        mConexion = cadena.ConnectionString
        Try
            Using cn As New SqlConnection(mConexion)
                cn.Open()
            End Using
        Catch ex As Exception
            mConexion = Nothing
            Return Falla(ERR_SIN_EMPRESA, "No se pudo abrir la empresa " & baseDatos & ": " & ex.Message)
        End Try
        Return NO_HAY_ERROR
    End Function

    Public Sub fCierraEmpresa()
        mConexion = Nothing
        mColumnas.Clear()
        mIdDocumento = 0 : mDocumento = Nothing
        mIdMovimiento = 0 : mMovimiento = Nothing
        mIdProducto = 0 : mProducto = Nothing
    End Sub

    ''' <summary>
    ''' The host SDK's fTerminaSDK ends the whole SDK session. Here it only closes the company: it
    ''' clears the connection, the cached column lists and the current document, movement and
    ''' product, so a later fAbreEmpresa starts fresh.
    ''' </summary>
    Public Sub fTerminaSDK()
        fCierraEmpresa()
    End Sub

    ''' <summary>Writes the text of an error code into aMensaje, cut to aLargo characters.</summary>
    Public Sub fError(ByVal aNumError As Integer, ByRef aMensaje As String, ByVal aLargo As Integer)
        Dim texto As String
        ' The host SDK's fError fills a text buffer that the caller passes in. Here the text comes
        ' back through the ByRef string and is cut only when aLargo is above 0. ERR_SIN_EMPRESA
        ' and ERR_BASE_DATOS give the last text that Falla kept, not a fixed message.
        Select Case aNumError
            Case NO_HAY_ERROR : texto = ""
            Case ERR_SIN_EMPRESA, ERR_BASE_DATOS : texto = mUltimoError
            Case ERR_CONCEPTO, CONCEPTO_NOEXISTE : texto = "El concepto no existe"
            Case ERR_DOCUMENTO, DOCUMENTO_NOEXISTE : texto = "El documento no existe"
            Case ERR_DOCUMENTO_EXISTE, DOCUMENTO_EXISTE : texto = "El documento ya existe"
            Case ERR_PRODUCTO : texto = "El producto no existe"
            Case ERR_ALMACEN : texto = "El almacén no existe"
            Case ERR_MOVIMIENTO : texto = "El movimiento no existe"
            Case ERR_SIN_REGISTRO : texto = "No hay registro activo"
            Case ERR_CARACTERISTICA : texto = "El valor de característica no existe"
            Case Else : texto = "Error " & aNumError
        End Select
        If aLargo > 0 AndAlso texto.Length > aLargo Then texto = texto.Substring(0, aLargo)
        aMensaje = texto
    End Sub
#End Region

#Region "Documentos"
    Public Function fSiguienteFolio(ByVal aCodConcepto As String, ByVal aSerie As String, ByRef aFolio As Double) As Integer
        Try
            Dim concepto As DataRow = Concepto_(aCodConcepto)
            If concepto Is Nothing Then Return Falla(ERR_CONCEPTO, "")
            aFolio = SiguienteFolio(CInt(Campo(concepto, "CIDCONCEPTODOCUMENTO")), Texto(aSerie))
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ''' <summary>Makes a document from the header given; a folio of 0 takes the concept's next one.</summary>
    Public Function fAltaDocumento(ByRef aIdDocumento As Integer, ByRef aDocumento As tDocumento) As Integer
        Try
            If mConexion Is Nothing Then Return Falla(ERR_SIN_EMPRESA, "No hay empresa abierta")
            Dim concepto As DataRow = Concepto_(aDocumento.aCodConcepto)
            If concepto Is Nothing Then Return Falla(ERR_CONCEPTO, "")
            Dim idConcepto As Integer = CInt(Campo(concepto, "CIDCONCEPTODOCUMENTO"))
            Dim serie As String = Texto(aDocumento.aSerie)
            Dim folio As Double = aDocumento.aFolio
            If folio <= 0 Then
                folio = SiguienteFolio(idConcepto, serie)
            ElseIf BuscaIdDocumento(idConcepto, serie, folio) <> 0 Then
                Return Falla(ERR_DOCUMENTO_EXISTE, "")
            End If
            Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            d("CIDDOCUMENTO") = SiguienteId("admDocumentos", "CIDDOCUMENTO")
            d("CIDDOCUMENTODE") = Campo(concepto, "CIDDOCUMENTODE")
            d("CIDCONCEPTODOCUMENTO") = idConcepto
            d("CSERIEDOCUMENTO") = serie
            d("CFOLIO") = folio
            d("CFECHA") = Fecha(aDocumento.aFecha)
            d("CFECHAENTREGARECEPCION") = Fecha("")
            Dim cliente As DataRow = Busca("admClientes", "CCODIGOCLIENTE", aDocumento.aCodigoCteProv)
            d("CIDCLIENTEPROVEEDOR") = If(Campo(cliente, "CIDCLIENTEPROVEEDOR"), 0)
            d("CRAZONSOCIAL") = Campo(cliente, "CRAZONSOCIAL")
            d("CRFC") = Campo(cliente, "CRFC")
            d("CIDAGENTE") = If(Campo(Busca("admAgentes", "CCODIGOAGENTE", aDocumento.aCodigoAgente), "CIDAGENTE"), 0)
            d("CREFERENCIA") = Texto(aDocumento.aReferencia)
            d("CIDMONEDA") = aDocumento.aNumMoneda
            d("CTIPOCAMBIO") = aDocumento.aTipoCambio
            d("CNETO") = aDocumento.aImporte
            d("CTOTAL") = aDocumento.aImporte
            d("CTOTALUNIDADES") = 0
            d("CUNIDADESPENDIENTES") = 0
            d("CIMPRESO") = 0
            d("CCANCELADO") = 0
            d("CAFECTADO") = 0
            d("COBSERVACIONES") = ""
            Inserta("admDocumentos", d)
            aIdDocumento = CInt(d("CIDDOCUMENTO"))
            mIdDocumento = aIdDocumento
            mDocumento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fBuscaDocumento(ByRef aLlaveDocto As tLlaveDocto) As Integer
        Return fBuscarDocumento(Texto(aLlaveDocto.aCodConcepto), Texto(aLlaveDocto.aSerie), CStr(aLlaveDocto.aFolio))
    End Function

    Public Function fBuscarDocumento(ByVal aCodConcepto As String, ByVal aSerie As String, ByVal aFolio As String) As Integer
        Try
            Dim concepto As DataRow = Concepto_(aCodConcepto)
            If concepto Is Nothing Then Return Falla(ERR_CONCEPTO, "")
            Dim id As Integer = BuscaIdDocumento(CInt(Campo(concepto, "CIDCONCEPTODOCUMENTO")), Texto(aSerie), Numero(aFolio))
            If id = 0 Then Return Falla(ERR_DOCUMENTO, "")
            mIdDocumento = id
            mDocumento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fInsertarDocumento() As Integer
        mIdDocumento = 0
        mDocumento = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Return NO_HAY_ERROR
    End Function

    Public Function fEditarDocumento() As Integer
        If mIdDocumento = 0 Then Return Falla(ERR_SIN_REGISTRO, "")
        mDocumento = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Return NO_HAY_ERROR
    End Function

    Public Function fSetDatoDocumento(ByVal aCampo As String, ByVal aValor As String) As Integer
        Return SetDato("admDocumentos", mDocumento, aCampo, aValor)
    End Function

    Public Function fGuardaDocumento() As Integer
        Try
            If mDocumento Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
            mIdDocumento = Guarda("admDocumentos", "CIDDOCUMENTO", mIdDocumento, mDocumento)
            mDocumento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fCancelarModificacionDocumento() As Integer
        mDocumento = Nothing
        Return NO_HAY_ERROR
    End Function

    ''' <summary>Deletes the current document with its movements and their lot and serial links.</summary>
    Public Function fBorraDocumento() As Integer
        Try
            If mIdDocumento = 0 Then mDocumento = Nothing : Return Falla(ERR_SIN_REGISTRO, "")
            For Each vinculo As String In New String() {"admMovimientosCapas", "admMovimientosSerie"}
                If Columnas_(vinculo).ContainsKey("CIDMOVIMIENTO") Then
                    Ejecuta("DELETE FROM " & vinculo & " WHERE CIDMOVIMIENTO IN (SELECT CIDMOVIMIENTO FROM admMovimientos WHERE CIDDOCUMENTO = @p0)", mIdDocumento)
                End If
            Next
            Ejecuta("DELETE FROM admMovimientos WHERE CIDDOCUMENTO = @p0", mIdDocumento)
            Ejecuta("DELETE FROM admDocumentos WHERE CIDDOCUMENTO = @p0", mIdDocumento)
            mIdDocumento = 0 : mDocumento = Nothing
            mIdMovimiento = 0 : mMovimiento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fCancelaDocumento() As Integer
        Return ActualizaActual("admDocumentos", "CIDDOCUMENTO", mIdDocumento, "CCANCELADO", 1)
    End Function

    Public Function fDocumentoImpreso(ByVal aImpreso As Boolean) As Integer
        Return ActualizaActual("admDocumentos", "CIDDOCUMENTO", mIdDocumento, "CIMPRESO", If(aImpreso, 1, 0))
    End Function

    ''' <summary>Marks the document of the key as affected; it becomes the current document.</summary>
    Public Function fAfectaDocto(ByRef aLlaveDocto As tLlaveDocto, ByVal aAfectar As Boolean) As Integer
        Dim resultado As Integer = fBuscaDocumento(aLlaveDocto)
        If resultado <> NO_HAY_ERROR Then Return resultado
        Return ActualizaActual("admDocumentos", "CIDDOCUMENTO", mIdDocumento, "CAFECTADO", If(aAfectar, 1, 0))
    End Function
#End Region

#Region "Movimientos"
    ''' <summary>Adds a movement to the document; aIdMovimiento receives its id.</summary>
    Public Function fAltaMovimiento(ByVal aIdDocumento As Integer, ByRef aIdMovimiento As Integer, ByRef aMovimiento As tMovimiento) As Integer
        Try
            If mConexion Is Nothing Then Return Falla(ERR_SIN_EMPRESA, "No hay empresa abierta")
            Dim documento As DataRow = Busca("admDocumentos", "CIDDOCUMENTO", aIdDocumento)
            If documento Is Nothing Then Return Falla(ERR_DOCUMENTO, "")
            Dim producto As DataRow = Busca("admProductos", "CCODIGOPRODUCTO", aMovimiento.aCodProdSer)
            If producto Is Nothing Then Return Falla(ERR_PRODUCTO, "")
            Dim idAlmacen As Object = 0
            If Texto(aMovimiento.aCodAlmacen) <> "" Then
                idAlmacen = Campo(Busca("admAlmacenes", "CCODIGOALMACEN", aMovimiento.aCodAlmacen), "CIDALMACEN")
                If idAlmacen Is Nothing Then Return Falla(ERR_ALMACEN, "")
            End If
            ' Net and total are units times price, with no tax or discount worked in, so CTOTAL
            ' always equals CNETO here. The host SDK also works out the taxes of each movement it
            ' adds.
            Dim neto As Double = aMovimiento.aUnidades * aMovimiento.aPrecio
            Dim m As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            m("CIDMOVIMIENTO") = SiguienteId("admMovimientos", "CIDMOVIMIENTO")
            m("CIDDOCUMENTO") = aIdDocumento
            m("CNUMEROMOVIMIENTO") = aMovimiento.aConsecutivo
            m("CIDDOCUMENTODE") = Campo(documento, "CIDDOCUMENTODE")
            m("CIDPRODUCTO") = Campo(producto, "CIDPRODUCTO")
            m("CIDALMACEN") = idAlmacen
            m("CIDUNIDAD") = Campo(producto, "CIDUNIDADBASE")
            m("CUNIDADES") = aMovimiento.aUnidades
            m("CUNIDADESCAPTURADAS") = aMovimiento.aUnidades
            m("CUNIDADESPENDIENTES") = aMovimiento.aUnidades
            m("CPRECIO") = aMovimiento.aPrecio
            m("CCOSTOCAPTURADO") = aMovimiento.aCosto
            m("CNETO") = neto
            m("CTOTAL") = neto
            m("CREFERENCIA") = Texto(aMovimiento.aReferencia)
            m("CFECHA") = Campo(documento, "CFECHA")
            m("CFECHAEXTRA") = Fecha("")
            m("CAFECTAEXISTENCIA") = AfectaExistencia(Campo(documento, "CIDDOCUMENTODE"))
            m("CIDMOVTOOWNER") = 0
            m("CMOVTOOCULTO") = 0
            Inserta("admMovimientos", m)
            Guarda("admDocumentos", "CIDDOCUMENTO", aIdDocumento, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                   {"CTOTALUNIDADES", Numero(Campo(documento, "CTOTALUNIDADES")) + aMovimiento.aUnidades},
                   {"CUNIDADESPENDIENTES", Numero(Campo(documento, "CUNIDADESPENDIENTES")) + aMovimiento.aUnidades},
                   {"CNETO", Numero(Campo(documento, "CNETO")) + neto}, {"CTOTAL", Numero(Campo(documento, "CTOTAL")) + neto}})
            aIdMovimiento = CInt(m("CIDMOVIMIENTO"))
            mIdDocumento = aIdDocumento
            mIdMovimiento = aIdMovimiento
            mMovimiento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ''' <summary>Adds a child movement of aIdMovimiento for one characteristic value.</summary>
    Public Function fAltaMovimientoCaracteristicas(ByVal aIdMovimiento As Integer, ByRef aIdMovtoCaracteristica As Integer, ByRef aCaracteristicas As tCaracteristicas) As Integer
        Try
            Dim padre As DataRow = Busca("admMovimientos", "CIDMOVIMIENTO", aIdMovimiento)
            If padre Is Nothing Then Return Falla(ERR_MOVIMIENTO, "")
            Dim idValor As Object = Campo(Busca("admCaracteristicasValores", "CVALORCARACTERISTICA", aCaracteristicas.aValorCaracteristica1), "CIDVALORCARACTERISTICA")
            If idValor Is Nothing Then Return Falla(ERR_CARACTERISTICA, "")
            Dim m As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each c As DataColumn In padre.Table.Columns
                m(c.ColumnName) = padre(c)
            Next
            m("CIDMOVIMIENTO") = SiguienteId("admMovimientos", "CIDMOVIMIENTO")
            m("CIDMOVTOOWNER") = aIdMovimiento
            m("CIDVALORCARACTERISTICA1") = idValor
            m("CUNIDADES") = aCaracteristicas.aUnidades
            m("CUNIDADESCAPTURADAS") = aCaracteristicas.aUnidades
            Inserta("admMovimientos", m)
            aIdMovtoCaracteristica = CInt(m("CIDMOVIMIENTO"))
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ''' <summary>Enters the lot, customs entry or serial number of an incoming movement.</summary>
    Public Function fAltaMovimientoSeriesCapas(ByVal aIdMovimiento As Integer, ByRef aSeriesCapas As tSeriesCapas) As Integer
        Try
            Dim mov As DataRow = Busca("admMovimientos", "CIDMOVIMIENTO", aIdMovimiento)
            If mov Is Nothing Then Return Falla(ERR_MOVIMIENTO, "")
            Dim fechaDocumento As Object = Campo(Busca("admDocumentos", "CIDDOCUMENTO", Campo(mov, "CIDDOCUMENTO")), "CFECHA")
            If Texto(aSeriesCapas.aSeries) <> "" Then
                Dim s As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                s("CIDSERIE") = SiguienteId("admNumerosSerie", "CIDSERIE")
                s("CIDPRODUCTO") = Campo(mov, "CIDPRODUCTO")
                s("CIDALMACEN") = Campo(mov, "CIDALMACEN")
                s("CNUMEROSERIE") = Texto(aSeriesCapas.aSeries)
                s("CESTADO") = 1
                s("CCOSTO") = Campo(mov, "CCOSTOCAPTURADO")
                Inserta("admNumerosSerie", s)
                Inserta("admMovimientosSerie", New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"CIDMOVIMIENTO", aIdMovimiento}, {"CIDSERIE", s("CIDSERIE")}})
            Else
                Dim c As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                c("CIDCAPA") = SiguienteId("admCapasProducto", "CIDCAPA")
                c("CIDPRODUCTO") = Campo(mov, "CIDPRODUCTO")
                c("CIDALMACEN") = Campo(mov, "CIDALMACEN")
                c("CFECHA") = fechaDocumento
                c("CTIPOCAPA") = If(Texto(aSeriesCapas.aNumeroLote) <> "", 1, 2)
                c("CNUMEROLOTE") = Texto(aSeriesCapas.aNumeroLote)
                c("CFECHAFABRICACION") = Fecha(aSeriesCapas.aFechaFabricacion)
                c("CFECHACADUCIDAD") = Fecha(aSeriesCapas.aFechaCaducidad)
                c("CPEDIMENTO") = Texto(aSeriesCapas.aPedimento)
                c("CADUANA") = Texto(aSeriesCapas.aAgencia)
                c("CFECHAPEDIMENTO") = Fecha(aSeriesCapas.aFechaPedimento)
                c("CEXISTENCIA") = aSeriesCapas.aUnidades
                c("CCOSTO") = Campo(mov, "CCOSTOCAPTURADO")
                Inserta("admCapasProducto", c)
                Inserta("admMovimientosCapas", New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"CIDMOVIMIENTO", aIdMovimiento}, {"CIDCAPA", c("CIDCAPA")}, {"CUNIDADES", aSeriesCapas.aUnidades},
                        {"CFECHA", fechaDocumento}, {"CTIPOCAPA", c("CTIPOCAPA")}})
            End If
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ''' <summary>Takes an outgoing movement's units from an existing lot (or serial number) aIdCapa.</summary>
    Public Function fAltaMovimientoIdSeriesCapas(ByVal aIdCapa As Integer, ByVal aIdMovimiento As Integer, ByRef aSeriesCapas As tSeriesCapas) As Integer
        Try
            Dim mov As DataRow = Busca("admMovimientos", "CIDMOVIMIENTO", aIdMovimiento)
            If mov Is Nothing Then Return Falla(ERR_MOVIMIENTO, "")
            If Texto(aSeriesCapas.aSeries) <> "" Then
                Guarda("admNumerosSerie", "CIDSERIE", aIdCapa, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"CESTADO", 3}})
                Inserta("admMovimientosSerie", New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"CIDMOVIMIENTO", aIdMovimiento}, {"CIDSERIE", aIdCapa}})
            Else
                Dim capa As DataRow = Busca("admCapasProducto", "CIDCAPA", aIdCapa)
                If capa Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
                Guarda("admCapasProducto", "CIDCAPA", aIdCapa, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                       {"CEXISTENCIA", Numero(Campo(capa, "CEXISTENCIA")) - aSeriesCapas.aUnidades}})
                Inserta("admMovimientosCapas", New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"CIDMOVIMIENTO", aIdMovimiento}, {"CIDCAPA", aIdCapa}, {"CUNIDADES", aSeriesCapas.aUnidades},
                        {"CTIPOCAPA", Campo(capa, "CTIPOCAPA")}})
            End If
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fBuscarIdMovimiento(ByVal aIdMovimiento As Integer) As Integer
        Try
            Dim documento As Object = Campo(Busca("admMovimientos", "CIDMOVIMIENTO", aIdMovimiento), "CIDDOCUMENTO")
            If documento Is Nothing Then Return Falla(ERR_MOVIMIENTO, "")
            mIdMovimiento = aIdMovimiento
            mIdDocumento = CInt(documento)
            mMovimiento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fInsertarMovimiento() As Integer
        mIdMovimiento = 0
        mMovimiento = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Return NO_HAY_ERROR
    End Function

    Public Function fEditarMovimiento() As Integer
        If mIdMovimiento = 0 Then Return Falla(ERR_SIN_REGISTRO, "")
        mMovimiento = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Return NO_HAY_ERROR
    End Function

    Public Function fSetDatoMovimiento(ByVal aCampo As String, ByVal aValor As String) As Integer
        Return SetDato("admMovimientos", mMovimiento, aCampo, aValor)
    End Function

    ''' <summary>Saves the current movement; new units or price give a new net amount.</summary>
    Public Function fGuardaMovimiento() As Integer
        Try
            If mMovimiento Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
            If mIdMovimiento = 0 AndAlso Not mMovimiento.ContainsKey("CIDDOCUMENTO") Then mMovimiento("CIDDOCUMENTO") = mIdDocumento
            If mMovimiento.ContainsKey("CUNIDADES") Or mMovimiento.ContainsKey("CPRECIO") Then
                Dim actual As DataRow = Busca("admMovimientos", "CIDMOVIMIENTO", mIdMovimiento)
                Dim unidades As Double = Numero(If(mMovimiento.ContainsKey("CUNIDADES"), mMovimiento("CUNIDADES"), Campo(actual, "CUNIDADES")))
                Dim precio As Double = Numero(If(mMovimiento.ContainsKey("CPRECIO"), mMovimiento("CPRECIO"), Campo(actual, "CPRECIO")))
                mMovimiento("CNETO") = unidades * precio
                mMovimiento("CTOTAL") = unidades * precio
            End If
            mIdMovimiento = Guarda("admMovimientos", "CIDMOVIMIENTO", mIdMovimiento, mMovimiento)
            mMovimiento = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fCancelaCambiosMovimiento() As Integer
        mMovimiento = Nothing
        Return NO_HAY_ERROR
    End Function

    Public Function fModificaCostoEntrada(ByVal aIdMovimiento As Integer, ByVal aCostoEntrada As Double) As Integer
        Dim resultado As Integer = fBuscarIdMovimiento(aIdMovimiento)
        If resultado <> NO_HAY_ERROR Then Return resultado
        Return ActualizaActual("admMovimientos", "CIDMOVIMIENTO", aIdMovimiento, "CCOSTOCAPTURADO", aCostoEntrada)
    End Function

    ''' <summary>Stock of a product in a warehouse up to a date: the units of the movements that enter
    ''' less those that leave, in documents not cancelled.</summary>
    Public Function fRegresaExistencia(ByVal aCodigoProducto As String, ByVal aCodigoAlmacen As String, ByVal aAnio As Integer, ByVal aMes As Integer, ByVal aDia As Integer, ByRef aExistencia As Double) As Integer
        Try
            Dim hasta As Date = New Date(aAnio, aMes, aDia).AddDays(1)
            Dim suma As Object = Valor("SELECT SUM(CASE WHEN M.CAFECTAEXISTENCIA = 1 THEN M.CUNIDADES WHEN M.CAFECTAEXISTENCIA = 2 THEN -M.CUNIDADES ELSE 0 END) " &
                                       "FROM admMovimientos M INNER JOIN admDocumentos D ON M.CIDDOCUMENTO = D.CIDDOCUMENTO " &
                                       "INNER JOIN admProductos P ON M.CIDPRODUCTO = P.CIDPRODUCTO INNER JOIN admAlmacenes A ON M.CIDALMACEN = A.CIDALMACEN " &
                                       "WHERE P.CCODIGOPRODUCTO = @p0 AND A.CCODIGOALMACEN = @p1 AND D.CCANCELADO = 0 AND D.CFECHA < @p2",
                                       Texto(aCodigoProducto), Texto(aCodigoAlmacen), hasta)
            aExistencia = Numero(suma)
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function
#End Region

#Region "Productos y direcciones"
    Public Function fBuscaProducto(ByVal aCodProducto As String) As Integer
        Try
            Dim id As Object = Campo(Busca("admProductos", "CCODIGOPRODUCTO", aCodProducto), "CIDPRODUCTO")
            If id Is Nothing Then Return Falla(ERR_PRODUCTO, "")
            mIdProducto = CInt(id)
            mProducto = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fInsertaProducto() As Integer
        mIdProducto = 0
        mProducto = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Return NO_HAY_ERROR
    End Function

    Public Function fSetDatoProducto(ByVal aCampo As String, ByVal aValor As String) As Integer
        Return SetDato("admProductos", mProducto, aCampo, aValor)
    End Function

    Public Function fGuardaProducto() As Integer
        Try
            If mProducto Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
            mIdProducto = Guarda("admProductos", "CIDPRODUCTO", mIdProducto, mProducto)
            mProducto = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fBorraProducto() As Integer
        Try
            If mIdProducto = 0 Then Return Falla(ERR_SIN_REGISTRO, "")
            Ejecuta("DELETE FROM admProductos WHERE CIDPRODUCTO = @p0", mIdProducto)
            mIdProducto = 0 : mProducto = Nothing
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    Public Function fRegresaCostoEstandar(ByVal aCodigoProducto As String, ByRef aCostoEstandar As String) As Integer
        Try
            Dim producto As DataRow = Busca("admProductos", "CCODIGOPRODUCTO", aCodigoProducto)
            If producto Is Nothing Then Return Falla(ERR_PRODUCTO, "")
            aCostoEstandar = Numero(Campo(producto, "CCOSTOESTANDAR")).ToString(CultureInfo.InvariantCulture)
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ''' <summary>Adds an address of a client or supplier; aIdDireccion receives its id.</summary>
    Public Function fAltaDireccion(ByRef aIdDireccion As Integer, ByRef aDireccion As tDireccion) As Integer
        Try
            If mConexion Is Nothing Then Return Falla(ERR_SIN_EMPRESA, "No hay empresa abierta")
            Dim cliente As Object = Campo(Busca("admClientes", "CCODIGOCLIENTE", aDireccion.cCodCteProv), "CIDCLIENTEPROVEEDOR")
            If cliente Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
            Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            d("CIDDIRECCION") = SiguienteId("admDomicilios", "CIDDIRECCION")
            d("CIDCATALOGO") = cliente
            d("CTIPOCATALOGO") = aDireccion.cTipoCatalogo
            d("CTIPODIRECCION") = aDireccion.cTipoDireccion
            d("CNOMBRECALLE") = Texto(aDireccion.cNombreCalle)
            d("CNUMEROEXTERIOR") = Texto(aDireccion.cNumeroExterior)
            d("CNUMEROINTERIOR") = Texto(aDireccion.cNumeroInterior)
            d("CCOLONIA") = Texto(aDireccion.cColonia)
            d("CCODIGOPOSTAL") = Texto(aDireccion.cCodigoPostal)
            d("CTELEFONO1") = Texto(aDireccion.cTelefono1)
            d("CTELEFONO2") = Texto(aDireccion.cTelefono2)
            d("CTELEFONO3") = Texto(aDireccion.cTelefono3)
            d("CTELEFONO4") = Texto(aDireccion.cTelefono4)
            d("CEMAIL") = Texto(aDireccion.cEmail)
            d("CDIRECCIONWEB") = Texto(aDireccion.cDireccionWeb)
            d("CPAIS") = Texto(aDireccion.cPais)
            d("CESTADO") = Texto(aDireccion.cEstado)
            d("CCIUDAD") = Texto(aDireccion.cCiudad)
            d("CTEXTOEXTRA") = Texto(aDireccion.cTextoExtra)
            Inserta("admDomicilios", d)
            aIdDireccion = CInt(d("CIDDIRECCION"))
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function
#End Region

#Region "Tablas del sistema"
    Private Function Falla(ByVal aCodigo As Integer, ByVal aTexto As String) As Integer
        If aTexto <> "" Then mUltimoError = aTexto
        Return aCodigo
    End Function

    Private Function FallaBase(ByVal ex As Exception) As Integer
        Return Falla(ERR_BASE_DATOS, ex.Message)
    End Function

    ' Text of an SDK field: blanks and the closing nulls the program pads with are dropped.
    Private Function Texto(ByVal aValor As Object) As String
        If aValor Is Nothing OrElse IsDBNull(aValor) Then Return ""
        If TypeOf aValor Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(aValor, Byte())).Replace(ChrW(0), " ").Trim()
        If TypeOf aValor Is Char() Then Return New String(DirectCast(aValor, Char())).Replace(ChrW(0), " ").Trim()
        Return CStr(aValor).Replace(ChrW(0), " ").Trim()
    End Function

    Private Function Numero(ByVal aValor As Object) As Double
        If aValor Is Nothing OrElse IsDBNull(aValor) Then Return 0
        If TypeOf aValor Is String Then
            Dim n As Double
            If Double.TryParse(Texto(aValor), NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n
            If Double.TryParse(Texto(aValor), NumberStyles.Float, CultureInfo.CurrentCulture, n) Then Return n
            Return 0
        End If
        Return Convert.ToDouble(aValor, CultureInfo.InvariantCulture)
    End Function

    ' Dates come as MM/dd/yyyy, the form the program hands the SDK; an empty one is stored as 1899-12-30.
    Private Function Fecha(ByVal aValor As Object) As Date
        If TypeOf aValor Is Date Then Return CDate(aValor)
        Dim s As String = Texto(aValor)
        Dim f As Date
        If Date.TryParseExact(s, New String() {"MM/dd/yyyy", "M/d/yyyy", "MM/dd/yyyy HH:mm:ss", "yyyyMMdd", "yyyy/MM/dd", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"},
                              CultureInfo.InvariantCulture, DateTimeStyles.None, f) Then Return f
        If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, f) Then Return f
        Return New Date(1899, 12, 30)
    End Function

    ' Documents of the entry (32) and exit (33) kinds move stock in and out, as the program's own
    ' queries read them; other documents leave it.
    Private Function AfectaExistencia(ByVal aIdDocumentoDe As Object) As Integer
        ' Here only document kinds 32 and 33 get a stock effect. In the host, purchases and sales
        ' move stock too. A purchase or sale movement added here is stored with 0, so
        ' fRegresaExistencia never counts it.
        Select Case CInt(Numero(aIdDocumentoDe))
            Case 32 : Return 1
            Case 33 : Return 2
            Case Else : Return 0
        End Select
    End Function

    Private Function Concepto_(ByVal aCodigo As Object) As DataRow
        Return Busca("admConceptos", "CCODIGOCONCEPTO", aCodigo)
    End Function

    ' The row of a table whose column holds the value (a text value without its padding); Nothing when
    ' there is none or the table has no such column.
    Private Function Busca(ByVal aTabla As String, ByVal aColumna As String, ByVal aValor As Object) As DataRow
        If Not Columnas_(aTabla).ContainsKey(aColumna) Then Return Nothing
        If TypeOf aValor Is String Or TypeOf aValor Is Byte() Or TypeOf aValor Is Char() Then aValor = Texto(aValor)
        Return Fila("SELECT * FROM " & aTabla & " WHERE " & aColumna & " = @p0", aValor)
    End Function

    Private Function Campo(ByVal aFila As DataRow, ByVal aColumna As String) As Object
        If aFila Is Nothing OrElse Not aFila.Table.Columns.Contains(aColumna) OrElse IsDBNull(aFila(aColumna)) Then Return Nothing
        Return aFila(aColumna)
    End Function

    Private Function SiguienteFolio(ByVal aIdConcepto As Integer, ByVal aSerie As String) As Double
        Return Numero(Valor("SELECT MAX(CFOLIO) FROM admDocumentos WHERE CIDCONCEPTODOCUMENTO = @p0 AND CSERIEDOCUMENTO = @p1", aIdConcepto, aSerie)) + 1
    End Function

    Private Function BuscaIdDocumento(ByVal aIdConcepto As Integer, ByVal aSerie As String, ByVal aFolio As Double) As Integer
        Return CInt(Numero(Valor("SELECT CIDDOCUMENTO FROM admDocumentos WHERE CIDCONCEPTODOCUMENTO = @p0 AND CSERIEDOCUMENTO = @p1 AND CFOLIO = @p2", aIdConcepto, aSerie, aFolio)))
    End Function

    Private Function SiguienteId(ByVal aTabla As String, ByVal aColumna As String) As Integer
        Return CInt(Numero(Valor("SELECT MAX(" & aColumna & ") FROM " & aTabla))) + 1
    End Function

    Private Function ActualizaActual(ByVal aTabla As String, ByVal aLlave As String, ByVal aId As Integer, ByVal aColumna As String, ByVal aValor As Object) As Integer
        Try
            If aId = 0 Then Return Falla(ERR_SIN_REGISTRO, "")
            Guarda(aTabla, aLlave, aId, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{aColumna, aValor}})
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ' The table's column of a field name: the column itself, the program's alias of an older name,
    ' or the one column that starts with an older name less its two-digit count; Nothing if none.
    Private Function Columna(ByVal aTabla As String, ByVal aCampo As String) As String
        Dim columnas As Dictionary(Of String, Type) = Columnas_(aTabla)
        Dim campo As String = Texto(aCampo)
        If columnas.ContainsKey(campo) Then Return columnas.Keys.First(Function(c) String.Equals(c, campo, StringComparison.OrdinalIgnoreCase))
        If mAlias.ContainsKey(campo) AndAlso columnas.ContainsKey(mAlias(campo)) Then Return mAlias(campo)
        If campo.Length > 4 AndAlso IsNumeric(campo.Substring(campo.Length - 2)) Then
            Dim raiz As String = campo.Substring(0, campo.Length - 2)
            Dim posibles = columnas.Keys.Where(Function(c) c.StartsWith(raiz, StringComparison.OrdinalIgnoreCase)).ToList()
            If posibles.Count = 1 Then Return posibles(0)
        End If
        Return Nothing
    End Function

    Private Function SetDato(ByVal aTabla As String, ByVal aRegistro As Dictionary(Of String, Object), ByVal aCampo As String, ByVal aValor As String) As Integer
        Try
            If aRegistro Is Nothing Then Return Falla(ERR_SIN_REGISTRO, "")
            Dim c As String = Columna(aTabla, aCampo)
            If c IsNot Nothing Then aRegistro(c) = aValor
            Return NO_HAY_ERROR
        Catch ex As Exception
            Return FallaBase(ex)
        End Try
    End Function

    ' Inserts (aId = 0, with the next id) or updates a record; returns its id.
    Private Function Guarda(ByVal aTabla As String, ByVal aLlave As String, ByVal aId As Integer, ByVal aRegistro As Dictionary(Of String, Object)) As Integer
        If aId = 0 Then
            If Not aRegistro.ContainsKey(aLlave) Then aRegistro(aLlave) = SiguienteId(aTabla, aLlave)
            Inserta(aTabla, aRegistro)
            Return CInt(Numero(aRegistro(aLlave)))
        End If
        Dim columnas As Dictionary(Of String, Type) = Columnas_(aTabla)
        Dim valores As New List(Of Object) From {aId}
        Dim sets As New List(Of String)
        For Each par In aRegistro
            If columnas.ContainsKey(par.Key) AndAlso Not String.Equals(par.Key, aLlave, StringComparison.OrdinalIgnoreCase) Then
                valores.Add(Convierte(par.Value, columnas(par.Key)))
                sets.Add(par.Key & " = @p" & (valores.Count - 1))
            End If
        Next
        If sets.Count > 0 Then Ejecuta("UPDATE " & aTabla & " SET " & String.Join(", ", sets) & " WHERE " & aLlave & " = @p0", valores.ToArray())
        Return aId
    End Function

    ' Inserts the fields of the record that are columns of the table.
    Private Sub Inserta(ByVal aTabla As String, ByVal aRegistro As Dictionary(Of String, Object))
        Dim columnas As Dictionary(Of String, Type) = Columnas_(aTabla)
        Dim nombres As New List(Of String), marcas As New List(Of String), valores As New List(Of Object)
        For Each par In aRegistro
            If columnas.ContainsKey(par.Key) AndAlso par.Value IsNot Nothing AndAlso Not IsDBNull(par.Value) Then
                nombres.Add(par.Key)
                marcas.Add("@p" & valores.Count)
                valores.Add(Convierte(par.Value, columnas(par.Key)))
            End If
        Next
        Ejecuta("INSERT INTO " & aTabla & " (" & String.Join(", ", nombres) & ") VALUES (" & String.Join(", ", marcas) & ")", valores.ToArray())
    End Sub

    Private Function Convierte(ByVal aValor As Object, ByVal aTipo As Type) As Object
        If aValor Is Nothing OrElse IsDBNull(aValor) Then Return DBNull.Value
        If aTipo Is GetType(Date) Then Return Fecha(aValor)
        If aTipo Is GetType(String) Then Return If(TypeOf aValor Is Date, CDate(aValor).ToString("yyyyMMdd HH:mm:ss", CultureInfo.InvariantCulture), Texto(aValor))
        If aTipo Is GetType(Boolean) Then Return Numero(aValor) <> 0 OrElse String.Equals(Texto(aValor), "True", StringComparison.OrdinalIgnoreCase)
        If aTipo Is GetType(Integer) Or aTipo Is GetType(Short) Or aTipo Is GetType(Long) Or aTipo Is GetType(Byte) Then Return CLng(Math.Round(Numero(aValor)))
        If aTipo Is GetType(Double) Or aTipo Is GetType(Decimal) Or aTipo Is GetType(Single) Then Return Numero(aValor)
        Return aValor
    End Function

    ' The columns of a host table and their types, read once per company.
    Private Function Columnas_(ByVal aTabla As String) As Dictionary(Of String, Type)
        If Not mColumnas.ContainsKey(aTabla) Then
            Dim columnas As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
            Using cn As SqlConnection = Abre(), cmd As New SqlCommand("SELECT TOP 0 * FROM " & aTabla, cn)
                Try
                    Using lector As SqlDataReader = cmd.ExecuteReader()
                        For i As Integer = 0 To lector.FieldCount - 1
                            columnas(lector.GetName(i)) = lector.GetFieldType(i)
                        Next
                    End Using
                Catch ex As SqlException
                    ' A table the company does not have: nothing of it is read or written.
                End Try
            End Using
            mColumnas(aTabla) = columnas
        End If
        Return mColumnas(aTabla)
    End Function

    Private Function Abre() As SqlConnection
        If mConexion Is Nothing Then Throw New InvalidOperationException("No hay empresa abierta")
        Dim cn As New SqlConnection(mConexion)
        cn.Open()
        Return cn
    End Function

    Private Function Comando(ByVal cn As SqlConnection, ByVal aSql As String, ByVal aValores() As Object) As SqlCommand
        Dim cmd As New SqlCommand(aSql, cn)
        For i As Integer = 0 To aValores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(aValores(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Private Sub Ejecuta(ByVal aSql As String, ByVal ParamArray aValores() As Object)
        Using cn As SqlConnection = Abre(), cmd As SqlCommand = Comando(cn, aSql, aValores)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The first value of the first row; Nothing when there is no row or it is NULL.
    Private Function Valor(ByVal aSql As String, ByVal ParamArray aValores() As Object) As Object
        Using cn As SqlConnection = Abre(), cmd As SqlCommand = Comando(cn, aSql, aValores)
            Dim v As Object = cmd.ExecuteScalar()
            Return If(IsDBNull(v), Nothing, v)
        End Using
    End Function

    Private Function Fila(ByVal aSql As String, ByVal ParamArray aValores() As Object) As DataRow
        Using cn As SqlConnection = Abre(), cmd As SqlCommand = Comando(cn, aSql, aValores)
            Dim tabla As New DataTable()
            Using lector As SqlDataReader = cmd.ExecuteReader()
                tabla.Load(lector)
            End Using
            Return If(tabla.Rows.Count = 0, Nothing, tabla.Rows(0))
        End Using
    End Function
#End Region

End Module
