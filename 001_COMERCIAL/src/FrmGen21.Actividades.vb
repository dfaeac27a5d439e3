' Edits the activities assigned to a product for one operation (a row of moldes), holding them in
' dgvAsignacion and saving them to tblasignacion. Leaving txtCodProd looks up the operation code,
' sets idOperacion and loads the saved rows through llenarGrid. Pressing F1 in txtCodOpe picks an
' activity and sets idActividad, and tsbAgregar then appends that activity as a grid row. The
' form-level values idProduc, idOperacion and idActividad are shared by every step, and
' btnOperacion and F3 refuse to act while idProduc is 0. tsbGuardar inserts grid rows whose idasig
' cell is "0", updates the other rows, then reloads the grid; tsbEliminar deletes the whole
' assignment and calls limpia.
Imports System.Data.SqlClient
Imports System.Globalization
Imports CLSConsultas   'impoprta la libreria de consultas genericas

Namespace COMERCIAL
Partial Public Class FrmGen21
    Inherits System.Windows.Forms.Form

#Region " Declaracion de variables"
#End Region

    Private Sub llenarGrid()
        ' Loads the saved assignment rows for the current operation and product, ordered by
        ' sequence. Both ids are numeric form fields, and they are concatenated into the where
        ' clause.
        Dim ldtMoldeAsig As DataTable = iCLSdevuelveDts.DevuelveDTS("codactiv,nomactiv,ASG.secuencia,costo,idmolde,idactivida,idasig,idprodu01,MINACTIV,COSTACTIV,nombre", "tblasignacion ASG " & _
                                                                    "inner join tblactividades ACT on ASG.idactivida=ACT.idactivid " & _
                                                                    "inner join procesos PRO on ACT.IDPROCE=PRO.id_pross", "where idmolde=" & idOperacion & " and idprodu01=" & idProduc & " order by ASG.secuencia", 0).Tables(0)

        ' The grid columns are read by index elsewhere: 0 code, 1 name, 2 sequence, 3 cost, 4
        ' idmolde, 5 activity id, 6 idasig, 7 product id, 8–10 MINACTIV, COSTACTIV and the process
        ' name.
        dgvAsignacion.Rows.Clear()
        For i As Integer = 0 To ldtMoldeAsig.Rows.Count - 1
            ' Cost is formatted with two decimals and no leading zero, parentheses or grouping, so
            ' 0.5 shows as ".50" and 1234.5 as "1234.50". CDec parses this text back when
            ' tsbGuardar saves.
            dgvAsignacion.Rows.Add(ldtMoldeAsig.Rows(i).Item(0), ldtMoldeAsig.Rows(i).Item(1), ldtMoldeAsig.Rows(i).Item(2), FormatNumber(ldtMoldeAsig.Rows(i).Item(3), 2, TriState.False, TriState.False, TriState.False), ldtMoldeAsig.Rows(i).Item(4), ldtMoldeAsig.Rows(i).Item(5), ldtMoldeAsig.Rows(i).Item(6), ldtMoldeAsig.Rows(i).Item(7), ldtMoldeAsig.Rows(i).Item(8), ldtMoldeAsig.Rows(i).Item(9), ldtMoldeAsig.Rows(i).Item(10))
        Next
        ' Appends the empty entry row and pre-fills its sequence with the row count. For example,
        ' with 3 loaded rows the entry row is the 4th row and shows 4.
        dgvAsignacion.Rows.Add()
        dgvAsignacion(2, dgvAsignacion.Rows.Count - 1).Value = dgvAsignacion.Rows.Count
        ' The grbBotones group is disabled once the operation already has saved rows for this
        ' product.
        If ldtMoldeAsig.Rows.Count > 0 Then
            grbBotones.Enabled = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid with the activities of the product chosen to clone from (lblID) on operation
    ''' idOperacion, as new rows of the current product: idasig "0" and idprodu01 idProduc, so that
    ''' tsbGuardar inserts them.
    ''' </summary>
    Private Sub llenarGridClon()
        ' The ? placeholders take idOperacion and the id in lblID, in that order. Val turns
        ' non-numeric text into 0.
        Dim ldtMoldeAsig As DataTable = Consulta("SELECT codactiv,nomactiv,ASG.secuencia,costo,idmolde,idactivida,idasig,idprodu01,MINACTIV,COSTACTIV,nombre FROM tblasignacion ASG " & _
                                                 "inner join tblactividades ACT on ASG.idactivida=ACT.idactivid " & _
                                                 "inner join procesos PRO on ACT.IDPROCE=PRO.id_pross WHERE idmolde=? and idprodu01=? order by ASG.secuencia", idOperacion, CLng(Val(lblID.Text)))

        dgvAsignacion.Rows.Clear()
        For i As Integer = 0 To ldtMoldeAsig.Rows.Count - 1
            dgvAsignacion.Rows.Add(ldtMoldeAsig.Rows(i).Item(0), ldtMoldeAsig.Rows(i).Item(1), ldtMoldeAsig.Rows(i).Item(2), FormatNumber(ldtMoldeAsig.Rows(i).Item(3), 2, TriState.False, TriState.False, TriState.False), ldtMoldeAsig.Rows(i).Item(4), ldtMoldeAsig.Rows(i).Item(5), "0", idProduc, ldtMoldeAsig.Rows(i).Item(8), ldtMoldeAsig.Rows(i).Item(9), ldtMoldeAsig.Rows(i).Item(10))
        Next
        ' Unlike llenarGrid, this method leaves grbBotones unchanged after cloning.
        dgvAsignacion.Rows.Add()
        dgvAsignacion(2, dgvAsignacion.Rows.Count - 1).Value = dgvAsignacion.Rows.Count
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperacion.Click
        ' An operation can only be chosen once a product is set. The message goes to LblInfo, and
        ' PicMsg_LostFocus clears it later.
        If idProduc = 0 Then
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existe producto seleccionado", 2)
            PicMsg.Focus()
            Exit Sub
        End If
        catOperaciones(Me.txtCodOpe)
    End Sub
    Private Sub catActividades(ByVal txtCodigo As TextBox)
        Dim sCodigo As String
        Dim sDescripcion As String
        Try
            ' These fields tell the shared search dialog which columns and table to list. After it
            ' closes, FrmGen002_Busquedas exposes the chosen code, description and identifier.
            OdbConnection.GCampo1 = "codactiv"
            OdbConnection.GCampo2 = "nomactiv"
            OdbConnection.GCampo3 = "idactivid"
            OdbConnection.Gtabla = "tblactividades"
            OdbConnection.GCondicion = "WHERE "
            iclsConfiguraControl.BuscaF3(txtCodigo, 113, 0, Nothing)
            ' An empty GCodigo means the search was cancelled, so the boxes and idActividad keep
            ' their values.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                sCodigo = Trim(FrmGen002_Busquedas.GCodigo)
                sDescripcion = Trim(FrmGen002_Busquedas.GDescripcion)
                Me.txtCodOpe.Text = sCodigo
                Me.txtNomOpe.Text = sDescripcion
                ' If the identifier is not an integer, CInt throws and the Catch below shows the
                ' message.
                idActividad = CInt(Trim(FrmGen002_Busquedas.Gidentificador))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCodOpe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodProd.KeyPress
        ' Enter is turned into Tab so that focus leaves txtCodProd, which fires the lookup in
        ' txtCodOpe_LostFocus.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodOpe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodProd.KeyUp
        If e.KeyCode = Keys.F3 Then
            If idProduc = 0 Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existe productio para realizar la relación", 2)
                PicMsg.Focus()
                Exit Sub
            End If
            catOperaciones(Me.txtCodOpe)
        End If
    End Sub

    Private Sub txtCodOpe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProd.LostFocus
        Try

            If txtCodProd.Text <> "" Then
                ' Single quotes are doubled so that the typed code stays inside the SQL string
                ' literal. The code compares the returned value with "NULL" to detect a code with
                ' no match.
                txtNomProd.Text = iCLSdevuelveDts.DevuelveValor("nombre", "moldes", "WHERE cve_molde='" & Replace(txtCodProd.Text, "'", "''") & "'", "S")
                If txtNomProd.Text = "NULL" Then
                    txtNomProd.Text = ""
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de operación no exite", 3)
                    PicMsg.Focus()
                Else
                    ' After the operation is found, the grid is loaded and the code box and
                    ' btnProducto are locked. This keeps the rows in the grid tied to one
                    ' idOperacion until limpia runs.
                    idOperacion = CInt(iCLSdevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE cve_molde='" & Replace(txtCodProd.Text, "'", "''") & "'", "S"))
                    llenarGrid()
                    txtCodProd.Enabled = 0
                    btnProducto.Enabled = 0
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        ' Clears the message once the user moves away from PicMsg.
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 2)
    End Sub

    Private Sub txtCodAct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodOpe.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodAct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodOpe.KeyUp
        ' F1 opens the activity search, which fills txtCodOpe, txtNomOpe and idActividad.
        If e.KeyCode = Keys.F1 Then
            catActividades(Me.txtCodOpe)
        End If
    End Sub

    Private Sub txtCodAct_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodOpe.LostFocus
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAgregar.Click
        Try
            ' Every input box must be filled before a row is added. The name box is checked as
            ' well because it is only set by a successful activity search.
            If Me.txtCodProd.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El apartado código de operación no existe", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            If Me.txtCodOpe.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El apartado código de Actividad no existe", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            If Me.txtSec.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El apartado secuencia no existe", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            If Me.txtCosto.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El apartado costo no existe", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            If Me.txtNomOpe.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El apartado código de Actividad no existe", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            ' Every grid row is checked, including the empty entry row, whose sequence cell holds
            ' the row count.
            If buscaSecuencia(txtSec.Text) Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El número de secuencia ya existe en la colección", 3)
                PicMsg.Focus()
                Exit Sub
            End If
            If buscaCodigo(txtCodOpe.Text) Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de actividad ya existe en la colección", 3)
                PicMsg.Focus()
                Exit Sub
            End If

            ' A new row gets idasig "0", which marks it for INSERT in tsbGuardar. Cost here uses
            ' the default number formatting, which may include grouping. Columns 8–10 stay empty.
            dgvAsignacion.Rows.Add(Me.txtCodOpe.Text, Me.txtNomOpe.Text, Me.txtSec.Text, FormatNumber(Me.txtCosto.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), idOperacion, idActividad, "0", idProduc)

            Me.txtCodOpe.Text = ""
            Me.txtNomOpe.Text = ""
            Me.txtSec.Text = ""
            Me.txtCosto.Text = ""

            ' The code and name boxes are cleared before the next activity is entered.
            Me.txtCodOpe.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 if any row's sequence cell equals the text, otherwise 0; the caller treats a
    ''' nonzero result as True. The comparison is late-bound, so "4" matches a numeric 4.
    ''' </summary>
    Public Function buscaSecuencia(ByVal sSecuencia As String)
        Dim lbRepite As Object = 0
        For i As Integer = 0 To dgvAsignacion.RowCount - 1
            If sSecuencia = dgvAsignacion(2, i).Value Then
                lbRepite = 1

            End If
        Next
        Return lbRepite
    End Function

    ''' <summary>
    ''' Returns 2 on the first row whose trimmed code equals the given code, otherwise 0. An empty
    ''' cell trims to "", so the entry row never matches a non-empty code.
    ''' </summary>
    Public Function buscaCodigo(ByVal sCodActividad As String)
        Dim lbRepite As Object = 0
        Dim scodigo As String
        scodigo = Nothing
        For i As Integer = 0 To dgvAsignacion.RowCount - 1
            scodigo = Trim(dgvAsignacion(0, i).Value)
            If sCodActividad = scodigo Then
                lbRepite = 2
                Exit For
            End If
        Next
        Return lbRepite
    End Function

    Private Sub txtCosto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCosto.KeyPress
        iCLSLlenaControl.numeros(e, Me.txtCosto, 1, 4)
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        limpia()
    End Sub
    Private Sub limpia()
        txtCodProd.Text = ""
        txtNomProd.Text = ""
        txtCodOpe.Text = ""
        txtNomOpe.Text = ""
        txtSec.Text = ""
        txtCosto.Text = ""

        dgvAsignacion.Rows.Clear()

        ' Resets the form so a new product and operation can be chosen, and zeroes all three ids.
        ' The blank entry row is rebuilt with sequence 1, because it is the only row.
        txtCodProd.Enabled = 1
        txtCodOpe.Enabled = 1
        btnProducto.Enabled = 0
        btnOperacion.Enabled = 1
        idOperacion = 0
        idActividad = 0
        idProduc = 0
        tsbImport.Enabled = 0
        tsbExport.Enabled = 0

        dgvAsignacion.Rows.Add()
        dgvAsignacion(2, dgvAsignacion.Rows.Count - 1).Value = dgvAsignacion.Rows.Count

        grbBotones.Enabled = 0
    End Sub
    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click

        ' Opens FrmGen20 modally, and this form stays open.
        FrmGen20.ShowDialog()
    End Sub

    Private Sub txtSec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSec.KeyPress
        iCLSLlenaControl.numeros(e, Me.txtCosto, 0, 1)
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            If (txtCodProd.Text = "" Or txtCodOpe.Text = "") Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Faltan datos para completar la operación!!!", 3)
                PicMsg.Focus()
                Exit Sub
            End If
            ' The grid holds an empty entry row (its first row when the product had no assignment,
            ' with the added ones after it), so there is something to save when a row has a code.
            If dgvAsignacion.Rows.Cast(Of DataGridViewRow).Any(Function(r) Convert.ToString(r.Cells(0).Value) <> "") Then
                For i As Integer = 0 To dgvAsignacion.RowCount - 1
                    ' Only rows with a code are written, so the empty entry row is skipped.
                    If dgvAsignacion(0, i).Value <> "" Then
                        ' Values are parsed with the current culture and written with the
                        ' invariant culture. This keeps a "." decimal point in the SQL text; for
                        ' example, a cost of "1,234.50" is written as 1234.50.
                        Dim lsIdMolde As String = Convert.ToString(CLng(dgvAsignacion(4, i).Value), CultureInfo.InvariantCulture)
                        Dim lsIdActividad As String = Convert.ToString(CLng(dgvAsignacion(5, i).Value), CultureInfo.InvariantCulture)
                        Dim lsSecuencia As String = Convert.ToString(CInt(dgvAsignacion(2, i).Value), CultureInfo.InvariantCulture)
                        Dim lsCosto As String = Convert.ToString(CDec(dgvAsignacion(3, i).Value), CultureInfo.InvariantCulture)
                        ' An idasig of "0" marks a row added in this session or cloned. Other rows
                        ' update their existing record by idasig, and their operation and product
                        ' are left unchanged.
                        If dgvAsignacion(6, i).Value = "0" Then
                            Dim lsIdProducto As String = Convert.ToString(CLng(dgvAsignacion(7, i).Value), CultureInfo.InvariantCulture)
                            iClsManttoTablas.operacion("INSERT INTO tblasignacion(idmolde,idactivida,secuencia,costo,idprodu01)values(" & lsIdMolde & "," & lsIdActividad & "," & lsSecuencia & "," & lsCosto & "," & lsIdProducto & ")")
                        Else
                            Dim lsIdAsig As String = Convert.ToString(CLng(dgvAsignacion(6, i).Value), CultureInfo.InvariantCulture)
                            iClsManttoTablas.operacion("UPDATE tblasignacion SET idactivida=" & lsIdActividad & ",secuencia=" & lsSecuencia & ",costo=" & lsCosto & " WHERE idasig=" & lsIdAsig)
                        End If

                    End If
                Next
                dgvAsignacion.Rows.Clear()
                ' Reloading puts the real idasig values into the rows just inserted, so saving
                ' again updates them instead of inserting them a second time.
                llenarGrid()
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se completo de forma correcta", 1)
                PicMsg.Focus()
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen elementos en la colección para gurdar", 3)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If txtCodProd.Text <> "" And txtCodOpe.Text <> "" Then
                If MsgBox("Deseas eliminar la asignación del producto con la operacion y sus actividades", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' Deletes every assignment row for this operation and product pair, then
                    ' resets the form.
                    iClsManttoTablas.operacion("DELETE FROM tblasignacion WHERE idmolde=" & idOperacion & " and idprodu01=" & idProduc)
                    limpia()
                End If
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen elementos en la colección a eliminar", 3)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
