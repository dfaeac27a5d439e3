' Expands a product's bill of materials into a DataTable for a requested quantity.
' EstructuraProductoRecursiva picks the product's highest-numbered top-level structure (padre '0')
' and loads every ESTRUC_PRODUCTO row under that code, adding working columns. It marks the
' matching rows as roots at the requested quantity, then walks the rows. Each explodable row goes
' to estructuraHijo with its quantity adjusted for process waste. It shares class state through
' iNumero, iContNivel and dCantPadre. Option Compare Text makes the string tests below, such as
' those against NULL, True and the system type, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CRM_Funciones
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports COMERCIAL.WBRemision
Imports System.Net.Mail
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.ServiceModel



Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' cidproduo1B and cantidadProd are passed ByRef but only read. The result is the exploded
    ''' table, or Nothing when no structure exists or an error is caught.
    ''' </summary>
    Function EstructuraProductoRecursiva(ByRef cidproduo1B As Int32, ByRef cantidadProd As Double) As Data.DataTable

        Dim dtEstruc, dtProductoReceta As DataTable
        Dim iUP As Int16
        Dim cCod_prod, cNumero_Optimo As String
        Dim iDecimas As Integer = 2
        Dim cCodigeProd As String
        Dim iProcFyV As Boolean, dCantidadProd As Decimal, cCod_prod1Nivel, cCod_prod2 As String
        Dim cUnidadProd1, cProceso, cCod_prod3 As String, dMerma As Decimal, bUnidadProd2 As Byte
        Dim iUnid, cidproduo As Integer, cidproduc1 As String
        Dim cSalidaActProc As String, cProductoReal As String, dCantTotal As Decimal
        Dim cNombreProducto As String
        Try
            iUP = 0 'Inicliaza el contador de la UP
            iNumero = 0 'Numero incremental
            ' The highest N_optimo among the top-level rows selects the structure, and its Codigo
            ' then identifies all the rows loaded below.
            cNumero_Optimo = ICLSdevuelveDts.DevuelveValor("MAX(N_optimo)", "estruc_producto", "WHERE idprodu01=" & cidproduo1B & " AND padre='0'", "S").Trim()
            cCod_prod1Nivel = ICLSdevuelveDts.DevuelveValor("Codigo", "estruc_producto", " Where idprodu01=" & cidproduo1B & " and N_optimo=" & cNumero_Optimo & " AND padre='0'", "S")
            cCod_prod1Nivel = Trim(cCod_prod1Nivel)
            ' The text NULL from DevuelveValor is treated as no structure found, so that path
            ' warns and returns Nothing.
            If cCod_prod1Nivel <> "NULL" Then
                'Estructura
                dtEstruc = ICLSdevuelveDts.DevuelveDTS("*,'' CANTIDAD_U ,0 RESERVADO ,0 PASA_EXP ,'' SUFIJO ,0 DISPONIBLE,0.0 TOTALPROD ,'' CIDMOVIM01 , 0 EXPLOSION,'' SALIDA_ACT,'' IDENT ,'' FACTORBAN,0 grupo,1 subgrupo", "ESTRUC_PRODUCTO", " WHERE Codigo='" & Replace(cCod_prod1Nivel, "'", "''") & "' ORDER BY PADRE ASC", 0).Tables(0)
                ' The query's 0 gives EXPLOSION as a number; the explosion sets and tests it as the
                ' Boolean that EstructuraProducto adds.
                dtEstruc.Columns.Remove("EXPLOSION") : dtEstruc.Columns.Add("EXPLOSION", GetType(Boolean))
                'Diseño de Explosón
                For a As Int32 = 0 To dtEstruc.Rows.Count - 1
                    ' Each row whose trimmed Codigo equals the top-level code becomes a root:
                    ' padre 0, Comp_mt 1, the requested quantity, unit quantity 1 and EXPLOSION
                    ' True, so the next loop expands it.
                    If Trim(dtEstruc.Rows(a)("Codigo")) = cCod_prod1Nivel Then 'Codigo del producto original
                        dtEstruc.Rows(a)("Padre") = "0"
                        dtEstruc.Rows(a)("Comp_mt") = "1"
                        dtEstruc.Rows(a)("cantidad") = cantidadProd * 1
                        dtEstruc.Rows(a)("cantidad_u") = "1"
                        dtEstruc.Rows(a)("EXPLOSION") = True
                        dtEstruc.Rows(a)("PASA_EXP") = True
                        dtEstruc.Rows(a)("SALIDA_ACT") = 0
                        dtEstruc.Rows(a)("IDENT") = 0
                        dtEstruc.Rows(a)("FACTORBAN") = 0
                    End If
                Next
                ' Only rows with Comp_mt 1, 2 or 4 whose EXPLOSION is True are expanded. The
                ' Boolean's ToString gives True, which is matched case-insensitively.
                For i As Int32 = 0 To dtEstruc.Rows.Count - 1
                    If (Trim(dtEstruc.Rows(i)("Comp_mt")) = "1" Or Trim(dtEstruc.Rows(i)("Comp_mt")) = "2" Or Trim(dtEstruc.Rows(i)("Comp_mt")) = "4") And dtEstruc.Rows(i)("Explosion").ToString = "True" Then
                        ' Comp_mt 4 rows keep the current iUP instead of taking a new number, so
                        ' they share the suffix of the preceding row.
                        If Trim(dtEstruc.Rows(i)("Comp_mt")) <> "4" Then '2000+++ para calculo de precio de costo
                            iUP += 1
                        End If
                        dCantidadProd = CDbl(dtEstruc.Rows(i)("Cantidad"))
                        cCod_prod = Trim(dtEstruc.Rows(i)("Codigo"))
                        cProductoReal = dtEstruc.Rows(i)("IDPRODU01")
                        cCodigeProd = dtEstruc.Rows(i)("COMP_MT")
                        cNumero_Optimo = dtEstruc.Rows(i)("n_optimo")
                        ' SUFIJO stores the UP number. For example, the third expandable non-4 row
                        ' gets 3.
                        dtEstruc.Rows(i)("SUFIJO") = iUP
                        iContNivel = iUP 'No quitar
                        ' A zero N_optimo falls back to structure 1, the optimal one.
                        If cNumero_Optimo = 0 Then cNumero_Optimo = 1
                        iUnid = dtEstruc.Rows(i)("UNIDAD")
                        cProceso = Trim(dtEstruc.Rows(i)("PROCESO"))
                        cCod_prod3 = Trim(dtEstruc.Rows(i)("CODIGO"))
                        cidproduo = dtEstruc.Rows(i)("idprodu01")
                        ' A zero result here means the process has no waste data and routes to the
                        ' message naming the product without a process.
                        bUnidadProd2 = ICLSdevuelveDts.DevuelveBand("MERMA", "PROCESOS", " Where Clave='" & Replace(cProceso, "'", "''") & "'")
                        If bUnidadProd2 > 0 Then
                            dMerma = ICLSdevuelveDts.DevuelveValor("MERMA", "PROCESOS", " Where Clave='" & Replace(cProceso, "'", "''") & "'", "S")
                            ' Merma is a per-unit factor. A quantity of 10 with merma 0.05 gives
                            ' 0.5 of waste, so dCantTotal becomes 10.5.
                            dMerma = dMerma * dCantidadProd
                            'Para tomar en cuenta la merma solo si existe componente multiple para fabricar
                            If cCodigeProd = "4" Then
                                ' For a Comp_mt 4 row the scan finds at least that row itself, so
                                ' dCantTotal is quantity plus waste even when the waste is zero or
                                ' negative.
                                For a As Int32 = 0 To dtEstruc.Rows.Count - 1
                                    If Trim(dtEstruc.Rows(a)("Comp_mt")) = "4" Then '2000 ++
                                        dCantTotal = dCantidadProd + dMerma
                                    End If
                                Next
                            Else
                                ' Other rows add waste only when it is positive.
                                If dMerma > 0 Then
                                    dCantTotal = dCantidadProd + dMerma
                                Else
                                    dCantTotal = dCantidadProd
                                End If
                            End If
                            ' dCantPadre holds the parent quantity in class state while
                            ' estructuraHijo runs, receiving the row's own quantity and the
                            ' waste-adjusted total separately.
                            Me.dCantPadre = dCantidadProd
                            estructuraHijo(dtEstruc, cCod_prod3, cCod_prod, dCantidadProd, dCantTotal, iUP, dtEstruc.Rows(i)("subgrupo"))
                        Else
                            ' The product name is read from the catalog of the configured system:
                            ' Mgw10005 for AdminPAQ, admProductos for the second named system, and
                            ' orgProduct otherwise, each keyed by the row's idprodu01.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                cNombreProducto = Trim(ICLSdevuelveDts.DevuelveValor("cnombrep01", "Mgw10005", " Where Cidprodu01=" & cidproduo, "S"))
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                cNombreProducto = Trim(ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", " Where CIDPRODUCTO=" & cidproduo, "S"))
                            Else
                                cNombreProducto = Trim(ICLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", " Where ProductID=" & cidproduo, "S"))
                            End If
                            MessageBox.Show("El producto: " & cNombreProducto & vbCr & "No tiene un proceso asignado")
                        End If
                    End If
                    If dtEstruc.Rows.Count = i Then
                        Continue For
                    End If
                Next
                ' Returns the table as modified and extended by the explosion.
                Return dtEstruc
            Else
                MessageBox.Show("El producto no cuenta con estructura")
                Return Nothing
            End If
        Catch ex As Exception
            ' Errors are only displayed. The function then ends without a Return, so the caller
            ' receives Nothing.
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class
End Namespace
