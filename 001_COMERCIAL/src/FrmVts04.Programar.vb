' Manages the reserved and pending quantities of a product's component breakdown shown in
' grdExplosion, and saves them to PLANEA_PRODUCCION. When a reserved cell is edited, the balance
' is recalculated as required minus reserved and checked against the consumed and available
' quantities. For some component types the new balance starts a background recalculation. The
' fields sidproduRe and icantidad_movre are set on the UI thread before the worker starts and are
' read in DoWork. DoWork stores its result in dttEstrucProductoRe, which RunWorkerCompleted copies
' back into matching grid rows. The Programar button checks the order state and the user's
' password, then writes each grid row's reserved and balance values to the database.
Imports COMPONENTEADMINISTRATIVO
Imports CAPADATOS
Imports CAPANEGOCIOS
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Namespace COMERCIAL
Partial Public Class FrmVts04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any cell of grdExplosion is validated, but only works on the current row. It does
    ''' nothing when the reserved cell still equals txtReservado.
    ''' </summary>
    Private Sub grdExplosion_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellValidated
        Try
            ''Reservado importe
            If txtReservado.Text <> grdExplosion.CurrentRow.Cells("GrdReservado").Value Then
                ' A reserved value that is not numeric is reset to 0 at the end of this handler.
                If IsNumeric(grdExplosion.CurrentRow.Cells("GrdReservado").Value) Then
                    ' Values are only recalculated when GrdCimporte02 is 0. Otherwise the reserved
                    ' cell is put back to txtReservado, formatted to two decimals.
                    If grdExplosion.CurrentRow.Cells("GrdCimporte02").Value = 0 Then
                        If grdExplosion.CurrentRow.Cells("GrdReservado").Value = 0 Then
                            grdExplosion.CurrentRow.Cells("GrdSaldo").Value = grdExplosion.CurrentRow.Cells("grdCantidad").Value
                            grdExplosion.CurrentRow.Cells("GrdReservado").Value = 0.0
                        Else
                            ' The balance is required minus reserved. For example, 10 required
                            ' with 4 reserved leaves a balance of 6.
                            grdExplosion.CurrentRow.Cells("GrdSaldo").Value = grdExplosion.CurrentRow.Cells("grdCantidad").Value - grdExplosion.CurrentRow.Cells("GrdReservado").Value
                        End If
                        ' The validations below apply only to component types 1 and 2. Other types
                        ' keep the balance computed above and get no further checks.
                        If grdExplosion.CurrentRow.Cells("GrdComp_mt").Value = 1 Or grdExplosion.CurrentRow.Cells("GrdComp_mt").Value = 2 Then
                            If grdExplosion.CurrentRow.Cells("GrdSaldo").Value = 0 Then
                                ' When everything is reserved (balance 0), the reserve cannot fall
                                ' below what was already taken from stock. For example, with 5
                                ' required, 5 reserved and SALIDA_ACT of 8, the reserve is raised
                                ' to 8.00 and the balance stays at 0.
                                If grdExplosion.CurrentRow.Cells("SALIDA_ACT").Value > grdExplosion.CurrentRow.Cells("GrdReservado").Value Then
                                    MessageBox.Show("No se puede reservar menos de lo que ya ha consumido del almacen...", " ¡ Atención ! ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    grdExplosion.CurrentRow.Cells("GrdReservado").Value = FormatNumber(grdExplosion.CurrentRow.Cells("SALIDA_ACT").Value, 2)
                                    Exit Sub
                                End If
                            End If
                            ' A reserve above either the required or the available quantity is
                            ' rejected. The row then goes back to nothing reserved, with the
                            ' balance equal to the full requirement.
                            If grdExplosion.CurrentRow.Cells("GrdReservado").Value > grdExplosion.CurrentRow.Cells("grdCantidad").Value Or grdExplosion.CurrentRow.Cells("GrdReservado").Value > grdExplosion.CurrentRow.Cells("GrdDisponible").Value Then
                                MessageBox.Show("El reservado no puede ser mayor a lo Requerido o a lo disponible", " ¡ Atención ! ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                grdExplosion.CurrentRow.Cells("GrdReservado").Value = 0
                                grdExplosion.CurrentRow.Cells("GrdSaldo").Value = grdExplosion.CurrentRow.Cells("grdCantidad").Value
                                Exit Sub
                            End If
                            If grdExplosion.CurrentRow.Cells("GrdReservado").Value >= 0 Then
                                ' This check sits inside the type 1 or 2 block, so only type 2
                                ' rows start the recalculation here.
                                If grdExplosion.CurrentRow.Cells("GrdComp_mt").Value = 2 Or grdExplosion.CurrentRow.Cells("GrdComp_mt").Value = 3 Then
                                    ' The product id and the new balance are stored in fields
                                    ' because the background worker reads them in DoWork. They
                                    ' must be set before cargarRecalcularExplosion starts the
                                    ' worker.
                                    icantidad_movre = grdExplosion.CurrentRow.Cells("GrdSaldo").Value
                                    sidproduRe = grdExplosion.CurrentRow.Cells("GrdIdprodu01").Value
                                    grdExplosion.CurrentRow.Cells("GrdSaldo").Value = icantidad_movre
                                    cargarRecalcularExplosion()
                                End If
                            Else
                                Exit Sub
                            End If

                        End If
                    Else
                        grdExplosion.CurrentRow.Cells("GrdReservado").Value = FormatNumber(txtReservado.Text, 2)
                    End If
                Else
                    grdExplosion.CurrentRow.Cells("GrdReservado").Value = 0
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Calls Mensaje and BloqueaControl(Me, True) before starting the worker. RunWorkerCompleted
    ''' makes the matching calls with BloqueaControl(Me, False). If the worker is already busy,
    ''' RunWorkerAsync throws, and the catch shows that error.
    ''' </summary>
    Private Sub cargarRecalcularExplosion()
        Try
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", 2)
            ICLSLlenaControl.BloqueaControl(Me, True)
            bgwExplosionRe.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a worker thread, so it touches no controls. It only fills dttEstrucProductoRe from
    ''' EstructuraProducto, using the product and quantity captured by the cell handler.
    ''' </summary>
    Private Sub bgwExplosionRe_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwExplosionRe.DoWork
        dttEstrucProductoRe = IClsFuncionesTK.EstructuraProducto(sidproduRe, icantidad_movre, 0.0)

    End Sub
    ''' <summary>
    ''' Runs back on the UI thread after DoWork finishes, so it can safely write to the grid.
    ''' </summary>
    Private Sub bgwExplosionRe_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwExplosionRe.RunWorkerCompleted
        If dttEstrucProductoRe.Rows.Count >= 1 Then
            Dim Filafin As Integer

            For Each item In dttEstrucProductoRe.Rows
                Dim sCodigoP As String

                sCodigoP = Trim(item.Item("CODIGO"))
                Filafin = (grdExplosion.Rows.Count - 1)
                ' Every grid row whose Grd_Codigo matches the trimmed CODIGO is updated, not just
                ' the first one. With 10 required and a CANTIDAD of 7, the row ends with 3
                ' reserved and a balance of 7.
                For xrec = 0 To Filafin
                    If grdExplosion.Rows(xrec).Cells("Grd_Codigo").Value = Trim(item.Item("CODIGO")) Then
                        grdExplosion.Rows(xrec).Cells("GrdReservado").Value = grdExplosion.Rows(xrec).Cells("grdCantidad").Value - CDbl(item.Item("CANTIDAD"))
                        grdExplosion.Rows(xrec).Cells("GrdSaldo").Value = CDbl(item.Item("CANTIDAD"))
                        grdExplosion.Rows(xrec).Cells("Grd_Codigo").Value = Trim(item.Item("CODIGO"))
                        grdExplosion.Rows(xrec).Cells("GrdCantidad_u").Value = CDbl(item.Item("CANTIDAD_U"))
                        grdExplosion.Rows(xrec).Cells("GrdRH").Value = CDbl(item.Item("RH"))
                        grdExplosion.Rows(xrec).Cells("GrdProducto").Value = CInt(item.Item("PRODUCTO"))

                    End If

                Next
            Next

        End If

        ' The message is reset and the controls unlocked even when the result table has no rows.
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 13)
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' Saves the explosion only when IestadoPedido is 4, the grid has rows and ValidaUsuario
    ''' returns 1. Each failing condition shows its own message instead.
    ''' </summary>
    Private Sub tstprogramar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstprogramar.Click
        Try
            If IestadoPedido = 4 Then
                If grdExplosion.RowCount > 0 Then
                    Dim claveValida As Byte
                    claveValida = ValidaUsuario(Trim(mskAcceso.Text))
                    If claveValida = 1 Then
                        Dim lIdMovimientoCON, lIdDocumenCON As Integer
                        Dim dFechaMov As Date
                        Dim lOrden As Integer, lFolio As String
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Procesando Registros ... Espere un momento", 1)
                        lIdMovimientoCON = grdPartidas.CurrentRow.Cells("CIDMOVIM01").Value
                        lIdDocumenCON = grdPartidas.CurrentRow.Cells("CIDDOCUM012").Value
                        dFechaMov = grdPartidas.CurrentRow.Cells("GrdFechaE").Value
                        ' GrdOrden holds the order number followed by a two-character folio. For
                        ' example, with "00123AB" the length is 7, so lIlent is 5, lOrden is 123
                        ' and lFolio is "AB".
                        Dim lIlent As Integer = Len(grdPartidas.CurrentRow.Cells("GrdOrden").Value) - 2
                        lOrden = CInt(Mid(grdPartidas.CurrentRow.Cells("GrdOrden").Value, 1, lIlent))
                        lFolio = Mid(grdPartidas.CurrentRow.Cells("GrdOrden").Value, lIlent + 1, 3)

                        Dim lestatus As Byte
                        Dim sdato As String

                        ' CInt drops leading zeros, so the example above gives sdato "123AB". That
                        ' matches the where clause, which trims str(orden) and folio before
                        ' joining them.
                        sdato = lOrden & lFolio

                        ' The rows are written only when this lookup returns 1.
                        lestatus = ICLSDevuelveDts.DevuelveBand("ident", "planea_produccion", " where alltrim(str(orden))+alltrim(folio)='" & sdato & "'")

                        ' Reads each column of every grid row. The UPDATE uses the reserved,
                        ' balance and ident values, and targets the PLANEA_PRODUCCION row whose
                        ' IDENT comes from the grid's "ident" column.
                        For y = 0 To grdExplosion.Rows.Count - 1
                            Dim lproceso, lCodigo, lNombreP, lUnidad, lpadre, lCodigoHijo As String
                            Dim lCantidad, lDisponible, lReservado, lSaldo, lCantidadH, lrh, SALIDA_ACT As Double
                            Dim lComp_mt, lCIDUNIDAD01, lSufijo As Int16
                            Dim lProducto As String
                            Dim lCimporte02 As Int16
                            Dim lIdprodu01, lidentificador As Integer
                            lproceso = grdExplosion.Rows(y).Cells("grdProceso").Value
                            lCodigo = grdExplosion.Rows(y).Cells("grdCodigo2").Value
                            lNombreP = grdExplosion.Rows(y).Cells("grdNombreP").Value.trim
                            lUnidad = grdExplosion.Rows(y).Cells("grdUnidad").Value
                            lCantidad = grdExplosion.Rows(y).Cells("grdCantidad").Value
                            lDisponible = grdExplosion.Rows(y).Cells("GrdDisponible").Value
                            lReservado = grdExplosion.Rows(y).Cells("GrdReservado").Value
                            lSaldo = grdExplosion.Rows(y).Cells("GrdSaldo").Value
                            lIdprodu01 = grdExplosion.Rows(y).Cells("GrdIdprodu01").Value
                            lpadre = grdExplosion.Rows(y).Cells("GrdPadre").Value
                            lCodigoHijo = grdExplosion.Rows(y).Cells("Grd_Codigo").Value
                            lCantidadH = grdExplosion.Rows(y).Cells("GrdCantidad_u").Value
                            lComp_mt = grdExplosion.Rows(y).Cells("GrdComp_mt").Value
                            lCIDUNIDAD01 = grdExplosion.Rows(y).Cells("Grd_unidad").Value
                            lrh = grdExplosion.Rows(y).Cells("GrdRH").Value
                            lSufijo = grdExplosion.Rows(y).Cells("GrdSufijo").Value
                            lProducto = grdExplosion.Rows(y).Cells("GrdProducto").Value
                            lCimporte02 = grdExplosion.Rows(y).Cells("GrdCimporte02").Value
                            SALIDA_ACT = grdExplosion.Rows(y).Cells("SALIDA_ACT").Value
                            lidentificador = grdExplosion.Rows(y).Cells("ident").Value
                            If lestatus = 1 Then
                                IClsManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET RESERVADO=" & lReservado & ",TOTALPROD=" & lSaldo & " WHERE IDENT=" & lidentificador)
                                IClsManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET RESERVADO=" & lReservado & ",TOTALPROD=" & lSaldo & " WHERE IDENT=" & lidentificador)
                            End If
                        Next

                    Else

                        ' ValidaUsuario has already focused the password box. Here the box is also
                        ' cleared so the user must type the key again.
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Usuario no identificado, digite nuevamente su clave de acceso", 26)
                        mskAcceso.Text = ""
                        mskAcceso.Focus()
                    End If
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un producto a explosionar ...", 8)
                    Exit Sub
                End If
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 28)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns 1 when sUsuario matches the stored key for FrmPrincipal.Susuario, and 6 otherwise.
    ''' The initial 9 is always overwritten. There is no declared return type, so the result is an
    ''' Object that the caller converts to Byte.
    ''' </summary>
    Friend Function ValidaUsuario(ByRef sUsuario As String)

        Dim iValidacion As Byte = 9
        Dim sRuta, sComp As String

        sRuta = FrmPrincipal.PRutaEmpresa

        ' Takes a substring of the company path, starting at character 14, with a length equal to
        ' the index of the last backslash. The connection is switched to this value for the key
        ' lookup.
        sComp = Mid(sRuta, 14, sRuta.LastIndexOf("\"))

        OdbConnection.CreaConnection(sComp, OdbConnection.sTipoSistema)

        If sUsuario <> Trim(ICLSDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Usuario no identificado, digite nuevamente su clave de acceso", 27)
            mskAcceso.Focus()
            mskAcceso.SelectAll()
            iValidacion = 6

        Else
            iValidacion = 1
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 3)
        End If

        ' Points the connection back at the company path after the lookup, so later queries use
        ' the normal database whether or not the check passed.
        OdbConnection.CreaConnection(sRuta, OdbConnection.sTipoSistema)

        Return iValidacion

    End Function
    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the access key, client and observations fields and empties both grids, so the form is
    ''' ready for a new order.
    ''' </summary>
    Private Sub LimpiaPantalla()
        Try
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 16)
            mskAcceso.Text = ""
            txtcliente.Text = ""
            txtObservaciones.Text = ""
            grdExplosion.Rows.Clear()
            grdPartidas.Rows.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

End Class
End Namespace
