' Wraps two SDKs: SDK_ADMW opens and closes a company, posts a document and registers an address,
' and sdk_pro builds a document with its movements from a DataGridView. iniciaSDK must run before
' the SDK_ADMW calls and terminaSDK after them, while CrearDoctoPRO opens and closes its own
' sdk_pro connection. fRellenaConBlancos builds fixed-width, NUL-terminated strings and
' fEliminaEspaciosNulos cuts such a string back down. After a successful SDK call, extra columns
' or a tracking row are written with direct SQL through iClsManttoTablas.operacion.
Imports SICONT.CLS_GLOBALES

Imports ADMINPAQ
Imports System.Data.OleDb
Namespace COMERCIAL
Partial Public Class ClsFuncionesSDK

    ''' <summary>
    ''' Trims, cuts at the first NUL character and trims again, so "  ABC" &amp; vbNullChar &amp;
    ''' "xyz" comes back as "ABC"; text without a NUL is only trimmed.
    ''' </summary>
    Public Function fEliminaEspaciosNulos(ByVal pCadena As String) As String
        Dim nPosicion As Integer
        Dim sCadena As String

        sCadena = Trim(pCadena)
        nPosicion = InStr(sCadena, vbNullChar)
        If nPosicion > 0 Then
            sCadena = Mid(sCadena, 1, nPosicion - 1)
        End If
        fEliminaEspaciosNulos = Trim(sCadena)
    End Function

    ''' <summary>
    ''' Makes aCadena exactly aTamanio characters long, ending in NUL: longer text is cut to
    ''' aTamanio - 1 characters and shorter text is padded with spaces. With aTamanio = 6, "ABC"
    ''' becomes "ABC" plus 2 spaces plus NUL, and "ABCDEFG" becomes "ABCDE" plus NUL. aTamanio must
    ''' be at least 1, or Left gets a negative length.
    ''' </summary>
    Sub fRellenaConBlancos(ByRef aCadena As String, ByVal aTamanio As Integer)
        Dim sBlancos As String

        If Len(aCadena) >= aTamanio Then
            aCadena = Left(aCadena, aTamanio - 1)
        End If

        sBlancos = Space(aTamanio)
        aCadena = aCadena & Left(sBlancos, aTamanio - Len(aCadena) - 1) & vbNullChar
    End Sub

    ''' <summary>
    ''' Posts the document and stops if the SDK returns nonzero. If posting succeeds and
    ''' fDocumentoImpreso then returns nonzero, that error is shown, the document is opened for
    ''' editing, cTextoExtra1 and cObservaMov are set and fGuardaMovimiento is called.
    ''' </summary>
    Private Sub Afecta(ByVal LlaveDocto As SDK_ADMW.tLlaveDocto)
        Dim iResultado As New Integer
        iResultado = SDK_ADMW.fAfectaDocto(LlaveDocto, 0)

        If iResultado <> 0 Then
            Funciones_Globales.MensajeError(iResultado)
        Else
            iResultado = SDK_ADMW.fDocumentoImpreso(0)
            If iResultado <> 0 Then
                Funciones_Globales.MensajeError(iResultado)
                iResultado = SDK_ADMW.fEditarDocumento()
                iResultado = SDK_ADMW.fSetDatoDocumento("cTextoExtra1", "Prueba")
                iResultado = SDK_ADMW.fSetDatoDocumento("cObservaMov", "Observaciones")
                iResultado = SDK_ADMW.fGuardaMovimiento()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the ByRef arguments to locals before padding them, so the caller's strings stay
    ''' unchanged. Municipio and tipoDir are not put into the struct and are used only in the SQL.
    ''' </summary>
    Public Sub altaClienteDir(ByRef codCliente As String, ByRef Calle As String, ByRef NumE As String, ByRef NumI As String, ByRef Colonia As String, _
                              ByRef CodPos As String, ByRef tel1 As String, ByRef tel2 As String, ByRef tel3 As String, ByRef tel4 As String, ByRef Email As String, _
                              ByRef web As String, ByRef Ciudad As String, ByRef Estado As String, ByRef Pais As String, ByRef idDocto As Integer, ByRef tipoDir As String, _
                              ByRef Municipio As String)

        Dim iResultodo As Long
        'Variables de TipoDocumento
        Dim DireccionDocu As SDK_ADMW.tDireccion
        Dim idDirecc As Long
        Dim sCodCliente As String = codCliente
        Dim sCalle As String = Calle
        Dim sNumE As String = NumE
        Dim sNumI As String = NumI
        Dim sColonia As String = Colonia
        Dim sCodPos As String = CodPos
        Dim sTelefono As String = tel1
        Dim sTelefono2 As String = tel2
        Dim sTelefono3 As String = tel3
        Dim sTelefono4 As String = tel4
        Dim sEmail As String = Email
        Dim sWeb As String = web
        Dim sCiudad As String = Ciudad
        Dim sEstado As String = Estado
        Dim sPais As String = Pais

        Dim sTextoExtra As String = ""

        ' Widths per field: 30 for the client code and the first two phones, 15 for the street
        ' numbers and the last two phones, 12 for the postal code and 50 for the rest.
        sCodCliente = f_RellenaConBlancos(sCodCliente, 30)
        sCalle = f_RellenaConBlancos(sCalle, 50)
        sNumE = f_RellenaConBlancos(sNumE, 15)
        sNumI = f_RellenaConBlancos(sNumI, 15)
        sColonia = f_RellenaConBlancos(sColonia, 50)
        sCodPos = f_RellenaConBlancos(sCodPos, 12)
        sTelefono = f_RellenaConBlancos(sTelefono, 30)
        sTelefono2 = f_RellenaConBlancos(sTelefono2, 30)
        sTelefono3 = f_RellenaConBlancos(sTelefono3, 15)
        sTelefono4 = f_RellenaConBlancos(sTelefono4, 15)
        sEmail = f_RellenaConBlancos(sEmail, 50)
        sWeb = f_RellenaConBlancos(sWeb, 50)
        sCiudad = f_RellenaConBlancos(sCiudad, 50)
        sEstado = f_RellenaConBlancos(sEstado, 50)
        sPais = f_RellenaConBlancos(sPais, 50)
        sTextoExtra = f_RellenaConBlancos(sTextoExtra, 50)

        ' Catalog type 1 and address type 3 are fixed here whatever tipoDir says; the UPDATE below
        ' rewrites these columns.
        DireccionDocu.cCodCteProv = CType(sCodCliente, Char())
        DireccionDocu.cTipoCatalogo = 1
        DireccionDocu.cTipoDireccion = 3
        DireccionDocu.cNombreCalle = CType(sCalle, Char())
        DireccionDocu.cNumeroExterior = CType(sNumE, Char())
        DireccionDocu.cNumeroInterior = CType(sNumI, Char())
        DireccionDocu.cColonia = CType(sColonia, Char())
        DireccionDocu.cCodigoPostal = CType(sCodPos, Char())
        DireccionDocu.cTelefono1 = CType(sTelefono, Char())
        DireccionDocu.cTelefono2 = CType(sTelefono2, Char())
        DireccionDocu.cTelefono3 = CType(sTelefono3, Char())
        DireccionDocu.cTelefono4 = CType(sTelefono4, Char())
        DireccionDocu.cEmail = CType(sEmail, Char())
        DireccionDocu.cDireccionWeb = CType(sWeb, Char())
        DireccionDocu.cCiudad = CType(sCiudad, Char())
        DireccionDocu.cEstado = CType(sEstado, Char())
        DireccionDocu.cPais = CType(sPais, Char())
        DireccionDocu.cTextoExtra = CType(sTextoExtra, Char())
        ' idDirecc starts at 1, and the UPDATE uses whatever value it holds after fAltaDireccion
        ' returns.
        idDirecc = CLng(1)

        iResultodo = SDK_ADMW.fAltaDireccion(idDirecc, DireccionDocu)
        If iResultodo = 0 Then
            ' Runs only when the SDK returned 0 and a document id was given. The Mgw10011 row for
            ' idDirecc gets idDocto, Ctipocat01 = 3, Ctipodir01 = Val(tipoDir) ("2" gives 2,
            ' non-numeric text gives 0) and the municipality with its quotes doubled.
            If idDocto <> 0 Then
                'insertamos la direccion del cliente al documento, 
                'de tipo destino 2
                iClsManttoTablas.operacion("UPDATE Mgw10011 SET Cidcatal01=" & idDocto & ",Ctipocat01=3,Ctipodir01=" & Val(tipoDir) & ",CMUNICIPIO='" & Replace(Municipio, "'", "''") & "' Where Ciddirec01=" & CStr(idDirecc))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses FrmPrincipal.PRutaEmpresa when sTipoSistema is "AdminPAQ" and StrRutaDatos2 for any
    ''' other system.
    ''' </summary>
    Public Sub iniciaSDK()
        Dim sPathCompanny As String

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sPathCompanny = FrmPrincipal.PRutaEmpresa
        Else
            sPathCompanny = OdbConnection.StrRutaDatos2
        End If

        SDK_ADMW.fAbreEmpresa(sPathCompanny)
    End Sub

    Public Sub terminaSDK()
        SDK_ADMW.fCierraEmpresa()
    End Sub

    ''' <summary>
    ''' Returns the id from CreateDocument and logs it when it is positive. tipo ("Entrada",
    ''' "Salida" or "Pedido") picks the quantity column (9, 10 or 8), the pricing and the cost
    ''' source. Documento, Movimiento, DataDocto and DataMovto are not declared here; they are
    ''' filled and passed to CreateDocument.
    ''' </summary>
    Public Function CrearDoctoPRO(ModuleID As Int16, DocumentTypeID As Integer, DocRecipientID As Integer, OwnedBusinessEntityID As Integer, _
                               BusinessEntityID As Integer, DepotID As Integer, DepotIDFrom As Integer, FolioPrefix As String, Folio As String, Title As String, _
                               SalesRepContactID As Integer, DiscountGlobalPerc As Single, LanguageID As Integer, CurrencyID As Integer, _
                               Rate As Double, SubTotal As Double, Total As Double, TotalTax As Double, TotalDiscount As Double, TotalCost As Double, TotalLetter As String, _
                               Balance As Double, PaymentTermID As Integer, StatusDeliveryID As Int16, tipo As String, DgvMovimiento As DataGridView)

        Dim sResult As Long = 0
        Dim nFolio As Long = 0
        Dim lote As String = Nothing
        Dim i As Integer

        ' The connection opens before the Try, so once it is open the Finally disconnects even
        ' when a grid read or CreateDocument throws.
        sdk_pro.ConnectToDatabase(OdbConnection.rutaSDkPRO)
        Try

        Documento.ModuleID = ModuleID
        Documento.DocumentTypeID = DocumentTypeID
        Documento.DocRecipientID = DocRecipientID
        Documento.OwnedBusinessEntityID = OwnedBusinessEntityID
        Documento.BusinessEntityID = BusinessEntityID
        Documento.DepotID = DepotID
        Documento.DepotIDFrom = DepotIDFrom
        Documento.FolioPrefix = FolioPrefix
        Documento.Folio = Folio
        Documento.Title = Title
        Documento.SalesRepContactID = SalesRepContactID
        Documento.DiscountGlobalPerc = DiscountGlobalPerc
        Documento.LanguageID = LanguageID
        Documento.CurrencyID = CurrencyID
        Documento.Rate = Rate
        Documento.SubTotal = SubTotal
        Documento.Total = Total
        Documento.TotalTax = TotalTax
        Documento.TotalDiscount = TotalDiscount
        Documento.TotalCost = TotalCost
        Documento.TotalLetter = TotalLetter
        Documento.Balance = Balance
        Documento.PaymentTermID = PaymentTermID
        Documento.StatusDeliveryID = StatusDeliveryID
        Documento.CreatedBy = 1
        Documento.MustBeSynchronized = True

        DataDocto.Add(Documento)

        ' Stops at Rows.Count - 2, so the last grid row is never read. The product id, name and
        ' unit are looked up in orgProduct by the keys in columns 0, 6 and 27.
        For i = 0 To DgvMovimiento.Rows.Count - 2
            Movimiento.ProductID = iclsDevuelveDts.DevuelveValor("ProductID", "orgProduct", "Where ProductKey = '" & Replace(DgvMovimiento.Item(0, i).Value & "", "'", "''") & "'", "S").Trim
            Movimiento.Description = iclsDevuelveDts.DevuelveValor("ProductName", "orgProduct", "Where ProductKey = '" & Replace(DgvMovimiento.Item(6, i).Value & "", "'", "''") & "'", "S").Trim

            If tipo = "Entrada" Then
                Movimiento.Quantity = DgvMovimiento.Item(9, i).Value
            ElseIf tipo = "Salida" Then
                Movimiento.Quantity = DgvMovimiento.Item(10, i).Value
            ElseIf tipo = "Pedido" Then
                Movimiento.Quantity = DgvMovimiento.Item(8, i).Value
            End If

            Movimiento.TaxTypeID = TaxTypeIDIva.Tasa16
            Movimiento.TaxPerc = TaxPercIva.Tasa16

            If tipo = "Entrada" Or tipo = "Salida" Then
                Movimiento.UnitPrice = 0
                Movimiento.Total = 0
            ElseIf tipo = "Pedido" Then
                ' Order lines take the unit price from column 17, and their total is column 15
                ' times column 16, e.g. 4 × 12.5 = 50.
                Movimiento.UnitPrice = DgvMovimiento.Item(17, i).Value
                Movimiento.Total = DgvMovimiento.Item(15, i).Value * DgvMovimiento.Item(16, i).Value
            End If

            If tipo = "Entrada" Then
                ' Entry cost is column 21 divided by column 7, e.g. 100 / 4 = 25 per unit. Exits
                ' and orders ask sdk_pro for the product cost, and only orders are flagged for
                ' delivery.
                Movimiento.CostPrice = DgvMovimiento.Item(21, i).Value / DgvMovimiento.Item(7, i).Value
            ElseIf tipo = "Salida" Then
                Movimiento.CostPrice = sdk_pro.GetProductCost(Movimiento.ProductID)
            ElseIf tipo = "Pedido" Then
                Movimiento.CostPrice = sdk_pro.GetProductCost(Movimiento.ProductID)
                Movimiento.MustBeDelivered = 1
            End If

            Movimiento.ApplyGlobalDiscount = 1
            Movimiento.ProductKey = DgvMovimiento.Item(24, i).Value
            Movimiento.DeductiblePerc = 1
            Movimiento.IsBusinessOperation = 1

            Movimiento.Unit = iclsDevuelveDts.DevuelveValor("Unit", "orgProduct", "Where ProductKey = '" & Replace(DgvMovimiento.Item(27, i).Value & "", "'", "''") & "'", "S").Trim

            DataMovto.Add(Movimiento)
        Next

        ' For entries and exits the lot is column 3 of the first row, so the grid needs at least
        ' one row.
        If tipo = "Entrada" Or tipo = "Salida" Then
            lote = DgvMovimiento.Rows(0).Cells(3).Value.ToString.Trim
        Else
            lote = "Pedido"
        End If

        sResult = sdk_pro.CreateDocument(DataDocto, DataMovto)

        Finally
            sdk_pro.DisconnectToDatabase()
        End Try

        ' Runs after the disconnect and records user 1 and today's date; "/" in the format is the
        ' culture's date separator.
        If sResult > 0 Then
            iClsManttoTablas.operacion("Insert into planea_produccion_documentos(lote, idDocumento, tipoDocumento, idUsuario, fecha) values ('" & Replace(lote, "'", "''") & "', " & sResult & ", " & DocumentTypeID & ", 1, '" & DateTime.Now.ToString("yyyy/MM/dd") & "')")
        End If

        CrearDoctoPRO = sResult
    End Function
End Class
End Namespace
