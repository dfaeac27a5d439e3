' Checks, for each component of the chosen production order, whether stock in the exit warehouse
' covers its planned materials, and fills dgvExistencias with one header row per component, one
' row per material and sky-blue rows for its substitutes. Every query has two forms, picked by
' OdbConnection.sTipoSistema: AdminPAQ table and column names, or the adm* schema. Each component
' row gets a tick or cross in the Exist. column, and a form-wide flag then picks which result
' panel or label is shown. Text from the order combo and product codes is passed through
' LiteralSql before being embedded in WHERE strings.
Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when there are component rows and an exit warehouse is chosen; otherwise a message
    ''' goes to LblInfo and focus moves to picMsg, whose LostFocus handler clears it.
    ''' </summary>
    Private Sub tsbagregar_Click(sender As System.Object, e As System.EventArgs) Handles tsbExisten.Click
        Dim oledbDr As DataTable
        Dim bSatisfactorio As Integer
        ' Starts at 0 and becomes 1 once any component has a shortage, and is never reset inside
        ' the loop.
        Dim bFaltante As Integer = 0

        Try
            Dim colordef As Color
            ' Holds the grid's default back color, not red; it is used to restore rows that are
            ' not short.
            Dim colorrojo As Color = dgvExistencias.DefaultCellStyle.BackColor
            Dim codigop As String = Nothing

            ' Both collections are emptied so a repeated click rebuilds the results instead of
            ' appending to them.
            dgvExistencias.Rows.Clear()
            lSustitutos.Clear()

            If dgvComponente.RowCount > 0 Then
                If txtAlmSal.Text <> "" Then
                    Dim silmacen As String = "cidalmacen=" & idAlmacenS
                    Dim ordendp As String = Me.CmbOrdPro.Text

                    ' The SQL key for an order is orden+folio+'->'+tipodoc, trimmed; when the
                    ' combo text has "_" the key also gets '_' plus seriedoc, e.g. orden 12, folio
                    ' A, tipodoc OP, seriedoc X gives "12A->OP_X".
                    If ordendp.Contains("_") Then
                        ordendp = "'_'+LTRIM(RTRIM(PP.seriedoc))"
                    Else
                        ordendp = "''"
                    End If

                    ' Components are walked from the last row up to the first, and each row is
                    ' selected as it is processed.
                    For i As Integer = dgvComponente.RowCount - 1 To 0 Step -1
                        bSatisfactorio = 0
                        dgvComponente.Rows(i).Selected = True

                        ' The component's codigo in planea_produccion is the Padre value that
                        ' selects its materials below.
                        Dim codigocveprod As String = iclsDevuelveDts.DevuelveValor("codigo", "planea_produccion", "WHERE ident=" & dgvComponente.Item(DataGridViewTextBoxColumn36.Index, i).Value, "S")
                        ' Header line naming the component, written as its name, "-->", then its
                        ' process.
                        dgvExistencias.Rows.Add("", (dgvComponente.Item(DataGridViewTextBoxColumn31.Index, i).Value & "-->") & dgvComponente.Item(cSelec.Index, i).Value)


                        ' The string from configuration row 44 is converted to Boolean; True makes
                        ' pp.cantidad the required quantity (column 3), False makes it
                        ' pp.totalprod.
                        Dim validarcantidad As Boolean = (iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim())

                        Dim valcat As String, txt As String
                        If validarcantidad Then
                            valcat = "pp.cantidad"
                        Else
                            valcat = "pp.totalprod"
                        End If

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Column positions used below are 0 code, 1 name, 2 product id, 3
                            ' required quantity, 5 planned unit abbreviation, 7 pp.codigo and 11
                            ' cantidad_u; only sections 3 to 6 are read.
                            oledbDr = iclsDevuelveDts.DevuelveDTS("m5.ccodigop01,m5.cnombrep01,m5.Cidprodu01," & valcat & ",pp.Salida_act,m26.Cabrevia01,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,cantidad_u", "planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01  INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad", "WHERE alltrim(str(pp.orden)) + allTRIM(pp.folio) + '->' + ALLTRIM(tipodoc)+" & ordendp & "='" & LiteralSql(CmbOrdPro.Text.Trim()) & "' AND pp.Padre='" & LiteralSql(codigocveprod) & "' AND (pp.seccion>=3 and pp.seccion<7)").Tables(0)
                        Else
                            oledbDr = iclsDevuelveDts.DevuelveDTS("m5.CCODIGOPRODUCTO,m5.CNOMBREPRODUCTO,m5.CIDPRODUCTO," & valcat & ",pp.Salida_act,m26.CABREVIATURA,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,cantidad_u", "planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.CIDUNIDAD", "WHERE LTRIM(RTRIM(str(pp.orden)))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(tipodoc))+" & ordendp & " ='" & LiteralSql(CmbOrdPro.Text.Trim()) & "' AND pp.Padre='" & LiteralSql(codigocveprod) & "' AND (pp.seccion>=3 and pp.seccion<7)").Tables(0)
                        End If


                        'Primero hay que verificar que el almacen logico den texto de comparacion en el mgw10016
                        Dim codigoupprod As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            codigoupprod = iclsDevuelveDts.DevuelveValor("Ccodigoa01", "MGW10003", "WHERE Cidalmacen =" & idAlmacenS, "S").Trim
                        Else
                            codigoupprod = iclsDevuelveDts.DevuelveValor("Ccodigoalmacen", "admAlmacenes", "WHERE Cidalmacen =" & idAlmacenS, "S").Trim
                        End If

                        For j As Integer = 0 To oledbDr.Rows.Count - 1

                            txt = ""
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Stock is read from the warehouse linked to the product in the
                                ' max/min table; a "NULL" result falls back to the exit warehouse
                                ' chosen on the form.
                                silmacen = iclsDevuelveDts.DevuelveValor("ALM.cidalmacen", "MGW10003 ALM INNER JOIN MGW10016 MYM ON ALM.cidalmacen=MYM.cidalmacen", "WHERE MYM.cidprodu01=" & oledbDr(j)(2).ToString.Trim, "S").Trim
                                If silmacen = "NULL" Then
                                    silmacen = "cidalmacen=" & idAlmacenS
                                Else
                                    silmacen = "cidalmacen=" & silmacen
                                End If
                            Else
                                silmacen = iclsDevuelveDts.DevuelveValor("AL.CIDALMACEN", "admAlmacenes AL inner join admMaximosMinimos MM on AL.CIDALMACEN=MM.CIDALMACEN", "where MM.CIDPRODUCTO=" & oledbDr(j)(2).ToString.Trim, "S").Trim
                                If silmacen = "NULL" Then
                                    silmacen = "cidalmacen=" & idAlmacenS
                                Else
                                    silmacen = "cidalmacen=" & silmacen
                                End If
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' txt is the abbreviation of the product's own unit, compared
                                ' below with the unit planned in the order.
                                txt = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & oledbDr(j)(2).ToString.Trim, "S").Trim
                            Else
                                txt = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" & oledbDr(j)(2).ToString.Trim, "S").Trim
                            End If


                            Dim existencias As Double = 0.0
                            ' Stock is rounded to OdbConnection.iDecimalesUnidades before any
                            ' comparison.
                            existencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(oledbDr(j)(2).ToString.Trim, silmacen), OdbConnection.iDecimalesUnidades)
                            ' When the units differ and a factor exists for pp.codigo, stock is
                            ' divided by it, e.g. 24 units with factconv 12 becomes 2.
                            If txt <> oledbDr(j)(5).ToString.Trim Then
                                Dim rcf As String = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & LiteralSql(oledbDr(j)(7).ToString.Trim) & "'", "S")
                                If rcf <> "NULL" Then
                                    Dim validar As Double = FormatNumber(1 / rcf * existencias, OdbConnection.iDecimalesUnidades)
                                    existencias = validar
                                End If
                            End If

                            ' A material whose stock is below its required quantity marks the
                            ' whole component as short.
                            If existencias < CDbl(oledbDr(j)(3)) Then
                                bSatisfactorio = 1
                            Else
                                colordef = colorrojo
                            End If

                            Dim strexistencia As String = Str(existencias)
                            ' Row columns are code, required quantity, stock, and cantidad_u times
                            ' the component's requested quantity, e.g. 0.5 × 10 = 5.
                            dgvExistencias.Rows.Add(oledbDr(j)(0), oledbDr(j)(3), FormatNumber(strexistencia, OdbConnection.iDecimalesUnidades), FormatNumber(CDbl(oledbDr(j)(11)) * CDbl(dgvComponente.Item(cSolic.Index, i).Value), OdbConnection.iDecimalesUnidades))

                            Dim jx As Integer = dgvExistencias.RowCount - 1

                            ' Coloring compares stock with grid column 3 (cantidad_u times
                            ' requested), not with the required quantity tested above, so a row's
                            ' color and the component's tick can disagree.
                            If CDbl(dgvExistencias.Item(2, jx).Value) < CDbl(dgvExistencias.Item(3, jx).Value) Then
                                dgvExistencias.Rows(jx).DefaultCellStyle.BackColor = Color.Red
                            Else
                                dgvExistencias.Rows(jx).DefaultCellStyle.BackColor = colorrojo
                            End If


                            'obtener la lista de sustitutos
                            Dim dtSustitutos As DataTable
                            ' Substitutes are the products listed in sustitucionmulti with this
                            ' material's id as idprodp.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dtSustitutos = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,CNOMBREP01,idprodh", "sustitucionmulti SM inner join MGW10005 PT on SM.idprodh=PT.CIDPRODU01", "where SM.idprodp=" & oledbDr(j)(2)).Tables(0)
                            Else
                                dtSustitutos = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,idprodh", "sustitucionmulti SM inner join admProductos PT on SM.idprodh=PT.CIDPRODUCTO", "where SM.idprodp=" & oledbDr(j)(2)).Tables(0)
                            End If


                            ' Substitute stock is read from the same warehouse and is not
                            ' unit-converted; substitutes never change bSatisfactorio.
                            For k As Integer = 0 To dtSustitutos.Rows.Count - 1
                                existencias = iclsFuncionesTk.ExistenciasAdmin(dtSustitutos(k)(2).ToString.Trim, silmacen)
                                ' Substitute rows also carry the original material's name and the
                                ' component's row index i, which link them back to what they
                                ' replace.
                                Me.dgvExistencias.Rows.Add(dtSustitutos(k)(0), dtSustitutos(k)(1), FormatNumber(existencias, OdbConnection.iDecimalesUnidades), FormatNumber(CDbl(oledbDr(j)(11)) * CDbl(dgvComponente.Item(cSolic.Index, i).Value), OdbConnection.iDecimalesUnidades), oledbDr(j)(1), i)
                                'colorear
                                Me.dgvExistencias.Rows(dgvExistencias.RowCount - 1).DefaultCellStyle.BackColor = Color.SkyBlue
                            Next

                        Next 'fin de que hay productos de la inversa

                        ' Tick goes in the Exist. column when every line is covered; cross
                        ' otherwise.
                        If bSatisfactorio = 0 Then
                            ' Tick only when no material of this component was found short.
                            dgvComponente.Item(cExist.Index, i).Value = My.Resources.tick
                        Else
                            dgvComponente.Item(cExist.Index, i).Value = My.Resources.cross
                            bFaltante = 1
                        End If

                    Next

                    'Mostrar resultado final
                    If bFaltante = 0 Then
                        ' The panel is shown only when every component is covered; otherwise the
                        ' shortage label is shown.
                        Me.plnExist.Visible = True
                        Me.lblExist.Visible = False
                    Else
                        Me.plnExist.Visible = False
                        Me.lblExist.Visible = True
                    End If

                    ' Movements and the menu are enabled after a completed check, whatever its
                    ' result.
                    Me.grbMovimientos.Enabled = True
                    Me.pnlMenu.Enabled = 1
                    Me.pnlExistencias.Visible = True

                Else
                    ' Reached when no exit warehouse has been chosen.
                    ICLSLlenacontrol.Mensaje(LblInfo, picMsg, "Debes de elegir un almacén de Salida para verificar las existencias", 2)
                    picMsg.Focus()
                End If
            Else
                ' Reached when the component grid is empty.
                ICLSLlenacontrol.Mensaje(LblInfo, picMsg, "Debes de elegir una orden de producción para poder realizar el proceso")
                picMsg.Focus()
            End If
        Catch ex As Exception
            ' Any failure, such as a conversion of a returned value, ends the whole check with the
            ' message only, leaving the grids filled up to that point.
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub picMsg_LostFocus(sender As Object, e As System.EventArgs) Handles picMsg.LostFocus
        ' Passes an empty text once the message picture loses focus, after the focus calls in the
        ' click handler.
        ICLSLlenacontrol.Mensaje(LblInfo, picMsg, "")
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. a'b becomes
    ''' a''b; Nothing returns an empty string.
    ''' </summary>
    Private Shared Function LiteralSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

End Class
End Namespace
