' Turns the planning rows loaded by bgwExplosion into grdExplosion rows and computes an available
' quantity for some materials. The completion handler joins dttEstrucProducto with the preloaded
' product and unit tables into an array of anonymous objects. For each element with Cimporte02
' equal to 1 and COMP_MT "1" or "2", it queries lot stock, converts it when the units differ and
' subtracts what planning rows still hold reserved. A second pass copies every element into the
' grid, and the Finally unlocks the form that cargarExplosion locked.
Imports System
Imports System.Data
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmVts04
    Inherits System.Windows.Forms.Form

    Private Sub bgwExplosion_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwExplosion.RunWorkerCompleted
        Me.Cursor = Cursors.Default
        Try
            ' e.Error carries any exception from DoWork; Exit Sub inside the Try still runs the
            ' Finally, so the form is unlocked even on failure.
            If e.Error IsNot Nothing Then
                MessageBox.Show(e.Error.Message)
                Exit Sub
            End If
            ' The block runs for any row count; an empty dttEstrucProducto adds no rows.
            If (dttEstrucProducto.Rows.Count < 0) = False Then
                ' Inner joins drop planning rows whose product is not in dttProductos or whose
                ' unit is not in dttMgw26, and a product with several conversion rows yields
                ' repeated elements. COMP_MT sorts as text, so "10" comes before "2". ToArray
                ' matters: the first loop writes DISPONIBLE into these objects, and re-enumerating
                ' the query would build new objects holding the original 0.
                Dim Lista = (From TEMPPROD In dttEstrucProducto
                             Join Producto In dttProductos
                             On TEMPPROD("IDPRODU01") Equals Producto("CIDPRODU01")
                             Join UnidadMedida In dttMgw26
                             On TEMPPROD("unidad") Equals UnidadMedida("cidunidad")
                             Order By TEMPPROD("COMP_MT").ToString()
                             Select New With {.PROCESO = TEMPPROD.Field(Of Object)("PROCESO"),
                                    .CCODIGOP01 = Producto.Field(Of Object)("CCODIGOP01"),
                                    .CNOMBREP01 = Producto.Field(Of Object)("CNOMBREP01"),
                                    .CDESPLIE01 = UnidadMedida.Field(Of Object)("CDESPLIE01"),
                                    .CANTIDAD = TEMPPROD.Field(Of Object)("CANTIDAD"),
                                    .DISPONIBLE = TEMPPROD.Field(Of Object)("DISPONIBLE"),
                                    .RESERVADO = TEMPPROD.Field(Of Object)("RESERVADO"),
                                    .SALDO = TEMPPROD.Field(Of Object)("SALDO"),
                                    .IDPRODU01 = TEMPPROD.Field(Of Object)("IDPRODU01"),
                                    .PADRE = TEMPPROD.Field(Of Object)("PADRE"),
                                    .CODIGO = TEMPPROD.Field(Of Object)("CODIGO"),
                                    .CANTIDAD_U = TEMPPROD.Field(Of Object)("CANTIDAD_U"),
                                    .COMP_MT = TEMPPROD.Field(Of Object)("COMP_MT"),
                                    .UNIDAD = TEMPPROD.Field(Of Object)("UNIDAD"),
                                    .RH = TEMPPROD.Field(Of Object)("RH"),
                                    .SUFIJO = TEMPPROD.Field(Of Object)("SUFIJO"),
                                    .PRODUCTO = TEMPPROD.Field(Of Object)("PRODUCTO"),
                                    .FactConv = Producto.Field(Of Object)("FactConv"),
                                    .Cimporte02 = Producto.Field(Of Object)("Cimporte02"),
                                    .SALIDA_ACT = TEMPPROD.Field(Of Object)("SALIDA_ACT"),
                                    .IDENT = TEMPPROD.Field(Of Object)("IDENT"),
                                    .UNIDADADMIN = Producto.Field(Of Object)("CIDUNIDA01")}).ToArray()

                ' Every element queries FactConv, and qualifying elements also query stock, factor
                ' and reserves, all on the UI thread.
                For Each elem In Lista
                    Dim Cimporte02 As Int16
                    Dim COMP_MT As String
                    Dim IDPRODU01 As Integer
                    Dim CCODIGOP01 As String
                    Dim Disponible As Double
                    Dim UNIDAD As Integer
                    Dim UNIDADADMIN As Integer
                    Dim FactConv As Decimal
                    ' These implicit conversions throw on non-numeric text, and the outer Catch
                    ' then ends the fill before any grid row is added.
                    Cimporte02 = Trim(elem.Cimporte02)
                    COMP_MT = Trim(elem.COMP_MT)
                    IDPRODU01 = Trim(elem.IDPRODU01)
                    CCODIGOP01 = Trim(elem.CCODIGOP01)
                    UNIDAD = elem.UNIDAD
                    UNIDADADMIN = elem.UNIDADADMIN
                    ' FactConv is read from unidad_conversion for each element instead of
                    ' elem.FactConv; a non-zero value skips the unit conversion below.
                    FactConv = ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & IDPRODU01, "I")
                    ' All other elements keep the 0 from the planning query's 0 AS DISPONIBLE
                    ' column.
                    If Cimporte02 = 1 Then
                        If COMP_MT = "1" Or COMP_MT = "2" Then
                            Dim Filtro As String = ICLSLlenaControl.ElaboraFiltro(0, "Ccodigoa01", "'", "")
                            ' A result of "0" or empty falls back to a condition over MGW10003
                            ' rows with cidalmacen above 0; otherwise the result itself becomes
                            ' the MGW10003 condition. Either way Filtro is ANDed into the stock
                            ' query, so it must be valid SQL text.
                            If Filtro = "0" Or Filtro = "" Then
                                Dim Where As String = ICLSLlenaControl.obtieneCampos("cidalmacen", "MGW10003", "WHERE cidalmacen > 0")
                                Filtro = ICLSLlenaControl.ElaboraFiltro("0", "cidalmacen", "", Where)
                            Else
                                Filtro = ICLSLlenaControl.obtieneCampos("cidalmacen", "MGW10003", "WHERE " & Filtro)
                                Filtro = ICLSLlenaControl.ElaboraFiltro("1", "cidalmacen", "", Filtro)
                            End If
                            ' The code treats the text "NULL" as no stock and leaves
                            ' ExistenciaFinal at 0.
                            Dim ExistenciaTkp As String = ICLSDevuelveDts.DevuelveValor("SUM(CUNIDADES) AS EXISTENCIAS", "ACUMULADOLOTESTK", "WHERE CIDPRODU01=" & IDPRODU01 & " AND DISPONIBLE=1 AND " & Filtro, "S")
                            Dim ExistenciaFinal As Double = 0
                            If ExistenciaTkp = "NULL" Then
                                ExistenciaFinal = 0
                            Else
                                ' When the planning unit differs from the product's unit, the sum
                                ' is multiplied by the MGW10027 factor for that unit pair, e.g. 10
                                ' units with factor 12 give 120. A missing factor or a non-zero
                                ' FactConv only shows a warning, leaving the stock at 0.
                                If UNIDAD <> UNIDADADMIN Then
                                    If FactConv = 0 Then
                                        Dim Factor As String = ICLSDevuelveDts.DevuelveValor("CFACTORC01", "MGW10027", "WHERE CIDUNIDAD2=" & UNIDAD & " AND CIDUNIDAD1=" & UNIDADADMIN, "S")
                                        If Factor = "NULL" Then
                                            MessageBox.Show("El producto: " & CCODIGOP01 & " no cuenta con unidad de conversión en AdminPaq", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Else
                                            ExistenciaFinal = CDbl(ExistenciaTkp) * CDbl(Factor)
                                        End If
                                    Else
                                        MessageBox.Show("El producto: " & CCODIGOP01 & " Cuenta con Factor de Conversión de TeknoProd, notificar a ElroRex", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End If
                                Else
                                    ExistenciaFinal = CDbl(ExistenciaTkp)
                                End If
                            End If
                            ' Sums reserved minus issued over every matching planning row of the
                            ' product, not only this order's: rows (50 reserved, 20 issued) and
                            ' (10, 0) give 60 - 20 = 40.
                            Dim ReservadoOrden As String = ICLSDevuelveDts.DevuelveValor("SUM(RESERVADO)-SUM(SALIDA_ACT) AS SUM_RESERVADO", "PLANEA_PRODUCCION", " Where (IDPRODU01=" & IDPRODU01 & " AND CANCEL_VIR=.F. AND STATORD=0) AND RESERVADO>SALIDA_ACT AND RESERVADO>0", "S")
                            Dim ConsReser As Double
                            If ReservadoOrden = "NULL" Or ReservadoOrden = "" Then
                                ConsReser = 0
                            Else
                                ConsReser = ReservadoOrden
                            End If
                            ' E.g. 120 in stock less 40 reserved gives 90; the result is negative
                            ' when reserves exceed stock.
                            Disponible = ExistenciaFinal - ConsReser
                            elem.DISPONIBLE = Disponible
                        End If
                    End If
                Next

                ' i follows Rows.Add, which matches the row indexes because cargarExplosion
                ' emptied grdExplosion before the worker started.
                Dim i As Integer = 0
                For Each elem In Lista
                    grdExplosion.Rows.Add()
                    grdExplosion.Rows(i).Cells("grdProceso").Value = Trim(Trim(elem.PROCESO))
                    grdExplosion.Rows(i).Cells("grdCodigo2").Value = Trim(elem.CCODIGOP01)
                    grdExplosion.Rows(i).Cells("grdNombreP").Value = Trim(elem.CNOMBREP01)
                    grdExplosion.Rows(i).Cells("grdUnidad").Value = Trim(elem.CDESPLIE01)
                    grdExplosion.Rows(i).Cells("grdCantidad").Value = CDbl(elem.CANTIDAD)
                    grdExplosion.Rows(i).Cells("GrdDisponible").Value = CDbl(elem.DISPONIBLE)
                    grdExplosion.Rows(i).Cells("GrdReservado").Value = CDbl(elem.RESERVADO)
                    grdExplosion.Rows(i).Cells("GrdSaldo").Value = CDbl(elem.SALDO)
                    grdExplosion.Rows(i).Cells("GrdIdprodu01").Value = CInt(elem.IDPRODU01)
                    grdExplosion.Rows(i).Cells("GrdPadre").Value = Trim(elem.PADRE)
                    grdExplosion.Rows(i).Cells("Grd_Codigo").Value = Trim(elem.CODIGO)
                    grdExplosion.Rows(i).Cells("GrdCantidad_u").Value = CDbl(elem.CANTIDAD_U)
                    grdExplosion.Rows(i).Cells("GrdComp_mt").Value = Trim(elem.COMP_MT)
                    grdExplosion.Rows(i).Cells("Grd_unidad").Value = CDbl(elem.UNIDAD)
                    grdExplosion.Rows(i).Cells("GrdRH").Value = CDbl(elem.RH)
                    grdExplosion.Rows(i).Cells("GrdSufijo").Value = CInt(elem.SUFIJO)
                    grdExplosion.Rows(i).Cells("GrdProducto").Value = CInt(elem.PRODUCTO)
                    grdExplosion.Rows(i).Cells("GrdCimporte02").Value = CDbl(elem.Cimporte02)
                    ' Every row is marked "SI", whatever its data.
                    grdExplosion.Rows(i).Cells("MPRESERVA").Value = "SI"
                    grdExplosion.Rows(i).Cells("SALIDA_ACT").Value = CDbl(elem.SALIDA_ACT)
                    grdExplosion.Rows(i).Cells("ident").Value = CInt(elem.IDENT)
                    grdExplosion.Rows(i).Cells("UNIDADADMIN").Value = CInt(elem.UNIDADADMIN)
                    i = i + 1
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success, failure and the early Exit Sub alike, pairing with the lock set in
            ' cargarExplosion.
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
            ICLSLlenaControl.BloqueaControl(Me, False)
        End Try
    End Sub

    Private Sub grdExplosion_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellDoubleClick
        Try
            Dim GrdPadre As String
            ' The first row whose trimmed Grd_Codigo equals this trimmed parent code is shown with
            ' its code and name, e.g. GrdPadre "A1" points to the row with Grd_Codigo "A1"; when
            ' no row matches, nothing is shown.
            GrdPadre = grdExplosion.CurrentRow.Cells("GrdPadre").Value
            For i As Integer = 0 To grdExplosion.Rows.Count - 1
                Dim GrdCodigo As String
                Dim GrdIdentif As String
                Dim GrdNombre As String
                GrdCodigo = Trim(grdExplosion.Rows(i).Cells("Grd_Codigo").Value)
                GrdIdentif = Trim(grdExplosion.Rows(i).Cells("grdCodigo2").Value)
                GrdNombre = Trim(grdExplosion.Rows(i).Cells("grdNombreP").Value)
                If Trim(grdExplosion.Rows(i).Cells("Grd_Codigo").Value) = Trim(GrdPadre) Then
                    MessageBox.Show("El padre de este producto es: " & vbCr & vbCr & GrdIdentif & " -> " & GrdNombre)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub grdExplosion_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellLeave
        ' Runs each time a cell loses focus and shows the reserved value of the row current at
        ' that moment.
        txtReservado.Text = grdExplosion.CurrentRow.Cells("GrdReservado").Value
    End Sub

End Class
End Namespace
