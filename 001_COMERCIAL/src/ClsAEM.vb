' Manages a user's set of up to eight shortcut menu entries kept in table tksmenu, where column
' edom marks an entry as used (1) or available (0). LlenaCatalogo loads every entry into a hidden
' grid, copies it into the shared valores array and splits the entries between an available grid
' and a used grid. PasaDatoDerecha and PasaDatoIzquierda move the current row between those grids
' and flip its flag in valores, and GuardarAccesos writes the flags back with one UPDATE per row.
' Separately, AgregaIconosBotones dresses eight toolbar buttons from the used entries, BIconos,
' HabilitaBoton and AsiganEstado show or enable them from the bole array, and ClicButtons opens a
' dialog by caption. valores, l1 and p1 are filled only by LlenaCatalogo, so it must run before
' the move, save and message calls.
Namespace COMERCIAL
Public Class ClsAEM
    Dim consulta As CLSdevuelveDts = New CLSdevuelveDts
    Dim llena As New CLSLlenaControl
    Dim ai As New ClsAsignaIconos
    Private WithEvents bdsDatos As New BindingSource
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim dtsEnlaza As DataSet
    Dim dgv_menu As New DataGridView
    Dim ODBConexion As OleDb.OleDbConnection
    ''' <summary>
    ''' One row per menu entry as loaded by llenaListBox: column 0 is the id, 1 the name, 2 the
    ''' "0"/"1" used flag and 3 the image name; columns 4 to 7 are never written in this class.
    ''' </summary>
    Dim valores(255, 7) As String
    ''' <summary>
    ''' Per toolbar slot, filled by AgregaIconosBotones: column 0 is the id, 1 the name and 2 the
    ''' image name; ClicButtons reads column 1.
    ''' </summary>
    Dim bot(39, 3) As String
    Dim idu As Integer
    Dim idd As Integer
    ''' <summary>
    ''' Set only by LlenaCatalogo; any llena.Mensaje call made before it passes Nothing for the
    ''' label and picture.
    ''' </summary>
    Dim l1 As Label
    Dim p1 As PictureBox
    Dim image As Image
    Dim dt As DataTable
    Dim dts As DataSet
    Dim nombre As String
    ''' <summary>
    ''' Data path handed to CreaConnection by LlenaCatalogo and AgregaIconosBotones, so it must be
    ''' assigned before either is called.
    ''' </summary>
    Public StrRutaDatos As String

    Property PStrRutaDatos() As String
        Get
            Return StrRutaDatos
        End Get
        Set(ByVal Value As String)
            StrRutaDatos = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies row i of dgv_aux into valores row i, then inserts it at the top of the available or
    ''' used grid according to its flag. A row flagged anything other than "0" or "1" reaches
    ''' neither grid but stays in valores. Because each insert goes to index 0, both grids list rows
    ''' in reverse of load order. bol is set True on both branches.
    ''' </summary>
    Sub llenaListBox(ByVal dgv_aux As DataGridView, ByVal dgv_dispo As DataGridView, ByVal dgv_usados As DataGridView, ByRef bol As Boolean)

        Dim nr As Integer = dgv_aux.RowCount
        Dim m As Integer = nr - 1
        For i = 0 To m
            valores(i, 0) = dgv_aux.Item(0, i).Value.ToString()
            valores(i, 1) = dgv_aux.Item(1, i).Value.ToString()
            valores(i, 2) = dgv_aux.Item(2, i).Value.ToString()
            valores(i, 3) = dgv_aux.Item(3, i).Value.ToString()
            Dim _image As String = valores(i, 3).Trim()
            ' The shared image field passed here is the value inserted into the grid on the next
            ' lines.
            ai.AsignarIconos(_image, image)
            If valores(i, 2) = "0" Then
                With dgv_dispo.Rows
                    .Insert(0, image, valores(i, 1), valores(i, 0))
                End With
            ElseIf valores(i, 2) = "1" Then
                With dgv_usados.Rows
                    .Insert(0, image, valores(i, 1), valores(i, 0))
                End With
            End If
        Next
        ' With three used rows, for example, the level-2 message reports 3 shortcuts; with none,
        ' the level-3 message is shown instead.
        If dgv_usados.RowCount > 0 Then
            Dim cnt As Integer = dgv_usados.RowCount
            llena.Mensaje(l1, p1, "Solo cuenta con " & cnt & " accesos directos ", 2)
            bol = True
        Else
            llena.Mensaje(l1, p1, "No cuenta accesos directos disponibles ", 3)
            bol = True
        End If
        ' Detaches the hidden grid after the copy, so the loaded data lives on only in valores and
        ' the two visible grids.
        dgv_aux.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Returns the name (cell 1) and id (cell 2) of the available grid's current row through the
    ''' ByRef arguments. It leaves them untouched when the grid is empty or has no selection. The
    ''' values come from CurrentRow, not from SelectedRows.
    ''' </summary>
    Sub ItemSeleccD(ByVal dgv_dispo As DataGridView, ByRef nombrea As String, ByRef idtema As String)
        If dgv_dispo.RowCount > 0 Then
            If dgv_dispo.SelectedRows.Count > 0 Then
                nombrea = dgv_dispo.Item(1, dgv_dispo.CurrentRow.Index).Value.ToString
                idtema = dgv_dispo.Item(2, dgv_dispo.CurrentRow.Index).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as ItemSeleccD, but for the used grid; its results feed PasaDatoIzquierda.
    ''' </summary>
    Sub ItemSeleccU(ByVal dgv_usados As DataGridView, ByRef nombreq As String, ByRef idtemq As String)
        If dgv_usados.RowCount > 0 Then
            If dgv_usados.SelectedRows.Count > 0 Then
                nombreq = dgv_usados.Item(1, dgv_usados.CurrentRow.Index).Value.ToString
                idtemq = dgv_usados.Item(2, dgv_usados.CurrentRow.Index).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches edit mode: the pictures, both grids and the save button follow the flag, while the
    ''' modify button gets its opposite, because bandera = False is a comparison (True gives False).
    ''' </summary>
    Sub bandera(ByVal pbagr As PictureBox, ByVal pbelim As PictureBox, ByVal dgv_dispo As DataGridView, ByVal dgv_usados As DataGridView, ByVal tstGuardar As ToolStripButton, ByVal tstModificar As ToolStripButton, ByVal bandera As Boolean)
        pbagr.Enabled = bandera
        pbelim.Enabled = bandera
        dgv_dispo.Enabled = bandera
        dgv_usados.Enabled = bandera
        tstGuardar.Enabled = bandera
        tstModificar.Enabled = bandera = False
    End Sub

    ''' <summary>
    ''' Moves the available grid's current row to the top of the used grid. It looks up the image
    ''' name through OptenerNombreImagen, removes dgv_dispo.CurrentRow, and sets the flag to "1" on
    ''' every valores row with that id. The icon is loaded into the image parameter, which hides the
    ''' field of the same name; nombre is shared state.
    ''' </summary>
    Sub PasaDatoDerecha(ByVal dgv_dispo As DataGridView, ByVal dgv_usados As DataGridView, ByVal image As Image, ByVal nombrea As String, ByVal idtema As String)
        llena.Mensaje(l1, p1, "", 1)
        ' When the used grid already holds 8 rows, the move is refused and a warning is shown.
        If dgv_usados.RowCount <> 8 Then
            OptenerNombreImagen(idtema, nombre)
            ai.AsignarIconos(nombre, image)
            With dgv_usados.Rows
                .Insert(0, image, nombrea, idtema)
            End With
            dgv_dispo.Rows.Remove(dgv_dispo.CurrentRow)
            ' Scans all 256 rows of valores; unfilled rows hold Nothing and never equal a real id.
            For h = 0 To valores.GetUpperBound(0)
                If valores(h, 0) = idtema Then
                    valores(h, 2) = "1"
                End If
            Next
        Else
            llena.Mensaje(l1, p1, "Solo debe seleccionar 8 accesos directos", 4)
        End If

    End Sub
    ''' <summary>
    ''' Reverse of PasaDatoDerecha: it puts the used grid's current row back into the available grid
    ''' and resets its flag to "0", scanning the first 40 valores rows. It is refused only when the
    ''' used grid is empty.
    ''' </summary>
    Sub PasaDatoIzquierda(ByVal dgv_dispo As DataGridView, ByVal dgv_usados As DataGridView, ByVal image As Image, ByVal nombreq As String, ByVal idtemq As String)
        llena.Mensaje(l1, p1, "", 3)
        If dgv_usados.RowCount > 0 Then
            OptenerNombreImagen(idtemq, nombre)
            ai.AsignarIconos(nombre, image)
            With dgv_dispo.Rows
                .Insert(0, image, nombreq, idtemq)
            End With
            dgv_usados.Rows.Remove(dgv_usados.CurrentRow)
            For i = 0 To 39
                If valores(i, 0) = idtemq Then
                    valores(i, 2) = "0"
                End If
            Next
        Else
            llena.Mensaje(l1, p1, "No cuenta accesos directos disponibles ", 3)
        End If
    End Sub

    ''' <summary>
    ''' Entry point. It stores the message controls, opens ODBConexion, reads tksmenu through
    ''' consulta into the hidden grid via bdsDatos, trims it and splits the rows. The column order
    ''' in the select matters, because llenaListBox reads cells 0 to 3 by position. It returns bol
    ''' as set by llenaListBox.
    ''' </summary>
    Function LlenaCatalogo(ByVal lblMensajes As Label, ByVal picMensajes As PictureBox, ByVal dgv_aux As DataGridView, ByVal dgv_dispo As DataGridView, ByVal dgv_usados As DataGridView, ByRef bol As Boolean)
        l1 = lblMensajes
        p1 = picMensajes
        llena.Mensaje(l1, p1, "", 1)
        ODBConexion = OdbConnection.CreaConnection(StrRutaDatos, OdbConnection.sTipoSistema)
        dtsEnlaza = consulta.DevuelveDTS(" idmenu, nombrem, edom, image ", "tksmenu ", " ", 0)
        bdsDatos.DataSource = dtsEnlaza.Tables(0)
        llena.llenarGrid(dgv_aux, bdsDatos)
        llena.TrimDataGridView(dgv_aux)
        Me.llenaListBox(dgv_aux, dgv_dispo, dgv_usados, bol)
        Return bol
    End Function

    ''' <summary>
    ''' For every row in each grid, it reads the id from cell 2 into idu or idd (an Integer), finds
    ''' the matching valores row and issues an UPDATE of edom with that row's flag. Any exception is
    ''' shown in a message box, and bol is set to 0 (False) only when every update succeeds.
    ''' </summary>
    Sub GuardarAccesos(ByVal dgv_usados As DataGridView, ByVal dgv_dispo As DataGridView, ByRef bol As Boolean)
        Try
            Dim numu As Integer = dgv_usados.RowCount
            Dim numd As Integer = dgv_dispo.RowCount
            Dim mu As Integer = numu - 1
            Dim md As Integer = numd - 1
            For h = 0 To mu
                idu = dgv_usados.Item(2, h).Value.ToString
                For k = 0 To valores.GetUpperBound(0)
                    If valores(k, 0) = idu Then
                        ActualizaDatos(" tksmenu ", " edom ", valores(k, 2), "idmenu=" & idu)
                    End If
                Next
            Next
            For j = 0 To md
                idd = dgv_dispo.Item(2, j).Value.ToString
                For b = 0 To 39
                    If valores(b, 0) = idd Then
                        ActualizaDatos(" tksmenu ", " edom ", valores(b, 2), "idmenu=" & idd)
                    End If
                Next
            Next
            bol = 0
            llena.Mensaje(l1, p1, " Operacion satisfactoria ", 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds UPDATE tabla SET campo = n WHERE condicion. CInt turns a flag of "1" into 1; a
    ''' non-numeric valor throws, which GuardarAccesos catches. It returns no value.
    ''' </summary>
    Function ActualizaDatos(ByVal tabla As String, ByVal campo As String, ByVal valor As String, ByVal condicion As String)
        Dim ai As Integer = CInt(valor)
        iClsManttoTablas.operacion("UPDATE " + tabla + " SET " + campo + " = " + CStr(ai) + " WHERE " + condicion)
    End Function

    ''' <summary>
    ''' Runs SELECT campos From tabla condicion, so condicion must carry its own WHERE keyword, as
    ''' in " where edom=1 ". Depending on OdbConnection.sTipoSistema, it fills the table through
    ''' OleDb on ODBConexion or through the shared OdbConnection.SQLConnection. The Finally block
    ''' closes ODBConexion on both paths; the SQL connection stays open.
    ''' </summary>
    Function ConsultaEdo(ByVal campos As String, ByVal tabla As String, ByVal condicion As String) As DataTable
        Try
            Dim sql As String = "SELECT " + campos + " From " + tabla + " " + condicion
            Dim dta As DataTable = New DataTable()
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' State > 0 means any state other than Closed, so an already open connection is
                ' reused.
                If Not (ODBConexion.State > 0) Then ODBConexion.Open()
                Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, ODBConexion)
                da.Fill(dta)
            Else 'Es LORLERELi
                OdbConnection.SQLConnection = OdbConnection.getConnectionSQL
                If OdbConnection.SQLConnection.State = 0 Then
                    OdbConnection.SQLConnection.Open()
                End If
                Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter()
                da.SelectCommand = New SqlClient.SqlCommand(sql, OdbConnection.SQLConnection)
                da.Fill(dta)
            End If
            Return dta   'retorna el datatable
        Finally
            ODBConexion?.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads the entries with edom=1, clears the first 40 slots of bot and bole, then copies id,
    ''' name and image into bot and the form name into bole(i,1). The first eight rows go to tst1 to
    ''' tst8 (image, tooltip and text), those buttons are hidden (Visible = 0 is False), and
    ''' bole(i,0) gets True, stored as the string "True". Rows past the eighth fill bot and bole but
    ''' get no button. With no rows, only the first eight bole slots are reset.
    ''' </summary>
    Sub AgregaIconosBotones(ByVal tst1 As ToolStripButton, ByVal tst2 As ToolStripButton, ByVal tst3 As ToolStripButton, ByVal tst4 As ToolStripButton, ByVal tst5 As ToolStripButton, ByVal tst6 As ToolStripButton, ByVal tst7 As ToolStripButton, ByVal tst8 As ToolStripButton, ByRef bole As String(,))
        Dim cont As Integer
        Dim contador As Integer = 0
        ODBConexion = OdbConnection.CreaConnection(StrRutaDatos, OdbConnection.sTipoSistema)
        dt = ConsultaEdo(" idmenu, nombrem, nameform, image ", "tksmenu ", " where edom=1 ")
        cont = dt.Rows.Count
        If cont > 0 Then
            For j = 0 To 39
                bot(j, 0) = ""
                bot(j, 1) = ""
                bole(j, 0) = "False"
                bole(j, 1) = ""
            Next
            For i = 0 To cont - 1
                bot(i, 0) = System.Convert.ToString(dt.Rows(i)("idmenu"))
                bot(i, 1) = System.Convert.ToString(dt.Rows(i)("nombrem"))
                bot(i, 2) = System.Convert.ToString(dt.Rows(i)("image"))
                bole(i, 1) = System.Convert.ToString(dt.Rows(i)("nameform"))
            Next
            For i = 0 To cont - 1

                ai.AsignarIconos(bot(i, 2), image)
                ' contador always equals i + 1, so row 0 goes to tst1, row 1 to tst2, and so on.
                contador = contador + 1
                Select Case contador

                    Case 1
                        tst1.Image = image
                        tst1.ToolTipText = bot(i, 1).TrimEnd
                        tst1.Visible = 0
                        bole(i, 0) = True
                        tst1.Text = bot(i, 1).TrimEnd
                    Case 2
                        tst2.Image = image
                        tst2.ToolTipText = bot(i, 1).TrimEnd
                        tst2.Visible = 0
                        bole(i, 0) = True
                        tst2.Text = bot(i, 1).TrimEnd
                    Case 3
                        tst3.Image = image
                        tst3.ToolTipText = bot(i, 1).TrimEnd
                        tst3.Visible = 0
                        bole(i, 0) = True
                        tst3.Text = bot(i, 1).TrimEnd

                    Case 4
                        tst4.Image = image
                        tst4.ToolTipText = bot(i, 1).TrimEnd
                        tst4.Visible = 0
                        bole(i, 0) = True
                        tst4.Text = bot(i, 1).TrimEnd
                    Case 5
                        tst5.Image = image
                        tst5.ToolTipText = bot(i, 1).TrimEnd
                        tst5.Visible = 0
                        bole(i, 0) = True
                        tst5.Text = bot(i, 1).TrimEnd
                    Case 6
                        tst6.Image = image
                        tst6.ToolTipText = bot(i, 1).TrimEnd
                        tst6.Visible = 0
                        bole(i, 0) = True
                        tst6.Text = bot(i, 1).TrimEnd
                    Case 7
                        tst7.Image = image
                        tst7.ToolTipText = bot(i, 1).TrimEnd
                        tst7.Visible = 0
                        bole(i, 0) = True
                        tst7.Text = bot(i, 1).TrimEnd
                    Case 8
                        tst8.Image = image
                        tst8.ToolTipText = bot(i, 1).TrimEnd
                        tst8.Visible = 0
                        bole(i, 0) = True
                        tst8.Text = bot(i, 1).TrimEnd

                End Select
            Next
        Else
            For i = 0 To 7
                bole(i, 0) = "False"
                bole(i, 1) = ""
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows button n+1 when bole(n,0) is "True" and hides it otherwise; only the first eight bole
    ''' rows are consulted.
    ''' </summary>
    Sub BIconos(ByVal bole As String(,), ByVal tst1 As ToolStripButton, ByVal tst2 As ToolStripButton, ByVal tst3 As ToolStripButton, ByVal tst4 As ToolStripButton, ByVal tst5 As ToolStripButton, ByVal tst6 As ToolStripButton, ByVal tst7 As ToolStripButton, ByVal tst8 As ToolStripButton)
        For i = 0 To 7

            Select Case i

                Case 0
                    If bole(i, 0) = "True" Then
                        tst1.Visible = 1
                    Else
                        tst1.Visible = 0
                    End If
                Case 1
                    If bole(i, 0) = "True" Then
                        tst2.Visible = 1
                    Else
                        tst2.Visible = 0
                    End If
                Case 2
                    If bole(i, 0) = "True" Then
                        tst3.Visible = 1
                    Else
                        tst3.Visible = 0
                    End If
                Case 3
                    If bole(i, 0) = "True" Then
                        tst4.Visible = 1
                    Else
                        tst4.Visible = 0
                    End If
                Case 4
                    If bole(i, 0) = "True" Then
                        tst5.Visible = 1
                    Else
                        tst5.Visible = 0
                    End If
                Case 5
                    If bole(i, 0) = "True" Then
                        tst6.Visible = 1
                    Else
                        tst6.Visible = 0
                    End If
                Case 6
                    If bole(i, 0) = "True" Then
                        tst7.Visible = 1
                    Else
                        tst7.Visible = 0
                    End If
                Case 7
                    If bole(i, 0) = "True" Then
                        tst8.Visible = 1
                    Else
                        tst8.Visible = 0
                    End If

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Compares sender.ToString, which for a ToolStripButton is its Text, with eight fixed captions
    ''' and opens the matching form modally. Captions must equal the trimmed nombrem exactly,
    ''' accents included. form and forma are read on each pass but do not affect the choice, so the
    ''' first iteration decides, and an unmatched caption opens nothing.
    ''' </summary>
    Sub ClicButtons(ByVal sender As Object, ByVal bole As String(,))
        Dim namefm As String = sender.ToString
        Dim form As String
        Dim forma As String
        Dim frm As Form = New Form()
        For j = 0 To 39
            form = bot(j, 1).TrimEnd
            forma = bole(j, 1).TrimEnd
            If namefm = "Liberación de Pedidos Ventas" Then
                My.Forms.FrmVts01.ShowDialog()
                Exit For
            ElseIf namefm = "Lista de Materiales" Then
                My.Forms.FrmPln01.ShowDialog()
                Exit For
            ElseIf namefm = "Asignación de Recursos" Then
                My.Forms.FrmPln02.ShowDialog()
                Exit For
            ElseIf namefm = "Existencias por Lote" Then
                My.Forms.FrmGen04.ShowDialog()
                Exit For
            ElseIf namefm = "Estado de Pedidos" Then
                My.Forms.FrmGen05.ShowDialog()
                Exit For
            ElseIf namefm = "Bitacora de Producción" Then
                My.Forms.FrmGen09.ShowDialog()
                Exit For
            ElseIf namefm = "Pizarron Electrónico" Then
                My.Forms.FrmPln03.ShowDialog()
                Exit For
            ElseIf namefm = "Simulación de Lista de Materiales" Then
                My.Forms.FrmIng13.ShowDialog()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes ODBConexion if it is not Closed. This needs a prior LlenaCatalogo or
    ''' AgregaIconosBotones call, because the field is Nothing until one of them assigns it.
    ''' </summary>
    Sub cierraconex()
        If ODBConexion.State > 0 Then
            ODBConexion.Close()
        End If
    End Sub

    ''' <summary>
    ''' Scans the first 40 valores rows for an id equal to id (compared as Integer) and returns that
    ''' row's image name. The last match wins, and the argument is left unchanged when nothing
    ''' matches.
    ''' </summary>
    Private Sub OptenerNombreImagen(ByVal id As String, ByRef nombreimagen As String)
        Dim ide As Integer = id
        Dim i As Integer
        For i = 0 To 39 Step 1
            Dim valorrr As String = valores(i, 0)
            ' In VB a string compared with Nothing equals "", so both tests are the same: they
            ' skip empty rows before the Integer comparison.
            If valorrr <> Nothing Or valorrr <> "" Then
                Dim id_menu As String = valores(i, 0).Trim()
                If ide = id_menu Then
                    nombreimagen = valores(i, 3)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads nomm for the used entries and the user's rows in tblaccesostks. For each used entry i,
    ''' every access row whose idacceso equals nomm sets bole(i,0) to "False" when edoitem is 0 and
    ''' to "True" otherwise, and later matches override earlier ones. A blank nomm instead sets
    ''' bole(i,2), so bole needs at least three columns. Nothing changes when either query returns
    ''' no rows.
    ''' </summary>
    Public Sub HabilitaBoton(ByVal tst1 As ToolStripButton, ByVal tst2 As ToolStripButton, ByVal tst3 As ToolStripButton, ByVal tst4 As ToolStripButton, ByVal tst5 As ToolStripButton, ByVal tst6 As ToolStripButton, ByVal tst7 As ToolStripButton, ByVal tst8 As ToolStripButton, ByVal IDuser As Integer, ByVal bole As String(,))
        dts = consulta.DevuelveDTS(" nomm ", " tksmenu ", " WHERE edom=1", 0)

        Dim dt As DataTable = dts.Tables(0)
        If dt.Rows.Count > 0 Then
            Dim dt2 As DataTable = consulta.DevuelveDTS(" idacceso, edoitem ", " tblaccesostks ", " WHERE iduser=" & IDuser, 0).Tables(0)
            If dt2.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Dim nm_menu As String = dt.Rows(i).Item(0).ToString.Trim()
                    For a = 0 To dt2.Rows.Count - 1
                        Dim nom_men As String = dt2.Rows(a).Item(0).ToString.Trim
                        Dim edo As Integer = dt2.Rows(a).Item(1).ToString.Trim
                        If nm_menu <> "" Or nm_menu <> Nothing Then
                            If nm_menu = nom_men Then
                                If edo = 0 Then
                                    bole(i, 0) = "False"
                                Else
                                    bole(i, 0) = "True"
                                End If
                            End If
                        Else
                            bole(i, 2) = "True"
                        End If
                    Next
                Next
                AsiganEstado(bole, tst1, tst2, tst3, tst4, tst5, tst6, tst7, tst8)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as BIconos, but it sets Enabled instead of Visible: button n+1 is enabled only
    ''' when bole(n,0) is "True".
    ''' </summary>
    Private Sub AsiganEstado(ByVal bole As String(,), ByVal tst1 As ToolStripButton, ByVal tst2 As ToolStripButton, ByVal tst3 As ToolStripButton, ByVal tst4 As ToolStripButton, ByVal tst5 As ToolStripButton, ByVal tst6 As ToolStripButton, ByVal tst7 As ToolStripButton, ByVal tst8 As ToolStripButton)
        For i = 0 To 7
            Select Case i

                Case 0
                    If bole(i, 0) = "True" Then
                        tst1.Enabled = 1
                    Else
                        tst1.Enabled = 0
                    End If
                Case 1
                    If bole(i, 0) = "True" Then
                        tst2.Enabled = 1
                    Else
                        tst2.Enabled = 0
                    End If
                Case 2
                    If bole(i, 0) = "True" Then
                        tst3.Enabled = 1
                    Else
                        tst3.Enabled = 0
                    End If
                Case 3
                    If bole(i, 0) = "True" Then
                        tst4.Enabled = 1
                    Else
                        tst4.Enabled = 0
                    End If
                Case 4
                    If bole(i, 0) = "True" Then
                        tst5.Enabled = 1
                    Else
                        tst5.Enabled = 0
                    End If
                Case 5
                    If bole(i, 0) = "True" Then
                        tst6.Enabled = 1
                    Else
                        tst6.Enabled = 0
                    End If
                Case 6
                    If bole(i, 0) = "True" Then
                        tst7.Enabled = 1
                    Else
                        tst7.Enabled = 0
                    End If
                Case 7
                    If bole(i, 0) = "True" Then
                        tst8.Enabled = 1
                    Else
                        tst8.Enabled = 0
                    End If

            End Select
        Next
    End Sub

End Class
End Namespace
