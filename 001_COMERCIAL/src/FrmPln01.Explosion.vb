' Builds the explosion of a product's structure for a line of the order and shows it in
' grdExplosion. It also recalculates an existing explosion and writes the new quantities back onto
' it. Each run passes inputs through form fields (cidproduo1B and cantidadProd, or sidproduRe and
' icantidad_movre), which must be set before RunWorkerAsync. The DoWork handler runs on a worker
' thread and stores its result in a field, not in e.Result. The RunWorkerCompleted handler reads
' that field on the UI thread. The form stays blocked through BloqueaControl from the start of a
' run until its completed handler unblocks it.
Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    ' The keys of tblconceptostk that the form reads: the company identifier of Configuración
    ' General is the clave of ident 3 under ctipodoc 1000 (the same row grdPartidas_CellClick cuts
    ' the line number with).
    Private Class Registro
        Public Enum Admpaq
            ConceptoCambUbica = 3
            TipoDocTraslado = 1000
        End Enum
    End Class

    ' The message kind that clears the message line once the folios are loaded.
    Private Class Threading
        Public Enum EnumMensaje As Short
            ListoParaCargar = 0
        End Enum
    End Class

    ' The reserved quantity of the explosion row iRenglonRes before its lots panel opened, put back
    ' when the panel is cancelled.
    Dim GrdReservadoKg As Double

    ''' <summary>
    ''' Empties the message line, the access, client and observation boxes, and both detail grids;
    ''' grdFolios itself is left as it is.
    ''' </summary>
    Private Sub LimpiaPantalla()
        Try
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
            mskAcceso.Text = ""
            txtcliente.Text = ""
            txtObservaciones.Text = ""
            grdExplosion.Rows.Clear()
            grdPartidas.Rows.Clear()
        Catch ex As Exception
            ' If one control fails to clear, the controls after it in this list keep their old
            ' values.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Explodes the structure of the selected line's product (column CIDPRODU01) for its
    ''' quantity (GrdUnidades) in the background; bgwExplosion_RunWorkerCompleted fills grdExplosion.
    ''' </summary>
    Private Sub cargarExplosion()
        Try
            ' Rows are appended later by agregaElementoGrid, so clearing here keeps a new
            ' explosion from being added under the previous one.
            grdExplosion.Rows.Clear()
            ' CurrentRow must exist; with no selected row this throws, the catch shows the message
            ' and no explosion starts.
            txtObservaciones.Text = Trim(grdPartidas.CurrentRow.Cells("COBSERVA01").Value)
            cidproduo1B = grdPartidas.CurrentRow.Cells("CIDPRODU01").Value
            cantidadProd = grdPartidas.CurrentRow.Cells("GrdUnidades").Value
            ' The block stays until bgwExplosion_RunWorkerCompleted lifts it, which also stops a
            ' second run from being started while this one is busy.
            ICLSLlenaControl.BloqueaControl(Me, True)
            bgwExplosion.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bgwExplosion_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwExplosion.DoWork
        ' Runs off the UI thread and uses only the two fields set just before RunWorkerAsync.
        dttEstrucProducto = IClsFuncionesTK.EstructuraProductoRecursiva(cidproduo1B, cantidadProd)
    End Sub

    Private Sub bgwExplosion_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwExplosion.RunWorkerCompleted
        Try
            ' A missing or empty structure leaves grdExplosion empty, since it was cleared before
            ' the run; the message is still cleared and the form unblocked.
            If dttEstrucProducto IsNot Nothing AndAlso dttEstrucProducto.Rows.Count > 0 Then
                ' A structure without services or labour reads them as none.
                If Not dttEstrucProducto.Columns.Contains("SERVICIO") Then dttEstrucProducto.Columns.Add("SERVICIO", GetType(String), "''")
                If Not dttEstrucProducto.Columns.Contains("RECHUMANO") Then dttEstrucProducto.Columns.Add("RECHUMANO", GetType(Double), "0")
                ' The inner join on trimmed IDPRODU01 text drops components with no match in
                ' dttProductos. COMP_MT is sorted as text, so "10" comes before "9". Val(x & "")
                ' turns a null cell into 0: a null FACTORBAN gives "" and then 0, while "2.5"
                ' gives 2.5.
                Dim Lista = (From TEMPPROD In dttEstrucProducto
                             Join Producto In dttProductos
                             On TEMPPROD("IDPRODU01").ToString.Trim Equals Producto("CIDPRODU01").ToString.Trim
                             Order By TEMPPROD("COMP_MT").ToString()
                             Select PROCESO = TEMPPROD.Field(Of Object)("PROCESO"),
                                    SERVICIO = TEMPPROD.Field(Of Object)("SERVICIO"),
                                    CCODIGOP01 = Producto.Field(Of Object)("CCODIGOP01"),
                                    CNOMBREP01 = Producto.Field(Of Object)("CNOMBREP01"),
                                    CANTIDAD = TEMPPROD.Field(Of Object)("CANTIDAD"),
                                    DISPONIBLE = TEMPPROD.Field(Of Object)("DISPONIBLE"),
                                    RESERVADO = TEMPPROD.Field(Of Object)("RESERVADO"),
                                    SALDO = TEMPPROD.Field(Of Object)("TOTALPROD"),
                                    FACTORBAN = Val(TEMPPROD.Field(Of Object)("FACTORBAN") & ""),
                                    IDPRODU01 = TEMPPROD.Field(Of Object)("IDPRODU01"),
                                    PADRE = TEMPPROD.Field(Of Object)("PADRE"),
                                    CODIGO = TEMPPROD.Field(Of Object)("CODIGO"),
                                    CANTIDAD_U = Val(TEMPPROD.Field(Of Object)("CANTIDAD_U") & ""),
                                    COMP_MT = TEMPPROD.Field(Of Object)("COMP_MT"),
                                    UNIDAD = TEMPPROD.Field(Of Object)("UNIDAD"),
                                    RH = TEMPPROD.Field(Of Object)("RECHUMANO"),
                                    SUFIJO = Val(TEMPPROD.Field(Of Object)("SUFIJO") & ""),
                                    PRODUCTO = TEMPPROD.Field(Of Object)("PRODUCTO"),
                                    Cimporte02 = Producto.Field(Of Object)("Cimporte02"),
                                    SALIDA_ACT = Val(TEMPPROD.Field(Of Object)("SALIDA_ACT") & ""),
                                    IDENT = Val(TEMPPROD.Field(Of Object)("IDENT") & ""),
                                    UNIDADADMIN = Producto.Field(Of Object)("CIDUNIDA01"),
                                    grupo = TEMPPROD.Field(Of Object)("grupo"),
                                    subgrupo = TEMPPROD.Field(Of Object)("subgrupo")).ToArray()
                ' Rows are added in the sorted order of the query.
                For Each elem In Lista
                    agregaElementoGrid(elem)
                Next
            End If
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' This sits outside the Try, so the form is unlocked even when filling the grid throws.
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' Callers must set sidproduRe and icantidad_movre before this is called, because the worker
    ''' reads them.
    ''' </summary>
    Private Sub cargarRecalcularExplosion()
        Try
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", 3)
            ICLSLlenaControl.BloqueaControl(Me, True)
            ' The block is lifted in bgwExplosionRe_RunWorkerCompleted.
            bgwExplosionRe.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bgwExplosionRe_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwExplosionRe.DoWork
        dttEstrucProductoRe = IClsFuncionesTK.EstructuraProducto(sidproduRe, icantidad_movre, 0.0)
    End Sub

    ''' <summary>
    ''' Puts the recalculated remaining quantity of each component back on the explosion rows with
    ''' its code; the reserved quantity becomes the required quantity minus that remainder.
    ''' </summary>
    Private Sub bgwExplosionRe_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwExplosionRe.RunWorkerCompleted
        ' With no rows returned, every explosion row keeps its current values.
        If dttEstrucProductoRe IsNot Nothing AndAlso dttEstrucProductoRe.Rows.Count >= 1 Then
            For Each item As DataRow In dttEstrucProductoRe.Rows
                ' Every grid row is scanned for each structure row, so all rows with the same code
                ' are updated, and rows whose code is not returned keep their values. For example,
                ' grdCantidad 10 with CANTIDAD 4 gives GrdReservado 6 and GrdSaldo 4.
                For xrec = 0 To grdExplosion.Rows.Count - 1
                    ' The grid code must equal the trimmed CODIGO exactly for the row to be
                    ' updated.
                    If grdExplosion.Rows(xrec).Cells("Grd_Codigo").Value = Trim(item.Item("CODIGO")) Then
                        grdExplosion.Rows(xrec).Cells("GrdReservado").Value = grdExplosion.Rows(xrec).Cells("grdCantidad").Value - CDbl(item.Item("CANTIDAD"))
                        grdExplosion.Rows(xrec).Cells("GrdSaldo").Value = CDbl(item.Item("CANTIDAD"))
                        grdExplosion.Rows(xrec).Cells("GrdCantidad_u").Value = CDbl(item.Item("CANTIDAD_U"))
                        grdExplosion.Rows(xrec).Cells("GrdProducto").Value = CInt(item.Item("PRODUCTO"))
                    End If
                Next
            Next
        End If
        ' This runs whether or not any row matched, so the wait message always clears and the form
        ' is unblocked.
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

End Class
End Namespace
