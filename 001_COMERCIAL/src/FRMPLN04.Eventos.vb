' Handles the events of the order-grouping form. On load it fills the folio, the series, the range
' limits, the stock client code and the default delivery date, then starts BW.RunWorkerAsync. Each
' action sets Operacion, clears ExError, locks the form and starts that run. BW_DoWork does the
' data work for the chosen Operacion, and BW_RunWorkerCompleted reports the outcome from ExError
' and unlocks the form. Grid check events keep the select-all box and the folio list in step, and
' getDatos reloads the tables of ungrouped and already grouped order lines.
Namespace COMERCIAL
Partial Public Class FRMPLN04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the header fields before any grid work, then hands the first data load to the worker
    ''' so the form can show its waiting message.
    ''' </summary>
    Private Sub Agrupar_pedidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ICLSConfiguraControl.InicializaForm(Me, "Pedidos Agrupados")
        txtFolio.Text = iCLSDocumento.getSiguienteFolio("2")
        Txtserie.Text = iCLSDocumento.getSerie("2")
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Cargando Información")
        ' The lock flag is the result of comparing miinifin with zero, so the form starts locked
        ' only when that comparison holds.
        Call ICLSLlenaControl.BloqueaControl(Me, (miinifin = 0))

        ''
        ''  Parametro que dice cual es el valor minimo del control de viajes agrupados
        ''
        inivalue = ICLSdevuelveDTS.DevuelveValor("valor ", "tblconfiguraciontk", "WHERE ctipodoc=101 AND ident=28", "S").Trim


        ''
        ''  Parametro que dice cual es el valor maximo del control de viajes agrupados
        ''
        finvalue = ICLSdevuelveDTS.DevuelveValor("valor ", "tblconfiguraciontk", "WHERE ctipodoc=101 AND ident=29", "S").Trim

        ''
        ''  Jalar codigo del cliente
        ''
        CodStock = ICLSdevuelveDTS.DevuelveValor("CCODIGOC01", "tblconfiguraciontk CONFIG INNER JOIN MGW10002 M2 ON (M2.cidclien01=CONFIG.valor AND ident=25)", "", "S").Trim
        ' The stored setting comes back as trimmed text and is converted implicitly to a day
        ' count: a value of "3" sets the delivery date to today plus three days.
        dtpFechaEnt.Value = Date.Now.AddDays(ICLSdevuelveDTS.DevuelveValor("valor ", "tblconfiguraciontk", "WHERE ctipodoc=101 AND ident=14", "S").Trim)

        ' Adds a date-picker column to the new-order grid, whose dates ValidaFechasGrid later
        ' checks against the delivery date.
        dgvDetallesNP.Columns.Add(New CalendarColumn)


        ' ExError is the only channel from the worker to the completion handler, so it is emptied
        ' before each run; a leftover message would be reported as a failure.
        ExError = ""
        BW.RunWorkerAsync()
    End Sub
    Private Sub Agrupar_pedidos_HandleDestroyed(sender As Object, e As System.EventArgs) Handles MyBase.HandleDestroyed
        Me.BW.Dispose()
    End Sub
    ''' <summary>
    ''' Runs the data work for the current Operacion off the form's thread. Every branch that
    ''' changes data calls getDatos afterwards, so the tables match the saved state when the
    ''' completion handler runs.
    ''' </summary>
    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        Select Case Operacion
            Case Constantes.Llena_Detalles
                Call getDatos()
            Case Constantes.Agrupa_Pedidos
                Call AgrupaPedidos()
                getDatos()

            Case Constantes.Modifica_Agrupamiento
                Call AgrupaPedidos()
                getDatos()

            Case Constantes.Elimina_Pedido
                ' The grouping rows are removed before the document itself, while its folio and id
                ' can still be read from iCLSDocumento.
                If iCLSDocumento.isRemovable = True Then

                    EliminaAgrupacion(iCLSDocumento.lFolio, iCLSDocumento.idDocumento)

                    iCLSDocumento.Delete()
                    getDatos()
                Else
                    ' No delete happens here; the document's own message becomes the error that
                    ' the completion handler shows.
                    ExError = iCLSDocumento.getMessage

                End If

            Case Constantes.Nuevo_Pedido

                ' A fresh document is built from the folio and series currently shown in the
                ' header text boxes.
                iCLSDocumento = New CLSDocumento("2", txtFolio.Text(), Txtserie.Text())

        End Select
    End Sub
    ''' <summary>
    ''' Runs after BW_DoWork finishes and chooses the message for the same Operacion, in error style
    ''' (argument 2) when ExError holds text.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted
        Select Case Operacion
            Case Constantes.Llena_Detalles
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
                ' Moves Operacion off Llena_Detalles once the first load has been reported.
                Operacion = 99
                ''
                ''   Desmarca la opción de ver todos los pedidos
                ''
                cbSelectTodos.Checked = (Constantes.Deshabilitar)
            Case Constantes.Agrupa_Pedidos
                ' Clearing first means the assignment below always changes the text, even when the
                ' folio is the same.
                txtFolio.Text = ""
                txtFolio.Text = iCLSDocumento.lFolio


                If ExError = "" Then
                    ''
                    ''   Actualizacion correcta
                    ''
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El nuevo pedido se creó correctamente")
                Else
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, CStr(ExError), 2)
                End If
            Case Constantes.Modifica_Agrupamiento
                If ExError = "" Then
                    ''
                    ''   Actualizacion correcta
                    ''
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El pedido " & CStr(iCLSDocumento.lFolio) & " se actualizó correctamente")
                Else
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, CStr(ExError), 2)
                End If

            Case Constantes.Elimina_Pedido
                If ExError = "" Then
                    ''
                    ''   Actualizacion correcta
                    ''
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El pedido se eliminó correctamente")
                    txtFolio.Text = ""
                Else
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, CStr(ExError), 2)
                End If


            ' BW_DoWork has no branch for this value, so cargaPedidoAgrupado runs here on the
            ' form's thread and fills ExError itself.
            Case Constantes.Carga_Pedido_Agrupado    'Carga Pedido

                cargaPedidoAgrupado()
                If ExError = "" Then
                    ''
                    ''   Actualizacion correcta
                    ''
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se cargó el Pedido con el Folio: " & CStr(iCLSDocumento.lFolio))
                Else

                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, CStr(ExError), 2)
                End If


        End Select
        ' BloqueaControl locks on True: the form is given back unlocked once the task has ended.
        Call ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub
    ''' <summary>
    ''' Each change of the selected order reloads its detail lines.
    ''' </summary>
    Private Sub dgvPedidos_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvPedidos.SelectionChanged
        getDetalles()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelectTodos.CheckedChanged
        ' Only the checked state is copied, into column 3 of every row; unchecking the box leaves
        ' the rows as they are, but getFolios still runs in both cases.
        If cbSelectTodos.CheckState = (Constantes.Seleccionar) Then
            For Each elemento As DataGridViewRow In dgvPedidos.Rows
                elemento.Cells(3).Value = cbSelectTodos.CheckState
            Next
        End If
        getFolios()

    End Sub
    Private Sub dgvPedidos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPedidos.CellContentClick
        ' Only column 2 is toggled, between Habilitar and Deshabilitar; any other value in that
        ' cell is left unchanged before SetCheckState runs.
        If e.ColumnIndex = 2 Then
            If dgvPedidos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Constantes.Habilitar Then
                dgvPedidos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Constantes.Deshabilitar
            ElseIf dgvPedidos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Constantes.Deshabilitar Then

                dgvPedidos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Constantes.Habilitar

            End If
        End If
        SetCheckState()
    End Sub

    ''' <summary>
    ''' Rebuilds the folio list, then sets the select-all box from column 2 of all rows, but only
    ''' when the current cell is not on the first row. For example, values checked, checked,
    ''' unchecked hit a mismatch at the third row, so the box is cleared and the method exits. If
    ''' every row matches, the box takes that shared value.
    ''' </summary>
    Private Sub SetCheckState()
        getFolios()
        Dim first As Boolean
        If dgvPedidos.CurrentCell.RowIndex > 0 Then
            first = dgvPedidos.Rows(0).Cells(2).Value
            For Each ro As DataGridViewRow In dgvPedidos.Rows
                If (first <> ro.Cells(2).Value) Then
                    cbSelectTodos.CheckState = Constantes.Deshabilitar
                    Exit Sub
                End If
                first = ro.Cells(2).Value
            Next

            If first = Constantes.Seleccionar Then 'Todos chequeados
                cbSelectTodos.CheckState = (Constantes.Seleccionar)
            ElseIf first = Constantes.Deshabilitar Then    'Todos sin check 
                cbSelectTodos.CheckState = (Constantes.Deshabilitar)
            End If
        End If
    End Sub
    Private Sub tsbAgrupar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAgrupar.Click
        ' folios is filled by getFolios in the check handlers; a new grouping and an opened one
        ' use different grid-building routines.
        If folios.Count > 0 Then
            If isNewPedido Then
                agruparEnGridPrueba()
            Else
                agruparEnGridPrueba1()
            End If

        Else
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No ha seleccionado pedidos para procesar")
        End If
    End Sub

    ''' <summary>
    ''' The button and F3 in the folio box both open the lookup of grouped folios.
    ''' </summary>
    Private Sub cmdF3Produccion_Click(sender As System.Object, e As System.EventArgs) Handles cmdF3Produccion.Click
        ConsultaFoliosAgrupados()
    End Sub

    Private Sub txtFolio_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFolio.KeyUp
        If e.KeyCode = Keys.F3 Then
            ConsultaFoliosAgrupados()
        End If
    End Sub
    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Close()
    End Sub

    Private Sub tsbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        ' Deleting needs an opened order, that is isNewPedido false, and a Yes answer before the
        ' worker is started.
        If isNewPedido = Constantes.Deshabilitar Then
            If MsgBox("¿Borrar el pedido " & iCLSDocumento.lFolio & "?", Constantes.SinRetornoDeCarro) = Constantes.SiBoton Then

                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
                Call ICLSLlenaControl.BloqueaControl(Me, Constantes.Habilitar)

                Operacion = Constantes.Elimina_Pedido
                ExError = ""
                BW.RunWorkerAsync()
            End If

        Else
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de abrir un Pedido")
        End If

    End Sub
    Private Sub tsbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click
        ' Commits any cell still in edit so that the row count and ValidaFechasGrid see the latest
        ' dates.
        dgvDetallesNP.EndEdit()

        If dgvDetallesNP.Rows.Count > 0 Then
            If ValidaFechasGrid() = Constantes.Seleccionar Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
                Call ICLSLlenaControl.BloqueaControl(Me, Constantes.Habilitar)

                ' A new grouping is saved as a new order; an opened one has its lines updated.
                If isNewPedido Then
                    Operacion = Constantes.Agrupa_Pedidos
                Else
                    Operacion = Constantes.Modifica_Agrupamiento
                End If
                ExError = ""

                BW.RunWorkerAsync()
            Else
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Ningún Movimiento puede tener una fecha mayor a la de la fecha de entrega del pedido.", 2)

            End If

        Else
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de definir una agrupación.", 2)


        End If
    End Sub
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        txtFolio.Text = iCLSDocumento.getSiguienteFolio("2")
        Txtserie.Text = iCLSDocumento.getSerie("2")
        txtLinea.Text = ""

        ''
        ''   Constantes de rango 
        ''
        If inivalue > Constantes.Deshabilitar And finvalue > inivalue Then
            txtLinea.Enabled = Constantes.Habilitar
            LongLinevalue = (finvalue - inivalue) + 1
        Else
            txtLinea.Enabled = Constantes.Deshabilitar
            LongLinevalue = Constantes.Deshabilitar
        End If
        ' Marks the form as building a new grouping, which tsbAgrupar_Click and tsbAceptar_Click
        ' use to choose their path.
        isNewPedido = Constantes.Seleccionar

        getPedidos()
        getDetalles()
        ' Clears lines left in the new-order grid from any earlier grouping.
        dgvDetallesNP.Rows.Clear()
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escriba la Linea y seleccione los pedidos a agregar a esta agrupación.")

    End Sub
    ''' <summary>
    ''' Runs inside BW_DoWork and only fills the two tables. dttDatos gets each movement of type-2
    ''' documents whose folio has tracking state 20 and that appears in tbl00005tk neither as an
    ''' origin (no T5 match) nor as a destination (dcidmovim). dttPedidosAgrupados gets the
    ''' movements already grouped, joined to their destination document and movement. The
    ''' destination folio must also have state 20, and rows are sorted by destination folio, then
    ''' product code.
    ''' </summary>
    Public Sub getDatos()
        dttDatos = ICLSdevuelveDTS.DevuelveDTS("distinct(M10.cidmovim01) IDM, M10.Ciddocum01 IDDOC, M10.ciddocum02 IDDOC2,M8.cfolio folio, M8.cfecha fecha, M8.crazonso01 Cliente, M5.CCODIGOP01 CODIGOP,M5.CNOMBREP01 NOMBRE, M10.cunidades U", " (MGW10010 M10 INNER JOIN MGW10005 M5 ON (M10.cidprodu01=M5.cidprodu01)) INNER JOIN (seguimiento SE INNER JOIN MGW10008 M8 ON (M8.cfolio=SE.cfolio AND SE.estado=20 AND ciddocum02=2)) ON (M10.ciddocum01=M8.ciddocum01) LEFT JOIN tbl00005tk T5 ON(M10.cidmovim01=T5.ocidmovim)", "WHERE T5.id IS NULL AND NOT M10.cidmovim01 IN (SELECT distinct(dcidmovim) from TBL00005tk)").Tables(0)
        dttPedidosAgrupados = ICLSdevuelveDTS.DevuelveDTS("M10.cidmovim01 IDM, M10.Ciddocum01 IDDOC, M8.cfolio folio, M82.crazonso01 Descripcion, M8.crazonso01 Cliente, M5.CCODIGOP01 CODIGOP,M5.CNOMBREP01 NOMBRE, M10.cunidades U, M82.cfolio CODIGO,T5.dciddocum Identificador,M102.cfechaex01 FECHA,M82.cfecha ", "(MGW10010 M10 INNER JOIN MGW10005 M5 ON (M10.cidprodu01=M5.cidprodu01)) INNER JOIN (seguimiento SE INNER JOIN MGW10008 M8 ON (M8.cfolio=SE.cfolio AND SE.estado=20 AND ciddocum02=2)) ON (M10.ciddocum01=M8.ciddocum01) LEFT JOIN tbl00005tk T5 ON(M10.cidmovim01=T5.ocidmovim) INNER JOIN MGW10008 M82 ON (M82.ciddocum01=T5.dciddocum)INNER JOIN MGW10010 M102 ON (M102.cidmovim01=T5.dcidmovim) INNER JOIN SEGUIMIENTO SE2 ON (M82.cfolio=SE2.cfolio AND SE2.estado=20)", " ORDER BY codigo, codigop").Tables(0)
    End Sub
End Class
End Namespace
