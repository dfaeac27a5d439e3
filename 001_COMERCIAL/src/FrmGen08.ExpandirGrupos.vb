' Handles the form's collapsible group boxes and the input checks on several of its text boxes.
' Clicking an expander picture toggles its GroupBox between a stored full size and the size of its
' header panel, with state kept per group in the expanded and grSize arrays. Key presses on the
' schedule and expiry boxes are passed to ICLSLlenaControl.numeros. The identifier box records its
' value on focus so that, on leaving, reserved letters are cleared and a change is undone when
' planning records already exist.
Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    ' Values to track the status of the control  
    ' while it is expanded or collapsed.

    ' Variables of the control that will expand and collapse it.

    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ptbOpc1.Click, ptbOpc10.Click, ptbOpc11.Click, ptbOpc12.Click, ptbOpc2.Click, ptbOpc3.Click, ptbOpc4.Click, ptbOpc5.Click, ptbOpc6.Click, ptbOpc7.Click, ptbOpc8.Click, ptbOpc9.Click
        ' Determine the PictureBox that sent this event.
        pic = TryCast(sender, PictureBox)
        ' Only PictureBox senders can be toggled; anything else is ignored.
        If pic Is Nothing Then Exit Sub

        ' Cast the PictureBox's parent and GroupBox parent so that we
        ' can change the GroupBox's size.
        expanderPanel = TryCast(pic.Parent, Panel)

        ' The picture must sit in a Panel that sits in a GroupBox; any other layout stops here
        ' with nothing changed.
        If expanderPanel Is Nothing Then Exit Sub

        expanderGroup = TryCast(expanderPanel.Parent, GroupBox)

        If expanderGroup Is Nothing Then Exit Sub

        ' Find the group number.
        ' (Use the number in the PictureBox name minus one to
        ' index the arrays, so that ptbOpc1 corresponds to index 0
        ' in the arrays).
        Dim sIndex As String = pic.Name
        ' Drops the six-character "ptbOpc" prefix, so "ptbOpc12" leaves "12" and gives index 11; a
        ' non-numeric suffix makes CInt throw.
        sIndex = sIndex.Substring(6)
        Dim group As Integer = CInt(sIndex) - 1

        ' Get the panel's expanded status and size from the lists.
        Dim IsExpanded As Boolean = expanded(group)
        ' grSize holds the full size to restore when the group opens again.
        Dim s As Size = grSize(group)

        ' Toggle the panel's expanded status.
        IsExpanded = (IsExpanded = False)

        ' Expand or collapse the GroupBox.
        If IsExpanded Then
            ' The arrow image shows the new state: up when open, down when closed.
            pic.Image = My.Resources.ExpanderUp
            expanderGroup.Size = s
        Else
            pic.Image = My.Resources.ExpanderDown
            ' Collapsing shrinks the GroupBox to its header panel, so only the expander strip
            ' stays visible.
            expanderGroup.Size = expanderPanel.Size
        End If

        ' Store the panel's new expanded status.
        expanded(group) = IsExpanded

    End Sub

    ''' <summary>
    ''' Accepts only digits and Backspace; for example '5' gets through while 'a' or '.' is
    ''' swallowed.
    ''' </summary>
    Private Sub Valida_numeros(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            ' Any error while checking the key is shown to the user instead of being raised.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub rdbConPlaneacion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbConPlaneacion.CheckedChanged

    End Sub

    Private Sub Panel33_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel33.Paint

    End Sub

    Private Sub tstMenu_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tstMenu.ItemClicked

    End Sub

    Private Sub txtJornadaLun_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComidaDom.KeyPress, txtComidaJue.KeyPress, txtComidaMar.KeyPress, txtComidaMir.KeyPress, txtComidaSab.KeyPress, txtComidaVir.KeyPress, txtJornadaLun.KeyPress, txtComidaLun.KeyPress, txtJornadaDom.KeyPress, txtJornadaJue.KeyPress, txtJornadaMar.KeyPress, txtJornadaMir.KeyPress, txtJornadaSab.KeyPress, txtJornadaVir.KeyPress

        ' Every control this handler is wired to is a TextBox, so the implicit cast holds for each
        ' of them.
        Dim Tb As TextBox = sender

        ' The sender's name picks the box handed to the shared numeric check, always labelled
        ' "Hora " and using the configured unit decimals.
        Select Case Tb.Name
            Case "txtJornadaLun"
                ICLSLlenaControl.numeros(e, txtJornadaLun, "Hora ", OdbConnection.iDecimalesUnidades)

            Case "txtJornadaMar"
                ICLSLlenaControl.numeros(e, txtJornadaMar, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtJornadaMir"
                ICLSLlenaControl.numeros(e, txtJornadaMir, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtJornadaJue"
                ICLSLlenaControl.numeros(e, txtJornadaJue, "Hora ", OdbConnection.iDecimalesUnidades)

            Case "txtJornadaVir"
                ICLSLlenaControl.numeros(e, txtJornadaVir, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtJornadaSab"
                ICLSLlenaControl.numeros(e, txtJornadaSab, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtJornadaDom"
                ICLSLlenaControl.numeros(e, txtJornadaDom, "Hora ", OdbConnection.iDecimalesUnidades)

                '''''''''MODIFICACION COMIDAS 
            Case "txtComidaMar"
                ICLSLlenaControl.numeros(e, txtComidaMar, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtComidaMir"
                ICLSLlenaControl.numeros(e, txtComidaMir, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtComidaJue"
                ICLSLlenaControl.numeros(e, txtComidaJue, "Hora ", OdbConnection.iDecimalesUnidades)

            Case "txtComidaVir"
                ICLSLlenaControl.numeros(e, txtComidaVir, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtComidaSab"
                ICLSLlenaControl.numeros(e, txtComidaSab, "Hora ", OdbConnection.iDecimalesUnidades)
            Case "txtComidaDom"
                ICLSLlenaControl.numeros(e, txtComidaDom, "Hora ", OdbConnection.iDecimalesUnidades)
        End Select

    End Sub

    Private Sub txtDiaExpira_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiaExpira.KeyPress
        ' Same numeric check for the expiry-days box, with its own label.
        ICLSLlenaControl.numeros(e, txtDiaExpira, "Número de dias ", OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub txtIdEmpresa_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtIdEmpresa.GiveFeedback

    End Sub

    Private Sub txtIdEmpresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdEmpresa.LostFocus

        ' "Z" and "X" in either case are reserved identifiers; they are rejected and the box is
        ' emptied.
        If txtIdEmpresa.Text = "z" Or txtIdEmpresa.Text = "Z" Then
            MessageBox.Show("Este identificador se encuentra asignado a los lotes administrativos. ", "Identificar inválido")

            txtIdEmpresa.Text = ""

        ElseIf txtIdEmpresa.Text = "x" Or txtIdEmpresa.Text = "X" Then

            MessageBox.Show("Este identificador se encuentra asignado  a los lotes de producción agrupadoras. ", "Identificar inválido")
            txtIdEmpresa.Text = ""

        ElseIf txtIdEmpresa.Text <> sLetraIdent Then 'Se evalua que existan registros de planeación.

            If ICLSDevuelveDts.DevuelveValor("count(ident)", "planea_produccion", "", "I") > 0 Then

                MsgBox("No se puede cambiar el identificador, ya existen órdenes de producción con este identificador", vbOKOnly)
                ' Restores the value taken in txtIdEmpresa_GotFocus, so leaving the box never
                ' keeps a blocked change.
                txtIdEmpresa.Text = sLetraIdent

            End If


        End If

    End Sub

    Private Sub txtIdEmpresa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdEmpresa.GotFocus

        ' Stores the value on entry, which is what LostFocus compares against and falls back to.
        sLetraIdent = txtIdEmpresa.Text

    End Sub
End Class
End Namespace
