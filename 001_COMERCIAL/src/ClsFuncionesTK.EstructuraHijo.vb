' Expands a product's bill of materials depth-first into one shared DataTable. estructuraHijo
' reads the children of a code from ESTRUC_PRODUCTO, scales each child's quantity and appends it
' to TEMP_PROD. For component types 1, 2 and 4 it looks up that child's own root structure row and
' recurses with the scaled quantity plus process waste. The class counters iNumero and iContNivel
' are shared across every call, so subgroup numbers and suffixes keep rising through the whole
' walk instead of restarting per level.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal
Namespace COMERCIAL
Partial Public Class ClsFuncionesTK


    ''' <summary>
    ''' TEMP_PROD collects every row, and a parent row is imported before its children, so rows come
    ''' out in depth-first order. P becomes the grupo of each child, linking it to its parent's
    ''' subgrupo.
    ''' </summary>
    Private Sub estructuraHijo(ByRef TEMP_PROD As DataTable, ByVal CODIGO_B As String, ByVal CODIGO_PADRE As String, ByVal CANTIDAD_T As Decimal, ByVal MP_REQUERIDA As Decimal, ByVal SUFIJO_C As Integer, ByVal P As Integer)
        Dim dtsBasculas As DataTable
        Dim iFilasXagregar As Integer
        Dim DECIMALES As Decimal

        ' The extra literal columns give each row the slots filled in below. Doubling the quote
        ' keeps a code containing an apostrophe inside the SQL string. Sorting on Comp_mt
        ' descending handles higher types first.
        dtsBasculas = ICLSdevuelveDts.DevuelveDTS("*,'' CANTIDAD_U ,0 RESERVADO ,0 PASA_EXP ,'' SUFIJO ,0 DISPONIBLE,0.0 TOTALPROD ,'' CIDMOVIM01 , 0 EXPLOSION,'' SALIDA_ACT,'' IDENT ,'' FACTORBAN,0 grupo,0 subgrupo", "ESTRUC_PRODUCTO", " WHERE Padre='" & Replace(CODIGO_B, "'", "''") & "' ORDER BY Comp_mt desc", 0).Tables(0)
        ' EXPLOSION as the Boolean of the explosion's table (EstructuraProductoRecursiva), not the
        ' query's number.
        dtsBasculas.Columns.Remove("EXPLOSION") : dtsBasculas.Columns.Add("EXPLOSION", GetType(Boolean))
        For iFilasXagregar = 0 To dtsBasculas.Rows.Count - 1
            dtsBasculas.Rows(iFilasXagregar)("PADRE") = CODIGO_PADRE
            ' CANTIDAD_U keeps the per-unit quantity before CANTIDAD is overwritten with the
            ' scaled total.
            dtsBasculas.Rows(iFilasXagregar)("CANTIDAD_U") = dtsBasculas.Rows(iFilasXagregar)("CANTIDAD")
            dtsBasculas.Rows(iFilasXagregar)("PASA_EXP") = CBool(False)
            dtsBasculas.Rows(iFilasXagregar)("EXPLOSION") = CBool(False)
            dtsBasculas.Rows(iFilasXagregar)("SALIDA_ACT") = "0"
            dtsBasculas.Rows(iFilasXagregar)("IDENT") = "0"
            dtsBasculas.Rows(iFilasXagregar)("SUFIJO") = SUFIJO_C
            dtsBasculas.Rows(iFilasXagregar)("grupo") = P
            Dim CantidadProducto As Double = dtsBasculas.Rows(iFilasXagregar)("CANTIDAD")
            Dim IDPRODUCTO As String = dtsBasculas.Rows(iFilasXagregar)("IDPRODU01")
            Dim MPCalculado As New Decimal(0)
            ' Types 3 to 5 and 1 to 2 scale by the required material: CANTIDAD 2 with MP_REQUERIDA
            ' 10 gives 20 in both CANTIDAD and TOTALPROD. Type 6 below scales by the top-level
            ' quantity CANTIDAD_T instead. Other types keep their stored quantity, and MPCalculado
            ' stays 0.
            If Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "3" Or Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "4" Or Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "5" Then
                MPCalculado = dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") * MP_REQUERIDA
                dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") = MPCalculado
                dtsBasculas.Rows(iFilasXagregar)("TOTALPROD") = MPCalculado
            End If
            If Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "1" Or Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "2" Then
                MPCalculado = dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") * MP_REQUERIDA
                dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") = MPCalculado
                dtsBasculas.Rows(iFilasXagregar)("TOTALPROD") = MPCalculado
            End If
            Dim UNI As Integer = dtsBasculas.Rows(iFilasXagregar)("UNIDAD")
            If Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "6" Then
                MPCalculado = dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") * CANTIDAD_T
                dtsBasculas.Rows(iFilasXagregar)("CANTIDAD") = MPCalculado
                dtsBasculas.Rows(iFilasXagregar)("TOTALPROD") = MPCalculado
            End If
            If UNI = dtsBasculas.Rows(iFilasXagregar).Item("UNIDAD") Then
                dtsBasculas.Rows(iFilasXagregar).Item("FACTORBAN") = 0
            Else
                dtsBasculas.Rows(iFilasXagregar).Item("FACTORBAN") = 1
            End If
            Dim MODELDIMEN As String = Nothing
            ' Only types 1, 2 and 4 are treated as sub-assemblies. Their process and mold come
            ' from the item's own root row, where padre is '0'.
            If (Trim(dtsBasculas.Rows(iFilasXagregar).Item("Comp_mt")) = "1" Or Trim(dtsBasculas.Rows(iFilasXagregar).Item("Comp_mt")) = "2" Or Trim(dtsBasculas.Rows(iFilasXagregar).Item("Comp_mt")) = "4") And dtsBasculas.Rows(iFilasXagregar).Item("Explosion").ToString <> "True" Then
                MODELDIMEN = ICLSdevuelveDts.DevuelveValor("proceso" _
                            , "estruc_producto" _
                            , "where idprodu01=" + Trim(dtsBasculas.Rows(iFilasXagregar).Item("IDPRODU01")) + " and padre='0'", "S").Trim
                dtsBasculas.Rows(iFilasXagregar).Item("id_molde") = ICLSdevuelveDts.DevuelveValor("id_molde" _
                            , "estruc_producto" _
                            , "where idprodu01=" + Trim(dtsBasculas.Rows(iFilasXagregar).Item("IDPRODU01")) + " and padre='0'", "S").Trim
                dtsBasculas.Rows(iFilasXagregar).Item("proceso") = MODELDIMEN

                ' The suffix rises once per sub-assembly in this call. iNumero is class-wide, so
                ' each sub-assembly gets a distinct subgrupo, which its children receive as grupo.
                SUFIJO_C = SUFIJO_C + 1
                dtsBasculas.Rows(iFilasXagregar).Item("SUFIJO") = SUFIJO_C
                dtsBasculas.Rows(iFilasXagregar).Item("EXPLOSION") = CBool(False)
                Dim rand As New Random
                iNumero = iNumero + 1
                dtsBasculas.Rows(iFilasXagregar).Item("subgrupo") = iNumero
            End If

            ' ImportRow copies the row's current values, matched by column name, so every setting
            ' above must be made before this point.
            TEMP_PROD.ImportRow(dtsBasculas.Rows(iFilasXagregar))

            If (Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "1" Or Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "2" Or Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "4") And dtsBasculas.Rows(iFilasXagregar)("Explosion").ToString <> "True" Then
                CODIGO_B = ICLSdevuelveDts.DevuelveValor("codigo", "estruc_producto", "where idprodu01=" + Trim(dtsBasculas.Rows(iFilasXagregar)("IDPRODU01")) + " and padre='0'", "S").Trim
                CODIGO_PADRE = dtsBasculas.Rows(iFilasXagregar)("Codigo").ToString.Trim
                MP_REQUERIDA = MPCalculado
                ' The MERMA of the item's process is scaled by CANTIDAD_T and added as waste. With
                ' MPCalculado 20, MERMA 0.5 and CANTIDAD_T 100, DECIMALES is 50 and the child
                ' requirement is 70.
                DECIMALES = CDec(ICLSdevuelveDts.DevuelveValor("MERMA", "PROCESOS", " Where Clave='" & Replace(MODELDIMEN, "'", "''") & "'", "S"))
                DECIMALES = DECIMALES * CANTIDAD_T
                ' For type 4 the row just imported is itself type 4, so the loop always finds one.
                ' The requirement then becomes CANTIDAD_T plus waste rather than the scaled
                ' quantity.
                If Trim(dtsBasculas.Rows(iFilasXagregar)("Comp_mt")) = "4" Then
                    For ai As Integer = 0 To (TEMP_PROD.Rows.Count - 1)
                        If Trim(TEMP_PROD.Rows(ai).Item("Comp_mt")) = "4" Then
                            MP_REQUERIDA = CANTIDAD_T + DECIMALES
                        End If
                    Next
                Else
                    If DECIMALES > 0 Then
                        MP_REQUERIDA = MPCalculado + DECIMALES
                    Else
                        MP_REQUERIDA = MPCalculado
                    End If
                End If
                estructuraHijo(TEMP_PROD, CODIGO_B, CODIGO_PADRE, CANTIDAD_T, MP_REQUERIDA, SUFIJO_C, dtsBasculas.Rows(iFilasXagregar)("subgrupo"))
                ' After the recursive call, CODIGO_PADRE returns to this level's parent. SUFIJO_C
                ' takes the shared level counter, so later siblings continue from it.
                CODIGO_PADRE = dtsBasculas.Rows(iFilasXagregar)("PADRE").ToString.Trim
                iContNivel = iContNivel + 1
                SUFIJO_C = iContNivel
            End If
        Next
    End Sub


End Class
End Namespace
