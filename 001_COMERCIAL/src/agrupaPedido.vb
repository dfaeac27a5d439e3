Namespace COMERCIAL
''' <summary>
''' One line of a grouped order (FRMPLN04): the source order's document and movement, and the
''' document and movement of the new grouped order they go to. All values are ids held as text.
''' </summary>
Public Class agrupaPedido
    Public Property idDocumentoOrigen As String
    Public Property idMovimientoOrigen As String
    Public Property IdDocumentoDestino As String
    Public Property idMovimientoDestino As String
End Class
End Namespace
