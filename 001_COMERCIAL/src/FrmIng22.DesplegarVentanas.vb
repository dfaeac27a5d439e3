' Catalog pickers and coupon-grid upkeep for the FrmIng22 form. Each picker queries a catalog
' through iClsDevuelveDts.DevuelveDTS and passes the table to IClsConfiguraControl.BuscaF3 along
' with a target text box. It then reads the result from the shared members GCodigo, Gidentificador
' and GDescripcion of FrmGen002_Busquedas and writes it into that picker's id and code boxes.
' llenar_grid builds DgvCupones from the active coupons of the document whose id is in TxtIdDocto,
' then decides row by row which piece counts stay editable, calling bloqueoImpreso for printed
' coupons. nuevo and limpiar reset the inputs, and the two combo fillers depend on the grid's
' column order and on tblEtiqueta.
Imports Core.Srvr.SN
Imports Core.Srvr.Menu
Imports System.Data.SqlClient
Imports Decte
Imports Psitio7.Clases.cls_activo.ejercicios

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form


    Public Sub desplegarVentanaCI()
        Try
            Dim id_producto As String
            Dim codigo_producto As String = Nothing
            Dim nombre_producto As String = Nothing

            Dim dts As New DataTable
            ' The aliases Codigo, Descripcion and Identificador are the same in all five pickers,
            ' so only the source table, filter and key column differ between them.
            dts = iClsDevuelveDts.DevuelveDTS("codigo as Codigo, nombre as Descripcion, id as Identificador", "tblConceptos_Improductivos", "where 1 = 1 order by id", 0).Tables(0)

            If dts.Rows.Count > 0 Then
                IClsConfiguraControl.BuscaF3(txtCodTiempoImp, 0, 19, dts)
                ' These shared members are read only after BuscaF3 returns, so they hold whatever
                ' that call left behind.
                codigo_producto = Trim(FrmGen002_Busquedas.GCodigo)
                id_producto = Trim(FrmGen002_Busquedas.Gidentificador)
                nombre_producto = Trim(FrmGen002_Busquedas.GDescripcion)

                ' An empty code is treated as no choice, and both boxes keep their earlier text.
                ' Otherwise, for example, code "A1" and name "Paro" become "A1 / Paro".
                If Trim(codigo_producto) <> "" Then
                    txtIdTiempoImp.Text = id_producto
                    txtCodTiempoImp.Text = codigo_producto & " / " & nombre_producto
                    ' Only this picker moves focus onward, to the coupon-count box.
                    txtNoCupones.Focus()
                End If
            Else
                ' When the catalog is empty, BuscaF3 is never called and the method leaves after
                ' showing the message.
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de minutos improductivos.", 3)
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure, such as a failed query, is only shown to the user, and the method
            ' returns without filling the boxes.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub desplegarVentanaProcesoaCI()
        Try
            Dim id_producto As String
            Dim codigo_producto As String = Nothing
            Dim nombre_producto As String = Nothing

            Dim dts As New DataTable
            ' Uses the same steps as the improductive-time picker against the procesos table, but
            ' leaves focus where it is.
            dts = iClsDevuelveDts.DevuelveDTS("clave as Codigo, nombre as Descripcion, id_pross as Identificador", "procesos", "where 1 = 1 order by id_pross", 100).Tables(0)

            If dts.Rows.Count > 0 Then
                IClsConfiguraControl.BuscaF3(txtCodProceso, 0, 60, dts)

                codigo_producto = Trim(FrmGen002_Busquedas.GCodigo)
                id_producto = Trim(FrmGen002_Busquedas.Gidentificador)
                nombre_producto = Trim(FrmGen002_Busquedas.GDescripcion)

                If Trim(codigo_producto) <> "" Then
                    txtIdProceso.Text = id_producto
                    txtCodProceso.Text = codigo_producto & " / " & nombre_producto

                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de procesos.", 1)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub desplegarVentanaACtividadCI()
        Try
            Dim id_producto As String
            Dim codigo_producto As String = Nothing
            Dim nombre_producto As String = Nothing

            Dim dts As New DataTable
            ' Restricted to activities with tipo_act = 2. The extraordinary-activity picker reads
            ' the same table with tipo_act = 3.
            dts = iClsDevuelveDts.DevuelveDTS("codactiv as Codigo, nomactiv as Descripcion, idactivid as Identificador", "tblActividades", "where tipo_act = 2 order by idactivid", 125).Tables(0)

            If dts.Rows.Count > 0 Then
                IClsConfiguraControl.BuscaF3(txtCodActividad, 0, 20, dts)

                codigo_producto = Trim(FrmGen002_Busquedas.GCodigo)
                id_producto = Trim(FrmGen002_Busquedas.Gidentificador)
                nombre_producto = Trim(FrmGen002_Busquedas.GDescripcion)

                If Trim(codigo_producto) <> "" Then
                    txtIdActividad.Text = id_producto
                    txtCodActividad.Text = codigo_producto & " / " & nombre_producto

                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de actividades improductivas.", 60)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub desplegarVentanaCE()
        Try
            Dim id_producto As String
            Dim codigo_producto As String = Nothing
            Dim nombre_producto As String = Nothing

            Dim dts As New DataTable
            ' Unlike the improductive pickers, code and description go into separate boxes rather
            ' than one "code / name" string.
            dts = iClsDevuelveDts.DevuelveDTS("codactiv as Codigo, nomactiv as Descripcion, idactivid as Identificador", "tblActividades", "where tipo_act = 3 order by idactivid", 0).Tables(0)

            If dts.Rows.Count > 0 Then

                IClsConfiguraControl.BuscaF3(txtCodActExt, 40, 31, dts)

                codigo_producto = Trim(FrmGen002_Busquedas.GCodigo)
                id_producto = Trim(FrmGen002_Busquedas.Gidentificador)
                nombre_producto = Trim(FrmGen002_Busquedas.GDescripcion)

                If Trim(codigo_producto) <> "" Then
                    txtIdActExt.Text = id_producto
                    txtCodActExt.Text = codigo_producto
                    txtDescActExt.Text = nombre_producto

                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de actividades extraordinarias.", 2)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub desplegarVentanaProcesoaCE()
        Try
            Dim id_producto As String
            Dim codigo_producto As String = Nothing
            Dim nombre_producto As String = Nothing

            Dim dts As New DataTable
            ' Runs the same process query as desplegarVentanaProcesoaCI except for the last
            ' argument, and fills three separate boxes.
            dts = iClsDevuelveDts.DevuelveDTS("clave as Codigo, nombre as Descripcion, id_pross as Identificador", "procesos", "where 1 = 1 order by id_pross", 0).Tables(0)

            If dts.Rows.Count > 0 Then

                IClsConfiguraControl.BuscaF3(txtCodigoProcesoCE, 0, 31, dts)

                codigo_producto = Trim(FrmGen002_Busquedas.GCodigo)
                id_producto = Trim(FrmGen002_Busquedas.Gidentificador)
                nombre_producto = Trim(FrmGen002_Busquedas.GDescripcion)

                If Trim(codigo_producto) <> "" Then
                    txtIdProcesoCE.Text = id_producto
                    txtCodigoProcesoCE.Text = codigo_producto
                    txtDescripcionProcesoCE.Text = nombre_producto

                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de procesos.", 60)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Key-press filter that lets through digits and Chr(8), the backspace character. Setting
    ''' Handled to True discards any other key before it reaches the text box.
    ''' </summary>
    Private Sub Valida_numeros(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim key As Char = e.KeyChar
            If Char.IsDigit(key) Or key = Chr(8) Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables pieces-per-bundle entry, the opposite of llenar_grid, which disables it once
    ''' coupons exist.
    ''' </summary>
    Private Sub limpiar()
        TxtPzaxBulto.Text = ""
        TxtPzaxBulto.Enabled = True
        txtTotalBultos.Text = ""
        TxtPzaxBulto.Focus()
    End Sub

    Private Sub llenar_grid()
        Try
            Dim dts_cupones As New DataTable
            Dim dtsA_Y_I As New DataTable 'Doble dtsA_ycol cupones 1 consumibles y cupones de inspeccion
            Dim dtsB As New DataTable
            ' With no document id, the grid and the bundle fields are left as they are.
            If TxtIdDocto.Text <> "" Then
                ' CLng(Val(...)) turns the document text into a number before it is joined into
                ' the filter. Val reads only the leading digits, so "12abc" gives 12. The three
                ' queries differ only in Tipo_cupon 1, 2 and 3. Here id_proceso comes from
                ' p.id_pross rather than c.Id_proceso, which is the same value through the join
                ' condition.
                dts_cupones = iClsDevuelveDts.DevuelveDTS("distinct c.cod_barra as cod_barra, p.clave as cod_proc, rtrim(ltrim(p.nombre)) as nombre_proc, a.idactivid as id_act, a.codactiv as cod_act, rtrim(ltrim(a.nomactiv)) as nombre_act, c.num_bulto as num_bulto, c.num_piezas as num_piezas, c.impreso as impreso, e.Id as id_cupon, e.Abrevia as tipo_cupon, p.id_pross as id_proceso, c.Id_ConImp as id_conimp,c.id idCupon1,Min_CI", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.Id_proceso = p.id_pross left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "where c.id_docto = " & CLng(Val(TxtIdDocto.Text)) & " and c.estatus = 1 and Tipo_cupon = 1", 2).Tables(0)
                dtsA_Y_I = iClsDevuelveDts.DevuelveDTS("distinct c.cod_barra as cod_barra, p.clave as cod_proc, rtrim(ltrim(p.nombre)) as nombre_proc, a.idactivid as id_act, a.codactiv as cod_act, rtrim(ltrim(a.nomactiv)) as nombre_act, c.num_bulto as num_bulto, c.num_piezas as num_piezas, c.impreso as impreso, e.Id as id_cupon, e.Abrevia as tipo_cupon, c.Id_proceso as id_proceso, c.Id_ConImp as id_conimp,c.id idCupon1,Min_CI", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "where c.id_docto = " & CLng(Val(TxtIdDocto.Text)) & " and c.estatus = 1 and Tipo_cupon = 2", 0).Tables(0)
                dtsB = iClsDevuelveDts.DevuelveDTS("distinct c.cod_barra as cod_barra, p.clave as cod_proc, rtrim(ltrim(p.nombre)) as nombre_proc, a.idactivid as id_act, a.codactiv as cod_act, rtrim(ltrim(a.nomactiv)) as nombre_act, c.num_bulto as num_bulto, c.num_piezas as num_piezas, c.impreso as impreso, e.Id as id_cupon, e.Abrevia as tipo_cupon, c.Id_proceso as id_proceso, c.Id_ConImp as id_conimp,c.id idCupon1,Min_CI", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "where c.id_docto = " & CLng(Val(TxtIdDocto.Text)) & " and c.estatus = 1 and Tipo_cupon = 3", 1).Tables(0)
                ' The three tables share the same column names and have no primary key, so Merge
                ' appends the rows of types 2 and 3 after type 1.
                dts_cupones.Merge(dtsA_Y_I) '(Cupones de consumibles y cupones de inspección)
                dts_cupones.Merge(dtsB) '(Cupones con ncalidad e inspeccion)
                DgvCupones.DataSource = dts_cupones
                ' Sorting by barcode puts coupons with the same cod_barra next to each other. The
                ' loop below compares each row with the row two places above it, so it depends on
                ' this order.
                DgvCupones.Sort(DgvCupones.Columns("cod_barra"), System.ComponentModel.ListSortDirection.Ascending)
                Dim cont_re As Integer = 0
                For Each reg As DataGridViewRow In DgvCupones.Rows 'Recorre cada registro del grid de cupones
                    ' Console trace only; it does not change the grid.
                    Console.WriteLine("BULTO: " & reg.Cells("num_bulto").Value & " PIEZAS: " & reg.Cells("num_piezas").Value & " LINEA: " & cont_re)
                    If reg.Cells("impreso").Value = 0 Then 'Verifica que el cupon no haya sido impreso.
                        ' The first grid row, if unprinted, is always editable. A later unprinted
                        ' row is editable only when the row above is read-only and the row two
                        ' above has the same barcode. Three unprinted rows with barcode X give
                        ' editable, read-only, editable.
                        If cont_re > 0 Then
                            'Si es un cupon con código de barras y es cupón final de quality check deja modificar el campo num piezas si es el cupón final del check quality
                            Dim resultado As Boolean = (DgvCupones.Item("num_piezas", cont_re - 1).ReadOnly = True) AndAlso cont_re > 1 AndAlso (DgvCupones.Item("cod_barra", cont_re - 2).Value = reg.Cells("cod_barra").Value)
                            If resultado Then
                                'Si lee el cupón del quality check
                                reg.Cells("num_piezas").ReadOnly = False
                                'Si lee el siguiente cupón en el quality check, cupón de la actividad regresa la actividad de la inicial
                            Else
                                reg.Cells("num_piezas").ReadOnly = True
                            End If
                        Else
                            reg.Cells("num_piezas").ReadOnly = False 'Deja modificar el campo num piezas
                        End If
                    Else
                        ' A printed coupon's piece count and imp cell are locked, and its whole
                        ' bundle's Pza_col is locked through bloqueoImpreso.
                        reg.Cells("num_piezas").ReadOnly = True 'No deja modificar el cupon (num piezas)
                        reg.Cells("imp").ReadOnly = True
                        bloqueoImpreso(reg.Cells("num_bulto").Value) 'Bloquea todos los cupones con el mismo numero de bulto
                    End If
                    ' tipo_cupon is tblEtiqueta.Abrevia from the left join. Rows whose
                    ' abbreviation is "C1" get Pza_col unlocked when the loop reaches them.
                    If reg.Cells("tipo_cupon").Value = "C1" Then 'Deja modificar el numero de piezas por columna dles cupones de inspeccion
                        reg.Cells("Pza_col").ReadOnly = False

                    End If
                    cont_re = cont_re + 1
                Next

                '10 enero 2018
                If DgvCupones.Rows.Count > 0 Then
                    ' Pieces per bundle and total bundles come from the lowest-id active coupon of
                    ' the document. The box is then disabled, so the value cannot be changed while
                    ' coupons exist.
                    TxtPzaxBulto.Text = iClsDevuelveDts.DevuelveValor("top 1 num_piezas", "tblCupones", "where id_docto = " & CLng(Val(TxtIdDocto.Text)) & " and estatus = 1 order by id", "S")
                    txtTotalBultos.Text = iClsDevuelveDts.DevuelveValor("top 1 total_bult", "tblCupones", "where id_docto = " & CLng(Val(TxtIdDocto.Text)) & " and estatus = 1 order by id", "S")
                    TxtPzaxBulto.Enabled = False
                Else
                    ' No coupons for the document, so bundle entry is cleared and opened again.
                    limpiar()

                    If DgvCupones.RowCount > 0 Then
                        'SI NO HAY CUPONES EN ELGRID LO LIMPIA
                        For i As Integer = 0 To DgvCupones.Rows.Count - 2
                            DgvCupones.Rows.Remove(DgvCupones.CurrentRow)

                        Next
                    End If

                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the whole grid, not just rows already visited, so rows later in the loop that share
    ''' the bundle number are locked too. It is called once per printed row.
    ''' </summary>
    Private Sub bloqueoImpreso(ByVal bultoNum As Integer)
        For Each reg As DataGridViewRow In DgvCupones.Rows
            If reg.Cells("num_bulto").Value = bultoNum Then
                reg.Cells("Pza_col").ReadOnly = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets the header, both catalog-picker groups and the message label, the last through
    ''' Mensaje with an empty text. Unlike limpiar, it leaves pieces-per-bundle disabled until a
    ''' document is loaded.
    ''' </summary>
    Private Sub nuevo()
        Try
            TxtFolio.Clear()
            TxtIdDocto.Clear()
            TxtCodigoProducto.Clear()
            TxtIdProd.Clear()
            TxtNombreProducto.Clear()
            TxtTotalProducir.Clear()
            TxtPzaxBulto.Clear()
            TxtPzaxBulto.Enabled = False
            txtTotalBultos.Clear()
            txtFiltro.Clear()
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 8)
            'NOVIEMBRE 19 DEL 2015
            txtCodProceso.Clear()
            txtIdProceso.Clear()
            txtCodActividad.Clear()
            txtIdActividad.Clear()
            txtCodTiempoImp.Clear()
            txtIdTiempoImp.Clear()
            txtNoCupones.Clear()
            txtMinutosImp.Clear()

            'END NOVIEMBRE 19 DEL 2015


            'NOVIEMBRE 06 DEL 2015
            txtCodigoProcesoCE.Clear()
            txtIdProcesoCE.Clear()
            txtDescripcionProcesoCE.Clear()
            txtCodActExt.Clear()
            txtIdActExt.Clear()
            txtDescActExt.Clear()
            btnFolio.Focus()
            'END NOVIEMBRE 06 DEL 2015

            If DgvCupones.RowCount > 0 Then
                'SI NO HAY CUPONES EN ELGRID LO LIMPIA
                For i As Integer = 0 To DgvCupones.Rows.Count - 3
                    DgvCupones.Rows.Remove(DgvCupones.CurrentRow)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each item pairs the header text of one column with the DataPropertyName of a different
    ''' column: 2 with 4, 5 with 7, 8 with 11, and 12 with 13. The filter therefore depends on the
    ''' designer's column order. A grid with fewer than 14 columns throws, and the error is shown in
    ''' a message box.
    ''' </summary>
    Private Sub llena_combo_filter()
        Try
            cmbColumnas.Items.Clear()
            cmbColumnas.Items.Add(New With {.Text = DgvCupones.Columns(2).HeaderText.ToString().Trim(), .Value = DgvCupones.Columns(4).DataPropertyName.Trim().ToString()})
            cmbColumnas.Items.Add(New With {.Text = DgvCupones.Columns(5).HeaderText.ToString().Trim(), .Value = DgvCupones.Columns(7).DataPropertyName.Trim().ToString()})
            cmbColumnas.Items.Add(New With {.Text = DgvCupones.Columns(8).HeaderText.ToString().Trim(), .Value = DgvCupones.Columns(11).DataPropertyName.Trim().ToString()})
            cmbColumnas.Items.Add(New With {.Text = DgvCupones.Columns(12).HeaderText.ToString().Trim(), .Value = DgvCupones.Columns(13).DataPropertyName.Trim().ToString()})
            cmbColumnas.DisplayMember = "Text"
            ' Setting SelectedIndex to 0 selects the first pairing, which exists only because all
            ' four Add calls above succeeded.
            cmbColumnas.SelectedIndex = 0 'numero cero en el combo significa que siempre iniciara en la primera opcion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so a failed query reaches the caller. The Tipo values listed here are the
    ''' same codes the coupon queries filter on through Tipo_cupon and join against
    ''' tblEtiqueta.Tipo.
    ''' </summary>
    Private Sub llena_combo_tipo_cupon()
        cbTipoCupon.Items.Clear()
        cbTipoCupon.ValueMember = "Tipo"
        cbTipoCupon.DisplayMember = "Descrip"
        ' ValueMember and DisplayMember are set before DataSource, so the binding uses Tipo and
        ' Descrip as soon as the table is attached.
        cbTipoCupon.DataSource = iClsDevuelveDts.DevuelveDTS("distinct Tipo, Descrip", "tblEtiqueta", "Where 1=1 order by Tipo", 30).Tables(0)
    End Sub
End Class
End Namespace
