' Numbers the rows of a product structure table in tree order on a background worker. The DoWork
' handler walks dttEstrucProducto. It starts from each row whose PADRE is "0" and descends through
' rows whose PADRE equals the current row's CODIGO, writing a running counter into IDENT. Each
' child is fully explored before its next sibling, so IDENT becomes the depth-first (pre-order)
' position of each row reached, across all roots in one continuous sequence. The table is a member
' of the form and is changed in place rather than returned through the event arguments.
Namespace COMERCIAL
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form

#Region "Variables Globales"
#End Region


    ''' <summary>
    ''' Runs on the worker thread and sets nothing on e; its only output is the IDENT column. Each
    ''' nested loop handles one tree level and scans the whole table, so the work grows with the row
    ''' count multiplied by itself at every depth reached. Example: rows A (PADRE 0), B (PADRE A), C
    ''' (PADRE B) and D (PADRE A) get A=1, B=2, C=3, D=4, because C is found under B before the
    ''' level-two scan moves on to D.
    ''' </summary>
    Private Sub bgwExplosion_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwExplosion.DoWork
        Dim strPadre, strCompMT As String 'Para guardar registro
        ' Each of these holds the CODIGO of the row just numbered at one level and becomes the
        ' PADRE searched for one level down. It is overwritten when the next sibling is found at
        ' that level, and by then the deeper loops that used the old value have finished.
        Dim strHijoAux As String = "", strNietoAux As String = "", strBisNietoAux As String = "", strTataraNietoAux As String = "", strChoznoAux As String = "" 'Para guardar registro
        ' strPadreAux, strHijo and strNieto carry the codes found at levels seven, eight and nine,
        ' not the levels their names suggest.
        Dim strTriNietoAux As String = "", strPadreAux As String = "", strHijo As String = "", strNieto As String = "", strBisNieto As String = "" 'Para guardar registro
        ' Shared by all levels and all roots and never reset, so IDENT values run 1, 2, 3 and on
        ' over the whole table in visiting order. The first root gets 1, and the next root
        ' continues after the last descendant of the previous one.
        Dim intRowAgg As Integer = 0 'Almacena el nivel de jerarquía en la dttEstruc.
        Try
            '-------------------------------------------------------------------------
            'Hijo
            '-------------------------------------------------------------------------
            For Indice = 0 To dttEstrucProducto.Rows.Count - 1
                ' PADRE and CODIGO are trimmed before every comparison, so codes padded with
                ' spaces in the table still match.
                strPadre = Trim(dttEstrucProducto.Rows(Indice).Item("PADRE"))
                strHijoAux = Trim(dttEstrucProducto.Rows(Indice).Item("CODIGO"))
                strCompMT = Trim(dttEstrucProducto.Rows(Indice).Item("COMP_MT"))
                ' Only rows with PADRE "0" start a tree, and they are numbered without checking
                ' IDENT. Every other row is numbered only when it is reached from its parent, so a
                ' row whose parent code never appears, or never traces back to a root, keeps the
                ' IDENT it came in with.
                If strPadre = "0" Then
                    intRowAgg = intRowAgg + 1
                    ' The root takes the next counter value before any of its descendants, so it
                    ' always has a lower IDENT than every row numbered beneath it.
                    dttEstrucProducto.Rows(Indice).Item("IDENT") = intRowAgg
                    '-------------------------------------------------------------------------
                    'Nieto
                    '-------------------------------------------------------------------------
                    For Index2 = 0 To dttEstrucProducto.Rows.Count - 1
                        ' IDENT below 1 marks a row not yet numbered, so non-root rows must come
                        ' in with IDENT at zero or less. The check also stops a row from being
                        ' numbered twice when its PADRE matches more than one code in the table;
                        ' it is attached under whichever matching row is visited first.
                        If dttEstrucProducto.Rows(Index2).Item("IDENT") < 1 Then
                            ' A match makes this row a child of the current root. It is numbered
                            ' immediately, before its own children are searched, which is what
                            ' gives the pre-order sequence.
                            If Trim(dttEstrucProducto.Rows(Index2).Item("PADRE")) = strHijoAux Then
                                intRowAgg = intRowAgg + 1
                                dttEstrucProducto.Rows(Index2).Item("IDENT") = intRowAgg
                                ' Saved so the next loop can look for this row's children.
                                strNietoAux = Trim(dttEstrucProducto.Rows(Index2).Item("CODIGO"))
                                '-------------------------------------------------------------------------
                                'Bis Nieto
                                '-------------------------------------------------------------------------
                                For Index = 0 To dttEstrucProducto.Rows.Count - 1
                                    ' The same pattern repeats at each deeper level: skip numbered
                                    ' rows, match PADRE against the code saved one level up,
                                    ' number the row, save its code, then descend before looking
                                    ' for the next sibling.
                                    If dttEstrucProducto.Rows(Index).Item("IDENT") < 1 Then
                                        If Trim(dttEstrucProducto.Rows(Index).Item("PADRE")) = strNietoAux Then
                                            intRowAgg = intRowAgg + 1
                                            dttEstrucProducto.Rows(Index).Item("IDENT") = intRowAgg
                                            strBisNietoAux = Trim(dttEstrucProducto.Rows(Index).Item("CODIGO"))
                                            '---------------------------------------------------------------------------------
                                            'Tataraa Nieto
                                            '---------------------------------------------------------------------------------
                                            For Ind4 = 0 To dttEstrucProducto.Rows.Count - 1
                                                If dttEstrucProducto.Rows(Ind4).Item("IDENT") < 1 Then
                                                    If Trim(dttEstrucProducto.Rows(Ind4).Item("PADRE")) = strBisNietoAux Then
                                                        intRowAgg = intRowAgg + 1
                                                        dttEstrucProducto.Rows(Ind4).Item("IDENT") = intRowAgg
                                                        strTataraNietoAux = Trim(dttEstrucProducto.Rows(Ind4).Item("CODIGO"))
                                                        '---------------------------------------------------------------------------------
                                                        'Chozno
                                                        '---------------------------------------------------------------------------------
                                                        For Ind5 = 0 To dttEstrucProducto.Rows.Count - 1
                                                            If dttEstrucProducto.Rows(Ind5).Item("IDENT") < 1 Then
                                                                If Trim(dttEstrucProducto.Rows(Ind5).Item("PADRE")) = strTataraNietoAux Then
                                                                    intRowAgg = intRowAgg + 1
                                                                    dttEstrucProducto.Rows(Ind5).Item("IDENT") = intRowAgg
                                                                    strChoznoAux = Trim(dttEstrucProducto.Rows(Ind5).Item("CODIGO"))
                                                                    '---------------------------------------------------------------------------------
                                                                    'Tri-Nieto
                                                                    '---------------------------------------------------------------------------------
                                                                    For Ind6 = 0 To dttEstrucProducto.Rows.Count - 1
                                                                        If dttEstrucProducto.Rows(Ind6).Item("IDENT") < 1 Then
                                                                            If Trim(dttEstrucProducto.Rows(Ind6).Item("PADRE")) = strChoznoAux Then
                                                                                intRowAgg = intRowAgg + 1
                                                                                dttEstrucProducto.Rows(Ind6).Item("IDENT") = intRowAgg
                                                                                strTriNietoAux = Trim(dttEstrucProducto.Rows(Ind6).Item("CODIGO"))
                                                                                '---------------------------------------------------------------------------------
                                                                                '1)Bis-Bisnieto
                                                                                '---------------------------------------------------------------------------------
                                                                                For Ind7 = 0 To dttEstrucProducto.Rows.Count - 1
                                                                                    If dttEstrucProducto.Rows(Ind7).Item("IDENT") < 1 Then
                                                                                        If Trim(dttEstrucProducto.Rows(Ind7).Item("PADRE")) = strTriNietoAux Then
                                                                                            intRowAgg = intRowAgg + 1
                                                                                            dttEstrucProducto.Rows(Ind7).Item("IDENT") = intRowAgg
                                                                                            ' At level seven the found code goes into
                                                                                            ' strPadreAux, which the level-eight loop then
                                                                                            ' searches for.
                                                                                            strPadreAux = Trim(dttEstrucProducto.Rows(Ind7).Item("CODIGO"))
                                                                                            '---------------------------------------------------------------------------------
                                                                                            '2)Bis-Bisnieto
                                                                                            '---------------------------------------------------------------------------------
                                                                                            For Ind8 = 0 To dttEstrucProducto.Rows.Count - 1
                                                                                                If dttEstrucProducto.Rows(Ind8).Item("IDENT") < 1 Then
                                                                                                    If Trim(dttEstrucProducto.Rows(Ind8).Item("PADRE")) = strPadreAux Then
                                                                                                        intRowAgg = intRowAgg + 1
                                                                                                        dttEstrucProducto.Rows(Ind8).Item("IDENT") = intRowAgg
                                                                                                        ' strHijo here holds a level-eight code and is the
                                                                                                        ' PADRE that the level-nine loop searches for.
                                                                                                        strHijo = Trim(dttEstrucProducto.Rows(Ind8).Item("CODIGO"))
                                                                                                        '---------------------------------------------------------------------------------
                                                                                                        '3)Bis-Bisnieto
                                                                                                        '---------------------------------------------------------------------------------
                                                                                                        For Ind9 = 0 To dttEstrucProducto.Rows.Count - 1
                                                                                                            If dttEstrucProducto.Rows(Ind9).Item("IDENT") < 1 Then
                                                                                                                If Trim(dttEstrucProducto.Rows(Ind9).Item("PADRE")) = strHijo Then
                                                                                                                    intRowAgg = intRowAgg + 1
                                                                                                                    dttEstrucProducto.Rows(Ind9).Item("IDENT") = intRowAgg
                                                                                                                    strNieto = Trim(dttEstrucProducto.Rows(Ind9).Item("CODIGO"))
                                                                                                                    '---------------------------------------------------------------------------------
                                                                                                                    '4)Bis-Bisnieto
                                                                                                                    '---------------------------------------------------------------------------------
                                                                                                                    For Ind10 = 0 To dttEstrucProducto.Rows.Count - 1
                                                                                                                        ' The tenth level is the deepest. Rows found here
                                                                                                                        ' are numbered, but their CODIGO is not saved and no
                                                                                                                        ' further loop runs, so any children they have keep
                                                                                                                        ' their incoming IDENT.
                                                                                                                        If dttEstrucProducto.Rows(Ind10).Item("IDENT") < 1 Then
                                                                                                                            If Trim(dttEstrucProducto.Rows(Ind10).Item("PADRE")) = strNieto Then
                                                                                                                                intRowAgg = intRowAgg + 1
                                                                                                                                dttEstrucProducto.Rows(Ind10).Item("IDENT") = intRowAgg
                                                                                                                            End If
                                                                                                                        End If
                                                                                                                    Next
                                                                                                                End If
                                                                                                            End If
                                                                                                        Next
                                                                                                    End If
                                                                                                End If
                                                                                            Next
                                                                                        End If
                                                                                    End If
                                                                                Next
                                                                            End If
                                                                        End If
                                                                    Next
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            Next
            '-------------------------------------------------------------------------
        Catch ex As Exception
            ' Any exception stops numbering at the current row. IDENT values already written stay,
            ' and later rows are left untouched. The exception is shown as a message and not
            ' rethrown, so the worker's completion arguments carry no error.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
