' Business rules for characteristics and their values, sitting between the screen and the data
' classes. Required fields and duplicate codes are checked through CLSdevuelveDts lookups before
' clsCDatCaracteristicas and ClsCDatValorCaracteristicas are called in order: the parent row
' before its values on insert, and the values before the parent on delete. Before deleting, it
' searches prinovioCaract_valor texts for the characteristic and value ids and refuses when a
' model uses them. Problems are reported back through msgError, which is set only on failure
' paths.
Namespace COMERCIAL
Public Class clsCLogCaracteristicas

#Region "Atributos"

    ''' <summary>
    ''' Lookup helper for single values; this class treats the returned text NULL as no row found.
    ''' </summary>
    Dim iclsDevuelveDts As CLSdevuelveDts

    Dim iclsCapDatCaracteristicas As clsCDatCaracteristicas

#End Region

#Region "Metodos"

    Sub New()
        iclsDevuelveDts = New CLSdevuelveDts()
        iclsCapDatCaracteristicas = New clsCDatCaracteristicas

    End Sub

    Public Sub agregar(ByRef enti_Caracteristica As ClsEnt_Caracteristicas, ByRef msgError As String, ByRef valores As List(Of ClsEnt_ValorCaracteristicas))
        Dim codigoCaract As String
        Dim intResultadoOperacion As Byte

        'Valida que los datos Necesarios no sean vacios
        If (enti_Caracteristica.Codigo_caracteristicas.ToString.Trim() = "" Or enti_Caracteristica.Descrip_Caracteristica.ToString.Trim() = "") Then
            msgError = "Los datos son obligatorios"
            Exit Sub
        End If
        'validamos que no exista codigo
        codigoCaract = iclsDevuelveDts.DevuelveValor("Codigo", "tkscaracteristicas", "WHERE Codigo='" & enti_Caracteristica.Codigo_caracteristicas.ToString.Trim().Replace("'", "''") & "'", "S")

        'Si Existe el código
        If codigoCaract <> "NULL" Then
            'informacion a usuario de que ya existe codigo
            msgError = "El código de la caracteristica ya existe..."
            Exit Sub
        End If

        intResultadoOperacion = Me.iclsCapDatCaracteristicas.agregar(enti_Caracteristica)

        If intResultadoOperacion = manConstantes.OPERACION_EXITOSA Then
            Dim clsdat_valor As ClsCDatValorCaracteristicas
            clsdat_valor = New ClsCDatValorCaracteristicas()

            ' The new Idcaract is read back by code, since agregar does not return it, and is used
            ' as the parent id of every value.
            Dim intResultado As Byte = clsdat_valor.agregarValor(valores, iclsDevuelveDts.DevuelveValor("Idcaract", "tkscaracteristicas", "WHERE Codigo='" & enti_Caracteristica.Codigo_caracteristicas.ToString.Trim().Replace("'", "''") & "'", "S"))
            If intResultado = manConstantes.OPERACION_FALLO Then
                msgError = "Error al guardar los valores de la Caractéristica"
            End If
        Else
            'Envia el mensaje de error 
            msgError = "Error al guardar los datos"
        End If


    End Sub

    Public Sub eliminar(ByRef enti_Caracteristica As ClsEnt_Caracteristicas, ByRef msgError As String, ByRef grid As DataGridView)
        'Validamos que el contenido de la llave principal en la entidad refiere n
        If (enti_Caracteristica.Codigo_caracteristicas = "" Or enti_Caracteristica.Descrip_Caracteristica = "") Then
            'Envia el mensaje de error 
            msgError = "No hay elementos para borrar"
            Exit Sub
        End If
        'Elimnar Valores del tipo Compacto
        Dim seElimina = OPERACION_EXITOSA
        ' For each grid row it builds the text IdCaract-value, e.g. 7 and 3 give 7-3, and searches
        ' model value texts containing it.
        For i As Integer = 0 To grid.RowCount - RENGLON_INICIAL Step 1
            Dim valorcom As String = CStr(enti_Caracteristica.IdCaract_Caracteristica & "-" & grid.Item(NCOMPACTO, i).Value)
            Dim idCar As String = iclsDevuelveDts.DevuelveValor("Valorcarac", "prinovioCaract_valor", "WHERE valorcarac LIKE '%" & valorcom.Replace("'", "''") & "%'", "S").Trim()
            ' Unused values are deleted one by one; a used one sets seElimina to failure, which
            ' blocks deleting the characteristic, while the unused values already deleted stay
            ' deleted.
            If idCar = "NULL" Then
                Dim clsdat_valor As New ClsCDatValorCaracteristicas()
                clsdat_valor.eliminaValor(grid.Item(NCOMPACTO, i).Value, manConstantes.VALOR_CARACT_LARGO)
            Else
                seElimina = OPERACION_FALLIDA
            End If
        Next


        If seElimina = OPERACION_EXITOSA Then


            'validamos que el codigo no se encuentre registrado en ningun modelo
            If iclsDevuelveDts.DevuelveValor("Valorcarac", "prinovioCaract_valor", "WHERE valorcarac like'%" & CStr(enti_Caracteristica.IdCaract_Caracteristica) & "'", "S") = "NULL" Then
                ' Deletes the remaining values by Idcaract and then the characteristic row itself.
                iclsCapDatCaracteristicas.elimina(enti_Caracteristica.IdCaract_Caracteristica)

            Else
                'lanza advertencia
                msgError = "No se puede borra la Caracteristica ya que ha sido asignado a un modelo"

            End If


        End If


    End Sub

    Public Sub actualiza(ByRef enti_Caracteristica As ClsEnt_Caracteristicas, ByRef msgError As String, ByRef valores As List(Of ClsEnt_ValorCaracteristicas))
        Dim intResultadoOperacion As Byte
        'Valida que los datos Necesarios no sean vacios
        If (enti_Caracteristica.Codigo_caracteristicas = "" Or enti_Caracteristica.Descrip_Caracteristica = "") Then
            msgError = "No se puede realizar la operación de actualización"
            Exit Sub
        End If

        ' Updates the code and description of the row keyed by IdCaract_Caracteristica; afterwards
        ' the list values are inserted as new rows, not updated.
        intResultadoOperacion = iclsCapDatCaracteristicas.actualiza(enti_Caracteristica.IdCaract_Caracteristica, enti_Caracteristica)

        ' Values are added only when the returned status equals
        ' manConstantes.MODIFICACION_EXITOSA.
        If intResultadoOperacion = manConstantes.MODIFICACION_EXITOSA Then
            Dim clsdat_valor As ClsCDatValorCaracteristicas
            clsdat_valor = New ClsCDatValorCaracteristicas()
            Dim intResultado As Byte = clsdat_valor.agregarValor(valores, enti_Caracteristica.IdCaract_Caracteristica)
            If intResultado = manConstantes.OPERACION_FALLO Then
                msgError = "Error al guardar los valores de la Caractéristica"
            End If
        Else
            'Envia el mensaje de error 
            msgError = "Error al actualizar"

        End If
    End Sub

    ' Metodo elimina valor
    Public Sub eliminaValor(ByRef enti_Valorcaracteristica As ClsEnt_ValorCaracteristicas, ByRef msgError As String, ByRef enti_Caracteristicas As ClsEnt_Caracteristicas)

        ' Same usage test as eliminar for one value: IdCaract 7 and Idvalor 3 give the pattern
        ' %7-3%, and any match blocks the deletion.
        Dim valorcom As String = CStr(enti_Caracteristicas.IdCaract_Caracteristica & "-" & enti_Valorcaracteristica.IdValor_ValorCaracteristicas)
        Dim idCar As String = iclsDevuelveDts.DevuelveValor("Valorcarac", "prinovioCaract_valor", "WHERE valorcarac LIKE '%" & valorcom.Replace("'", "''") & "%'", "S").Trim()

        If idCar = "NULL" Then
            Dim clsdat_valor As ClsCDatValorCaracteristicas
            clsdat_valor = New ClsCDatValorCaracteristicas()
            clsdat_valor.eliminaValor(enti_Valorcaracteristica.IdValor_ValorCaracteristicas, manConstantes.VALOR_CARACT_LARGO)

        Else
            msgError = "No se puede borrar el valor de la Característica... ya que ha sido asignado a un modelo"

        End If

    End Sub

#End Region

End Class
End Namespace
