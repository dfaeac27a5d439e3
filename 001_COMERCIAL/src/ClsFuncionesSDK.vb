' Builds one document and its line movements through the SDK_ADMW functions, which write field
' values by name into whatever record the last insert call opened. Documentos opens a document
' header, writes each field in a fixed order, saves it, and then looks up the stored document id
' in table Mgw10008 by concept, series and folio. Movimientos inserts one movement, links it to a
' document through iddocum, writes its fields and saves it. Every field write is checked, and the
' first nonzero SDK code ends the method. On such a failure, falla or falla2 shows the SDK error
' text with a field label and deletes the document, so a rejected movement also discards its
' header.
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Namespace COMERCIAL
Partial Public Class ClsFuncionesSDK
    'Variables a utilizar
    Public slIdDocumento As Long
    Public idMovimientos() As Long

    ''' <summary>
    ''' Used only by Documentos, to read back the id of the document it has just saved.
    ''' </summary>
    Dim iclsDevuelveDts As New CLSdevuelveDts
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim iClsFuncionesTK As New ClsFuncionesTK

    'Objetos del SDK
    Dim sdk_pro As New SDK_PRO
    Dim Documento As SDK_PRO.tDocumento = Nothing
    Dim Movimiento As SDK_PRO.tMovimiento = Nothing

    Dim DataDocto As New List(Of SDK_PRO.tDocumento)
    Dim DataMovto As New List(Of SDK_PRO.tMovimiento)
    'Metodos

    Public Function Documentos(ByVal concepto As String, ByVal fecha As String, ByVal serie As String, _
       ByVal referencia As String, ByVal folio As String, ByVal cliPro As String, _
       ByVal RazonSocial As String, ByVal rfc As String, ByVal codAgen As String, _
       ByVal oCompMp As String, ByVal fechaVen As String, ByVal FechaEnt As String, _
       ByVal idMoneda As String, ByVal idTipoCamb As String, ByVal txtExt1 As String, _
       ByVal txtExt2 As String, ByVal txtExt3 As String, ByVal Impreso As String, _
       ByVal observ As String, ByVal cusaclie01 As String, ByVal idconce As String, _
       ByVal totalG As String, Optional ByVal cneto As String = "0", Optional ByVal cimpuest As String = "0") As String

        ' cadenaError stays empty until the final lookup, so every early Return gives the caller
        ' an empty string. An empty result is the only sign that the header was rejected and the
        ' document was already deleted by falla.
        Dim numError As Integer
        Dim cadenaError As String = ""

        'modificar encabezado del documento
        Call SDK_ADMW.fInsertarDocumento()

        ' Field writes start right after fInsertarDocumento and go one at a time. A nonzero code
        ' from any write skips all later fields and the save.
        numError = SDK_ADMW.fSetDatoDocumento("Ciddocum02", concepto)
        If Not numError = 0 Then
            Call falla(numError, "")
            Return cadenaError
        End If

        ' The second argument to falla is only the label shown in the message box. It does not
        ' select the field, and here it names a different field from the one being written.
        numError = SDK_ADMW.fSetDatoDocumento("cidconce01", idconce)
        If Not numError = 0 Then
            Call falla(numError, "Ciddocum02")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("cFecha", fecha)
        If Not numError = 0 Then
            Call falla(numError, "cFecha")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CSERIEDOCUMENTO", serie)
        If Not numError = 0 Then
            Call falla(numError, "cseriedo01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("Creferencia", referencia)
        If Not numError = 0 Then
            Call falla(numError, "creferen01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("Cfolio", folio)
        If Not numError = 0 Then
            Call falla(numError, "cFolio")
            Return cadenaError
        End If


        numError = SDK_ADMW.fSetDatoDocumento("cusaclie01", cusaclie01)
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If

        ' cusaclie01 is a String compared with the number 0, so it is converted numerically: "0"
        ' and "0.00" both skip the client block. Text that is not numeric raises a conversion
        ' error instead of a return code. Client id, business name, RFC and agent code are written
        ' only when the value is nonzero.
        If Not cusaclie01 = 0 Then

            numError = SDK_ADMW.fSetDatoDocumento("cidclien01", cliPro)
            If Not numError = 0 Then
                Call falla(numError, "cidclien01")
                Return cadenaError
            End If
            numError = SDK_ADMW.fSetDatoDocumento("CRAZONSOCIAL", RazonSocial)
            If Not numError = 0 Then
                Call falla(numError, "crazonso01")
                Return cadenaError
            End If
            numError = SDK_ADMW.fSetDatoDocumento("crfc", rfc)
            If Not numError = 0 Then
                Call falla(numError, "crfc")
                Return cadenaError
            End If

            numError = SDK_ADMW.fSetDatoDocumento("cCodigoAgente", codAgen)
            If Not numError = 0 Then
                Call falla(numError, "cidagente")
                Return cadenaError
            End If

        End If
        ' When the caller omits them, Cneto and Cimpuesto1 are written as "0". These writes run
        ' for every document, whether or not it uses a client.
        numError = SDK_ADMW.fSetDatoDocumento("Cneto", cneto)
        If Not numError = 0 Then
            Call falla(numError, "cidagente")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("Cimpuesto1", cimpuest)
        If Not numError = 0 Then
            Call falla(numError, "cidagente")
            Return cadenaError
        End If


        numError = SDK_ADMW.fSetDatoDocumento("CFECHAVENCIMIENTO", fechaVen)
        If Not numError = 0 Then
            Call falla(numError, "cfechave01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("cfechaen01", FechaEnt)
        If Not numError = 0 Then
            Call falla(numError, "cfechaen01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CIDMONEDA", idMoneda)
        If Not numError = 0 Then
            Call falla(numError, "cidmoneda")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CTIPOCAMBIO", idTipoCamb)
        If Not numError = 0 Then
            Call falla(numError, "ctipocam01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CTEXTOEXTRA1", txtExt1)
        If Not numError = 0 Then
            Call falla(numError, "ctextoex01")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CTEXTOEXTRA2", txtExt2)
        If Not numError = 0 Then
            Call falla(numError, "ctextoex02")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("CTEXTOEXTRA3", txtExt3)
        If Not numError = 0 Then
            Call falla(numError, "ctextoex03")
            Return cadenaError
        End If


        numError = SDK_ADMW.fSetDatoDocumento("CIMPRESO", Impreso)
        If Not numError = 0 Then
            Call falla(numError, "cimpreso")
            Return cadenaError
        End If

        numError = SDK_ADMW.fSetDatoDocumento("COBSERVACIONES", observ)
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If

        ' Csistorig is always written as "0" and Cestadoc01 as "1", whatever the caller passes.
        numError = SDK_ADMW.fSetDatoDocumento("Csistorig", "0")
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If

        ' Cnatural01 follows the same numeric test on cusaclie01: "0" for documents that use a
        ' client and "2" for those that do not. For example, cusaclie01 "1" gives "0", and "0"
        ' gives "2".
        If Not cusaclie01 = 0 Then

            numError = SDK_ADMW.fSetDatoDocumento("Cnatural01", "0")
            If Not numError = 0 Then
                Call falla(numError, "cObserva01")
                Return cadenaError
            End If
        Else
            numError = SDK_ADMW.fSetDatoDocumento("Cnatural01", "2")
            If Not numError = 0 Then
                Call falla(numError, "cObserva01")
                Return cadenaError
            End If
        End If

        numError = SDK_ADMW.fSetDatoDocumento("Cestadoc01", "1")
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If


        ' The same totalG string is written to both Ctotalun01 and Cunidade01, so the two fields
        ' always hold an equal value for documents made here.
        numError = SDK_ADMW.fSetDatoDocumento("Ctotalun01", totalG)
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If
        numError = SDK_ADMW.fSetDatoDocumento("Cunidade01", totalG)
        If Not numError = 0 Then
            Call falla(numError, "cObserva01")
            Return cadenaError
        End If


        ' The save runs only after every header write returned zero.
        numError = SDK_ADMW.fGuardaDocumento
        If Not numError = 0 Then
            ' Code 15012 and every other nonzero code take the same path: the SDK text is shown,
            ' the document is discarded, and an empty string is returned.
            If numError = 15012 Then
                Call falla(numError, "")
            Else
                Call falla(numError, "")
            End If
            Return cadenaError
        End If
        ' After a save, the id is read back by concept, series and folio rather than taken from
        ' the SDK. Val turns concepto and folio into numbers, and InvariantCulture keeps a '.'
        ' decimal separator. Single quotes in serie are doubled. For example, concepto "4", serie
        ' "A'B" and folio "12" give WHERE Ciddocum02=4 and Cseriedo01='A''B' and Cfolio=12. Text
        ' that is not numeric becomes 0 through Val.
        cadenaError = iclsDevuelveDts.DevuelveValor("Ciddocum01", _
           "Mgw10008", "WHERE Ciddocum02=" & Val(concepto).ToString(System.Globalization.CultureInfo.InvariantCulture) & " and " & _
          "Cseriedo01='" & Replace(serie, "'", "''") & "' and Cfolio=" & Val(folio).ToString(System.Globalization.CultureInfo.InvariantCulture), "S")

        Return cadenaError

    End Function

    ''' <summary>
    ''' Adds one line to an existing document, identified by iddocum, and reports problems only
    ''' through message boxes, so the caller gets no result value. The partida argument is passed on
    ''' to falla2 with each failure.
    ''' </summary>
    Public Sub Movimientos(ByVal iddocum As Integer, ByVal nummov As String, ByVal idprod As String, _
           ByVal idalmacen As String, ByVal cant As String, ByVal precio As String, _
           ByVal costo As String, ByVal neto As String, ByVal impuesto1 As String, _
           ByVal porcent1 As String, ByVal impuesto2 As String, ByVal porcent2 As String, _
           ByVal ctotal As String, ByVal idmovto2 As String, ByVal unidad5 As String, _
           ByVal textext1 As String, ByVal textoext2 As String, ByVal textoext3 As String, _
           ByVal importe1 As String, ByVal importe2 As String, ByVal importe3 As String, _
           ByVal importe4 As String, ByVal scmovto As String, ByVal partida As String, _
           ByVal cIdunidad As String)
        Dim numError As Integer

        'modifica el movimiento del documento
        numError = SDK_ADMW.fInsertarMovimiento()
        ' If the movement cannot be inserted, a generic message is shown and the method exits
        ' without calling falla2. The document header is therefore kept, unlike with the failures
        ' below.
        If Not numError = 0 Then
            MsgBox("No se pudo guardar el Documento", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' iddocum is converted with CStr because every SDK field value is passed as text.
        numError = SDK_ADMW.fSetDatoMovimiento("Ciddocumento", CStr(iddocum))
        If Not numError = 0 Then
            Call falla2(numError, "Ciddocum01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CNUMEROMOVIMIENTO", nummov)
        If Not numError = 0 Then
            Call falla2(numError, "Cnumerom01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("Cidprodu01", idprod)
        If Not numError = 0 Then
            Call falla2(numError, "cidprodu01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPORTEEXTRA1", importe1)
        If Not numError = 0 Then
            Call falla2(numError, "Cimporte01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPORTEEXTRA2", importe2)
        If Not numError = 0 Then
            Call falla2(numError, "Cimporte02", partida)
            Exit Sub

        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPORTEEXTRA3", importe3)
        If Not numError = 0 Then
            Call falla2(numError, "Cimporte03", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPORTEEXTRA4", importe4)
        If Not numError = 0 Then
            Call falla2(numError, "Cimporte04", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CTEXTOEXTRA1", textext1)
        If Not numError = 0 Then
            Call falla2(numError, "Ctextoex01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CTEXTOEXTRA2", textoext2)
        If Not numError = 0 Then
            Call falla2(numError, "Ctextoex02", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CTEXTOEXTRA3", textoext3)
        If Not numError = 0 Then
            Call falla2(numError, "Ctextoex03", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("Cidalmacen01", idalmacen)
        If Not numError = 0 Then
            Call falla2(numError, "Cidalmacen", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CUNIDADES", cant)
        If Not numError = 0 Then
            Call falla2(numError, "Cunidades", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("cPrecio", precio)
        If Not numError = 0 Then
            Call falla2(numError, "Cprecio", partida)
            Exit Sub
        End If


        numError = SDK_ADMW.fSetDatoMovimiento("CCOSTOCAPTURADO", costo)
        If Not numError = 0 Then
            Call falla2(numError, "Ccostoca01", partida)
            Exit Sub
        End If

        ' impuesto1 and impuesto2 are written to the discount percentage fields, and porcent1 and
        ' porcent2 to CIMPUESTO1 and CIMPUESTO2. Callers must supply each argument by this
        ' mapping, not by its name.
        numError = SDK_ADMW.fSetDatoMovimiento("CPORCENTAJEDescuento1", impuesto1)
        If Not numError = 0 Then
            Call falla2(numError, "Cimpuesto01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CPORCENTAJEdescuento2", impuesto2)
        If Not numError = 0 Then
            Call falla2(numError, "Cimpuesto2", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPUESTO1", porcent1)
        If Not numError = 0 Then
            Call falla2(numError, "Cporcent01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CIMPUESTO2", porcent2)
        If Not numError = 0 Then
            Call falla2(numError, "Cporcent02", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CidMovto02", idmovto2)
        If Not numError = 0 Then
            Call falla2(numError, "Cidmoto02", partida)
            Exit Sub
        End If


        ' Failures on these writes, and on the fixed Cafectad flags below, all report the label
        ' "Ciddocum01" whatever field failed.
        numError = SDK_ADMW.fSetDatoMovimiento("CUNIDADESORIGEN", unidad5)
        If Not numError = 0 Then
            Call falla2(numError, "Ciddocum01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("Cidunidad", cIdunidad)
        If Not numError = 0 Then
            Call falla2(numError, "Ciddocum01", partida)
            Exit Sub
        End If


        ' Cafectad02 and Cafectad01 are always written as "1"; no parameter controls them.
        numError = SDK_ADMW.fSetDatoMovimiento("Cafectad02", "1")
        If Not numError = 0 Then
            Call falla2(numError, "Ciddocum01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("Cafectad01", "1")
        If Not numError = 0 Then
            Call falla2(numError, "Ciddocum01", partida)
            Exit Sub
        End If

        numError = SDK_ADMW.fSetDatoMovimiento("CSCMOVTO", scmovto)
        If Not numError = 0 Then
            Call falla2(numError, "Cscmovto", partida)
            Exit Sub
        End If

        '-----------------------------------
        numError = SDK_ADMW.fGuardaMovimiento()
        ' fError runs right after the save, before numError is tested, and its buffer is not used
        ' afterwards.
        SDK_ADMW.fError(numError, Space(458), 458)

        ' Any error shows the SDK text and discards the document. -1280, the insufficient stock
        ' case, shows the stock notice first.
        If Not numError = 0 Then
            ' -1280 adds a stock notice ahead of the usual SDK error box, and then takes the same
            ' falla2 path that deletes the document.
            If numError = -1280 Then
                MsgBox("El producto no tiene existencias suficeintes", MsgBoxStyle.Information)
            End If
            Call falla2(numError, "", partida)
        End If

    End Sub

    ''' <summary>
    ''' Handles header failures. It pads a string to 4000 spaces, passes it to fError with a length
    ''' of 307, and shows that text plus the field label in a critical-style box (16). It then
    ''' cancels the pending header edit and deletes the document, in that order.
    ''' </summary>
    Private Sub falla(ByVal numError As Integer, ByVal campo As String)

        Dim cadError As String = Space(4000)
        SDK_ADMW.fError(numError, cadError, 307)

        ' The buffer is shown as it stands after fError, so any unused padding appears in the
        ' message before " en el campo :".
        MsgBox(cadError & " en el campo :" & campo, 16)

        SDK_ADMW.fCancelarModificacionDocumento()
        SDK_ADMW.fBorraDocumento()

    End Sub
    ''' <summary>
    ''' Handles movement failures in the same way as falla, with a 2000-space buffer and length 508.
    ''' Style 17 adds an OK/Cancel button pair to the critical icon, but the button the user picks
    ''' is not read, so cleanup always runs.
    ''' </summary>
    Private Sub falla2(ByVal numError As String, ByVal campo As String, ByVal partida As String)
        Dim cadError As String = Space(2000)
        SDK_ADMW.fError(numError, cadError, 508)

        MsgBox(cadError & " en el campo :" & campo, 17)

        SDK_ADMW.fCancelaCambiosMovimiento()
        ' The pending movement changes are cancelled first, and then the whole document is
        ' deleted, not just the failing line.
        SDK_ADMW.fBorraDocumento()

    End Sub
End Class
End Namespace
