' Validates and recalculates the component grid of the form when a cell edit ends, with the work
' chosen by the edited column. Column 9 edits check entered quantities. In outgoing mode
' ("Salida") a configuration value picks between substitution handling and a plain requirement
' check. In return mode the entry is checked against the quantity already issued in
' planea_produccion. Column 2 edits look up warehouse and product ids, read stock through
' iclsFuncionesTk.ExistenciasAdmin, convert it by a unit factor and write it back. Every query
' goes through iclsDevuelveDts with SQL built by concatenation, and text values pass through
' TextoSql.
Imports COMERCIAL.SDK_XEngine
Imports COMERCIAL.Funciones
Imports System.Data.OleDb
Imports System.ServiceModel

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports COMERCIAL.Reportes

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads sMovimiento, sTipoSistema, sSerie, iDecimal and iDecimalesUnidades from the form, so
    ''' these must be set before the grid is edited; only e.RowIndex identifies the edited row,
    ''' apart from one CurrentRow check.
    ''' </summary>
    Private Sub DgvComponente_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponente.CellEndEdit
        ' Any exception, such as CDbl on an empty or "NULL" cell or an empty lookup table, is
        ' shown at the Catch; cells written before the failure keep their new values.
        Try

            ' Only columns 9 and 2 start any work; edits in every other column leave the row
            ' untouched.
            If e.ColumnIndex = 9 Then


                ' A negative value in column 8 stops all further checks for the row: only column
                ' 10 is reset to "0.00" and no database lookup is made.
                If CDbl(DgvComponente.Item(8, e.RowIndex).Value) < 0 Then
                    DgvComponente.Item(10, e.RowIndex).Value = "0.00"
                Else
                    ' Outgoing mode ("Salida") runs the substitution and requirement checks; every
                    ' other value of sMovimiento is handled as a return further down.
                    If sMovimiento = "Salida" Then


                        'Aqui hay que evaluar las sustituciones MULTI
                        If (iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 AND ctipodoc=102", "S").Trim) = 2 Then
                            ' Runs only when configuration entry 42 for document type 102 equals
                            ' 2. A row marked "SP" in column 19 must have its quantity split among
                            ' its substitutes, so column 13 is zeroed instead of accepting the
                            ' value.
                            If DgvComponente.Item(19, DgvComponente.CurrentRow.Index).Value = "SP" Then
                                MsgBox("Se debe de distribuir la cantidad requerida en sus materias sustitutas", MsgBoxStyle.Information)
                                DgvComponente.Item(13, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                            Else
                                ' Code, description, required and total values are read from the
                                ' row and passed to totalLista; the next lines write all four
                                ' back, so any change made to them shows in the grid.
                                Dim iCode = CStr(DgvComponente.Item(4, e.RowIndex).Value)
                                Dim sDescr = CStr(DgvComponente.Item(5, e.RowIndex).Value)
                                Dim dRes As Double = CDbl(DgvComponente.Item(8, e.RowIndex).Value)
                                Dim dTot As Double = CDbl(DgvComponente.Item(17, e.RowIndex).Value)
                                ' A result of 0 only reformats columns 11 and 15; any other value
                                ' runs the substitution lookups and the bautor check below.
                                Dim cr As Byte = totalLista(iCode, sDescr, dRes, dTot)
                                DgvComponente.Item(17, e.RowIndex).Value = dTot
                                DgvComponente.Item(8, e.RowIndex).Value = dRes
                                DgvComponente.Item(5, e.RowIndex).Value = sDescr
                                DgvComponente.Item(4, e.RowIndex).Value = iCode
                                If cr = 0 Then
                                    ' FormatNumber arguments are decimals, leading digit,
                                    ' parentheses for negatives and grouping; with 2 decimals, 0.5
                                    ' becomes "0.50".
                                    DgvComponente.Item(11, e.RowIndex).Value = FormatNumber(DgvComponente.Item(11, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                                    ' Parentheses for negatives are on here, so with 2 decimals -3
                                    ' is shown as "(3.00)".
                                    DgvComponente.Item(15, e.RowIndex).Value = FormatNumber(DgvComponente.Item(15, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
                                Else

                                    ' The join and the WHERE prefix depend on the system type;
                                    ' they are combined later with the "sustituto" cell to read
                                    ' bautor.
                                    Dim sTablarp As String
                                    Dim sCoRel As String
                                    If sTipoSistema = "AdminPAQ" Then
                                        sTablarp = "planea_produccion PP INNER JOIN mgw10005 M05 ON PP.idprodu01=M05.cidprodu01"
                                        sCoRel = "WHERE ccodigop01='"
                                    Else
                                        sTablarp = "planea_produccion PP INNER JOIN admproductos M05 ON PP.idprodu01=M05.cidproducto"
                                        sCoRel = "WHERE CCODIGOPRODUCTO='"
                                    End If
                                    'aquii buscamos si tiene sustituciones
                                    If sTipoSistema = "AdminPAQ" Then
                                        ' DevuelveValor is compared with the text "NULL", which
                                        ' this code treats as no matching row. A match means the
                                        ' product in column 3 is a parent in sustitucionmulti.
                                        If iclsDevuelveDts.DevuelveValor("ccodigop01", "MGW10005 inner join sustitucionmulti on MGW10005.cidprodu01 =sustitucionmulti.idprodh", "where ccodigop01= '" & TextoSql(DgvComponente.Item(3, e.RowIndex).Value) & "'", "S") <> "NULL" Then

                                            MsgBox("Has superado la cantidad requerida en los productos sustitutos", MsgBoxStyle.Information)

                                            ' The product has substitutes, so column 13 is zeroed
                                            ' and column 15 takes column 12, formatted with a
                                            ' leading digit and parentheses for negatives.
                                            DgvComponente.Item(13, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                            DgvComponente.Item(15, e.RowIndex).Value = FormatNumber(DgvComponente.Item(12, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                                        Else
                                            ' No substitute entry was found, so the suggestion is
                                            ' rejected by zeroing column 12.
                                            MsgBox("La cantidad sugerida es mayor a lo requerido", MsgBoxStyle.Information)

                                            DgvComponente.Item(12, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                        End If

                                    End If

                                    ' The same parent-in-sustitucionmulti test runs against
                                    ' admProductos for this system type, reading the code from
                                    ' column 0 and writing to columns 16, 3 and 15.
                                    If sTipoSistema = "LORLEREL I COMERCIAL" Then
                                        If iclsDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos inner join sustitucionmulti on admProductos.CIDPRODUCTO =sustitucionmulti.idprodh", "where ccodigoproducto= '" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "S") <> "NULL" Then
                                            MsgBox("Has superado la cantidad requerida en los productos sustitutos", MsgBoxStyle.Information)

                                            DgvComponente.Item(16, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                            DgvComponente.Item(3, e.RowIndex).Value = FormatNumber(DgvComponente.Item(11, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                                        Else
                                            MsgBox("La cantidad sugerida es mayor a lo requerido", MsgBoxStyle.Information)

                                            DgvComponente.Item(15, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                        End If

                                    End If
                                    'aqui si ya no tiene sustituciones
                                    'hay que evaluar si la sustitucion es unica o si es multiple

                                    Dim sRes As Boolean = iclsDevuelveDts.DevuelveValor("bautor", sTablarp, sCoRel & TextoSql(DgvComponente.Item("sustituto", e.RowIndex).Value) & "'", "B")
                                    ' A true bautor for the planning row of the product in the
                                    ' "sustituto" column copies column 15 into 14 and column 11
                                    ' into 8. A false bautor zeroes column 4 and copies column 5
                                    ' into 6.
                                    If sRes = True Then
                                        DgvComponente.Item(14, e.RowIndex).Value = FormatNumber(DgvComponente.Item(15, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                        DgvComponente.Item(8, e.RowIndex).Value = FormatNumber(DgvComponente.Item(11, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                                    Else
                                        DgvComponente.Item(4, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                        DgvComponente.Item(6, e.RowIndex).Value = FormatNumber(DgvComponente.Item(5, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                    End If
                                End If
                            End If

                        Else
                            ' Used when the configuration is not 2. If column 12 is below column
                            ' 3, the bautor flag of the planning row whose ident is in column 16
                            ' is read, from planea_produccion when sSerie is 1 and otherwise from
                            ' planeaseries.
                            If CDbl(DgvComponente.Item(12, e.RowIndex).Value) < CDbl(DgvComponente.Item(3, e.RowIndex).Value) Then
                                Dim sRes As String = Nothing
                                If sSerie = 1 Then
                                    sRes = iclsDevuelveDts.DevuelveValor("Bautor", "planea_produccion", "WHERE ident=" & CLng(DgvComponente.Item(16, e.RowIndex).Value), "S")
                                Else
                                    sRes = iclsDevuelveDts.DevuelveValor("Bautor", "planeaseries", "WHERE ident=" & CLng(DgvComponente.Item(16, e.RowIndex).Value), "S").Trim
                                End If
                                ' Only the exact text "False" zeroes column 19; in every case the
                                ' method ends here without the propagation below.
                                If sRes = "False" Then
                                    MsgBox("La cantidad sugerida es mayor a lo requerido", MsgBoxStyle.Information)
                                    DgvComponente.Item(19, e.RowIndex).Value = FormatNumber("0", iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
                                End If
                                Exit Sub
                            End If

                            ' Rows marked "Sustituto" in column 13 and rows whose column 8 exceeds
                            ' column 14 end the method with no change.
                            If DgvComponente.Item(13, e.RowIndex).Value = "Sustituto" Then Exit Sub

                            If CDbl(DgvComponente.Item(8, e.RowIndex).Value) > CDbl(DgvComponente.Item(14, e.RowIndex).Value) Then Exit Sub
                            ' Rows whose column 5 contains "P-Mz" pass their share on to dependent
                            ' rows; all other rows copy column 8 into column 3.
                            If DgvComponente(5, e.RowIndex).Value.ToString.Contains("P-Mz") Then
                                Dim salreal As Double = CDbl(DgvComponente.Item(10, e.RowIndex).Value)
                                ' The share is a percentage. Column 19 = 30 and column 10 = 120
                                ' give sale = 25, so a later dependent row with column 12 = 8 gets
                                ' column 17 = 25 / 100 * 8 = 2.
                                Dim sale As Double = (CDbl(DgvComponente.Item(19, e.RowIndex).Value) * 100) / salreal
                                Dim upg As String = CStr(DgvComponente.Item(4, e.RowIndex).Value)
                                ' Only rows below the edited one are scanned. A row is dependent
                                ' when its column 7 equals the column 4 code of the edited row.
                                For idk As Integer = e.RowIndex + 1 To DgvComponente.RowCount - 1
                                    If upg = DgvComponente.Item(7, idk).Value Then
                                        DgvComponente.Item(17, idk).Value = FormatNumber(sale / 100 * CDbl(DgvComponente.Item(12, idk).Value), iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                                    End If
                                Next
                            Else
                                ' Rows painted DarkSalmon keep their column 3 value.
                                If DgvComponente.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.DarkSalmon Then Exit Sub
                                DgvComponente.Item(3, e.RowIndex).Value = FormatNumber(DgvComponente.Item(8, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                            End If
                        End If
                    Else
                        ' In return mode, Salida_act is the quantity already issued for the
                        ' planea_produccion row whose Ident is in column 15; a "NULL" result fails
                        ' CDbl and ends at the Catch.
                        Dim sCantidad As Double = CDbl(iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & CLng(DgvComponente.Item(15, e.RowIndex).Value), "S").Trim)

                        ' Nothing can be returned if nothing was issued, so column 19 is cleared
                        ' and the method ends before the final formatting.
                        If sCantidad = 0 Then
                            MsgBox("Lo sentimos no se puede ingresar materia prima ya que no hay salidas de este material de esta orden ")
                            DgvComponente.Item(19, e.RowIndex).Value = "0.00"
                            Exit Sub
                        Else
                            ' Column 18 is compared with the issued quantity; the next test
                            ' compares column 11 with the issued quantity plus column 14.
                            If sCantidad < DgvComponente.Item(18, e.RowIndex).Value Then
                                If DgvComponente.Item(11, e.RowIndex).Value < sCantidad + (CDbl(DgvComponente.Item(14, e.RowIndex).Value)) Then
                                    ' The suggested return is column 10 minus the issued quantity:
                                    ' with 50 and 20 the message suggests 30.
                                    MsgBox("Lo devuelto es mayor a lo requerido la cantidad sugerida para la Devolucion es: " & CDbl(DgvComponente.Item(10, e.RowIndex).Value) - sCantidad)
                                    DgvComponente.Item(3, e.RowIndex).Value = "0.00"
                                End If
                            Else
                                ' When column 18 does not exceed the issued quantity, column 20
                                ' must be at least column 1, or column 9 is cleared.
                                If CDbl(DgvComponente.Item(20, e.RowIndex).Value) < CDbl(DgvComponente.Item(1, e.RowIndex).Value) Then
                                    MsgBox("No se puede devolver mas de los requerido")
                                    DgvComponente.Item(9, e.RowIndex).Value = "0.00"
                                End If
                            End If
                        End If
                        ' Reached on every return path that does not exit early; column 19 is
                        ' copied into column 2 with a leading digit.
                        DgvComponente.Item(2, e.RowIndex).Value = FormatNumber(DgvComponente.Item(19, e.RowIndex).Value, iDecimalesUnidades, TriState.True, TriState.False, TriState.False)

                    End If
                End If


                'caso contrario se permiten calculos totales'
            ElseIf e.ColumnIndex = 2 Then
                'la unidad cambiara de acuerdo a la que se introduzca cambiando el factor de conversion'
                Dim sAl As String = Nothing

                ' Builds a "cidalmacen=<id>" filter from the warehouse code for use by
                ' ExistenciasAdmin. For any other system type sAl stays Nothing.
                If sTipoSistema = "AdminPAQ" Then

                    'OBTENEMOS EL ID DEL ALMACEN EN CASO DE QUE SEAMOS SDK Y HAGAMOS USO DE LORLEREL'
                    sAl = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE Ccodigoa01='" & TextoSql(DgvComponente.Item(7, e.RowIndex).Value) & "'", "S").Trim
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then


                    sAl = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "WHERE Ccodigoalmacen='" & TextoSql(DgvComponente.Item(20, e.RowIndex).Value) & "'", "S").Trim
                End If


                ' FormatNumber returns a string that is converted back to Decimal, so stock is
                ' rounded to iDecimal places before any conversion.
                Dim inttotas As Decimal
                Dim sSoloArt As String
                If sTipoSistema = "AdminPAQ" Then
                    ' The product id is looked up by code and passed with the warehouse filter to
                    ' ExistenciasAdmin to get current stock.
                    sSoloArt = iclsDevuelveDts.DevuelveValor("Cidprodu01", "mgw10005", "WHERE Ccodigop01='" & TextoSql(DgvComponente.Item(6, e.RowIndex).Value) & "'", "S").Trim
                    inttotas = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(sSoloArt, sAl), iDecimal, TriState.False, TriState.False, TriState.False)
                Else
                    If sTipoSistema = "LORLEREL I COMERCIAL" Then
                        sSoloArt = iclsDevuelveDts.DevuelveValor("Cidproducto", "admProductos", "WHERE Ccodigoproducto='" & TextoSql(DgvComponente.Item(3, e.RowIndex).Value) & "'", "S").Trim
                        inttotas = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(sSoloArt, sAl), iDecimal, TriState.False, TriState.False, TriState.False)
                    End If
                End If

                'SELECCIONAMOS EL PRODUCTO'
                'obtenemos la unidad de conversion segun el producto'
                Dim SucUni As DataTable
                ' sSerie chooses between planea_produccion and planeaseries as the planning table.
                ' Each query returns two columns: the product's unit id and the unit stored on the
                ' planning row.
                If sSerie = "1" Then

                    If sTipoSistema = "AdminPAQ" Then


                        SucUni = iclsDevuelveDts.DevuelveDTS("cidunida01,unidad", "planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01", "WHERE ident=" & CLng(DgvComponente.Item(16, e.RowIndex).Value), 2).Tables(0)
                    ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then


                        SucUni = iclsDevuelveDts.DevuelveDTS("CIDUNIDADBASE,unidad", "planea_produccion INNER JOIN admProductos ON planea_produccion.idprodu01 = admProductos.cidproducto", "WHERE ident=" & CLng(DgvComponente.Item(4, e.RowIndex).Value), 0).Tables(0)
                    Else

                        ' For any other system type the unit comes from orgProduct mapped through
                        ' engRefCombo, and the ident comes from column 18.
                        SucUni = iclsDevuelveDts.DevuelveDTS("engRefCombo.ComboID, planea_produccion.unidad", "planea_produccion INNER JOIN orgProduct ON planea_produccion.idprodu01 = orgProduct.ProductID inner join engRefCombo on orgProduct.Unit = engRefCombo.ItemValue", "WHERE ident=" & CLng(DgvComponente.Item(18, e.RowIndex).Value), 63).Tables(0)
                    End If

                Else
                    If sTipoSistema = "AdminPAQ" Then
                        SucUni = iclsDevuelveDts.DevuelveDTS("cidunida01,unidad", "planeaseries INNER JOIN mgw10005 ON planeaseries.idprodu01 = mgw10005.cidprodu01", "WHERE ident=" & CLng(DgvComponente.Item(10, e.RowIndex).Value), 1).Tables(0)
                    Else
                        SucUni = iclsDevuelveDts.DevuelveDTS("CIDUNIDADBASE,unidad", "planeaseries INNER JOIN admProductos ON planeaseries.idprodu01 = admProductos.cidproducto", "WHERE ident=" & CLng(DgvComponente.Item(18, e.RowIndex).Value), 32).Tables(0)
                    End If
                End If


                ' Conversion by factor happens only when the product unit differs from the
                ' planning unit. An empty result makes Rows(0) throw, which ends at the Catch.
                If SucUni.Rows(0)(0) <> SucUni.Rows(0)(1) Then
                    ' The factor is looked up by the product code in column 0. The text "NULL"
                    ' means there is no direct factor, and the multi-conversion path is used
                    ' instead.
                    Dim sFactCon As String = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "S")
                    'evaluamos si el factor es null
                    If sFactCon <> "NULL" Then
                        ' Stock is divided by the factor: a factor of 12 and a stock of 36 give 3.
                        Dim dRes As Double = FormatNumber((1 / sFactCon) * inttotas, iDecimal, TriState.True, TriState.True, TriState.True)
                        inttotas = dRes
                    Else
                        'si la conversion es nula entonces debemos de obtener la conversion multi
                        'primero seleccionamos el tipo de sist de unidad_conversion tipo 2 para conversion multi

                        If (iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 and ctipodoc=102", "S")) = 2 Then
                            'LUEGO OBTENEMOS LA UNIDAD DE TODO GUARDADA COMO EL ID DEL SDK

                            If sTipoSistema = "AdminPAQ" Then
                                ' With configuration 42 equal to 2, the factor is read through
                                ' sustitucionmulti for the product whose code is in column 0.
                                Dim iRes As Decimal = iclsDevuelveDts.DevuelveValor("UC.factconv",
                                                                             "sustitucionmulti SM inner join mgw10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01",
                                                                             "where CCODIGOP01='" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "I")
                                ' The positive-factor check prevents division by zero; when it
                                ' fails, stock stays unconverted.
                                If iRes > 0 Then
                                    ' Stock of 100 with a factor of 4 gives 25, rounded to
                                    ' iDecimalesUnidades places.
                                    Dim dRes As Decimal = FormatNumber(inttotas / iRes, iDecimalesUnidades, TriState.True)
                                    inttotas = dRes
                                End If

                            Else


                                Dim iRes As Decimal = iclsDevuelveDts.DevuelveValor("UC.factconv",
                                                                             "sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01",
                                                                             "where CCODIGOPRODUCTO='" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "I")

                                If iRes > 0 Then
                                    Dim dRes As Decimal = FormatNumber(inttotas / iRes, iDecimalesUnidades, TriState.True)
                                    inttotas = dRes
                                End If


                            End If

                        End If

                    End If
                Else
                    ' Even when the units match, configuration value 2 still applies the
                    ' multi-substitution factor, using iDecimal places instead of
                    ' iDecimalesUnidades.
                    If (iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 and ctipodoc=102", "S")) = 2 Then
                        If sTipoSistema = "AdminPAQ" Then

                            Dim iRes As Double = iclsDevuelveDts.DevuelveValor("UC.factconv",
                                                                         "sustitucionmulti SM inner join mgw10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01",
                                                                         "where CCODIGOP01='" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "I")

                            If iRes > 0 Then
                                ' 1 / iRes * inttotas matches the division above: a factor of 5
                                ' and a stock of 40 give 8.
                                Dim dRes As Double = FormatNumber(1 / iRes * inttotas, iDecimal, TriState.False)
                                inttotas = dRes
                            End If
                        Else


                            Dim iRes As Double = iclsDevuelveDts.DevuelveValor("UC.factconv",
                                                                         "sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01",
                                                                         "where CCODIGOPRODUCTO='" & TextoSql(DgvComponente.Item(0, e.RowIndex).Value) & "'", "I")

                            If iRes > 0 Then
                                Dim dRes As Double = FormatNumber(1 / iRes * inttotas, iDecimal, TriState.False)
                                inttotas = dRes
                            End If
                        End If

                    End If

                End If


                'para multimedicion ulterior'
                If sTipoSistema = "AdminPAQ" Or sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' Only the two system types with a stock lookup get the result in column 20.
                    ' For the third type inttotas is computed but never written.
                    DgvComponente.Item(20, e.RowIndex).Value = FormatNumber(inttotas, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                End If
            End If

        Catch ex As Exception
            ' Only the exception text is shown; the edited value stays in the cell.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each apostrophe so a value fits inside a quoted SQL literal: O'Neil becomes O''Neil.
    ''' Nothing becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function
End Class
End Namespace
