' Lets a user attach a parameterised formula to a row of the product-structure grid, fill in its
' values and store the result. A right-click on a grid cell builds a context menu: if the row's
' stored formula is "0" it lists the formulas joined with their names, otherwise it offers to edit
' the values or remove the formula. menuOpcion_Click turns the chosen formula's bracketed
' placeholders into up to ten label/textbox pairs on pnlValores and keeps the bare template in the
' shared field sFormulaEstruc. ToolStripButton4_Click then substitutes the entered numbers, writes
' "id:filled-template" back to estruc_producto and evaluates the numeric expression with VBScript
' into the quantity cell, while ToolStripButton5_Click cancels.
Imports MSScriptControl
Imports System.Windows.Forms

Imports LORLEREL.Comercial.Componentes
Imports Microsoft.VisualBasic
Imports System.Data

Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. AB'C
    ''' becomes AB''C; a Nothing value yields an empty string through Convert.ToString.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    Private Sub grdContDatos_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdContDatos.CellMouseClick

        Try
            ' Only right-clicks on a real cell act; header clicks give a negative row or column
            ' index and are ignored.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

                ' The cell is made current first because the lookup below and the later menu
                ' handler both read the row through CurrentRow.
                grdContDatos.CurrentCell = grdContDatos.Rows(e.RowIndex).Cells(e.ColumnIndex)


                ' Reads the formula column of estruc_producto for the row identified by padre,
                ' codigo and idprodu01; "0" marks a row with no formula, and that decides which
                ' menu is built.
                If ICLSdevuelveDts.DevuelveValor("formula", "estruc_producto", "where padre='" & TextoSql(grdContDatos.Item(Padre.Index, grdContDatos.CurrentRow.Index).Value) & _
                                                  "' and codigo='" & TextoSql(grdContDatos.Item(grdcodigo.Index, grdContDatos.CurrentRow.Index).Value) & _
                                                  "' and idprodu01=" & grdContDatos.Item(grdidprodu01.Index, grdContDatos.CurrentRow.Index).Value, "S") = "0" Then

                    ' Each row gives one menu entry whose text is "name-->formula";
                    ' menuOpcion_Click later cuts the formula back out after the '>'.
                    Dim dtsMenu As DataTable = ICLSdevuelveDts.DevuelveDTS("rtrim(nombre)+'-->'+rtrim(formula)", "tblnombreformula NF inner join tblFormulas FR on NF.idnomform=FR.idnomform").Tables(0)
                    ' Items from the previous right-click are removed so the menu never mixes the
                    ' two kinds of entries.
                    ctMenu.Items.Clear()

                    For x As Integer = 0 To dtsMenu.Rows.Count - 1 Step 1
                        Dim ctSubMenu As New ToolStripMenuItem

                        ctSubMenu.Name = "Menu" + (x + 1).ToString
                        ctSubMenu.Image = My.Resources.kformula_kfo
                        ctSubMenu.Text = dtsMenu(x)(0)

                        With ctSubMenu
                            ' All entries share one handler, which tells them apart only by their
                            ' Text.
                            AddHandler .Click, AddressOf menuOpcion_Click
                            ctMenu.Items.Add(ctSubMenu)
                        End With
                    Next

                    'centro de pantalla
                    grdContDatos.CurrentCell = grdContDatos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    Dim rectangulo As System.Drawing.Rectangle = grdContDatos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    Dim x_Left As Integer = rectangulo.X
                    Dim y_Bottom As Integer = rectangulo.Y

                    Dim X_Contextual As Integer = x_Left + grdContDatos.Location.X
                    Dim Y_Contextual As Integer = y_Bottom + grdContDatos.Location.Y

                    ' The menu opens just inside the clicked cell, 30 px right and 21 px down from
                    ' the cell's top-left corner in grid coordinates.
                    ctMenu.Show(grdContDatos, New Point(x_Left + 30, y_Bottom + 21))

                Else

                    ' The row already has a formula, so only the two fixed options are offered;
                    ' their texts must match the strings menuOpcion_Click compares against.
                    ctMenu.Items.Clear()

                    'existen formulas
                    Dim ctSubMenu2 As New ToolStripMenuItem()
                    ctSubMenu2.Name = "Menu1"
                    ctSubMenu2.Image = My.Resources.kformula_kfo
                    ctSubMenu2.Text = "Modificar Valores"
                    With ctSubMenu2
                        AddHandler .Click, AddressOf menuOpcion_Click
                        ctMenu.Items.Add(ctSubMenu2)
                    End With

                    ctSubMenu2 = New ToolStripMenuItem()
                    ctSubMenu2.Name = "Menu2"
                    ctSubMenu2.Image = My.Resources.kformula_kfo
                    ctSubMenu2.Text = "Elimina Fórmula"
                    With ctSubMenu2
                        AddHandler .Click, AddressOf menuOpcion_Click
                        ctMenu.Items.Add(ctSubMenu2)
                    End With


                    'centro de pantalla
                    grdContDatos.CurrentCell = grdContDatos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    Dim rectangulo As System.Drawing.Rectangle = grdContDatos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    Dim x_Left As Integer = rectangulo.X
                    Dim y_Bottom As Integer = rectangulo.Y

                    Dim X_Contextual As Integer = x_Left + grdContDatos.Location.X
                    Dim Y_Contextual As Integer = y_Bottom + grdContDatos.Location.Y

                    ctMenu.Show(grdContDatos, New Point(x_Left + 30, y_Bottom + 21))
                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles every context-menu entry. The three arrays below are parallel: slot i holds the name
    ''' label, the '=' label and the value box of one placeholder, so at most ten placeholders can
    ''' be shown and an eleventh raises an index error that the Catch reports.
    ''' </summary>
    Sub menuOpcion_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            Dim titULo(9) As Label
            titULo(0) = lblVal01
            titULo(1) = lblVal02
            titULo(2) = lblVal03
            titULo(3) = lblVal04
            titULo(4) = lblVal05
            titULo(5) = lblVal06
            titULo(6) = lblVal07
            titULo(7) = lblVal08
            titULo(8) = lblVal09
            titULo(9) = lblVal10
            Dim titulo_() As Label = titULo

            Dim lblTextBox(9) As TextBox
            lblTextBox(0) = txtVal01
            lblTextBox(1) = txtVal02
            lblTextBox(2) = txtVal03
            lblTextBox(3) = txtVal04
            lblTextBox(4) = txtVal05
            lblTextBox(5) = txtVal06
            lblTextBox(6) = txtVal07
            lblTextBox(7) = txtVal08
            lblTextBox(8) = txtVal09
            lblTextBox(9) = txtVal10
            Dim txtBox_() As TextBox = lblTextBox

            Dim lblTextLabel(9) As Label
            lblTextLabel(0) = lblIgual01
            lblTextLabel(1) = lblIgual02
            lblTextLabel(2) = lblIgual03
            lblTextLabel(3) = lblIgual04
            lblTextLabel(4) = lblIgual05
            lblTextLabel(5) = lblIgual06
            lblTextLabel(6) = lblIgual07
            lblTextLabel(7) = lblIgual08
            lblTextLabel(8) = lblIgual09
            lblTextLabel(9) = lblIgual10
            Dim lblIgual_() As Label = lblTextLabel

            'Obteniendo la formula existente y pasandola a los input
            ctMenu.Hide()
            Dim ctItem_ As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
            Dim sFormula As String
            If ctItem_ IsNot Nothing Then

                ' Re-reads the row's stored formula; an existing one has the form written by the
                ' save button, "id:filled-template", e.g. "7:[L=2]*[A=3]".
                sFormula = ICLSdevuelveDts.DevuelveValor("formula", "estruc_producto", "where padre='" & TextoSql(grdContDatos.Item(Padre.Index, grdContDatos.CurrentRow.Index).Value) & _
                                                "' and codigo='" & TextoSql(grdContDatos.Item(grdcodigo.Index, grdContDatos.CurrentRow.Index).Value) & _
                                                "' and idprodu01=" & grdContDatos.Item(grdidprodu01.Index, grdContDatos.CurrentRow.Index).Value, "S")


                If ctItem_.Text = "Modificar Valores" Then

                    ' The part before the first ':' is the tblFormulas id and the rest is the
                    ' filled template; with no ':' IndexOf gives -1 and Substring throws into the
                    ' Catch.
                    Dim sIDFORMULA As String = sFormula.Substring(0, sFormula.IndexOf(":"))

                    sFormula = sFormula.Substring(sFormula.IndexOf(":") + 1)

                    ' The bare template is fetched by id and kept in sFormulaEstruc, because the
                    ' save button substitutes into "[name]" placeholders, which only the unfilled
                    ' text still contains.
                    sFormulaEstruc = ICLSdevuelveDts.DevuelveValor("formula", "tblFormulas", "where idformula=" & sIDFORMULA, "S")

                    Dim sFormulas As Char() = sFormula.ToArray
                    Dim sEtiqueta As String
                    Dim bandera As Byte = 0
                    Dim sDato As String = Nothing
                    Dim y As Integer = 0
                    'oculto todos
                    For i = 0 To titulo_.Length - 1 Step 1
                        titulo_(i).Visible = False
                        txtBox_(i).Visible = False
                        lblIgual_(i).Visible = False

                    Next

                    ' Scans character by character: '[' starts collecting into sDato and ']'
                    ' closes a group; characters outside brackets only overwrite sEtiqueta. For
                    ' "[L=2]*[A=3]" this shows L with 2 in slot 0 and A with 3 in slot 1.
                    For i = 0 To sFormulas.Length - 1 Step 1

                        If sFormulas(i) = "[" Then
                            bandera = 1
                        ElseIf sFormulas(i) <> "]" Then
                            If bandera = 1 Then
                                sDato += sFormulas(i)
                            Else
                                sEtiqueta = sFormulas(i)
                            End If

                        ElseIf sFormulas(i) = "]" Then

                            bandera = 0

                            titulo_(y).Visible = True
                            lblIgual_(y).Visible = True
                            ' Each group must contain '='; otherwise IndexOf returns -1 and
                            ' Substring throws.
                            titulo_(y).Text = sDato.Substring(0, sDato.IndexOf("="))

                            txtBox_(y).Visible = True
                            txtBox_(y).Text = sDato.Substring(sDato.IndexOf("=") + 1)
                            sDato = ""
                            y = y + 1

                        End If

                    Next

                    'reemplazo lo de fonfo
                    pnlValores.Location = New System.Drawing.Point(462, 130)
                    ' The panel is shown at a fixed form position, and activa_desactiva(False) is
                    ' paired with the True call made when the panel is saved or cancelled.
                    pnlValores.Visible = True

                    activa_desactiva(False)

                    'verificando que exista
                ElseIf ctItem_.Text = "Elimina Fórmula" Then

                    ' Setting formula to '0' returns the row to the state the right-click test
                    ' reads as having no formula, so the next right-click lists formulas again.
                    ICLSManttoTablas.operacion("update estruc_producto set formula='0' where padre='" & TextoSql(grdContDatos.Item(Padre.Index, grdContDatos.CurrentRow.Index).Value) & _
                                               "' and codigo='" & TextoSql(grdContDatos.Item(grdcodigo.Index, grdContDatos.CurrentRow.Index).Value) & _
                                               "' and idprodu01=" & grdContDatos.Item(grdidprodu01.Index, grdContDatos.CurrentRow.Index).Value)
                Else

                    ' A formula picked from the list is applied only when the row has none yet.
                    If sFormula = "0" Then

                        ' Takes the text after the first '>' of "name-->formula", e.g.
                        ' "Area-->[L]*[A]" gives "[L]*[A]"; this bare template becomes
                        ' sFormulaEstruc for the save.
                        Dim sFormulaNom As String = ctItem_.Text.Substring(ctItem_.Text.IndexOf(">") + 1)
                        sFormulaEstruc = sFormulaNom
                        Dim sFormulas As Char() = sFormulaNom.ToArray
                        Dim sEtiqueta As String
                        Dim bandera As Byte = 0
                        Dim sDato As String = Nothing
                        Dim y As Integer = 0
                        'oculto todos
                        For i = 0 To titulo_.Length - 1 Step 1
                            titulo_(i).Visible = False
                            ' Label texts are cleared here because buscaValor compares against
                            ' them; names left from an earlier use would otherwise suppress
                            ' placeholders.
                            titulo_(i).Text = ""
                            txtBox_(i).Visible = False
                            lblIgual_(i).Visible = False
                        Next

                        For i = 0 To sFormulas.Length - 1 Step 1

                            If sFormulas(i) = "[" Then
                                bandera = 1
                            ElseIf sFormulas(i) <> "]" Then
                                If bandera = 1 Then
                                    sDato += sFormulas(i)
                                Else
                                    sEtiqueta = sFormulas(i)
                                End If

                            ElseIf sFormulas(i) = "]" Then

                                bandera = 0

                                ' buscaValor returns a Boolean and False compares equal to 0, so
                                ' this branch runs only for a name not yet shown. A repeated
                                ' placeholder such as "[L]*[L]" therefore gets one input box, and
                                ' the save's Replace fills every occurrence.
                                If buscaValor(sDato) = 0 Then

                                    titulo_(y).Visible = True
                                    lblIgual_(y).Visible = True
                                    titulo_(y).Text = sDato
                                    txtBox_(y).Visible = True
                                    ' New values start at zero, formatted with the unit decimal
                                    ' count from OdbConnection.
                                    txtBox_(y).Text = FormatNumber(0, OdbConnection.iDecimalesUnidades)
                                    sDato = ""
                                    y = y + 1
                                Else
                                    sDato = ""
                                End If

                            End If

                        Next

                        'reemplazo lo de fonfo
                        pnlValores.Location = New System.Drawing.Point(482, 210)
                        pnlValores.Visible = True
                        activa_desactiva(False)
                    End If

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any of the ten name labels already shows the given text; menuOpcion_Click
    ''' uses it to skip duplicate placeholders.
    ''' </summary>
    Function buscaValor(ByVal sEtiqueta As String) As Boolean

        buscaValor = False

        Dim titULo(9) As Label
        titULo(0) = lblVal01
        titULo(1) = lblVal02
        titULo(2) = lblVal03
        titULo(3) = lblVal04
        titULo(4) = lblVal05
        titULo(5) = lblVal06
        titULo(6) = lblVal07
        titULo(7) = lblVal08
        titULo(8) = lblVal09
        titULo(9) = lblVal10
        Dim titulo_() As Label = titULo


        For Each item As Label In titulo_

            If item.Text = sEtiqueta Then

                buscaValor = True
                Exit For
            End If
        Next
    End Function

    Private Sub grdContDatos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContDatos.SelectionChanged

    End Sub

    ''' <summary>
    ''' Cancels editing: hides the panel without writing anything, and sFormulaEstruc keeps whatever
    ''' template was last loaded.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        'activando el boton que precediera

        activa_desactiva(True)

        pnlValores.Visible = False


    End Sub

    ''' <summary>
    ''' Saves the entered values. It depends on menuOpcion_Click having just put the bare template
    ''' in sFormulaEstruc and filled the visible boxes.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try

            Dim titULo(9) As Label
            titULo(0) = lblVal01
            titULo(1) = lblVal02
            titULo(2) = lblVal03
            titULo(3) = lblVal04
            titULo(4) = lblVal05
            titULo(5) = lblVal06
            titULo(6) = lblVal07
            titULo(7) = lblVal08
            titULo(8) = lblVal09
            titULo(9) = lblVal10
            Dim titulo_() As Label = titULo

            Dim lblTextBox(9) As TextBox
            lblTextBox(0) = txtVal01
            lblTextBox(1) = txtVal02
            lblTextBox(2) = txtVal03
            lblTextBox(3) = txtVal04
            lblTextBox(4) = txtVal05
            lblTextBox(5) = txtVal06
            lblTextBox(6) = txtVal07
            lblTextBox(7) = txtVal08
            lblTextBox(8) = txtVal09
            lblTextBox(9) = txtVal10
            Dim txtBox_() As TextBox = lblTextBox

            ' validando formula
            Dim sFormula As String = sFormulaEstruc


            ' The id is looked up by exact template text, so this must run before the loop below
            ' rewrites sFormulaEstruc.
            Dim sIDFORMULA As String = ICLSdevuelveDts.DevuelveValor("idformula", "tblFormulas", "where formula='" & TextoSql(sFormulaEstruc) & "'", "S")

            Dim dValor As Double
            ' Every visible box is checked before anything is written, so one non-numeric value
            ' stops the save with focus on that box.
            For i = 0 To titulo_.Length - 1 Step 1
                If titulo_(i).Visible = True AndAlso Not Double.TryParse(txtBox_(i).Text, dValor) Then
                    MessageBox.Show("El valor de " & titulo_(i).Text & " debe ser numérico")
                    txtBox_(i).Focus()
                    Exit Sub
                End If
            Next

            For i = 0 To titulo_.Length - 1 Step 1

                If titulo_(i).Visible = True Then

                    ' Two results are built from the same template: sFormulaEstruc keeps names
                    ' with values for storage, and sFormula keeps only numbers for evaluation.
                    ' With L=2 and A=3, "[L]*[A]" becomes "[L=2]*[A=3]" and "2*3".
                    Dim sCadena As String = "[" & titulo_(i).Text & "=" & txtBox_(i).Text & "]"

                    sCadena = sFormulaEstruc.Replace("[" & titulo_(i).Text & "]", sCadena)
                    sFormulaEstruc = sCadena
                    sFormula = sFormula.Replace("[" & titulo_(i).Text & "]", txtBox_(i).Text)

                End If

            Next

            ' Stored as "id:filled-template", the shape menuOpcion_Click splits on ':' when the
            ' values are edited again.
            ICLSManttoTablas.operacion("update estruc_producto set formula='" & sIDFORMULA & ":" & TextoSql(sFormulaEstruc) & "' where padre='" & TextoSql(grdContDatos.Item(Padre.Index, grdContDatos.CurrentRow.Index).Value) & _
                                               "' and codigo='" & TextoSql(grdContDatos.Item(grdcodigo.Index, grdContDatos.CurrentRow.Index).Value) & _
                                               "' and idprodu01=" & grdContDatos.Item(grdidprodu01.Index, grdContDatos.CurrentRow.Index).Value)

            Dim oScriptControl = New ScriptControl()

            ' ojo esto va en la cantidad del minimo
            oScriptControl.Language = "VBScript"

            ' VBScript evaluates the numeric expression, e.g. "2*3" gives 6, which is formatted
            ' with the unit decimals into the quantity cell; an expression VBScript rejects throws
            ' into the Catch after the database update has already run.
            grdContDatos.Item(grdCantidad.Index, grdContDatos.CurrentRow.Index).Value = FormatNumber(CDbl(oScriptControl.Eval(sFormula)), OdbConnection.iDecimalesUnidades)

            ' The grid's formula cell is set to the same "id:filled-template" text just written to
            ' the database.
            grdContDatos.Item(cFormula.Index, grdContDatos.CurrentRow.Index).Value = sIDFORMULA & ":" & sFormulaEstruc

            activa_desactiva(True)

            pnlValores.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TreeGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles TreeGridView1.CellContentClick

    End Sub
End Class
End Namespace
