' Carries one movement line through creation, change and removal with the SDK_ADMW calls. An
' instance is filled either from caller values, with the unit cost read from Mgw10005, or from an
' existing Mgw10010 row found by id. Grabar copies the fields into the SDK structure and chains
' the calls, stopping at the first nonzero code. Delete and Update locate the line by
' idMovimiento, edit and save it, then call Afecta on the document. The last code is kept in
' lError for getMessage.
#Region "Importaciones"

Imports System
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

#End Region

Namespace COMERCIAL
Public Class CLSMovimiento

#Region "Variables"

    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim iClsFuncionesTK As New ClsFuncionesTK
    Dim iClsFuncionesSDK As New ClsFuncionesSDK

    Dim lError As Integer = 0
    ''' <summary>
    ''' Reset by initStructure and filled from the public fields by SetInformationtoStructure before
    ''' Grabar hands it to fAltaMovimiento.
    ''' </summary>
    Dim Movimiento As SDK_ADMW.tMovimiento = Nothing
    Public idMovimiento As Integer = 0
    Public dttMovimiento As New DataTable
    Public lCodAlmacen As String
    Public lCodClasificacion As String
    Public lCodProdSer As String
    Public lConsecutivo As Integer = 0
    Public lCosto As Double = 0
    Public lPrecio As Double = 0
    Public lReferencia As String
    Public lUnidades As Double = 0
    Public FechaExtra01 As Date
    Public lNProducto As String = ""
    Private enconder As New System.Text.UTF8Encoding
    Dim dttDetalle As New DataTable

#End Region

    Public Sub New()
    End Sub

    Public Sub New(ByVal mCodAlmacen As String, ByVal mCodProdSer As String, ByVal mConsecutivo As Integer, ByVal mPrecio As Double, _
                    ByVal mReferencia As String, ByVal mUnidades As Double, ByVal mFecha As String)

        Movimiento = Nothing

        initStructure()

        lCodAlmacen = mCodAlmacen
        lCodProdSer = mCodProdSer
        lConsecutivo = mConsecutivo
        ' The cost is Ccostoes01 of Mgw10005 for the trimmed product code. Doubling single quotes
        ' lets a code such as O'X sit inside the SQL string literal.
        lCosto = CDbl(IClsDevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", _
                                                    "WHERE Ccodigop01 = '" & Replace(Trim(mCodProdSer), "'", "''") & "'", "S"))
        lPrecio = mPrecio
        lReferencia = mReferencia
        lUnidades = mUnidades
        FechaExtra01 = mFecha
    End Sub

    Public Sub New(ByVal _IdMovimiento As Integer, ByVal mCodAlmacen As String, ByVal mCodProdSer As String, ByVal mConsecutivo As Integer, ByVal mPrecio As Double, _
                    ByVal mReferencia As String, ByVal mUnidades As Double, ByVal mFecha As String)

        idMovimiento = _IdMovimiento
        Movimiento = Nothing
        initStructure()

        lCodAlmacen = mCodAlmacen
        lCodProdSer = mCodProdSer
        lConsecutivo = mConsecutivo
        lCosto = CDbl(IClsDevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", _
                                                    "WHERE Ccodigop01 = '" & Replace(Trim(mCodProdSer), "'", "''") & "'", "S"))
        lPrecio = mPrecio
        lReferencia = mReferencia
        lUnidades = mUnidades
        FechaExtra01 = CDate(mFecha)
    End Sub

    ''' <summary>
    ''' Loads an existing line by id. The query must return a row, because Rows(0) on an empty table
    ''' throws. Codes come from the joined Mgw10003 and Mgw10005 tables, and lCosto stays 0.
    ''' </summary>
    Public Sub New(ByVal _idMovimiento As String)
        Movimiento = Nothing
        initStructure()

        idMovimiento = _idMovimiento
        dttDetalle = IClsDevuelveDts.DevuelveDTS("CIDMOVIM01, CIDDOCUM01,CNUMEROM01, CCODIGOP01, CCODIGOA01, CUNIDADES, CREFEREN01, CPRECIO, M10.CFECHAEX01,M10.CNOMBREP01", _
                                                     "MGW10010 M10 INNER JOIN MGW10005 M05 ON (M10.CIDPRODU01=M05.CIDPRODU01) INNER JOIN MGW10003 M03 ON (M10.CIDALMACEN=M03.CIDALMACEN)",
                                                     "WHERE Cidmovim01=" & idMovimiento, 0).Tables(0)

        lCodAlmacen = dttDetalle.Rows(0)("CCODIGOA01").ToString().Trim()
        lCodProdSer = dttDetalle.Rows(0)("CCODIGOP01").ToString().Trim()
        lConsecutivo = CInt(dttDetalle.Rows(0)("CNUMEROM01").ToString().Trim())
        lPrecio = CDbl(dttDetalle.Rows(0)("CPRECIO").ToString().Trim())
        lReferencia = dttDetalle.Rows(0)("CREFEREN01").ToString().Trim()
        lUnidades = CDbl(dttDetalle.Rows(0)("CUNIDADES").ToString().Trim())
        FechaExtra01 = CDate(dttDetalle.Rows(0)("CFECHAEX01").ToString().Trim())
        lNProducto = dttDetalle.Rows(0)("CNOMBREP01").ToString().Trim()
    End Sub

