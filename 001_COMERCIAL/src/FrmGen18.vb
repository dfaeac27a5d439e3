' Lets the user pick one of two system types with two image labels that act as radio buttons, then
' saves the choice and closes. Hovering over a label nudges it a pixel or two and shows its
' highlighted image. Leaving the label puts it back unless it is the selected one. Clicking
' lblBoton copies the selection into OdbConnection.sTipoSistema and into the registry.
Imports Microsoft.Win32

Namespace COMERCIAL
Public Class FrmGen18
    ''' <summary>
    ''' Each click handler sets one of these flags True and the other False, so at most one is True.
    ''' Both start False, so nothing is selected until the first click.
    ''' </summary>
    Dim bSelecAdmin As Boolean
    Dim bSelecComer As Boolean
    Private Sub lblAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdmin.Click
        lblAdmin.Image = My.Resources.btnAdmin2
        lblComer.Image = My.Resources.btnComer
        bSelecAdmin = True
        bSelecComer = False
    End Sub

    ''' <summary>
    ''' Puts the label back at its resting spot. The highlighted image stays if this label is the
    ''' selected one.
    ''' </summary>
    Private Sub lblAdmin_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdmin.MouseLeave
        lblAdmin.Location = New Point(13, 30)
        If bSelecAdmin = False Then
            lblAdmin.Image = My.Resources.btnAdmin
        End If
    End Sub

    ''' <summary>
    ''' Hover shifts the label from (13,30) to (11,29), which gives a pressed look.
    ''' </summary>
    Private Sub lblAdmin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblAdmin.MouseMove
        lblAdmin.Location = New Point(11, 29)
        lblAdmin.Image = My.Resources.btnAdmin2
    End Sub

    Private Sub lblComer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblComer.Click
        lblComer.Image = My.Resources.btnComer2
        lblAdmin.Image = My.Resources.btnAdmin
        bSelecAdmin = False
        bSelecComer = True
    End Sub

    Private Sub lblComer_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblComer.MouseLeave
        lblComer.Location = New Point(145, 31)
        If bSelecComer = False Then
            lblComer.Image = My.Resources.btnComer
        End If
    End Sub

    Private Sub lblComer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblComer.MouseMove
        lblComer.Location = New Point(146, 30)
        lblComer.Image = My.Resources.btnComer2
    End Sub

    Private Sub lblBoton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBoton.Click
        Dim key As RegistryKey
        ' If neither label was clicked, sTipoSistema keeps whatever value it had before.
        If bSelecAdmin = True Then
            OdbConnection.sTipoSistema = "AdminPAQ"
        End If
        If bSelecComer = True Then
            OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL"
        End If

        ' The value is written only when the key has to be created, so an existing key keeps its
        ' stored tipoSys.
        key = Registry.ClassesRoot.OpenSubKey(".xlns\xl360sys", True)
        If key Is Nothing Then
            key = Registry.ClassesRoot.CreateSubKey(".xlns\xl360sys", RegistryKeyPermissionCheck.ReadWriteSubTree)
            key.SetValue("tipoSys", OdbConnection.sTipoSistema)
        End If
        key.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes the one-pixel hover shift of (134,95) back to (133,94).
    ''' </summary>
    Private Sub lblBoton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBoton.MouseLeave
        lblBoton.Location = New Point(133, 94)
    End Sub

    Private Sub lblBoton_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBoton.MouseMove
        lblBoton.Location = New Point(134, 95)
    End Sub
End Class
End Namespace
