' Loads the catalogue tables for this configuration form on a background worker. When the form's
' window is destroyed, it re-applies permission flags from tblconfiguraciontk to the main window's
' menu and toolbar. BackgroundWorker1 fills shared DataTable fields such as dtCatVentas and
' dtCatVCierreP away from the UI thread. Its completed handler then binds those tables to the
' grids, accepts their changes, unlocks the form and sets datCargados. The handle-destroyed
' handler reads flags keyed by ident and ctipodoc, shows or hides FrmPrincipal items, toggles tst3
' and tst7, and disposes the workers.
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as the form's window handle is torn down, so the main menu reflects the current
    ''' configuration rows once this form is gone.
    ''' </summary>
    Private Sub FRMConfigura_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Dim intValor As Integer
        Dim blnPermisoEspecial As Boolean

        'Para los permisos de los ajustes de documentos
        blnPermisoEspecial = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "B").Trim

        ' One flag drives all the document-adjustment menu items below, so they are shown or
        ' hidden together.
        FrmPrincipal.M20001.Visible = blnPermisoEspecial
        FrmPrincipal.M21004.Visible = blnPermisoEspecial
        FrmPrincipal.M21005.Visible = blnPermisoEspecial
        FrmPrincipal.M32002.Visible = blnPermisoEspecial
        FrmPrincipal.M50009.Visible = blnPermisoEspecial
        FrmPrincipal.M50005.Visible = blnPermisoEspecial
        FrmPrincipal.M42002.Visible = blnPermisoEspecial
        FrmPrincipal.M21003.Visible = blnPermisoEspecial
        FrmPrincipal.M44002.Visible = blnPermisoEspecial
        FrmPrincipal.M44003.Visible = blnPermisoEspecial
        FrmPrincipal.M44004.Visible = blnPermisoEspecial
        FrmPrincipal.M44005.Visible = blnPermisoEspecial
        FrmPrincipal.M50004.Visible = blnPermisoEspecial
        FrmPrincipal.M50007.Visible = blnPermisoEspecial
        FrmPrincipal.M21002.Visible = blnPermisoEspecial

        'agregados por parámetro 3638
        FrmPrincipal.M50026.Visible = blnPermisoEspecial
        'agregado por parámetro 4278
        FrmPrincipal.M44011.Visible = blnPermisoEspecial
        ' Repaints the main menu strip so the visibility changes above appear at once.
        FrmPrincipal.tsmPrincipal.Refresh()
        'Permisos de FACTUEL
        intValor = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ident = 42", "S").ToString.Trim

        ' The trimmed text is converted implicitly to Integer, so the stored value must be
        ' numeric; only this exact value shows M41006.
        If intValor = 356915452 Then 'Si es "EXIMAR EL USO" DE CLAVES
            FrmPrincipal.M41006.Visible = True
        Else
            FrmPrincipal.M41006.Visible = False
        End If

        'Permisos de Otras Corrientes
        Dim intEvaluaPermiso As Boolean = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ctipodoc=102 AND ident=40", "S").Trim

        ' A row read as True shows M32004, and anything else hides it.
        If intEvaluaPermiso = True Then
            FrmPrincipal.M32004.Visible = True
        Else
            FrmPrincipal.M32004.Visible = False
        End If

        'Permiso para cancelar cobro instantaneo
        Dim pemisoCancelaCobrInstan As Boolean = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ctipodoc=102 AND ident=45", "S").Trim

        If pemisoCancelaCobrInstan = True Then
            FrmPrincipal.M44008.Visible = True
        Else
            FrmPrincipal.M44008.Visible = False
        End If


        ' A True value locks the series and warehouse buttons on the main toolbar, and False
        ' leaves them usable.
        Dim BloqueaSerieAlmacenes As Boolean = Trim(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "Where ident=44 and ctipodoc=102", "S"))
        Dim frmNuevoPrincipal As New FrmPrincipal
        'Revisamos si tiene bloqueado las configuraciones de serie y almacenes
        'False = Le Damos permisos al usuario para configarurar series y almacenes
        If BloqueaSerieAlmacenes = False Then

            FrmPrincipal.tst3.Enabled = True
            FrmPrincipal.tst7.Enabled = True

        Else

            FrmPrincipal.tst3.Enabled = False
            FrmPrincipal.tst7.Enabled = False

        End If

        ' The main menu is updated before the workers are disposed.
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
        BackgroundWorker3.Dispose()
        BackgroundWorker4.Dispose()

        ' Resets the shared flags so the next opening of this form starts from a clean state.
        salirForm = False
        Me.saltarEspera = False
        BackgroundWorker5.Dispose()


    End Sub


    ''' <summary>
    ''' Closing the form leads to the handle-destroyed handler above, which refreshes the main
    ''' window's permissions.
    ''' </summary>
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and only fills data fields; binding to controls waits for the
    ''' completed handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Call CargarCatVentas()
        Call CargarCatPlaneacion()
        Call CargarCatAlmacenes()
        Call CargarCatTesoreria()
        Call CargarCatGenerales()
        Call CargarCatConfiguraciones()
    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes, back on the UI thread when the worker was started from it, so
    ''' grids can be bound safely here.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Call CargarCatIngenieria()
        dgvCatVentas.DataSource = dtCatVentas
        ICLSLlenaControl.TrimDataGridView(dgvCatVentas)
        ' Marks every loaded row as unchanged, so any later row state comes only from user edits.
        ' The same step follows each binding below.
        dtCatVentas.AcceptChanges()
        ' ATValor is set in CargarCatVentas. For example, a stored "False" picks rdbAdmin, while
        ' an empty or "NULL" value defaults to rdbLorrelin.
        If ATValor = True Then
            rdbLorrelin.Checked = True
        Else
            rdbAdmin.Checked = True
        End If
        dgvCatVCierreP.DataSource = dtCatVCierreP
        ICLSLlenaControl.TrimDataGridView(dgvCatVCierreP)
        dtCatVCierreP.AcceptChanges()
        dgvCatPlaneacion.DataSource = dtCatPlaneacion
        ICLSLlenaControl.TrimDataGridView(dgvCatPlaneacion)
        dtCatPlaneacion.AcceptChanges()
        ICLSLlenaControl.TrimDataGridView(dgvCatIngenieria)
        dtCatIngenieria.AcceptChanges()
        dgvCatIMoldes.DataSource = dtCatIMoldes
        ICLSLlenaControl.TrimDataGridView(dgvCatIMoldes)
        dtCatIMoldes.AcceptChanges()
        ' CByte(True) evaluates to 255, which is the value datCargados holds once loading is done.
        datCargados = CByte(True)
        dgvCatAlmacenes.DataSource = dtCatAlmacenes
        ICLSLlenaControl.TrimDataGridView(dgvCatAlmacenes)
        dtCatAlmacenes.AcceptChanges()
        datCargados = CByte(True)
        dgvCatTesoreria.DataSource = dtCatTesoreria
        ICLSLlenaControl.TrimDataGridView(dgvCatTesoreria)
        dtCatTesoreria.AcceptChanges()
        dgvCatGenerales.DataSource = dtCatGenerales
        ICLSLlenaControl.TrimDataGridView(dgvCatGenerales)
        dtCatGenerales.AcceptChanges()
        'Este parametro sale del menú principal del sistema
        txtIdEmpresa.Text = idEmpresa
        dgvCatGDNLaborales.DataSource = dtCatDNLaborales
        ICLSLlenaControl.TrimDataGridView(dgvCatGDNLaborales)
        dtCatDNLaborales.AcceptChanges()
        ' Módulo de configuraciones
        Call MostrarDatosCatConfiguraciones()
        ICLSLlenaControl.Mensaje(Me.lblMensajes,
                                 Me.picMensajes,
                                 "Proceso terminado... Puede continuar")
        ' Unlocks the form's controls only after every grid is bound.
        ICLSLlenaControl.BloqueaControl(Me, False)
        ' The net setting for each grid is horizontal scroll bars only.
        dgvCatVentas.ScrollBars = ScrollBars.Both
        dgvCatVentas.ScrollBars = ScrollBars.Horizontal
        dgvCatVCierreP.ScrollBars = ScrollBars.Both
        dgvCatVCierreP.ScrollBars = ScrollBars.Horizontal
        dgvCatPlaneacion.ScrollBars = ScrollBars.Both
        dgvCatPlaneacion.ScrollBars = ScrollBars.Horizontal
        dgvCatIngenieria.ScrollBars = ScrollBars.Both
        dgvCatIngenieria.ScrollBars = ScrollBars.Horizontal
        dgvCatIMoldes.ScrollBars = ScrollBars.Both
        dgvCatIMoldes.ScrollBars = ScrollBars.Horizontal
        dgvCatAlmacenes.ScrollBars = ScrollBars.Both
        dgvCatAlmacenes.ScrollBars = ScrollBars.Horizontal
        dgvCatAConcep.ScrollBars = ScrollBars.Both
        dgvCatAConcep.ScrollBars = ScrollBars.Horizontal
        dgvCatTesoreria.ScrollBars = ScrollBars.Both
        dgvCatTesoreria.ScrollBars = ScrollBars.Horizontal
        dgvCatGenerales.ScrollBars = ScrollBars.Both
        dgvCatGenerales.ScrollBars = ScrollBars.Horizontal
        dgvCatGDNLaborales.ScrollBars = ScrollBars.Both
        dgvCatGDNLaborales.ScrollBars = ScrollBars.Horizontal
        tstMenu.Focus()
        datCargados = CByte(True)
    End Sub
    ''' <summary>
    ''' Called from DoWork on the worker thread. Any exception stops the remaining assignments and
    ''' is reported in a message box.
    ''' </summary>
    Private Sub CargarCatVentas()
        Try
            Dim dtsPlazaCob As New DataSet
            ' Concepts with clave 'V' and ctipodoc 40 feed the sales grid through the first table
            ' of the result.
            dtsPlazaCob = ICLSDevuelveDts.DevuelveDTS("descrip, ident, depto", _
                                                          "tblconceptostk", _
                                                          "WHERE clave = 'V' AND ctipodoc = 40")
            dtCatVentas = dtsPlazaCob.Tables(0)
            Dim dtsPlazaCobC As New DataSet
            ' Period-close concepts use clave 'PC-V' with ctipodoc 41 and go to dtCatVCierreP.
            dtsPlazaCobC = ICLSDevuelveDts.DevuelveDTS("descrip, ident, depto", _
                                                           "tblconceptostk", _
                                                           "WHERE clave = 'PC-V' AND ctipodoc = 41")

            dtCatVCierreP = dtsPlazaCobC.Tables(0)
            ' Índice 18. Aqui obtendremos el valor que nos indicará
            ' que formato se mostrará en el catálogo de ventas.
            Dim blnAuxiliar As String = ""
            blnAuxiliar = ICLSDevuelveDts.DevuelveValor("validar", _
                                                        " tblconfiguraciontk ", _
                                                        " WHERE ident=18 ", _
                                                        "S")
            ' A missing setting defaults to the first format. Any other text is converted to
            ' Boolean and raises a conversion error here if it is not Boolean-like.
            If blnAuxiliar = "" Or blnAuxiliar = "NULL" Then
                ATValor = True
            Else
                ATValor = blnAuxiliar
            End If
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
