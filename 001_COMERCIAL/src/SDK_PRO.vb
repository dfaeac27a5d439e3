Option Strict Off
Option Explicit On

Imports COMERCIAL.OdbConnection
Imports COMERCIAL.Funciones_Globales

Namespace COMERCIAL
Public Class SDK_PRO

    ''' <summary>
    ''' Shared, so every SDK_PRO instance uses the same engine objects and the same connection
    ''' state.
    ''' </summary>
    Private Shared xenginelibMain As New XEngineLib.clsMain

    Private Shared sdk As New SDK_XEngine.clsMain

    Public Sub ConnectToDatabase(ByVal ruta As String)

        Try
            ' IniFile must be set before any GetIni call. DBSection must be set before each key is
            ' read, since GetIni reads from the current section.
            With xenginelibMain.DataLayer
                .IniFile = ruta
                .DBSection = "RecentDatasources"

                ' An empty DS1 falls back to section DB1. Otherwise the value picks the section,
                ' e.g. DS1 = "3" reads DB3.
                Dim dbPath As String = .GetIni("DS1") ' Ultimo origen de datos utilizado

                If String.IsNullOrEmpty(dbPath) Then
                    .DBSection = "DB1"
                Else
                    .DBSection = "DB" & dbPath
                End If

                ' A connection is attempted only when the chosen section has a DataSource entry,
                ' and a failed connection is shown in a message, as exceptions are below.
                If .GetIni("DataSource") <> "" Then
                    If .CreateConnectionByIniFile() Is Nothing Then
                        'Error al conectar.
                        MessageBox.Show("Error al conectar.", "Error de conexion del SDK")
                    End If
                End If
            End With

        Catch ex As Exception
            ' Exceptions are shown and swallowed, so callers cannot tell whether the connection
            ' succeeded.
            MessageBox.Show(ex.Message, "Error de conexion del SDK")
        End Try

    End Sub

    Public Sub DisconnectToDatabase()

    End Sub

    ''' <summary>
    ''' The product's current cost as the engine holds it. The engine object is reached late-bound.
    ''' </summary>
    Public Function GetProductCost(ByVal ProductID As Integer) As Double
        Dim motor As Object = sdk
        Return motor.GetProductCost(ProductID)
    End Function

    ''' <summary>
    ''' Has the engine create the documents with their movements. Returns the new document's id,
    ''' 0 or less when nothing was created.
    ''' </summary>
    Public Function CreateDocument(ByVal documentos As List(Of tDocumento), ByVal movimientos As List(Of tMovimiento)) As Long
        Dim motor As Object = sdk
        Return motor.CreateDocument(documentos, movimientos)
    End Function

    Public Structure tDocumento
        Public ModuleID As Short
        Public DocRecipientID As Integer
        Public DocumentTypeID As Integer
        Public OwnedBusinessEntityID As Integer
        Public BusinessEntityID As Integer
        Public Title As String
        Public LanguageID As Integer
        Public CurrencyID As Integer
        Public Rate As Double
        Public SubTotal As Double
        Public Total As Double
        Public TotalTax As Double
        Public TotalLetter As String
        Public Balance As Double
        Public PaymentTermID As Integer
        Public FolioPrefix As String
        Public Folio As String
        Public SalesRepContactID As Integer
        Public DiscountGlobalPerc As Single
        Public TotalDiscount As Double
        Public StatusDeliveryID As Short
        Public DepotID As Integer
        Public DepotIDFrom As Integer
        Public TotalCost As Double
        Public CreatedBy As Integer
        Public MustBeSynchronized As Boolean
    End Structure

    Public Structure tMovimiento
        Public ProductID As Integer
        Public Description As String
        Public Quantity As Double
        Public TaxTypeID As Short
        Public TaxPerc As Decimal
        Public UnitPrice As Double
        Public Total As Double
        Public MustBeDelivered As Boolean
        Public CostPrice As Double
        Public ApplyGlobalDiscount As Boolean
        Public ProductKey As String
        Public DeductiblePerc As Decimal
        Public IsBusinessOperation As Boolean
        Public Unit As String
    End Structure

End Class

''' <summary>
''' The VAT of a movement that CrearDoctoPRO passes to the engine: tax type and percentage.
''' </summary>
Public Enum TaxTypeIDIva As Short
    Tasa16 = 1
End Enum

Public Enum TaxPercIva
    Tasa16 = 16
End Enum
End Namespace