#Region "Funciones y procedimientos Publicos"
    Public Sub SetInformationtoStructure()
        If lCodProdSer <> "" Then
            Dim mCodProd As String = Trim(lCodProdSer)

            ' The public code fields are replaced by the f_RellenaConBlancos results for widths 25
            ' and 30. An empty product code leaves the structure untouched.
            lCodAlmacen = Funciones_Globales.f_RellenaConBlancos(lCodAlmacen, 25)
            lCodProdSer = Funciones_Globales.f_RellenaConBlancos(lCodProdSer, 30)
            Movimiento.aCodAlmacen = lCodAlmacen
            Movimiento.aCodProdSer = lCodProdSer
            Movimiento.aConsecutivo = lConsecutivo
            Movimiento.aCosto = lCosto
            Movimiento.aPrecio = lPrecio
            Movimiento.aUnidades = lUnidades
        End If
    End Sub

    Private Sub initStructure()
        Movimiento.aConsecutivo = 0
        Movimiento.aCosto = 0
        Movimiento.aPrecio = 0
        Movimiento.aUnidades = 0
    End Sub

    ''' <summary>
    ''' Returns the SDK code, which is 0 on success. The date is not in the structure, so after
    ''' fAltaMovimiento the line is reopened and Cfechaex01 is set as MM/dd/yyyy text before
    ''' fGuardaMovimiento saves it. Each step runs only if the previous one returned 0.
    ''' </summary>
    Public Function Grabar(ByVal idDocumento As Integer)
        initStructure()
        SetInformationtoStructure()
        lError = fAltaMovimiento(idDocumento, idMovimiento, Movimiento)

        If lError = 0 Then
            lError = fEditarMovimiento()
            If lError = 0 Then
                lError = fSetDatoMovimiento("Cfechaex01", CStr(FechaExtra01.ToString("MM/dd/yyyy")))
                If lError = 0 Then
                    lError = fGuardaMovimiento()
                End If
            End If
        End If
        Grabar = lError
    End Function

    Public Function Delete(ByVal LlaveDocto) As Object
        ' A step counts as successful when its return equals lError, which is compared here and
        ' not assigned. On success, units and price are saved as 0 and Afecta runs on the
        ' document. Only then are the rows removed from Mgw10010 and planea_produccion.
        Delete = (lError = 0)
        Dim iDocumento As SDK_ADMW.tLlaveDocto = LlaveDocto
        If fBuscarIdMovimiento(idMovimiento) = 0 Then
            Delete = (lError = fEditarMovimiento())
            If Delete = True Then
                Delete = (lError = fSetDatoMovimiento("Cunidades", "0"))
                If Delete = True Then
                    Delete = (lError = fSetDatoMovimiento("Cprecio", "0"))
                    If Delete = True Then
                        Delete = (lError = fGuardaMovimiento())
                        If Delete = True Then
                            Afecta(LlaveDocto)

                            IClsManttoTablas.operacion("DELETE FROM Mgw10010 WHERE Cidmovim01=" & idMovimiento)
                            'Borrar en la tabla de planea produccion

                            IClsManttoTablas.operacion("DELETE FROM planea_produccion WHERE Cidmovim01=" & idMovimiento)
                        End If
                    End If
                End If
            End If
        End If
    End Function

    Private Sub Afecta(ByVal LlaveDocto As SDK_ADMW.tLlaveDocto)
        ' This local lError hides the field, so these codes never reach getMessage; a failure is
        ' reported at once through MensajeError.
        Dim lError As Integer = fAfectaDocto(LlaveDocto, False)    'Modificado para que no actulice existencia bAfectaExistencias
        If lError <> 0 Then
            MensajeError(lError)
        Else
            lError = fDocumentoImpreso(0)  'Actualizar como Impreso
        End If
    End Sub

    Public Function Update(ByVal LlaveDocto As Object, ByVal campo As String, ByVal valor As String) As Integer
        Dim iDocumento As SDK_ADMW.tLlaveDocto = LlaveDocto

        Update = (lError = 0)
        ' The comparisons yield Booleans that become Integer on return: True is -1 and False is 0,
        ' so nonzero means each step matched lError. Afecta runs after fGuardaMovimiento whatever
        ' that call returned.
        Update = (lError = fBuscarIdMovimiento(idMovimiento))
        If (Update <> 0) Then
            Update = lError = fEditarMovimiento()
            If (Update <> 0) Then
                Update = (lError = fSetDatoMovimiento(campo, valor))
                If (Update <> 0) Then
                    Update = (lError = fGuardaMovimiento())
                    Afecta(LlaveDocto)
                End If
            End If
        Else

        End If
        Return Update
    End Function

#End Region

#Region "Funciones y procedimientos privados"
    'valida si el producto se puede alterar el costo o cantidad en la tabla de movimientos
    'si puede ser alterado manda un true
    Public Function isEditable() As Boolean
        Dim str As String = ""

        ' An empty or "NULL" result, or a total of 0, gives True with lError 0. For example,
        ' SALIDA_ACT summing to 2 and ENT_PROD to 0 gives 2, so the result is False with lError 7.
        str = IClsDevuelveDts.DevuelveValor("SUM(SALIDA_ACT)+ SUM(ENT_PROD)", "PLANEA_PRODUCCION ", "WHERE CIDMOVIM01=" & idMovimiento, "S")
        If str <> "NULL" And str <> "" Then
            If CDbl(str.Trim()) = 0 Then
                isEditable = True
                lError = 0
            Else
                isEditable = False
                lError = 7
            End If
        Else
            isEditable = True
            lError = 0
        End If
    End Function

    Public Function getMessage() As String
        Dim Message As String = ""
        ' Only positive codes, such as the 7 from isEditable, produce text. fError receives a
        ' 36-character buffer filled with null characters and a length of 35.
        If lError > 0 Then
            Dim codError As New VB6.FixedLengthString(36)
            codError.Value = New String(Chr(0), 36)
            fError(lError, codError.Value, 35)
            Message = codError.Value.Trim
        Else
            Select Case lError
                Case 10
                    Message = "No se puede editar el movimiento " & idMovimiento & " del producto " & lCodProdSer.Trim & " por que tiene salidas y/o entradas de Almacen"
            End Select
        End If
        Return Message
    End Function

#End Region

End Class
End Namespace
