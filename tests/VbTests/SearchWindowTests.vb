''' <summary>
''' The F3 search window (FrmGen002_Busquedas) as M21010's activities catalogue (FrmGen20) opens it
''' from its search button, on a fresh company database of the SQL Server stand-in. FrmGen20 is shown
''' here without a modal loop of its own, so the search's ShowDialog is the only modal window; the
''' user's steps in it are posted by Prueba.Conduce, that also closes its message boxes.
''' </summary>
Public Class SearchWindowTests
    ' FrmGen20 with activities A1, B2, C3 and IN1 (costs 10 to 40); Empresa gives a new search window.
    Private Shared Function Actividades() As COMERCIAL.FrmGen20
        Empresa("Busq", "procesos", "tblActividades")
        Ejecuta("INSERT INTO tblactividades (codactiv, nomactiv, costactiv, minactiv, tipo_act, idproce) VALUES ('A1', 'Limpieza', 10, 5, 2, 0), ('B2', 'Corte fino', 20, 5, 2, 0), ('C3', 'Pintura', 30, 5, 2, 0), ('IN1', 'Barniz', 40, 5, 2, 0)")
        Dim f As New COMERCIAL.FrmGen20()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' The codes the search lists, sorted.
    Private Shared Function Codigos(ByVal lista As DataGridView) As String
        Return String.Join(",", lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells(0).Value))).OrderBy(Function(c) c))
    End Function

    ' Opens the search from the form's button; each tick runs the next step on the open search.
    Private Shared Function AbreBusqueda(ByVal f As Form, ByVal ParamArray pasos() As Func(Of Form, Boolean)) As List(Of String)
        Dim mensajes As New List(Of String)
        Dim indice = 0
        Conduce(Sub() Pulsa(f, "btnConcepto"),
                Function()
                    Dim busqueda As Form = Abierta("FrmGen002_Busquedas")
                    If busqueda IsNot Nothing AndAlso pasos(indice)(busqueda) Then indice += 1
                    Return indice >= pasos.Length
                End Function,
                Function() CierraMensajes(mensajes))
        Return mensajes
    End Function

    ' A key pressed on the control.
    Private Shared Sub Tecla(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Privado).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ' The search lists the table's codes and descriptions; a filter keeps the rows whose code or
    ' description holds it; Enter on the row chosen hands its code, description and identifier to
    ' the catalogue, that loads that activity.
    <Fact>
    Public Sub Busqueda_FiltraYDevuelveElRegistroElegido()
        Dim f As COMERCIAL.FrmGen20 = Actividades()
        Dim listados As String = Nothing, filtrados As String = Nothing
        Dim mensajes = AbreBusqueda(f,
            Function(b)
                Dim lista = Control(Of DataGridView)(b, "ContieneDat")
                listados = Codigos(lista)
                Escribe(b, "BuscaDat", "IN")
                Return True
            End Function,
            Function(b)
                Dim lista = Control(Of DataGridView)(b, "ContieneDat")
                filtrados = Codigos(lista)
                Dim fila = lista.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells(0).Value)) = "IN1")
                lista.CurrentCell = fila.Cells(0)
                Tecla(lista, Keys.Enter)
                Return True
            End Function)
        Assert.Empty(mensajes)
        Assert.Equal("A1,B2,C3,IN1", listados)
        Assert.Equal("B2,C3,IN1", filtrados)
        Assert.Equal("IN1", Control(Of TextBox)(f, "txtCodActiv").Text)
        Assert.Equal("BARNIZ", Control(Of TextBox)(f, "txtNomActiv").Text)
        Assert.Equal(40.0, CDbl(Control(Of TextBox)(f, "txtCosto").Text))
        f.Close()
    End Sub

    ' A filter that no code or description holds lists nothing; Enter then selects nothing: the
    ' user is told to choose a row, and once the search is left the catalogue holds nothing.
    <Fact>
    Public Sub Busqueda_SinCoincidenciasNoSeleccionaNada()
        Dim f As COMERCIAL.FrmGen20 = Actividades()
        Dim filas As Integer = -1
        Dim mensajes = AbreBusqueda(f,
            Function(b)
                Escribe(b, "BuscaDat", "ZZ")
                filas = Control(Of DataGridView)(b, "ContieneDat").RowCount
                Tecla(Control(Of TextBox)(b, "BuscaDat"), Keys.Enter)
                If b.Visible Then Tecla(b, Keys.Escape)
                Return True
            End Function)
        Assert.Equal(0, filas)
        Assert.Equal("Seleccione un registro existente", Assert.Single(mensajes))
        Assert.Equal("", Control(Of TextBox)(f, "txtCodActiv").Text)
        Assert.Equal("", Control(Of TextBox)(f, "txtNomActiv").Text)
        f.Close()
    End Sub
End Class
