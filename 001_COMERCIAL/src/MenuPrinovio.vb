' Manages a form's shortcut list, moving items between an available grid (dgv_dispo) and a used
' grid (dgv_usados) through one ClsAEM instance. On load the form is locked, both grids are
' cleared and filled by LlenaCatalogo, then the editing controls are set from the returned flag
' and the form is unlocked. Selection events pass each grid's current name and id fields, which
' the add and remove buttons then hand to ClsAEM. Saving stores the used list and re-applies the
' flag. When the window handle is destroyed, a configuration value decides whether two toolbar
' buttons on FrmPrincipal are re-enabled.
Imports System.Data.SqlClient.SqlConnection

Namespace COMERCIAL

Public Class MenuPrinovio

    Dim aem As New ClsAEM
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts

    ''' <summary>
    ''' Pairs of name and id per grid: the "a" fields go with dgv_dispo and the add button, the "q"
    ''' fields with dgv_usados and the remove button; image is passed to both moves.
    ''' </summary>
    Dim idtema As String
    Dim nombrea As String
    Dim idtemq As String
    Dim nombreq As String
    Dim image As Image

    ''' <summary>
    ''' Editing flag passed to LlenaCatalogo and GuardarAccesos and then applied by bandera.
    ''' </summary>
    Dim bol As Boolean

    ''' <summary>
    ''' Mensaje kinds: 3 shows the loading picture while the catalog loads, 0 the plain state.
    ''' </summary>
    Private Const PMU_Proceso As Short = 3
    Private Const PMU_EstadoNormal As Short = 0
    ''' <summary>
    ''' Modificar is enabled while editing is off (bol False), as ClsAEM.bandera sets it; with the
    ''' ident 44 setting off, tst3 and tst7 both stay enabled, as FrmGen08 leaves them on closing.
    ''' </summary>
    Private Const PMU_Guardar As Boolean = False
    Private Const PMU_CambioLRE As Boolean = True

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Close()
    End Sub

    Private Sub pbagr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbagr.Click

        Try
            ' Passes the name and id last handed to ItemSeleccD, so a move follows whatever
            ' dgv_dispo selection and click events passed most recently.
            aem.PasaDatoDerecha(dgv_dispo, dgv_usados, image, nombrea, idtema)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub pbelim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbelim.Click

        Try
            aem.PasaDatoIzquierda(dgv_dispo, dgv_usados, image, nombreq, idtemq)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tstModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstModificar.Click

        Try
            ' Calls ClsAEM.bandera, not this form's bandera, with False as its last argument.
            aem.bandera(pbagr, pbelim, dgv_dispo, dgv_usados, tstGuardar, tstModificar, False)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click

        Try
            aem.GuardarAccesos(dgv_usados, dgv_dispo, bol)
            ' Uses the form-level bol as it stands after GuardarAccesos returns.
            Call bandera(bol)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Call ICLSConfiguraControl.InicializaForm(Me, "Accesos Directos")

            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", PMU_Proceso)
            ' Keeps the form locked until Carga_Accesos finishes; it is unlocked at the end of
            ' Carga_Accesos.
            Call ICLSLlenaControl.BloqueaControl(Me, True)

            Call Carga_Accesos()


        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgv_dispo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_dispo.SelectionChanged

        Try
            aem.ItemSeleccD(dgv_dispo, nombrea, idtema)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgv_usados_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_usados.SelectionChanged

        Try
            aem.ItemSeleccU(dgv_usados, nombreq, idtemq)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the selection call on a click so the stored name and id stay current even when the
    ''' selection does not change.
    ''' </summary>
    Private Sub dgv_dispo_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_dispo.CellContentClick

        Try
            aem.ItemSeleccD(dgv_dispo, nombrea, idtema)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgv_usados_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_usados.CellContentClick

        Try
            aem.ItemSeleccU(dgv_usados, nombreq, idtemq)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The parameter hides the bol field. With bol True every editing control is enabled and
    ''' tstModificar gets True = False, which is False; with bol False this is reversed.
    ''' </summary>
    Private Sub bandera(ByVal bol As Boolean)
        Try
            pbagr.Enabled = bol
            pbelim.Enabled = bol
            dgv_dispo.Enabled = bol
            dgv_usados.Enabled = bol
            tstGuardar.Enabled = bol
            ' Assignment of a comparison: the right side evaluates bol = PMU_Guardar.
            tstModificar.Enabled = bol = PMU_Guardar
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Carga_Accesos()

        Try

            ' Both grids are cleared before refilling, so reloading does not duplicate rows.
            dgv_dispo.Rows.Clear()
            dgv_usados.Rows.Clear()

            ' The data path must be set before LlenaCatalogo runs.
            aem.StrRutaDatos = FrmPrincipal.PRutaEmpresa
            aem.LlenaCatalogo(lblMensajes, picMensajes, dgv_aux, dgv_dispo, dgv_usados, bol)
            Call bandera(bol)

            ' If an exception is raised earlier, this message reset and the BloqueaControl(Me,
            ' False) call are skipped.
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", PMU_EstadoNormal)
            Call ICLSLlenaControl.BloqueaControl(Me, False)

        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub MenuPrinovio_HandleDestroyedByVal(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' The trimmed text is implicitly converted to Boolean, so the stored value must be text
        ' that converts to a Boolean.
        Dim bol As Boolean = Trim(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "Where ident=44 and ctipodoc=102", "S"))
        If bol = PMU_Guardar Then
            FrmPrincipal.tst3.Enabled = True : FrmPrincipal.tst7.Enabled = PMU_CambioLRE
        Else
            FrmPrincipal.tst3.Enabled = False : FrmPrincipal.tst7.Enabled = False
        End If
    End Sub

End Class
End Namespace
