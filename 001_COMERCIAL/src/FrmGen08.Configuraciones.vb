' Loads and saves the settings shown on this form, with the data held in form-level DataTables.
' BackgroundWorker2's DoWork runs off the UI thread: it first creates the start-of-line and
' end-of-line rows (ident 28 and 29) in tblconfiguraciontk when they are missing, then calls the
' CargarCat loaders. Its RunWorkerCompleted handler runs on the UI thread: it binds the tables to
' the grids, accepts their changes, maps the configuration rows onto controls and unlocks the
' form. Saving writes ident 48, then GuardarConfiguracion locks the form and starts
' BackgroundWorker3. GuardarCatGenerales turns only the Modified or Added catalog rows into SQL
' against tblconceptostk.
Imports System.ServiceModel
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.ComponentModel

Namespace COMERCIAL
    Partial Public Class FrmGen08
        Inherits System.Windows.Forms.Form

#Region "Mostrar y editar Configuraciones"
        ''' <summary>
        ''' Each row's ident picks the control that receives its validar flag or its valor text, and
        ''' idents not listed are ignored. Idents 40, 44 and 52 set the same manual/automatic/total
        ''' buttons, and each acts only when validar is true, so whichever of those rows comes last
        ''' in the table decides the final state.
        ''' </summary>
        Private Sub MostrarDatosCatConfiguraciones()
            For Each dr As DataRow In dtCatConfiguraciones.Rows
                ' ident and validar are compared and assigned as Object through late binding, so
                ' each is converted at run time and a value that cannot convert raises an error.
                If dr.Item("ident") = 1 Then : chkOrdenCompra.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 2 Then : chkEstructura.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 4 Then : txtDiasLT.Text = CInt(dr.Item("valor")) : chkObligarDiasLT.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 7 Then : chkFacEmpaque.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 8 Then : chkValStock.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 9 Then : chkCartaAprob.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 10 Then
                    ' Any valor other than "1", including blank, selects rdbLorrelin.
                    If dr.Item("valor") = "1" Then : rdbAdmin.Checked = True
                    Else rdbLorrelin.Checked = True
                    End If
                ElseIf dr.Item("ident") = 23 Then : txtIniLinea.Text = CInt(dr.Item("valor"))
                ElseIf dr.Item("ident") = 24 Then : txtFinLinea.Text = CInt(dr.Item("valor"))
                ElseIf dr.Item("ident") = 25 Then : txtTiempoTolerancia.Text = IIf(dr.Item("valor").ToString <> "", dr.Item("valor").ToString, "0")
                ElseIf dr.Item("ident") = 26 Then : chkEntradaLotesCompletos.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 31 Then : chkRangoDesv.Checked = dr.Item("validar")
                ElseIf dr.Item("ident") = 36 Then
                    ' Both buttons are set explicitly rather than relying on radio-button grouping
                    ' to clear the other one.
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : rdbEstruMisProd.Checked = True : rdbEstruDifProd.Checked = False
                    Else : rdbEstruDifProd.Checked = True : rdbEstruMisProd.Checked = False
                    End If
                ElseIf dr.Item("ident") = 39 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : rdbPedido.Checked = True
                    Else : rdbOrdProd.Checked = True
                    End If
                ElseIf dr.Item("ident") = 40 Then
                    Dim val As Boolean = dr.Item("validar")
                    ' A false validar leaves these buttons as the earlier rows left them.
                    If val = True Then : rdbManual.Checked = True : rdbAutomatico.Checked = False : rdbEntTotal.Checked = False
                    End If
                ElseIf dr.Item("ident") = 41 Then
                    ' A valor other than "1", "2" or "3" leaves all three option buttons
                    ' unchanged.
                    If dr.Item("valor") = "1" Then : rdbOpc1.Checked = True
                    ElseIf dr.Item("valor") = "2" Then : rdbOpc2.Checked = True
                    ElseIf dr.Item("valor") = "3" Then : rdbOpc3.Checked = True
                    End If
                ElseIf dr.Item("ident") = 44 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : rdbAutomatico.Checked = True : rdbManual.Checked = False : rdbEntTotal.Checked = False
                    End If
                ElseIf dr.Item("ident") = 47 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : rdbConPlaneacion.Checked = True
                    Else : rdbSinPlaneacion.Checked = True
                    End If
                ElseIf dr.Item("ident") = 48 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : chkCierreCosto.Checked = True
                    Else : chkCierreCosto.Checked = False
                    End If
                ElseIf dr.Item("ident") = 51 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : chkFechaMov.Checked = True
                    Else : chkFechaMov.Checked = False
                    End If
                ElseIf dr.Item("ident") = 52 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then
                        rdbEntTotal.Checked = True : rdbManual.Checked = False : rdbAutomatico.Checked = True

                    End If
                ElseIf dr.Item("ident") = 54 Then
                    Dim val As Boolean = dr.Item("validar")
                    If val = True Then : chkAnexo20.Checked = True
                    Else : chkAnexo20.Checked = False
                    End If
                End If
            Next

            ' After the loop, ident 44 with ctipodoc 102 is read again from the database and
            ' overrides whatever the ident 4 row put into the lead-time controls.
            If ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "B") = True Then
                chkObligarDiasLT.Enabled = True
                txtDiasLT.Enabled = True
                chkObligarDiasLT.Checked = True

            Else
                chkObligarDiasLT.Enabled = False
                txtDiasLT.Enabled = False
                chkObligarDiasLT.Checked = False
                ' vbEmpty is the integer constant 0, so the box shows "0" rather than going blank.
                txtDiasLT.Text = vbEmpty

            End If

        End Sub
