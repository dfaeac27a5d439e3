' Turns document-line rows into anonymous objects with renamed column values, and tests rows
' against a stored folio that MatchesFolio compares with each row's CFOLIO column.
Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

    Partial Friend NotInheritable Class RowProjections
        ''' <summary>
        ''' Returns an anonymous-type instance, so callers reach its properties only through late
        ''' binding or reflection; a missing column name raises an error.
        ''' </summary>
        Friend Function ToPartida(c As DataRow) As Object
            ' CTEXTOEX01 reads FORMAEMP and porcentaje reads cimporte03; fechaD is read as a
            ' non-nullable DateTime, so a null CFECHAEX01 fails, while null String columns come
            ' back as Nothing.
            Return New With {.folioD = c.Field(Of Object)("CFOLIO"),
                             .codigoD = c.Field(Of String)("CCODIGOP01"),
                             .nombreD = c.Field(Of String)("CNOMBREP01"),
                             .unidD = c.Field(Of Object)("CUNIDADES"),
                             .fechaD = c.Field(Of DateTime)("CFECHAEX01"),
                             .fechaplan = c.Field(Of Object)("fechaplan"),
                             .CIDPRODU01 = c.Field(Of Object)("CIDPRODU01"),
                             .CIDMOVIM01 = c.Field(Of Object)("CIDMOVIM01"),
                             .CUNIDADE03 = c.Field(Of Object)("CUNIDADE03"),
                             .CTEXTOEX02 = c.Field(Of Object)("CTEXTOEX02"),
                             .CTEXTOEX03 = c.Field(Of Object)("CTEXTOEX03"),
                             .CBANDATO01 = c.Field(Of Object)("CBANDATO01"),
                             .CLIENTEPRO = c.Field(Of Object)("CLIENTEPRO"),
                             .CTEXTOEX01 = c.Field(Of Object)("FORMAEMP"),
                             .CIMPORTE01 = c.Field(Of Object)("CIMPORTE01"),
                             .COBSERVA01 = c.Field(Of Object)("COBSERVA01"),
                             .CIDCLIEN01 = c.Field(Of Object)("CIDCLIEN01"),
                             .CIDDOCUM01 = c.Field(Of Object)("CIDDOCUM01"),
                             .OBSERVAPARTIDA = c.Field(Of String)("OBSERVAPARTIDA"),
                             .PRECIO = c.Field(Of Object)("PRECIO"),
                             .unidadmedida = c.Field(Of String)("unidadmedida"),
                             .porcentaje = c.Field(Of Object)("cimporte03")}
        End Function
    End Class

    Friend NotInheritable Class FolioFilter
        Public Folio As String

        ''' <summary>
        ''' A Nothing source leaves Folio as Nothing rather than failing.
        ''' </summary>
        Public Sub New(other As FolioFilter)
            If other IsNot Nothing Then
                Folio = other.Folio
            End If
        End Sub

        ''' <summary>
        ''' Compares the raw CFOLIO value with Folio through VB's = on Object, so the result depends
        ''' on the column's runtime type.
        ''' </summary>
        Friend Function MatchesFolio(c As DataRow) As Boolean
            Return c.Field(Of Object)("CFOLIO") = Folio
        End Function
    End Class

End Class
End Namespace
