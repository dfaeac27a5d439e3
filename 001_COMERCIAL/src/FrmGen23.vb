' Empties transactional and setup tables in the company database once the operator re-enters their
' password. The click handler checks the password through ValidaUsuario. That function briefly
' points the shared OdbConnection at the database holding the users table, reads the current
' user's stored key, then switches back to the company connection. Only after a yes/no
' confirmation does the handler delete from each listed table while advancing the progress bar.
' The engineering checkbox adds the process, machine, mold, group and product-structure tables.
Namespace COMERCIAL
Public Class FrmGen23
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim iClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas

    Private Sub FrmGen23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            IClsConfiguraControl.InicializaForm(Me, "Saldo Cero")
            Me.BackColor = System.Drawing.SystemColors.Control
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes)
            ProgressBar1.Value = 0

            ' Engineering tables are part of the wipe by default, so the operator must untick this
            ' to keep them.
            chkIng.Checked = True

        Catch objError As Exception
            MessageBox.Show(objError.Message)
        End Try
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        Dim Usua As Byte

        Usua = ValidaUsuario(Trim(mskAcceso.Text))
        ' A wrong password leaves Usua at 0, and nothing is confirmed or deleted.
        If Usua = 1 Then
            Dim stabla() As String = {"seguimiento", "seguimientolog", "planea_produccion", "transacciodocto", _
                                      "transacciomovi", "acumuladolotestk", "tblReservado", "tblmovcostos", "doc_embarque", _
                                      "mov_embarque", "log_entregas_parciales", "subproducto", "tblActividades", _
                                      "tblasignacion", "tblcapamov", "tblcostosgraltk", "tblcostunidmtks", _
                                      "tbldetallecostostk", "tblgextras", "tblmaxmintk", "tblmonext", "tbloperarios", _
                                      "tblprorrateoop", "tblsegcostoetks", "tiempos_de_liberacion", "unidad_conversion", "mails", "tblcalendario"}

            Dim tablas As New List(Of String)(stabla)
            ' The base list holds 28 tables, and ticking the box adds 7, for 35 in all.
            If chkIng.Checked Then
                tablas.Add("procesos")
                tablas.Add("maquinas")
                tablas.Add("moldes")
                tablas.Add("grupos")
                tablas.Add("moldes_maquina")
                tablas.Add("estruc_producto")
                tablas.Add("tblturnos")
            End If

            Dim respuesta As MsgBoxResult = MsgBox("Estas a punto de eliminar datos ¿Deseas continuar?", MsgBoxStyle.YesNo, "Confirmar eliminación")
            ' Answering No falls into the empty branch and leaves every table untouched.
            If respuesta = MsgBoxResult.No Then
            ElseIf respuesta = MsgBoxResult.Yes Then
                ProgressBar1.Visible = True
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = 100
                For i As Integer = 1 To tablas.Count
                    ' The statement has no WHERE clause, so each table is emptied whole, in list
                    ' order.
                    IClsManttoTablas.operacion("delete from " & tablas.Item(i - 1))
                    ' VB's / divides in floating point and the result is rounded on assignment.
                    ' With 35 tables, i=1 gives about 2.86, shown as 3, and the last table reaches
                    ' exactly 100.
                    ProgressBar1.Value = ((i * 100) / tablas.Count)
                Next

                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Se han eliminado los registros", 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 1 on a match and 0 otherwise, boxed as Object. The caller converts the result to
    ''' Byte.
    ''' </summary>
    Friend Function ValidaUsuario(ByRef sUsuario As String) As Object
        Dim bAcceso As Byte = 0
        Dim sNombrEmpresa As String = FrmPrincipal.PRutaEmpresa
        Dim ibases As String

        ' Picks where the users table lives: for AdminPAQ, the company path cut at its last
        ' backslash; a fixed name for the other system; otherwise the configured database.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ibases = Mid(sNombrEmpresa, 1, sNombrEmpresa.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            ibases = "CompacWAdmin"
        Else
            ibases = OdbConnection.sBaseDatos
        End If
        OdbConnection.CreaConnection(ibases, OdbConnection.sTipoSistema)

        If sUsuario <> Trim(iClsDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Contraseña incorrecta", 3)
            mskAcceso.Focus()
            mskAcceso.SelectAll()
            bAcceso = 0
        Else
            bAcceso = 1
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes)
        End If
        ' Restores the company connection, so the click handler's deletes run against company
        ' tables rather than the users database.
        OdbConnection.CreaConnection(sNombrEmpresa, OdbConnection.sTipoSistema)
        Return bAcceso

    End Function

    Private Sub FrmGen23_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

End Class
End Namespace