#End Region
#Region "Mandar a cargar datos"
        ''' <summary>
        ''' RunWorkerAsync throws InvalidOperationException if BackgroundWorker1 is still busy.
        ''' </summary>
        Private Sub MandarCargarDatos()
            BackgroundWorker1.RunWorkerAsync()
        End Sub
#End Region
#Region "Efecto visual al cambiar de tab (fichas)"
        Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            ' fichaCarga is one-based, so selecting the first tab stores 1.
            fichaCarga = TabControl1.SelectedIndex + 1

        End Sub
#End Region
#Region "Thread 2 Cargar datos"
        ''' <summary>
        ''' No control is touched here; binding is left to RunWorkerCompleted, which runs back on
        ''' the UI thread.
        ''' </summary>
        Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

            Dim seriesalm As String = ICLSDevuelveDts.DevuelveValor("ident", "tblconfiguraciontk  ", "WHERE ident=27", "S").Trim
            Dim inicIni As String = ICLSDevuelveDts.DevuelveValor("ident", "tblconfiguraciontk", "WHERE ident=28", "S").Trim

            Dim fin As String = ICLSDevuelveDts.DevuelveValor("ident", "tblconfiguraciontk", "WHERE ident=29", "S").Trim
            Dim bXEngine As String
            ' The fourth column gets a different false literal depending on the system type: ".F."
            ' for AdminPAQ and "0" otherwise.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                bXEngine = ".F."
            Else
                bXEngine = "0"
            End If
            ' A result of "NULL" or an empty string means the row does not exist, so it is
            ' inserted with value 0.0 and ctipodoc 101.
            If inicIni = "NULL" Or inicIni = "" Then
                ICLSManttoTablas.operacion("INSERT INTO TBLCONFIGURACIONTK VALUES(28,0.0,'Inicio de la Linea (Agrupación de Pedidos)'," & bXEngine & ",101)")
            End If
            If fin = "NULL" Or fin = "" Then
                ICLSManttoTablas.operacion("INSERT INTO TBLCONFIGURACIONTK VALUES(29,0.0,'Fin de la Linea (Agrupación de Pedidos)'," & bXEngine & ",101)")
            End If
            ' The configuration rows are loaded last. MostrarDatosCatConfiguraciones reads them in
            ' RunWorkerCompleted.
            CargarCatVentas()
            CargarCatPlaneacion()
            CargarCatIngenieria()
            CargarCatAlmacenes()
            CargarCatTesoreria()
            CargarCatGenerales()
            CargarCatConfiguraciones()
        End Sub
#End Region
#Region "AL término de carga de datos Thread 2"
        ''' <summary>
        ''' AcceptChanges resets every row to Unchanged after binding. Only edits made afterwards
        ''' then show as Modified or Added, which is what GuardarCatGenerales looks for.
        ''' </summary>
        Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted

            dgvCatVentas.DataSource = dtCatVentas
            ICLSLlenaControl.TrimDataGridView(dgvCatVentas)
            dtCatVentas.AcceptChanges()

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

            dgvCatAlmacenes.DataSource = dtCatAlmacenes
            ICLSLlenaControl.TrimDataGridView(dgvCatAlmacenes)
            dtCatAlmacenes.AcceptChanges()


            ' datCargados is set to 3 here, and GuardarConfiguracion sets it to 2 when a save
            ' starts.
            datCargados = 3
            dgvCatTesoreria.DataSource = dtCatTesoreria
            ICLSLlenaControl.TrimDataGridView(dgvCatTesoreria)
            dtCatTesoreria.AcceptChanges()

            dgvCatGenerales.DataSource = dtCatGenerales
            ICLSLlenaControl.TrimDataGridView(dgvCatGenerales)
            dtCatGenerales.AcceptChanges()

            txtIdEmpresa.Text = idEmpresa

            dgvCatGDNLaborales.DataSource = dtCatDNLaborales
            ICLSLlenaControl.TrimDataGridView(dgvCatGDNLaborales)
            dtCatDNLaborales.AcceptChanges()

            ' This call needs dtCatConfiguraciones filled, and the database read of ident 44
            ' inside it runs on the UI thread.
            MostrarDatosCatConfiguraciones()
            LlenaClienteStock()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            ' Reverses the BloqueaControl(Me, False) call that GuardarConfiguracion makes when a
            ' save begins.
            ICLSLlenaControl.BloqueaControl(Me, True)
            TabControl1.Focus()

        End Sub
#End Region


        ''' <summary>
        ''' Reads the first row of dtCStock. Any failure
        ''' is only shown in a message box.
        ''' </summary>
        Private Sub LlenaClienteStock()
            Try
                ' The fields are filled only when ACStock is 1. Column 0 supplies both the shown
                ' code and IDClienteStock, and column 2 supplies both ValorTxtCS and BCStock.
                If ACStock = 1 Then
                    txtCS.Text = dtCStock.Rows(0).Item(0).ToString
                    txtNCS.Text = dtCStock.Rows(0).Item(1).ToString
                    IDClienteStock = dtCStock.Rows(0).Item(0).ToString
                    ValorTxtCS = dtCStock.Rows(0).Item(2).ToString
                    BCStock = ValorTxtCS
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub
#Region "Botón de guardar"
        Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
            ' A blank identifier or the literal text "NULL" stops the save and moves focus to the
            ' identifier box.
            If txtIdEmpresa.Text = "" Or txtIdEmpresa.Text = "NULL" Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe agregar un identificador para la empresa", TipoMensaje.Info)
                TabControl1.SelectedTab.Show()
                txtIdEmpresa.Focus()
            Else
                ' With no warehouse text, ident 48 stores 0. Otherwise the numeric iIdAlm is
                ' concatenated into the statement unquoted.
                If txtAlm.Text = "" Then
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=0 WHERE ident=48 and ctipodoc=102")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & iIdAlm & " WHERE ident=48 and ctipodoc=102")
                End If
                GuardarConfiguracion()
                ' This runs right after BackgroundWorker3 has been started, so the new decimal
                ' count takes effect before the background save finishes.
                OdbConnection.iDecimalesUnidades = Convert.ToInt32(nuddecimales.Value)

            End If

        End Sub
#End Region
        ''' <summary>
        ''' AgregarCodigos runs first, then the form is locked and the identifier is copied before
        ''' the worker starts.
        ''' </summary>
        Private Sub GuardarConfiguracion()
            AgregarCodigos()
            tstMenu.Focus()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
            datCargados = 2
            ICLSLlenaControl.BloqueaControl(Me, False)
            ' identificador is the value GuardarCatGenerales later writes as the clave of ident 3,
            ' ctipodoc 1000.
            identificador = txtIdEmpresa.Text
            BackgroundWorker3.RunWorkerAsync()

        End Sub


        Private Sub GuardarCatGenerales()
            Try
                For Each dr As DataRow In dtCatGenerales.Rows
                    ' Only Modified rows produce an UPDATE, and the ident is matched within
                    ' ctipodoc 10.
                    If dr.RowState = DataRowState.Modified Then
                        ' Single quotes in clave are doubled so the text stays inside its SQL
                        ' string literal.
                        ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave = '" & Replace(dr("clave").ToString, "'", "''") & "'" _
                                                           & " WHERE ident = " & dr("ident") & " AND ctipodoc = 10")
                    End If
                Next
                For Each dr As DataRow In dtCatDNLaborales.Rows
                    If dr.RowState = DataRowState.Modified Then
                        ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave = '" & Replace(dr("clave").ToString, "'", "''") & "'" _
                                                           & " WHERE ident = " & dr("ident") & " AND ctipodoc = 80")
                    End If

                    ' A row cannot be both Added and Modified, so at most one of these two
                    ' statements runs for each row.
                    If dr.RowState = DataRowState.Added Then
                        Dim id As Short = 0
                        ' The new ident is the current maximum plus one, read again for each added
                        ' row. With a maximum of 7, two added rows get 8 and then 9. The value is
                        ' held in a Short.
                        id = ICLSDevuelveDts.DevuelveValor(" MAX(ident) ", "  tblconceptostk ", " WHERE ctipodoc = 80", "S")
                        ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES (" & (id + 1) & ",'" & Replace(dr("clave").ToString, "'", "''") & "','" & Replace(dr("descrip").ToString, "'", "''") & "', 'General',80,0)")
                    End If
                Next

                ' This runs on every call, even when no catalog row changed.
                ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave = '" & Replace(identificador, "'", "''") & "' WHERE ident = 3 AND ctipodoc = 1000")

            Catch ex As Exception
                ' The first failing statement ends the loop, and statements already executed
                ' before it are not undone here.
                MessageBox.Show(ex.Message)
            End Try
        End Sub

    End Class
End Namespace
