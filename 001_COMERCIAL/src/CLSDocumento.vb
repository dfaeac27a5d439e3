' Wraps one document of the SDK_ADMW administrative SDK, either read back by concept code, serie
' and folio (header from MGW10008, lines from MGW10010) or built new from header values brought to
' the SDK field widths. The private type field records which constructor ran, and several getters
' and grabar check it before acting. Lines live in Movimientos as CLSMovimiento objects. grabar
' takes the next folio, creates the header, saves each line under idDocumento and then posts the
' document through Afecta. lError is shared by most methods and is what getMessage turns into
' text.
Imports System.Text

Namespace COMERCIAL
    Public Class CLSDocumento

        ''' <summary>
        ''' Runs the SQL lookups: DevuelveValor for single values and DevuelveDTS for result sets.
        ''' </summary>
        Private IClsDevuelveDts As New CLSdevuelveDts
        Private IClsManttoTablas As New ClsManttoTablas
        Private iClsFuncionesTK As New ClsFuncionesTK
        Private iClsFuncionesSDK As New ClsFuncionesSDK
        ''' <summary>
        ''' Starts at -1 and holds the last result code. It is set by the read constructor, grabar,
        ''' getSiguienteFolio, getDataDetail, getInfoDetails, Delete and isRemovable, and read by
        ''' getMessage.
        ''' </summary>
        Private lError As Integer = -1
        Public idDocumento As Integer = 0 ' si la variable se queda en cero significa que es un nuevo documento.

        ''' <summary>
        ''' Kept as Double because it is handed straight to fSiguienteFolio and copied into
        ''' Documento.aFolio and LlaveDocto.aFolio.
        ''' </summary>
        Public lFolio As Double = 0
        Private lSerie As String = ""
        Private lFecha As String
        Private lCodConcepto As String = ""
        Private idConcepto As String = ""
        Private Movimientos As New List(Of CLSMovimiento) 'Generica de movimientos(partidas) de una factura.
        ''' <summary>
        ''' Search key of concept, serie and folio. InitStructures sizes its byte arrays, and
        ''' Afecta, Delete and deleteAllDetails pass it to the SDK.
        ''' </summary>
        Private LlaveDocto As SDK_ADMW.tLlaveDocto
        ''' <summary>
        ''' Header passed to fAltaDocumento. Only the new-document constructor and grabar fill it.
        ''' </summary>
        Private Documento As SDK_ADMW.tDocumento
        Private Movimiento As New CLSMovimiento
        ''' <summary>
        ''' These three defaults are copied into Documento by the new-document constructor.
        ''' _lImporteEnc is never assigned elsewhere in the class, so the header amount is always 0.
        ''' </summary>
        Private _lAfecta As Integer = 0
        Private _lSistemaOrigen As Integer = 1
        Private _lImporteEnc As Double = 0
        ''' <summary>
        ''' Writes concept and serie into the fixed key arrays. If a text encodes to more bytes than
        ''' its array holds, GetBytes throws.
        ''' </summary>
        Private enconder As New UTF8Encoding()

        'OBJETOS PARA MAPEAR LA INFORMACION DE LA CONSULTA.
        Private dttDocumento As New DataTable
        ''' <summary>
        ''' Line rows of a read document, ordered by CIDMOVIM01. It stays empty for a new document.
        ''' </summary>
        Private dttDetalles As New DataTable

        ''' <summary>
        ''' The read constructor sets 0 and the new-document constructor sets 1. The parameterless
        ''' constructor leaves 0 without allocating the key arrays.
        ''' </summary>
        Private type As Integer = 0 'Indica con que tipo de constructor se esta trabajando.

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Read mode. It resolves the concept id, builds the key, and loads the header and lines
        ''' only when the concept exists and a matching row is found; otherwise idDocumento stays 0.
        ''' </summary>
        Public Sub New(_lCodConcepto As String, _lFolio As Double, _lSerie As String)

            Me.type = 0
            InitStructures()
            Me.lFolio = _lFolio
            Me.lSerie = _lSerie
            Me.lCodConcepto = _lCodConcepto

            ' A result that is empty or the literal text NULL counts as no concept. Single quotes
            ' are doubled so the code stays inside the SQL literal.
            Me.idConcepto = IClsDevuelveDts.DevuelveValor("CIDCONCE01", "MGW10006", "WHERE CCODIGOC01=='" + _lCodConcepto.Replace("'", "''") + "'", "S").Trim()

            ' Bytes go in from index 0, so the unused tail keeps the zeros left by ReDim in
            ' InitStructures.
            enconder.GetBytes(Me.lCodConcepto, 0, Me.lCodConcepto.Length, Me.LlaveDocto.aCodConcepto, 0)
            enconder.GetBytes(Me.lSerie, 0, Me.lSerie.Length, Me.LlaveDocto.aSerie, 0)
            Me.LlaveDocto.aFolio = Me.lFolio

            If Me.idConcepto <> "" And Me.idConcepto <> "NULL" Then
                'antes de buscar al Documento con su llave actual, debemos de buscar la informacion completa de esa llave
                Me.dttDocumento = Me.IClsDevuelveDts.DevuelveDTS("*", "MGW10008", "WHERE CFOLIO=" & _lFolio & " AND CIDCONCE01=" & idConcepto & " AND CSERIEDO01=='" & _lSerie.Replace("'", "''") & "'", 0).Tables(0)
                If dttDocumento.Rows.Count > 0 Then
                    ' getDataDocument answers here because type is already 0. The string is
                    ' converted implicitly to the Integer id.
                    Me.idDocumento = Me.getDataDocument("CIDDOCUM01").Trim()
                    Me.lFecha = Me.getDataDocument("CFECHA").Trim()
                    Me.dttDetalles = IClsDevuelveDts.DevuelveDTS("CIDMOVIM01, CIDDOCUM01,CNUMEROM01, CCODIGOP01, CCODIGOA01, CUNIDADES, CREFEREN01, CPRECIO, M10.CFECHAEX01", "MGW10010 M10 INNER JOIN MGW10005 M05 ON (M10.CIDPRODU01=M05.CIDPRODU01) INNER JOIN MGW10003 M03 ON (M10.CIDALMACEN=M03.CIDALMACEN)", "WHERE CIDDOCUM01=" + Me.idDocumento.ToString() + " ORDER BY CIDMOVIM01", 0).Tables(0)
                    For Each dtr As DataRow In dttDetalles.Rows
                        ' Each column is passed as a string, in this order, to the eight-argument
                        ' CLSMovimiento constructor, so lines keep the CIDMOVIM01 order of the
                        ' query.
                        Movimientos.Add(New CLSMovimiento(dtr("CIDMOVIM01").ToString(), dtr("CCODIGOA01").ToString(), dtr("CCODIGOP01").ToString(), dtr("CNUMEROM01").ToString(), dtr("CPRECIO").ToString(), dtr("CREFEREN01").ToString(), dtr("CUNIDADES").ToString(), dtr("CFECHAEX01").ToString()))
                    Next
                End If
            Else
                Me.lError = SDK_ADMW.CONCEPTO_NOEXISTE
            End If

        End Sub

        ''' <summary>
        ''' New-document mode. The text fields are brought to SDK widths before going into
        ''' Documento. An exception is only shown in a message box, so fields after the failing step
        ''' keep their defaults.
        ''' </summary>
        Public Sub New(_lCodConcepto As String, _Fecha As Date, lCodCteProv As String, lMoneda As Integer, lCodAgente As String, lReferencia As String, lTipoCambio As Double)
            Try
                Me.type = 1
                InitStructures()
                ' Formats the date as two-digit month, two-digit day and four-digit year, then
                ' widens it to 24 characters.
                Me.lFecha = _Fecha.ToString("MM/dd/yyyy")
                Me.lCodConcepto = _lCodConcepto
                ' The serie is looked up with the concept code before the code is widened.
                Me.lSerie = getSerie(_lCodConcepto)
                Me.lCodConcepto = Funciones_Globales.f_RellenaConBlancos(Me.lCodConcepto, SDK_ADMW.tamCONCEPTO)
                Me.lSerie = Funciones_Globales.f_RellenaConBlancos(Me.lSerie, SDK_ADMW.tamSERIE)
                Me.lFecha = Funciones_Globales.f_RellenaConBlancos(Me.lFecha, 24)
                'DEJAMOS CAMPOS VACIOS
                lCodCteProv = Funciones_Globales.f_RellenaConBlancos(lCodCteProv, SDK_ADMW.tamCODIGO)
                lCodAgente = Funciones_Globales.f_RellenaConBlancos(lCodAgente, SDK_ADMW.tamCODIGO)
                lReferencia = Funciones_Globales.f_RellenaConBlancos(lReferencia, SDK_ADMW.tamREFERENCIA)

                'INICIALIZAMOS PROPIEDADES DEL DOCUMENTO
                Me.Documento.aTipoCambio = lTipoCambio
                Me.Documento.aImporte = Me._lImporteEnc
                Me.Documento.aDescuentoDoc1 = 0
                Me.Documento.aDescuentoDoc2 = 0
                Me.Documento.aSistemaOrigen = Me._lSistemaOrigen
                ' Replaces the aAfecta = 1 set by InitStructures with _lAfecta, which is 0.
                Me.Documento.aAfecta = Me._lAfecta
                Me.Documento.aGasto1 = 0
                Me.Documento.aGasto2 = 0
                Me.Documento.aGasto3 = 0
                Me.Documento.aNumMoneda = lMoneda
                Me.Documento.aCodConcepto = Me.lCodConcepto
                Me.Documento.aSerie = Me.lSerie
                Me.Documento.aFecha = Me.lFecha
                Me.Documento.aCodigoCteProv = lCodCteProv
                Me.Documento.aCodigoAgente = lCodAgente
                Me.Documento.aReferencia = lReferencia

                ' LlaveDocto.aFolio stays 0 here; grabar fills it once the folio is known.
                Me.enconder.GetBytes(Me.lCodConcepto, 0, Me.lCodConcepto.Length, Me.LlaveDocto.aCodConcepto, 0)
                Me.enconder.GetBytes(Me.lSerie, 0, Me.lSerie.Length, Me.LlaveDocto.aSerie, 0)
                Me.idDocumento = 0
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Allocates the key arrays to exactly tamCONCEPTO and tamSERIE bytes and resets the
        ''' numeric header fields. Both constructors that take arguments call it before writing into
        ''' the key.
        ''' </summary>
        Private Sub InitStructures()
            ReDim Me.LlaveDocto.aCodConcepto(SDK_ADMW.tamCONCEPTO - 1)
            ReDim Me.LlaveDocto.aSerie(SDK_ADMW.tamSERIE - 1)
            Me.LlaveDocto.aFolio = 0

            Me.Documento.aAfecta = 1
            Me.Documento.aDescuentoDoc1 = 0
            Me.Documento.aDescuentoDoc2 = 0
            Me.Documento.aFolio = 0
            Me.Documento.aGasto1 = 0
            Me.Documento.aGasto2 = 0
            Me.Documento.aGasto3 = 0
            Me.Documento.aImporte = 0
            Me.Documento.aSistemaOrigen = 1
            Me.Documento.aTipoCambio = 0
        End Sub

        ''' <summary>
        ''' Keeps the line in memory only; grabar saves it later. The line number is (Count+1)*1024,
        ''' so the first, second and third lines get 1024, 2048 and 3072.
        ''' </summary>
        Public Sub addDetail(mCodProdSer As String, mCodAlmacen As String, mPrecio As Double, mUnidades As Double, Fecha As String)
            'Actualmente se esta manejando una cantidad de partidas manejada por el sistema LCS o una BD intermedia
            Movimiento = New CLSMovimiento(mCodAlmacen, mCodProdSer, (Movimientos.Count() + 1) * 1024, mPrecio, "Referencia", mUnidades, Fecha)
            Movimientos.Add(Movimiento)
        End Sub

        ''' <summary>
        ''' Saves the line at once under the current idDocumento, then keeps it. The number is
        ''' computed before Add, following the same 1024 steps as addDetail.
        ''' </summary>
        Public Function setNewDetail(mCodProdSer As String, mCodAlmacen As String, mPrecio As Double, mUnidades As Double, Fecha As String) As Integer
            'Actualmente se esta manejando una cantidad de partidas manejada por el sistema LCS o una BD intermedia
            Movimiento = New CLSMovimiento(mCodAlmacen, mCodProdSer, (Movimientos.Count() + 1) * 1024, mPrecio, "Referencia", mUnidades, Fecha)
            Movimiento.Grabar(Me.idDocumento)
            Movimientos.Add(Movimiento)
            Return Movimiento.idMovimiento
        End Function

        ''' <summary>
        ''' Returns 0 on success or the SDK error code. Steps run in order: take the next folio,
        ''' copy it into the document and the key, save each line, stopping at the first non-zero
        ''' result, and post the document only when every line saved. Any other failure shows the
        ''' message and calls f_Termina(0). Only a new document (type 1) is saved; one read back
        ''' (type 0) answers FUNCION_NO_ADMITE_PARAMETROS.
        ''' </summary>
        Public Function grabar() As Integer
            Try
                grabar = 0
                If Me.type = 1 Then
                    grabar = SDK_ADMW.fSiguienteFolio(Me.lCodConcepto, Me.lSerie, Me.lFolio)
                    ' A positive code shows its message and leaves at once, returning that code
                    ' without storing it in lError.
                    If grabar > 0 Then Funciones_Globales.MensajeError(grabar) : Exit Function
                    Me.Documento.aFolio = Me.lFolio
                    Me.LlaveDocto.aFolio = Me.lFolio
                    If grabar = SDK_ADMW.NO_HAY_ERROR Then
                        If Me.type = 1 Then
                            grabar = SDK_ADMW.fAltaDocumento(Me.idDocumento, Me.Documento)
                        End If
                        If grabar = SDK_ADMW.NO_HAY_ERROR Then

                            Dim i As Integer
                            For Each Movimiento As CLSMovimiento In Me.Movimientos
                                i = 0
                                ' Every line gets the idDocumento that was just passed through
                                ' fAltaDocumento, so all lines are saved against the new header.
                                grabar = CInt(Movimiento.Grabar(Me.idDocumento))

                                If (grabar <> 0) Then
                                    Exit For
                                End If
                            Next

                            If grabar = SDK_ADMW.NO_HAY_ERROR Then
                                ' Afecta reports its own errors; its outcome does not change the
                                ' value grabar returns.
                                Me.Afecta(Me.LlaveDocto)
                            Else
                                Funciones_Globales.MensajeError(grabar)
                                Funciones_Globales.f_Termina(0)
                            End If
                        Else
                            Funciones_Globales.MensajeError(grabar)
                            Funciones_Globales.f_Termina(0)
                        End If
                    Else
                        Funciones_Globales.MensajeError(grabar)
                        Funciones_Globales.f_Termina(0)
                    End If
                Else
                    grabar = SDK_ADMW.FUNCION_NO_ADMITE_PARAMETROS
                End If
                ' Runs only after the full path, so getMessage can describe the final code. An
                ' early exit or an exception skips it.
                Me.lError = grabar
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Posts the document found by key, which needs aFolio set first, as grabar does. It marks
        ''' the document printed only when posting returns no positive error, and the printing
        ''' result is not checked.
        ''' </summary>
        Private Sub Afecta(LlaveDocto As SDK_ADMW.tLlaveDocto)
            Dim iError As Integer = 0

            iError = SDK_ADMW.fAfectaDocto(LlaveDocto, True)
            If iError > 0 Then
                Funciones_Globales.MensajeError(iError)
            Else
                iError = SDK_ADMW.fDocumentoImpreso(True)
            End If
        End Sub

        ''' <summary>
        ''' Reads the concept's default serie from column CSERIEPO01, returning an empty string when
        ''' the lookup gives NULL.
        ''' </summary>
        Public Function getSerie(CodConcepto As String) As String
            Dim serie As String
            serie = IClsDevuelveDts.DevuelveValor("CSERIEPO01", "MGW10006", " WHERE CCODIGOC01='" & CodConcepto.Trim().Replace("'", "''") & "'", "S")
            If serie.Trim() = "NULL" Then
                serie = ""
            End If
            Return serie
        End Function

        ''' <summary>
        ''' Returns the serie stored for the saved document. It is empty when idDocumento is 0 or
        ''' the column is NULL.
        ''' </summary>
        Public Function getDocumentSerie() As String
            Dim serie As String
            If Me.idDocumento <> 0 Then
                If Me.idDocumento <> 0 Then
                    serie = Me.IClsDevuelveDts.DevuelveValor("cseriedo01", "MGW10008", " WHERE CIDDOCUM01=" + Me.idDocumento.ToString(), "S")
                    If serie.Trim() = "NULL" Then
                        serie = ""
                    End If
                Else
                    serie = ""
                End If
            Else
                serie = ""
            End If

            Return serie
        End Function

        ''' <summary>
        ''' Asks the SDK for the next folio without saving anything and keeps the code in lError.
        ''' Str puts a leading space before positive numbers, so 15 becomes " 15" and Trim turns it
        ''' into "15".
        ''' </summary>
        Public Function getSiguienteFolio(CodConcepto As String) As String
            Dim folio As String, fol As Double = 0
            Me.lError = SDK_ADMW.fSiguienteFolio(CodConcepto, Me.getSerie(CodConcepto), fol)
            folio = Str(fol).Trim()
            Return folio
        End Function

        Public Function getMovimientos() As List(Of CLSMovimiento)
            Return Movimientos
        End Function

        ''' <summary>
        ''' Reads a column of the first header row. It returns an empty string outside read mode or
        ''' on any exception, such as no row or an unknown column.
        ''' </summary>
        Public Function getDataDocument(campo As String) As String
            Try
                If Me.type = 0 Then
                    Return dttDocumento.Rows(0)(campo).ToString()
                End If
                Return ""
            Catch ex As Exception
                Return ""
            End Try
        End Function

        Public Function getInfoDocument() As DataTable
            If Me.type = 0 Then
                Return (dttDocumento)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Scans every detail row, so when ids repeat the last match wins. It returns Nothing and
        ''' sets TAG_NO_VALIDO for a new document, and an empty string when no row or column
        ''' matches.
        ''' </summary>
        Public Function getDataDetail(campo As String, idDetalle As String) As String
            Dim data As String
            data = ""
            Try
                If Me.type <> 1 Then
                    For Each dtr As DataRow In Me.dttDetalles.Rows
                        If dtr("CIDMOVIM01").ToString().Trim() = idDetalle.Trim() Then
                            data = dtr(campo).ToString()
                        End If
                    Next
                Else
                    data = Nothing
                    Me.lError = SDK_ADMW.TAG_NO_VALIDO
                End If
            Catch ex As Exception
                data = ""
            End Try
            If data Is Nothing Then Return Nothing
            Return data.Trim()
        End Function

        ''' <summary>
        ''' Answers only when type is 2; otherwise it records OPCION_INVALIDA and returns Nothing.
        ''' </summary>
        Public Function getInfoDetails() As DataTable
            If Me.type = 2 Then
                Return Me.dttDetalles
            Else
                Me.lError = SDK_ADMW.OPCION_INVALIDA
                Return Nothing
            End If
        End Function

        Public Function getLlaveDocumento()
            Return Me.LlaveDocto
        End Function

        ''' <summary>
        ''' Each line's Delete result is ignored, and the list is cleared even when some deletions
        ''' fail.
        ''' </summary>
        Public Sub deleteAllDetails()
            For Each mov As CLSMovimiento In Movimientos
                If mov.Delete(Me.LlaveDocto) = SDK_ADMW.NO_HAY_ERROR Then

                End If
            Next
            Movimientos.Clear()
        End Sub

        ''' <summary>
        ''' Positions the SDK on the key, then deletes the document it found. Both steps store their
        ''' code in lError, and the first failing code is returned.
        ''' </summary>
        Public Function Delete()
            Dim result As Object = SDK_ADMW.NO_ERROR_CATALOGO
            Me.lError = SDK_ADMW.fBuscaDocumento(Me.LlaveDocto)
            result = Me.lError
            If result = SDK_ADMW.NO_HAY_ERROR Then
                Me.lError = SDK_ADMW.fBorraDocumento()
                result = Me.lError
            End If
            Return result
        End Function

        ''' <summary>
        ''' Positive codes are described by the SDK's fError, which writes into a buffer prefilled
        ''' with null characters. Codes that are zero or below are matched against the template
        ''' constants, and any others return an empty string.
        ''' </summary>
        Public Function getMessage() As String
            getMessage = ""
            If Me.lError > 0 Then
                Dim Descripcion As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(SDK_ADMW.CERR_IDMENSAJE + 1)
                Descripcion.Value = New String(ChrW(0), SDK_ADMW.CERR_MENSAJE)
                SDK_ADMW.fError(Me.lError, Descripcion.Value, SDK_ADMW.CERR_MENSAJE)
                getMessage = Descripcion.Value.Trim()
            Else
                Select Case Me.lError
                    '______________________________________________________________________________________________________
                    '                                        Errores Del Template
                    '______________________________________________________________________________________________________

                    Case SDK_ADMW.CONCEPTO_NOEXISTE
                        getMessage = "No existe el concepto"
                    Case SDK_ADMW.DOCUMENTO_NOEXISTE
                        getMessage = "No se puede realizar esta acción con un documento que no existe aún"
                    Case SDK_ADMW.DOCUMENTO_EXISTE
                        getMessage = "No se puede realizar esta acción con un documento existente"
                    Case 10
                        getMessage = "No se puede eliminar el documento por que tiene salidas y/o entradas en el Almacén"

                End Select
            End If

            Return getMessage
        End Function

        ''' <summary>
        ''' Only concept code "2" is checked. Its order rows are summed by folio: a sum of 0 means
        ''' removable, 3 means not (lError 10), and an empty or NULL sum gives DOCUMENTO_NOEXISTE.
        ''' Any other concept returns True and leaves lError unchanged.
        ''' </summary>
        Public Function isRemovable()
            Dim resultado As Object = True
            Select Case Me.lCodConcepto
                Case "2"
                    Dim salidas As String = ""
                    salidas = IClsDevuelveDts.DevuelveValor("SUM(SALIDA_ACT)+ SUM(ENT_PROD)", "planea_produccion ", "WHERE orden=" & Me.lFolio, "S")
                    If salidas <> "NULL" And salidas <> "" Then
                        If CDbl(salidas.Trim()) = 0 Then
                            resultado = True
                            Me.lError = SDK_ADMW.NO_HAY_ERROR
                        Else
                            resultado = False
                            Me.lError = 10
                        End If
                    Else
                        resultado = False
                        Me.lError = SDK_ADMW.DOCUMENTO_NOEXISTE
                    End If
            End Select
            Return resultado
        End Function

    End Class
End Namespace
