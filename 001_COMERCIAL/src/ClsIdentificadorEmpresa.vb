' Checks that a company identifier is configured, and stamps that identifier into production
' folios and stock lot codes. VerificaIdentificador creates the helper objects and, when no
' identifier is stored, opens FrmGen08 so the user can supply one. RealizarBarridoFolios reuses
' those helpers, so VerificaIdentificador must run first. The lot-code fields are class-level
' working buffers that RealizarBarridoFolios clears after each row.
Namespace COMERCIAL
Public Class ClsIdentificadorEmpresa

    Dim ICLSDevuelveDts As New CLSdevuelveDts, ICLSLlenaControl As New CLSLlenaControl, ICLSManttoTablas As New ClsManttoTablas
    Dim sIdent As String = ""

    Dim CadIdent As String = ""
    Dim CadLote As String = ""
    Dim Cadlote1 As String, Cadlote2 As String
    ''' <summary>
    ''' Looks up the identifier in tblconceptostk (ident 3, document type 1000). A blank result, or
    ''' the literal text "NULL", opens FrmGen08 as a modal dialog on its first tab.
    ''' </summary>
    Public Sub VerificaIdentificador()

        ICLSDevuelveDts = New CLSdevuelveDts
        ICLSLlenaControl = New CLSLlenaControl
        ICLSManttoTablas = New ClsManttoTablas

        sIdent = ICLSDevuelveDts.DevuelveValor(" clave ", " tblconceptostk ", " WHERE ident = 3 AND ctipodoc = 1000 ", "S")
        If sIdent.Trim = "" Or sIdent.Trim = "NULL" Then 'SIN IDENTIFICADOR
            With FrmGen08
                Dim tabCompras As TabPage = FrmGen08.TabControl1.TabPages(0)

                FrmGen08.TabControl1.SelectedTab = tabCompras
                FrmGen08.ShowDialog()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Prefixes Ident to the planning folio and rewrites each lot in acumuladolotestk. Each lot
    ''' keeps its leading digits, and its first non-digit character is replaced by Ident.
    ''' </summary>
    Public Sub RealizarBarridoFolios(ByRef Ident As String)

        Dim myDtsLote As DataSet, iCveprod As Integer = 0, CadFolio As String = "", CadFolio2 As Integer = 0

        CadIdent = ICLSDevuelveDts.DevuelveValor(" DISTINCT folio ", "  planea_produccion ", "", "S").Trim
        CadIdent = Mid(CadIdent, 1, CadIdent.Length)
        CadIdent = Ident + CadIdent
        ' The UPDATE has no WHERE clause, so every row of planea_produccion gets the same prefixed
        ' folio. Doubling single quotes keeps the SQL literal intact.
        ICLSManttoTablas.operacion("UPDATE planea_produccion SET folio = '" & CadIdent.Replace("'", "''") & "'")
        myDtsLote = ICLSDevuelveDts.DevuelveDTS(" cidprodu01, lote ", " acumuladolotestk ", "", 1)
        For i As Integer = 0 To myDtsLote.Tables(0).Rows.Count - 1
            iCveprod = myDtsLote.Tables(0).Rows(i).Item(0).ToString.Trim
            CadFolio = myDtsLote.Tables(0).Rows(i).Item(1).ToString.Trim
            CadLote = CadFolio

            ' Example: with lot "12A-77" and Ident "X", the digits "12" are collected. At j=3, 'A'
            ' ends the scan, and Mid from position 4 gives "-77", so Cadlote2 is "X-77" and the
            ' new lot is "12X-77". A lot made only of digits is left unchanged.
            For j As Integer = 1 To CadLote.Length
                Dim str As String = Mid(CadLote, j, 1)
                If IsNumeric(str) Then
                    Cadlote1 = Cadlote1 + str
                Else

                    CadFolio2 = j + 1
                    Cadlote2 = Ident + Mid(CadLote, CadFolio2, CadLote.Length)
                    Exit For
                End If
            Next
            CadLote = Cadlote1 + Cadlote2
            ' The old lot text from CadFolio, together with the product key, selects the row to
            ' rewrite.
            ICLSManttoTablas.operacion(" UPDATE acumuladolotestk  SET Lote ='" & CadLote.Replace("'", "''") & "' WHERE cidprodu01=" & iCveprod & "AND lote ='" & CadFolio.Replace("'", "''") & "'")
            ' These buffers are fields, so they must be cleared here or the next lot would inherit
            ' this lot's digits.
            Cadlote1 = ""
            Cadlote2 = ""
        Next

    End Sub
End Class
End Namespace
