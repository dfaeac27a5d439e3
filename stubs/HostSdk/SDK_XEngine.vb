' Plain stand-in for the host program's engine SDK object SDK_XEngine.clsMain (not the real library).
' SDK_PRO reaches it late-bound for two things: a product's current cost (GetProductCost) and the
' creation of documents with their movements (CreateDocument, as ClsFuncionesSDK.CrearDoctoPRO fills
' them). The stand-in works on the company database the program itself is connected to (the instance,
' user, password and catalog COMERCIAL.OdbConnection holds), in the engine's own tables the program
' also reads: orgProduct (CostPrice), docDocument and docDocumentItem. A field of a document or
' movement that is no column of its table is not stored.
Imports System.Reflection

Namespace SDK_XEngine

    Public Class clsMain

        ''' <summary>The product's CostPrice in orgProduct; 0 when there is no such product.</summary>
        Public Function GetProductCost(ByVal ProductID As Integer) As Double
            Using cn As SqlConnection = Abre(), cmd As New SqlCommand("SELECT CostPrice FROM orgProduct WHERE ProductID = @p0", cn)
                cmd.Parameters.AddWithValue("@p0", ProductID)
                Dim v As Object = cmd.ExecuteScalar()
                Return If(v Is Nothing OrElse IsDBNull(v), 0, Convert.ToDouble(v))
            End Using
        End Function

        ''' <summary>
        ''' Writes each document (SDK_PRO.tDocumento) into docDocument and every movement
        ''' (SDK_PRO.tMovimiento) into docDocumentItem under the last document written. Returns the
        ''' new DocumentID, 0 when there was no document.
        ''' </summary>
        Public Function CreateDocument(ByVal documentos As IEnumerable, ByVal movimientos As IEnumerable) As Long
            Dim idDocumento As Long = 0
            Using cn As SqlConnection = Abre()
                For Each documento As Object In documentos
                    Inserta(cn, "docDocument", documento, Nothing)
                    Using cmd As New SqlCommand("SELECT SCOPE_IDENTITY()", cn)
                        idDocumento = Convert.ToInt64(cmd.ExecuteScalar())
                    End Using
                Next
                If idDocumento > 0 Then
                    For Each movimiento As Object In movimientos
                        Inserta(cn, "docDocumentItem", movimiento, idDocumento)
                    Next
                End If
            End Using
            Return idDocumento
        End Function

        ' One row of the structure's fields that are columns of the table (and DocumentID, when given).
        Private Sub Inserta(ByVal cn As SqlConnection, ByVal tabla As String, ByVal registro As Object, ByVal idDocumento As Object)
            Dim columnas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New SqlCommand("SELECT TOP 0 * FROM " & tabla, cn), lector As SqlDataReader = cmd.ExecuteReader()
                For i As Integer = 0 To lector.FieldCount - 1
                    columnas.Add(lector.GetName(i))
                Next
            End Using
            Dim valores As New Dictionary(Of String, Object)
            If idDocumento IsNot Nothing Then valores("DocumentID") = idDocumento
            For Each campo As FieldInfo In registro.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
                If columnas.Contains(campo.Name) And Not valores.ContainsKey(campo.Name) Then valores(campo.Name) = If(campo.GetValue(registro), DBNull.Value)
            Next
            Dim nombres As List(Of String) = valores.Keys.ToList()
            Using cmd As New SqlCommand("INSERT INTO " & tabla & " (" & String.Join(", ", nombres) & ") VALUES (" & String.Join(", ", nombres.Select(Function(n, i) "@p" & i)) & ")", cn)
                For i As Integer = 0 To nombres.Count - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(nombres(i)))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' The program's current company database.
        Private Function Abre() As SqlConnection
            For Each ensamblado In AppDomain.CurrentDomain.GetAssemblies()
                Dim datos As Type = ensamblado.GetType("COMERCIAL.OdbConnection", False)
                If datos IsNot Nothing Then
                    Dim cadena As New SqlConnectionStringBuilder()
                    cadena.DataSource = CStr(datos.GetField("sInstancia").GetValue(Nothing))
                    cadena.InitialCatalog = CStr(datos.GetField("ruta").GetValue(Nothing))
                    cadena.UserID = If(CStr(datos.GetField("sUsuario").GetValue(Nothing)), "")
                    cadena.Password = If(CStr(datos.GetField("sPassword").GetValue(Nothing)), "")
                    Dim cn As New SqlConnection(cadena.ConnectionString)
                    cn.Open()
                    Return cn
                End If
            Next
            Throw New InvalidOperationException("No hay empresa abierta")
        End Function

    End Class

End Namespace
