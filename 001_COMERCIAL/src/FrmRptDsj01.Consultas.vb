' Lets the user pick the lower and upper bounds of operator, activity and process ranges for a
' report, and keeps the end date from preceding the start date. Each button handler loads a table
' with Codigo, Descripcion and Identificador columns and opens the search with BuscaF3 on the
' target text box. It then reads the chosen row back from the shared GCodigo and Gidentificador
' values of FrmGen002_Busquedas. A non-empty choice fills the code box and its Id box. If the
' opposite bound already has a code, the handler compares the two Ids as numbers and sets
' incidencia and the message label.
Namespace COMERCIAL
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the upper operator bound. The range is ordered by the idoperario value kept in the Id
    ''' boxes, not by the operator code shown to the user.
    ''' </summary>
    Private Sub btnOperarioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperarioFin.Click

        Dim compara As Integer = Nothing
        Dim codigo As String = Nothing
        Dim identificador As String = Nothing
        Dim trae As New DataTable

        ' Rows come sorted by idoperario, the same value the range check compares below.
        trae = iCLSdevuelveDts.DevuelveDTS("distinct codoper as Codigo, nomoper as Descripcion, idoperario as Identificador", _
                              "tbloperarios", _
                              "order by idoperario asc", _
                              7).Tables(0)
        'despliega Formulario de busquedas recuerda enviar el datatable(trae)
        ICLSConfiguraControl.BuscaF3(txtOperarioFin, 75, 20, trae)
        ' The selection is read straight after BuscaF3, so this relies on the search having
        ' finished by then. Both values are trimmed before use.
        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        identificador = Trim(FrmGen002_Busquedas.Gidentificador)
        ' StrComp against "" gives 1 for any non-empty text and 0 for empty or Nothing, so an
        ' empty or cancelled search leaves both boxes and incidencia unchanged.
        compara = Microsoft.VisualBasic.StrComp(codigo, "")

        If compara > 0 Then
            txtOperarioFin.Text = codigo
            txtOperarioFinId.Text = identificador

            ' The order check runs only once the other bound holds a code. Without one, any choice
            ' is accepted and the message is left as it was.
            If StrComp(txtOperarioIni.Text, "") > 0 Then
                ' Empty Id boxes count as 0 before CInt converts the text. For example, an initial
                ' Id of 12 and a final Id of 7 gives 7 < 12, so the inverted-range message appears
                ' and incidencia becomes 9. Equal Ids pass.
                If CInt(IIf(StrComp(txtOperarioFinId.Text, "") > 0, txtOperarioFinId.Text, 0)) _
                    < CInt(IIf(StrComp(txtOperarioIniId.Text, "") > 0, txtOperarioIniId.Text, 0)) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El operario final no puede ser menor al inicial", 3)
                    ' A nonzero incidencia marks an inverted range, and each handler uses its own
                    ' value. 0 means the bounds are consistent.
                    incidencia = 9
                Else
                    ' A valid pair clears any earlier warning with an empty message.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 4)
                    incidencia = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the lower activity bound. It compares the same two Id boxes in the same direction as
    ''' btnActividadFin_Click, so either button can detect the inversion.
    ''' </summary>
    Private Sub btnActividadIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActividadIni.Click
        Dim compara As Integer = Nothing
        Dim codigo As String = Nothing
        Dim identificador As String = Nothing
        Dim trae As New DataTable

        ' Activities are listed by idactivid, the value later compared between the bounds.
        trae = iCLSdevuelveDts.DevuelveDTS("distinct codactiv as Codigo, nomactiv as Descripcion, idactivid as Identificador", _
                                      "tblActividades", _
                                      "order by idactivid asc", _
                                      14).Tables(0)
        'despliega Formulario de busquedas recuerda enviar el datatable(trae)

        'Modificación 0010, Se solicita controlar la longitud de la actividad
        ICLSConfiguraControl.BuscaF3(txtActividadIni, 83, 45, trae)
        'Fin de la modificación 0010

        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        identificador = Trim(FrmGen002_Busquedas.Gidentificador)
        compara = Microsoft.VisualBasic.StrComp(codigo, "")

        If compara > 0 Then
            txtActividadIni.Text = codigo
            txtActividadIniId.Text = identificador

            ' The comparison runs only when txtActividadFin already holds a code.
            If StrComp(txtActividadFin.Text, "") > 0 Then
                ' For example, a final Id of 3 against a newly chosen initial Id of 10 gives 3 <
                ' 10, which shows the warning and sets incidencia to 3.
                If CInt(IIf(StrComp(txtActividadFinId.Text, "") > 0, txtActividadFinId.Text, 0)) _
                    < CInt(IIf(StrComp(txtActividadIniId.Text, "") > 0, txtActividadIniId.Text, 0)) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La actividad final no puede ser menor al inicial", 9)
                    incidencia = 3
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 17)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the upper activity bound by the same flow, with the choice landing in txtActividadFin
    ''' and txtActividadFinId.
    ''' </summary>
    Private Sub btnActividadFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActividadFin.Click
        Dim compara As Integer = Nothing
        Dim codigo As String = Nothing
        Dim identificador As String = Nothing
        Dim trae As New DataTable

        trae = iCLSdevuelveDts.DevuelveDTS("distinct codactiv as Codigo, nomactiv as Descripcion, idactivid as Identificador", _
                                      "tblActividades", _
                                      "order by idactivid asc", _
                                      13).Tables(0)
        'despliega Formulario de busquedas recuerda enviar el datatable(trae)
        'Modificación 0010, Se solicita controlar la longitud de la actividad
        ICLSConfiguraControl.BuscaF3(txtActividadFin, 44, 98, trae)
        'Fin de la modificación 0010

        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        identificador = Trim(FrmGen002_Busquedas.Gidentificador)
        compara = Microsoft.VisualBasic.StrComp(codigo, "")

        If compara > 0 Then
            txtActividadFin.Text = codigo
            txtActividadFinId.Text = identificador

            If StrComp(txtActividadIni.Text, "") > 0 Then
                ' Empty Ids become 0 here too, so an initial Id left blank never flags an inverted
                ' range.
                If CInt(IIf(StrComp(txtActividadFinId.Text, "") > 0, txtActividadFinId.Text, 0)) _
                    < CInt(IIf(StrComp(txtActividadIniId.Text, "") > 0, txtActividadIniId.Text, 0)) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La actividad final no puede ser menor al inicial", 14)
                    ' An inverted activity range chosen from this button marks incidencia with 7.
                    incidencia = 7
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 4)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the lower process bound. clave is the visible code, and id_pross is the identifier that
    ''' decides the ordering.
    ''' </summary>
    Private Sub btnProcesoIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcesoIni.Click
        Dim compara As Integer = Nothing
        Dim codigo As String = Nothing
        Dim identificador As String = Nothing
        Dim trae As New DataTable

        trae = iCLSdevuelveDts.DevuelveDTS("distinct clave as Codigo, nombre as Descripcion, id_pross as Identificador", _
                                        "procesos", _
                                        "order by id_pross asc", _
                                        9).Tables(0)
        'despliega Formulario de busquedas recuerda enviar el datatable(trae)
        ICLSConfiguraControl.BuscaF3(txtProcesoIni, 43, 71, trae)

        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        identificador = Trim(FrmGen002_Busquedas.Gidentificador)
        compara = Microsoft.VisualBasic.StrComp(codigo, "")

        If compara > 0 Then
            txtProcesoIni.Text = codigo
            txtProcesoIniId.Text = identificador

            ' The check waits until txtProcesoFin has a code.
            If StrComp(txtProcesoFin.Text, "") > 0 Then
                If CInt(IIf(StrComp(txtProcesoFinId.Text, "") > 0, txtProcesoFinId.Text, 0)) _
                    < CInt(IIf(StrComp(txtProcesoIniId.Text, "") > 0, txtProcesoIniId.Text, 0)) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El proceso final no puede ser menor al inicial", 3)
                    ' An inverted process range chosen from this button leaves incidencia at 5.
                    incidencia = 5
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 6)
                    incidencia = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the upper process bound, mirroring btnProcesoIni_Click against the same pair of Id
    ''' boxes.
    ''' </summary>
    Private Sub btnProcesoFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcesoFin.Click
        Dim compara As Integer = Nothing
        Dim codigo As String = Nothing
        Dim identificador As String = Nothing
        Dim trae As New DataTable

        trae = iCLSdevuelveDts.DevuelveDTS("distinct clave as Codigo, nombre as Descripcion, id_pross as Identificador", _
                                        "procesos", _
                                        "order by id_pross asc", _
                                        3).Tables(0)
        'despliega Formulario de busquedas recuerda enviar el datatable(trae)
        ICLSConfiguraControl.BuscaF3(txtProcesoFin, 82, 39, trae)

        codigo = Trim(FrmGen002_Busquedas.GCodigo)
        identificador = Trim(FrmGen002_Busquedas.Gidentificador)
        compara = Microsoft.VisualBasic.StrComp(codigo, "")

        If compara > 0 Then
            txtProcesoFin.Text = codigo
            txtProcesoFinId.Text = identificador

            If StrComp(txtProcesoIni.Text, "") > 0 Then
                If CInt(IIf(StrComp(txtProcesoFinId.Text, "") > 0, txtProcesoFinId.Text, 0)) _
                    < CInt(IIf(StrComp(txtProcesoIniId.Text, "") > 0, txtProcesoIniId.Text, 0)) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El proceso final no puede ser menor al inicial", 5)
                    ' Here the inverted-range marker is 2.
                    incidencia = 2
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 17)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raising MinDate moves a DateTimePicker whose Value is below it up to the new minimum, so
    ''' choosing a later start date also pushes the end date forward.
    ''' </summary>
    Private Sub dtpFechaIni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaIni.ValueChanged
        dtpFechaFin.MinDate = dtpFechaIni.Value
    End Sub
End Class
End Namespace
