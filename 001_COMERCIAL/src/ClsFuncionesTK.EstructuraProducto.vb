' Explodes a product's optimal manufacturing structure into a flat DataTable of components with
' quantities scaled to a requested production amount. The root structure code is looked up first,
' its rows are loaded and normalised as the top level, and a single forward pass over the growing
' table then expands each expandable row. Each expansion copies structure attributes onto the row
' and appends that row's children, so deeper levels are reached in breadth-first order. Problems
' are reported through message boxes rather than exceptions, and the table built so far is always
' returned.
Namespace COMERCIAL
Partial Public Class ClsFuncionesTK
    ''' <summary>
    ''' Returns the exploded structure for product cidproduo1B with root quantity cantidadProd;
    ''' neither ByRef argument is written to, and valorPorcent is not read by this code.
    ''' </summary>
    Public Function EstructuraProducto(ByRef cidproduo1B As Integer, ByRef cantidadProd As Double, Optional valorPorcent As Double = 0) As DataTable
        Dim tablaEstruc As New DataTable
        Dim tablita As DataTable
        Dim tablita1 As DataTable
        Try
            Dim SUFIJO As Short = 0
            Dim cret As String
            Dim iUnidadEstruc As Integer

            ' Picks the highest N_optimo among the product's top-level (padre='0') structure rows,
            ' kept as text because it is concatenated into the next query and reused later for
            ' each row's own level.
            Dim optim = ICLSdevuelveDts.DevuelveValor("MAX(N_optimo)", "estruc_producto", "WHERE idprodu01=" & cidproduo1B & " AND padre='0'", "S").Trim
            ' The structure code for that optimum level identifies the whole tree; every row
            ' sharing this Codigo is loaded next.
            cret = Trim(ICLSdevuelveDts.DevuelveValor("Codigo", "estruc_producto", " Where idprodu01=" & cidproduo1B & " and N_optimo=" & optim & " AND padre='0'", "S"))
            ' The lookup result is compared with the literal text "NULL"; any other value,
            ' including an empty one, is treated as a valid structure code.
            If cret <> "NULL" Then


                ' ORDER BY PADRE puts rows with padre '0' ahead of deeper ones, so the explosion
                ' loop meets the root before its descendants.
                tablaEstruc = ICLSdevuelveDts.DevuelveDTS("*", "ESTRUC_PRODUCTO", " WHERE Codigo='" & Replace(cret, "'", "''") & "' ORDER BY PADRE ASC", 0).Tables(0)
                Dim cdrep As New DataColumn
                Dim cdrejecu As New DataColumn
                Dim cdpasaexp As New DataColumn
                Dim cdsufijo As New DataColumn
                Dim cddisp As New DataColumn
                Dim cdtotprod As New DataColumn
                Dim cdcidmovim As New DataColumn
                Dim cdexp As New DataColumn
                Dim cdsalact As New DataColumn
                Dim cdident As New DataColumn
                Dim cfactor As New DataColumn


                ' Working columns that are not in the database table; the same set is added to
                ' each child table later so imported rows carry them.
                tablaEstruc.Columns.Add("CANTIDAD_U", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("SUFIJO", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("DISPONIBLE", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("RESERVADO", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("TOTALPROD", System.Type.GetType("System.Decimal"))
                tablaEstruc.Columns.Add("CIDMOVIM01", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("EXPLOSION", System.Type.GetType("System.Boolean"))
                tablaEstruc.Columns.Add("PASA_EXP", System.Type.GetType("System.Boolean"))
                tablaEstruc.Columns.Add("SALIDA_ACT", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("IDENT", System.Type.GetType("System.String"))
                tablaEstruc.Columns.Add("FACTORBAN", System.Type.GetType("System.String"))
                ' Every loaded row whose trimmed Codigo equals the root code is forced to be a
                ' type 1 top-level row with the requested quantity and cleared flags, so the loop
                ' below explodes it.
                For i = 0 To tablaEstruc.Rows.Count - 1
                    If Trim(tablaEstruc.Rows(i).Item("Codigo")) = cret Then
                        tablaEstruc.Rows(i).Item("Padre") = "0"
                        tablaEstruc.Rows(i).Item("Comp_mt") = "1"
                        ' The root quantity is the caller's production amount; child quantities
                        ' are multiplied from it, e.g. cantidadProd 50 and a child per-unit
                        ' quantity of 2 gives 100.
                        tablaEstruc.Rows(i).Item("cantidad") = cantidadProd * 1
                        tablaEstruc.Rows(i).Item("cantidad_u") = "1"
                        tablaEstruc.Rows(i).Item("EXPLOSION") = False
                        tablaEstruc.Rows(i).Item("PASA_EXP") = False
                        tablaEstruc.Rows(i).Item("SALIDA_ACT") = 0
                        tablaEstruc.Rows(i).Item("IDENT") = 0
                        tablaEstruc.Rows(i).Item("FACTORBAN") = 0

                    End If

                Next

                Dim contax As Integer
                Dim ace As Integer
                Dim cantreal As Decimal

                ' contax is only used for the empty-table guard; the loop itself re-reads
                ' Rows.Count on every pass because rows are appended while it runs.
                contax = tablaEstruc.Rows.Count - 1
                ace = 0
                ' With no loaded rows contax is -1, so the loop is skipped and an empty structure
                ' table is returned.
                If ace <= contax Then
                    Do
                        ' Only types 1, 2 and 4 that are not yet exploded get expanded. Child rows
                        ' are imported with EXPLOSION False, so the loop expands them when it
                        ' reaches them.
                        If (Trim(tablaEstruc.Rows(ace).Item("Comp_mt")) = "1" Or Trim(tablaEstruc.Rows(ace).Item("Comp_mt")) = "2" Or Trim(tablaEstruc.Rows(ace).Item("Comp_mt")) = "4") And tablaEstruc.Rows(ace).Item("Explosion").ToString <> "True" Then

                            If Trim(tablaEstruc.Rows(ace).Item("Comp_mt")) <> "4" Then
                                ' SUFIJO counts expanded rows of types 1 and 2 in visiting order;
                                ' type 4 rows do not advance it and never receive one.
                                SUFIJO = SUFIJO + 1
                            End If

                            Dim cantidadunit As Decimal
                            Dim cantidadein As Decimal
                            Dim padre As String
                            Dim cod As String
                            Dim PAsaida As String
                            Dim cidproddd As String
                            Dim character As Short
                            Dim assd As String

                            ' Cantidad_u holds the per-unit quantity and Cantidad the already
                            ' accumulated quantity for this row; both are read before the row is
                            ' overwritten below.
                            cantidadunit = CDbl(tablaEstruc.Rows(ace).Item("Cantidad_u"))
                            cantidadein = CDbl(tablaEstruc.Rows(ace).Item("Cantidad"))
                            padre = Trim(tablaEstruc.Rows(ace).Item("Padre"))
                            cod = Trim(tablaEstruc.Rows(ace).Item("Codigo"))
                            PAsaida = Trim(tablaEstruc.Rows(ace).Item("Pasa_exp"))
                            cidproddd = (tablaEstruc.Rows(ace).Item("IDPRODU01"))
                            character = (tablaEstruc.Rows(ace).Item("UNIDAD"))
                            assd = (tablaEstruc.Rows(ace).Item("COMP_MT"))
                            ' optim is reused to hold this row's own optimum level, so each
                            ' component is expanded with the structure level stored on its row
                            ' rather than the root's.
                            optim = CType(tablaEstruc.Rows(ace).Item("n_optimo"), String)

                            ' A stored level of 0 falls back to level 1 for the lookup.
                            If optim = 0 Then
                                optim = 1
                            End If
                            ' Starts as the row's unit but is replaced by the component
                            ' structure's unit when that structure exists; it is later compared
                            ' with each child's unit to set FACTORBAN.
                            iUnidadEstruc = CType(tablaEstruc.Rows(ace).Item("UNIDAD"), Integer)
                            ' Loads the top-level definition of this component's own structure at
                            ' the chosen level; no match means the component has no optimal
                            ' structure and the row stays unexpanded.
                            tablita1 = ICLSdevuelveDts.DevuelveDTS("Producto, Nombre, ID_Molde, Lineas, RH, Proceso, N_Optimo, Codigo, Peso_u, Peso_C, Rango, Unidad, " & _
                              "idprodu01, COMP_MT", "estruc_producto", " Where idprodu01=" & cidproddd & " and N_Optimo=" & optim & " AND padre='0'", 0).Tables(0)
                            If tablita1.Rows.Count >= 1 Then


                                Dim cprod As String
                                Dim cmolde As Double
                                Dim clineas As Short
                                Dim crh As Double
                                Dim ccproces As String
                                Dim cnoptim As Short
                                Dim ccodigo As String
                                Dim pesou As Double
                                Dim pesoc As Double
                                Dim crango As Double
                                Dim cunitad As Short
                                Dim cidproduuu As Integer
                                Dim meerma As Byte
                                Dim pomerma As Decimal

                                cprod = Trim(tablita1.Rows(0).Item("Producto"))
                                cmolde = CInt(tablita1.Rows(0).Item("ID_MOLDE"))
                                clineas = CType(tablita1.Rows(0).Item("LINEAS"), Integer)
                                crh = CType(tablita1.Rows(0).Item("RH"), Double)
                                ccproces = Trim(tablita1.Rows(0).Item("PROCESO"))
                                cnoptim = CType(tablita1.Rows(0).Item("N_OPTIMO"), Integer)
                                ccodigo = Trim(tablita1.Rows(0).Item("CODIGO"))
                                pesou = CType(tablita1.Rows(0).Item("PESO_U"), Double)
                                pesoc = CType(tablita1.Rows(0).Item("PESO_C"), Double)
                                crango = CType(tablita1.Rows(0).Item("RANGO"), Double)
                                cunitad = CType(tablita1.Rows(0).Item("UNIDAD"), Integer)
                                iUnidadEstruc = CType(tablita1.Rows(0).Item("UNIDAD"), Integer)
                                ' A structure unit of 0 falls back to the unit stored on the row
                                ' being expanded.
                                If cunitad = 0 Then
                                    cunitad = character
                                End If
                                cidproduuu = CType(tablita1.Rows(0).Item("idprodu01"), Integer)
                                ' Expansion only proceeds when the component's process has a
                                ' positive MERMA value; otherwise the row is left unexpanded and
                                ' the user is told it has no process.
                                meerma = ICLSdevuelveDts.DevuelveBand("MERMA", "PROCESOS", " Where Clave='" & Replace(ccproces, "'", "''") & "'")
                                If meerma > 0 Then
                                    ' MERMA is treated as a fraction of the row quantity, e.g.
                                    ' MERMA 0.05 on a quantity of 100 gives pomerma 5 and, below,
                                    ' cantreal 105.
                                    pomerma = CType(ICLSdevuelveDts.DevuelveValor("MERMA", "PROCESOS", " Where Clave='" & Replace(ccproces, "'", "''") & "'", "S"), Decimal)
                                    pomerma = pomerma * cantidadein
                                    ' For a type 4 row the scan over the table finds at least the
                                    ' current row, so cantreal becomes quantity plus waste, the
                                    ' same as the positive-waste case in the Else branch.
                                    If assd = "4" Then
                                        Dim i As Integer

                                        Dim ast As Integer
                                        ast = tablaEstruc.Rows.Count - 1
                                        i = 0
                                        While i <= ast
                                            If Trim(tablaEstruc.Rows(i).Item("Comp_mt")) = "4" Then
                                                cantreal = cantidadein + pomerma
                                            End If
                                            i += 1
                                        End While
                                        'si es 1 aqui puede ser el error
                                    Else
                                        ' With zero or negative waste the quantity passes through
                                        ' unchanged, e.g. 100 stays 100.
                                        If pomerma > 0 Then
                                            cantreal = cantidadein + pomerma
                                        Else
                                            cantreal = cantidadein
                                        End If

                                    End If
                                    ' Attributes are copied from the component's structure header
                                    ' onto this row so the result carries process, mould and
                                    ' weight data for every expanded level.
                                    tablaEstruc.Rows(ace).Item("Producto") = Trim(cprod)
                                    tablaEstruc.Rows(ace).Item("ID_MOLDE") = CInt(cmolde)
                                    tablaEstruc.Rows(ace).Item("LINEAS") = CInt(clineas)
                                    tablaEstruc.Rows(ace).Item("RH") = CDbl(crh)
                                    tablaEstruc.Rows(ace).Item("PROCESO") = Trim(ccproces)
                                    tablaEstruc.Rows(ace).Item("N_OPTIMO") = CInt(cnoptim)
                                    tablaEstruc.Rows(ace).Item("PESO_U") = CDbl(pesou)
                                    tablaEstruc.Rows(ace).Item("PESO_C") = CDbl(pesoc)
                                    tablaEstruc.Rows(ace).Item("RANGO") = CDbl(crango)
                                    tablaEstruc.Rows(ace).Item("CANTIDAD_U") = Convert.ToDouble(cantidadunit)
                                    ' Marking the row exploded keeps it from being expanded again
                                    ' if it is revisited.
                                    tablaEstruc.Rows(ace).Item("EXPLOSION") = True
                                    tablaEstruc.Rows(ace).Item("UNIDAD") = CDbl(cunitad)
                                    ' Only rows of types other than 4 receive the running SUFIJO
                                    ' value.
                                    If tablaEstruc.Rows(ace).Item("COMP_MT") <> "4" Then
                                        tablaEstruc.Rows(ace).Item("SUFIJO") = CInt(SUFIJO)
                                    End If


                                    ' Children are the structure rows whose Padre is this
                                    ' component's structure code, ordered by Comp_mt descending
                                    ' before being appended.
                                    tablita = ICLSdevuelveDts.DevuelveDTS("*", "ESTRUC_PRODUCTO", " WHERE Padre='" & Replace(ccodigo, "'", "''") & "' ORDER BY Comp_mt desc", 0).Tables(0)

                                    ' The child table needs the same extra columns so values can
                                    ' be set on its rows and survive ImportRow, which copies by
                                    ' column name.
                                    tablita.Columns.Add("CANTIDAD_U", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("RESERVADO", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("PASA_EXP", System.Type.GetType("System.Boolean"))
                                    tablita.Columns.Add("SUFIJO", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("DISPONIBLE", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("TOTALPROD", System.Type.GetType("System.Decimal"))
                                    tablita.Columns.Add("CIDMOVIM01", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("EXPLOSION", System.Type.GetType("System.Boolean"))
                                    tablita.Columns.Add("SALIDA_ACT", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("IDENT", System.Type.GetType("System.String"))
                                    tablita.Columns.Add("FACTORBAN", System.Type.GetType("System.String"))

                                    If tablita.Rows.Count >= 1 Then
                                        ' Rows are handled as Object, so the Item calls below are
                                        ' late bound.
                                        For Each rowHL_what_UR_doing As Object In tablita.Rows
                                            ' Children are re-parented to the code of the row
                                            ' being exploded rather than to the structure code
                                            ' they were read with.
                                            rowHL_what_UR_doing.Item("PADRE") = cod
                                            ' CANTIDAD_U keeps the per-unit quantity before
                                            ' CANTIDAD is scaled to the parent's total.
                                            rowHL_what_UR_doing.Item("CANTIDAD_U") = rowHL_what_UR_doing.Item("CANTIDAD")
                                            rowHL_what_UR_doing.Item("PASA_EXP") = False
                                            rowHL_what_UR_doing.Item("EXPLOSION") = False
                                            rowHL_what_UR_doing.Item("SALIDA_ACT") = "0"
                                            rowHL_what_UR_doing.Item("IDENT") = "0"

                                            Dim cantidada As Double = rowHL_what_UR_doing.Item("CANTIDAD")
                                            Dim ceidproduoo1B1 As String = rowHL_what_UR_doing.Item("IDPRODU01")

                                            ' Types 1 to 5 are scaled by the waste-adjusted parent
                                            ' quantity, e.g. a per-unit 2 under cantreal 105
                                            ' becomes 210; the value is stored in both CANTIDAD
                                            ' and TOTALPROD.
                                            If Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "3" Or Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "4" Or Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "5" Then 'Editado 04/05/2012
                                                Dim cantidadnumUEVO As Decimal
                                                cantidadnumUEVO = rowHL_what_UR_doing.Item("CANTIDAD") * cantreal
                                                rowHL_what_UR_doing.Item("CANTIDAD") = cantidadnumUEVO
                                                rowHL_what_UR_doing.Item("TOTALPROD") = cantidadnumUEVO
                                            End If
                                            If Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "1" Or Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "2" Then
                                                Dim cantidadnumUEVO As Decimal
                                                cantidadnumUEVO = rowHL_what_UR_doing.Item("CANTIDAD") * cantreal
                                                rowHL_what_UR_doing.Item("CANTIDAD") = cantidadnumUEVO
                                                rowHL_what_UR_doing.Item("TOTALPROD") = cantidadnumUEVO
                                            End If
                                            ' Type 6 children are scaled by the parent quantity
                                            ' without waste, e.g. 2 under a parent quantity of 100
                                            ' becomes 200; other types keep their per-unit
                                            ' quantity.
                                            If Trim(rowHL_what_UR_doing.Item("Comp_mt")) = "6" Then
                                                Dim cantidadnumUEVO As Decimal
                                                cantidadnumUEVO = rowHL_what_UR_doing.Item("CANTIDAD") * cantidadein
                                                rowHL_what_UR_doing.Item("CANTIDAD") = cantidadnumUEVO
                                                rowHL_what_UR_doing.Item("TOTALPROD") = cantidadnumUEVO
                                            End If

                                            ' FACTORBAN is 1 when the child's unit equals the
                                            ' component structure's unit and 2 when it differs.
                                            If iUnidadEstruc = rowHL_what_UR_doing.item("UNIDAD") Then
                                                rowHL_what_UR_doing.item("FACTORBAN") = 1
                                            Else
                                                rowHL_what_UR_doing.item("FACTORBAN") = 2
                                            End If

                                        Next
                                        Dim ii As Integer
                                        ' Appended rows lie past the current index, so the outer
                                        ' loop visits them later and expands the child types 1, 2
                                        ' and 4 using their already multiplied quantities.
                                        For ii = 0 To tablita.Rows.Count - 1
                                            tablaEstruc.ImportRow(tablita.Rows(ii))
                                        Next
                                    End If
                                Else
                                    ' The product name for the message comes from the catalog
                                    ' table of whichever system OdbConnection.sTipoSistema names,
                                    ' with orgProduct used for any other value.
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        assd = Trim(ICLSdevuelveDts.DevuelveValor("cnombrep01", "Mgw10005", " Where Cidprodu01=" & cidproduuu, "S"))
                                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                        assd = Trim(ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", " Where CIDPRODUCTO=" & cidproduuu, "S"))
                                    Else
                                        assd = Trim(ICLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", " Where ProductID=" & cidproduuu, "S"))
                                    End If
                                    MessageBox.Show("El producto: " & assd & vbCr & "No tiene un proceso asignado")
                                End If
                            Else
                                ' Round-tripping through an integer normalises the id text before
                                ' it is placed in the catalog queries.
                                cidproddd = CStr(CInt(cidproddd))
                                Dim nombp As String
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    nombp = Trim(ICLSdevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", " Where CIDPRODU01=" & cidproddd, "S"))
                                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                    nombp = Trim(ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", " Where CIDPRODUCTO=" & cidproddd, "S"))
                                Else
                                    nombp = Trim(ICLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", " Where ProductID=" & cidproddd, "S"))
                                End If
                                MessageBox.Show("No Existe la estructura optima. Del producto: " & nombp & vbCr & "Comunicarlo a su área de Ingenieria")
                            End If
                        End If
                        ace += 1
                        ' The exit check uses the live row count, so the loop ends only after
                        ' every appended child has also been visited.
                        If tablaEstruc.Rows.Count = ace Then
                            Exit Do
                        End If
                    Loop
                End If
            Else
                ' Reached when the root lookup returned the text "NULL"; an empty table is
                ' returned.
                MessageBox.Show("El producto no cuenta con estructura")
            End If

        Catch ECIR As Exception
            ' Any exception is shown to the user and swallowed, so callers receive whatever rows
            ' were built before the failure.
            MessageBox.Show(ECIR.Message)
        End Try

        ' The same table object is returned on success, on the handled no-structure paths and
        ' after an exception.
        Return tablaEstruc
    End Function
End Class
End Namespace
