' Recalculates one row of the materials grid after a cell edit. Editing the material column looks
' up a warehouse id and a product id from the row's code columns, then passes them to
' iclsFuncionesTk.ExistenciasAdmin and stores the stock it returns in column 11. Editing the
' quantity column checks that quantity against column 11, so the stock must be set first. The
' columns read depend on OdbConnection.sTipoSistema.
Imports System.Data.Odbc
Imports Core.Almacen.Reportes.Almacen.D_Reportes

Namespace COMERCIAL
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form


    Private Sub dgvMateriaPrima_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMateriaPrima.CellEndEdit

        'Condicional para el calculo de las existencias

        If e.ColumnIndex = cMateriaPrima.Index Then

            ' Stays Nothing when sTipoSistema matches neither system, and then no stock is looked
            ' up or written.
            Dim cCondicion As String = Nothing
            Dim dblExistencias As Double
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Single quotes are doubled so the code stays inside the quoted SQL literal.
                ' AdminPAQ takes the warehouse code from column 5, the other system from column 0.
                cCondicion = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE Ccodigoa01='" & Replace(Convert.ToString(dgvMateriaPrima.Item(5, e.RowIndex).Value), "'", "''") & "'", "S").Trim
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                cCondicion = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "WHERE Ccodigoalmacen='" & Replace(Convert.ToString(dgvMateriaPrima.Item(0, e.RowIndex).Value), "'", "''") & "'", "S").Trim
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The product code comes from column 3 here and from column 2 for the other
                ' system. The formatted text is converted back to Double.
                dblExistencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(iclsDevuelveDts.DevuelveValor("Cidprodu01", "mgw10005", "WHERE Ccodigop01='" & Replace(Convert.ToString(dgvMateriaPrima.Item(3, e.RowIndex).Value), "'", "''") & "'", "S").Trim, cCondicion), iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dblExistencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(iclsDevuelveDts.DevuelveValor("Cidproducto", "admProductos", "WHERE Ccodigoproducto='" & Replace(Convert.ToString(dgvMateriaPrima.Item(2, e.RowIndex).Value), "'", "''") & "'", "S").Trim, cCondicion), iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.UseDefault)
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dgvMateriaPrima.Item(11, e.RowIndex).Value = FormatNumber(dblExistencias, iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.UseDefault)

            End If
        ElseIf e.ColumnIndex = cCantidadADist.Index Then

            ' The comparison is strict, so a quantity of 5 against a stock of 5 is rejected.
            If CDbl(dgvMateriaPrima.Item(7, e.RowIndex).Value) < CDbl(dgvMateriaPrima.Item(11, e.RowIndex).Value) Then

                ' When the quantity is accepted, column 8 is copied into column 12, not the
                ' quantity itself.
                dgvMateriaPrima.Item(12, e.RowIndex).Value = FormatNumber(dgvMateriaPrima.Item(8, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.False, TriState.UseDefault)


            Else

                MsgBox("La cantidad a dsitribuir debe ser menos a las existencias", MsgBoxStyle.Information)
                dgvMateriaPrima.Item(7, e.RowIndex).Value = FormatNumber(Nothing, iDecimalesUnidades, TriState.False, TriState.False, TriState.False)

            End If

        End If

    End Sub


End Class
End Namespace
