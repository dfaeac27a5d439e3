' Saves the sales and treasury settings of the form into tblconceptostk and tblconfiguraciontk by
' building SQL text and passing each statement to ICLSManttoTablas.operacion. Concept catalog rows
' are written according to their DataRow state: added rows are inserted with an ident one past the
' current MAX(ident) from MaxIdentConceptos, and modified rows get their descrip updated.
' Configuration rows, addressed by ident and ctipodoc, take checkbox and radio-button state as
' flags. Flags are written as .T./.F. when OdbConnection.sTipoSistema is "AdminPAQ" and as 1/0
' otherwise. Each save method catches its own exceptions and shows only the message, so statements
' sent before the failure stay applied.
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns MAX(ident) of the tblconceptostk rows that meet condicion. An empty or "NULL"
    ''' result means there are no such concepts yet and gives 0, so numbering starts at 1. For
    ''' example, MAX = 7 gives a new ident of 8.
    ''' </summary>
    Private Function MaxIdentConceptos(ByVal condicion As String) As Int16
        Dim str As String = ICLSDevuelveDts.DevuelveValor("MAX(ident)", "tblconceptostk", condicion, "S").Trim
        If str = "" Or str = "NULL" Then Return 0
        Return CType(str, Int16)
    End Function

    ''' <summary>
    ''' Writes the sales concept catalog (ctipodoc 40), the post-close sales concepts (ctipodoc 41)
    ''' and four sales configuration rows of ctipodoc 101.
    ''' </summary>
    Private Sub GuardarCatVentas()
        Try
            Dim Validar As String
            ' Only Added and Modified rows produce SQL, so rows in any other state are not written
            ' by this method.
            For Each ROW As DataRow In dtCatVentas.Rows
                If ROW.RowState = DataRowState.Added Then
                    ' MAX is read again for every added row, after the previous row's insert, so
                    ' numbering keeps climbing within one save: with MAX = 7, two new rows get 8
                    ' and then 9. Treasury concepts also use ctipodoc 40, so both catalogs share
                    ' this numbering.
                    Dim ident As Int16 = MaxIdentConceptos("WHERE ctipodoc = 40")
                    ' Single quotes in descrip are doubled so the text stays inside its SQL string
                    ' literal, and the ident comes from the MAX query above.
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & ident + 1 & ", 'V', '" & _
                    ROW("descrip").ToString.Replace("'", "''") & "', 'Ventas', 40, 0)")
                End If
                ' Matches the stored row by its existing ident within ctipodoc 40. Only descrip is
                ' changed.
                If ROW.RowState = DataRowState.Modified Then
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET descrip = '" & ROW("descrip").ToString.Replace("'", "''") & "'" & _
                                                " WHERE ident = " & ROW("ident") & " AND ctipodoc = 40")
                End If
            Next

            ' Same insert and update pattern as the loop above, but numbered within ctipodoc 41
            ' and with the key 'PC - V'.
            For Each ROW As DataRow In dtCatVCierreP.Rows
                If ROW.RowState = DataRowState.Added Then
                    Dim ident As Int16 = MaxIdentConceptos("WHERE ctipodoc = 41")

                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & ident + 1 & ", 'PC - V', '" & _
                    ROW("descrip").ToString.Replace("'", "''") & "', 'Ventas', 41, 0)")
                End If
                If ROW.RowState = DataRowState.Modified Then
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET descrip = '" & ROW("descrip").ToString.Replace("'", "''") & "'" & _
                                                " WHERE ident = " & ROW("ident") & " AND ctipodoc = 41")
                End If
            Next


            ' AdminPAQ databases take the logical literals .T./.F., and other systems take 1/0.
            ' The same choice is repeated for every flag below.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Validar = IIf(chkOrdenCompra.Checked = True, ".T.", ".F.")
            Else
                Validar = IIf(chkOrdenCompra.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & Validar & _
                                         " WHERE ident = 12 AND ctipodoc = 101")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Validar = IIf(chkValStock.Checked = True, ".T.", ".F.")
            Else
                Validar = IIf(chkValStock.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & Validar & _
                                         " WHERE ident = 16 AND ctipodoc = 101")

            ' Valor is always 1 or 0, whatever the system type, because it goes to the valor
            ' column and not to the validar flag.
            Dim Valor As String = IIf(rdbAdmin.Checked = True, "1", "0")
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor = " & Valor & _
                                         " WHERE ident = 18 AND ctipodoc = 101")
            ' The validar flag of ident 18 follows Valor, and these updates have no ctipodoc
            ' filter, so they change every row with ident 18.
            If Valor = "1" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = .T. WHERE ident = 18")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = 1 WHERE ident = 18")
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = .F. WHERE ident = 18")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = 0 WHERE ident = 18")
                End If
            End If

        Catch ex As Exception
            ' Only the message is shown. Updates already sent by this method are not undone, and
            ' the remaining steps of the method are skipped.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves treasury concepts into the same ctipodoc 40 range as sales concepts, using the key 'T'
    ''' to tell them apart.
    ''' </summary>
    Private Sub GuardarCatTesoreria()
        Try
            For Each ROW As DataRow In dtCatTesoreria.Rows
                If ROW.RowState = DataRowState.Added Then
                    ' Shares the ctipodoc 40 MAX with the sales loop. If sales concepts reach 8,
                    ' the next treasury concept gets 9.
                    Dim ident As Int16 = MaxIdentConceptos("WHERE ctipodoc = 40")
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & ident + 1 & ", 'T', '" & _
                    ROW("descrip").ToString.Replace("'", "''") & "', 'Tesoreria', 40, 0)")
                End If
                If ROW.RowState = DataRowState.Modified Then
                    ' Unlike the sales update, this one also requires clave = 'T', so a treasury
                    ' edit cannot rename a sales concept that has the same ident.
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET descrip = '" & ROW("descrip").ToString.Replace("'", "''") & "'" & _
                                                " WHERE clave = 'T' AND ident = " & ROW("ident") & " AND ctipodoc = 40")
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the functionality options (mostly ctipodoc 102, with idents 46 and 49 under 101), the
    ''' coupon folio, the classification length and the classifier catalog, in this order.
    ''' </summary>
    Private Sub GuardarFuncionalidad()
        Dim sCad As String = Nothing
        Dim carac As Integer
        Try
            'estrucyura mis productos pag 192
            If rdbEstruMisProd.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ' Each checkbox or radio button becomes one validar flag. The literal is chosen per
            ' system type in the same way as in GuardarCatVentas.
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & " WHERE ident=39 and ctipodoc=102")

            If rdbPedido.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & " WHERE ident=40 and ctipodoc=102")

            If rdbAutomatico.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=41 and ctipodoc=102")

            ' Stores which of the three options is checked as the number 1, 2 or 3 in valor of
            ' ident 42.
            If rdbOpc1.Checked = True Then
                sCad = "1"
            ElseIf rdbOpc2.Checked = True Then
                sCad = "2"
            ElseIf rdbOpc3.Checked = True Then
                sCad = "3"
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & sCad & "WHERE ident=42 and ctipodoc=102")

            ' Automatico, Manual and EntTotal map to idents 43, 41 and 47. The checked one is set
            ' true and the other two false. Ident 41 was already written from rdbAutomatico above
            ' and is overwritten here, so with Automatico checked the result is 43 = true, 41 =
            ' false and 47 = false.
            If rdbAutomatico.Checked = True Then
                'Si le damos valor T,1 a la opcion Automatico
                'Siempre la marcan automatico
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=43 and ctipodoc=102")

                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE (ident=41 or ident=47) and ctipodoc=102")

            ElseIf rdbManual.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=41 and ctipodoc=102")

                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE (ident=43 or ident=47) and ctipodoc=102")

            ElseIf rdbEntTotal.Checked = True Then

                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=47 and ctipodoc=102")

                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE (ident=41 or ident=43) and ctipodoc=102")

            End If

            If rdbConPlaneacion.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=44 and ctipodoc=102")

            If chkCierreCosto.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=45 and ctipodoc=102")

            If chkFechaMov.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=46 and ctipodoc=101")

            If chkAnexo20.Checked = True Then
                sCad = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "1"
                End If
            Else
                sCad = ".F."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    sCad = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=" & sCad & "WHERE ident=49 and ctipodoc=101")

            ' The folio is saved only when it is greater than the last folio used, with an empty
            ' last folio treated as 0. For example, 150 against 120 is written, and 100 against
            ' 120 is ignored. Non-numeric text makes CInt throw, which jumps to the catch and
            ' skips the classification steps.
            If TxtFolCupones.Text <> "" Then
                ' The trim-to-"1" branch covers text that is only spaces: it passes the outer
                ' check but is then compared as 1.
                If CInt(IIf(TxtFolCupones.Text.Trim = "", "1", TxtFolCupones.Text.Trim)) > CInt(IIf(TxtUltFolCupones.Text.Trim = "", 0, TxtUltFolCupones.Text.Trim)) Then
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor= " & TxtFolCupones.Text.Trim &
                                               " WHERE validar = 1 and ctipodoc = 662")
                End If
            End If

            'actualizar los datos de las clasificaciones a numéricos
            If rdbClasif1.Checked = True Then
                ' Each classification radio button maps to a fixed numeric value (13, 20, 30, 40,
                ' 50 or 60) stored in valor of ident 71. If none is checked, carac keeps its
                ' default of 0.
                carac = 13
            ElseIf rdbClasif2.Checked = True Then
                carac = 20
            ElseIf rdbClasif3.Checked = True Then
                carac = 30
            ElseIf rdbClasif4.Checked = True Then
                carac = 40
            ElseIf rdbClasif5.Checked = True Then
                carac = 50
            ElseIf rdbClasif6.Checked = True Then
                carac = 60
            End If

            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & carac & "WHERE ident=71 and ctipodoc=102")

            'catalogo de clasificadores
            sCad = ""
            ' Builds one comma-separated string, one entry per grid row, of OdbConnection.sTipo
            ' followed by column 0 trimmed, a hyphen and column 2. Two rows with "1"/"A" and
            ' "2"/"B" give sTipo1-A,sTipo2-B.
            For i As Integer = 0 To dgvValorClasif.RowCount - 1
                sCad = sCad & OdbConnection.sTipo & dgvValorClasif.Item(0, i).Value.ToString.Trim & _
                        "-" & dgvValorClasif.Item(2, i).Value & ","
            Next i
            If sCad <> "" Then
                ' Removes the trailing comma that the loop adds after the last entry. An empty
                ' grid leaves sCad empty, and the empty string is then stored.
                sCad = sCad.Substring(0, sCad.Length - 1)
            End If

            ' The whole catalog is kept in the descrip text of the single row with ident 72 and
            ' valor 99, with its quotes doubled for the SQL literal.
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET descrip='" & sCad.Replace("'", "''") & "' WHERE ident=72 and valor=99 and ctipodoc=102")
        Catch ex As Exception
            ' Any failure here, including a non-numeric folio, shows only the message, and the
            ' updates already sent remain in place.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

End Class
End Namespace
