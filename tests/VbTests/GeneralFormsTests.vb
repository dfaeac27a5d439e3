Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Jobs of 001's general catalogues, configuration, utilities and treasury, each opened
''' through the main window's menu as the program does, on a fresh company database of the SQL
''' Server stand-in (SQLSERVER_INSTANCE) for each test.
''' </summary>
Public Class GeneralFormsTests
    ' M21013 "Departamentos" (FrmGen25): a new department saved from the form is in the catalogue,
    ' and saving again updates that row.
    <Fact>
    Public Sub Departamentos_AltaYCambio()
        Empresa("Gen", "tblDepartamentos", "tblConceptos_Improductivos")
        Dim forma As Type = DesdeMenu("M21013", Sub(f)
                                                    Pulsa(f, "tsbNuevo")
                                                    Escribe(f, "txtCodDepto", "D01")
                                                    Escribe(f, "txtNomDepto", "Corte")
                                                    Escribe(f, "txtRespDepto", "Ana")
                                                    Pulsa(f, "tsbGuardar")
                                                    Escribe(f, "txtNomDepto", "Corte y costura")
                                                    Pulsa(f, "tsbGuardar")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen25), forma)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tbldepartamentos")))
        Assert.Equal("Corte y costura", CStr(Valor("SELECT nombre FROM tbldepartamentos WHERE codigo='D01'")).Trim)
    End Sub

    ' M21013: Nuevo forgets the department the list had chosen, so Eliminar on a code typed after
    ' it deletes nothing.
    <Fact>
    Public Sub Departamentos_NuevoNoEliminaElElegido()
        Empresa("Gen", "tblDepartamentos", "tblConceptos_Improductivos")
        Ejecuta("INSERT INTO tbldepartamentos (codigo, nombre, responsab) VALUES ('D01', 'Corte', 'Ana'), ('D02', 'Pintura', 'Luis')")
        DesdeMenu("M21013", Sub(f)
                                Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvDepto")
                                lista.CurrentCell = lista.Rows(1).Cells(0)
                                Pulsa(f, "tsbNuevo")
                                Escribe(f, "txtCodDepto", "D03")
                                Pulsa(f, "tsbEliminar")
                            End Sub, New List(Of String), DialogResult.Yes)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tbldepartamentos WHERE codigo='D02'")))
    End Sub

    ' M21014 "Conceptos Improductivos" (Frmgen26): a concept saved with a department code that the
    ' code box looks up is stored against that department's id.
    <Fact>
    Public Sub ConceptosImproductivos_AltaConSuDepartamento()
        Empresa("Gen", "tblDepartamentos", "tblConceptos_Improductivos")
        Ejecuta("INSERT INTO tbldepartamentos (codigo, nombre, responsab) VALUES ('X', 'Otro', ''), ('D02', 'Pintura', 'Luis')")
        Dim forma As Type = DesdeMenu("M21014", Sub(f)
                                                    Pulsa(f, "tsbNuevo")
                                                    Escribe(f, "txtCodInpro", "C01")
                                                    Escribe(f, "txtNomInpro", "Falta de material")
                                                    Control(Of TextBox)(f, "txtCodDepto").Focus()
                                                    Escribe(f, "txtCodDepto", "D02")
                                                    Control(Of TextBox)(f, "txtCodInpro").Focus()
                                                    Application.DoEvents()
                                                    Assert.Equal("Pintura", Control(Of TextBox)(f, "txtNomDepto").Text)
                                                    Pulsa(f, "tsbGuardar")
                                                    Assert.Equal(1, Control(Of DataGridView)(f, "dgvImpro").RowCount)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen26), forma)
        Assert.Equal(2, CInt(Valor("SELECT id_depto FROM tblConceptos_Improductivos WHERE codigo='C01'")))
    End Sub

    ' M21014: after Nuevo, a concept whose department code is typed and saved from the toolbar (the
    ' box is not left) goes to that department, not to the one of the row the list had chosen.
    <Fact>
    Public Sub ConceptosImproductivos_NuevoGuardaElDepartamentoEscrito()
        Empresa("Gen", "tblDepartamentos", "tblConceptos_Improductivos")
        Ejecuta("INSERT INTO tbldepartamentos (codigo, nombre, responsab) VALUES ('X', 'Otro', ''), ('D02', 'Pintura', 'Luis')",
                "INSERT INTO tblConceptos_Improductivos (codigo, nombre, id_depto) VALUES ('C01', 'Limpieza', 1)")
        DesdeMenu("M21014", Sub(f)
                                Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvImpro")
                                lista.CurrentCell = lista.Rows(0).Cells(0)
                                Pulsa(f, "tsbNuevo")
                                Escribe(f, "txtCodInpro", "C02")
                                Escribe(f, "txtNomInpro", "Falta de material")
                                Control(Of TextBox)(f, "txtCodDepto").Focus()
                                Escribe(f, "txtCodDepto", "D02")
                                Pulsa(f, "tsbGuardar")
                            End Sub)
        Assert.Equal(2, CInt(Valor("SELECT id_depto FROM tblConceptos_Improductivos WHERE codigo='C02'")))
    End Sub

    ' M21009 "Operarios" (FrmGen19): an operator with the processes put in its grid (as the F3 list
    ' puts them) is saved once per process, and the grid shows them back with their ids.
    <Fact>
    Public Sub Operarios_AltaConSusProcesos()
        Empresa("Gen", "procesos", "tbloperarios")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1'), ('Pintura', 'P2')")
        Dim forma As Type = DesdeMenu("M21009", Sub(f)
                                                    Escribe(f, "txtCodOper", "OP7")
                                                    Escribe(f, "txtNomOper", "JUAN")
                                                    Dim rejilla As DataGridView = Control(Of DataGridView)(f, "DgvOperarios")
                                                    ' What the F3 list of processes (a modal window) leaves on a new line.
                                                    For Each proceso As String() In {New String() {"P1", "Corte", "1"}, New String() {"P2", "Pintura", "2"}}
                                                        Dim r As Integer = rejilla.RowCount - 2
                                                        rejilla.Item("cCodPross", r).Value = proceso(0)
                                                        rejilla.Item("cNombrePross", r).Value = proceso(1)
                                                        rejilla.Item("cIdPross", r).Value = proceso(2)
                                                        rejilla.Item("cIdOperario", r).Value = "0"
                                                        rejilla.Rows.Add()
                                                    Next
                                                    Pulsa(f, "tsbGuardar")
                                                    Assert.NotEqual("0", CStr(rejilla.Item("cIdOperario", 0).Value))
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen19), forma)
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM tbloperarios WHERE codoper='OP7' AND nomoper='JUAN'")))
        Assert.Equal(2, CInt(Valor("SELECT idproces FROM tbloperarios WHERE codoper='OP7' AND idproces=2")))
    End Sub

    ' M21009 "Operarios" (FrmGen19): after one operator is brought up by its code, another code
    ' typed in shows only that operator's processes, and saving leaves the first one's rows his.
    <Fact>
    Public Sub Operarios_OtroCodigoMuestraSoloSusProcesos()
        Empresa("Gen", "procesos", "tbloperarios")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1'), ('Pintura', 'P2')",
                "INSERT INTO tbloperarios (codoper, nomoper, idproces) VALUES ('OP1', 'ANA', 1), ('OP1', 'ANA', 2), ('OP2', 'LUIS', 2)")
        DesdeMenu("M21009", Sub(f)
                                Dim codigo As TextBox = Control(Of TextBox)(f, "txtCodOper")
                                For Each operario As String In {"OP1", "OP2"}
                                    codigo.Focus()
                                    codigo.Text = operario
                                    Control(Of TextBox)(f, "txtNomOper").Focus()
                                    Application.DoEvents()
                                Next
                                Assert.Equal({"Pintura", ""}, Control(Of DataGridView)(f, "DgvOperarios").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells("cNombrePross").Value)).ToArray)
                                Pulsa(f, "tsbGuardar")
                            End Sub)
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM tbloperarios WHERE codoper='OP1'")))
    End Sub

    ' M21010 "Actividades" (FrmGen20): an unproductive activity is saved with its type and no
    ' process, and a second save updates it.
    <Fact>
    Public Sub Actividades_AltaYCambio()
        Empresa("Gen", "procesos", "tblActividades")
        Dim forma As Type = DesdeMenu("M21010", Sub(f)
                                                    Pulsa(f, "tsbNuevo")
                                                    Escribe(f, "txtCodActiv", "A1")
                                                    Escribe(f, "txtNomActiv", "Limpieza")
                                                    Escribe(f, "txtCosto", "12.5")
                                                    Escribe(f, "txtMinutos", "30")
                                                    Control(Of RadioButton)(f, "rbImproductivo").Checked = True
                                                    Pulsa(f, "tsbGuardar")
                                                    Escribe(f, "txtNomActiv", "Limpieza general")
                                                    Pulsa(f, "tsbGuardar")
                                                    Assert.Equal(1, Control(Of DataGridView)(f, "DgvActividades").RowCount)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen20), forma)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblactividades")))
        Assert.Equal("Limpieza general", CStr(Valor("SELECT nomactiv FROM tblactividades WHERE codactiv='A1'")))
        Assert.Equal(2, CInt(Valor("SELECT tipo_act FROM tblactividades WHERE codactiv='A1'")))
        Assert.Equal(12.5, CDbl(Valor("SELECT costactiv FROM tblactividades WHERE codactiv='A1'")))
    End Sub

    ' M21010: an extraordinary activity that the list shows is saved back as extraordinary, and one
    ' made with Nuevo is saved as productive.
    <Fact>
    Public Sub Actividades_GuardaElTipoMostrado()
        Empresa("Gen", "procesos", "tblActividades")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1')",
                "INSERT INTO tblactividades (codactiv, nomactiv, costactiv, minactiv, tipo_act, idproce) VALUES ('A1', 'Limpieza', 2, 1, 2, 0), ('E1', 'Horas extra', 5, 7, 3, -2)")
        DesdeMenu("M21010", Sub(f)
                                Dim lista As DataGridView = Control(Of DataGridView)(f, "DgvActividades")
                                lista.CurrentCell = lista.Rows(1).Cells(0)
                                Assert.Equal("E1", Control(Of TextBox)(f, "txtCodActiv").Text)
                                Pulsa(f, "tsbGuardar")
                                Pulsa(f, "tsbNuevo")
                                Escribe(f, "txtCodActiv", "A2")
                                Escribe(f, "txtNomActiv", "Cortar")
                                Escribe(f, "txtCosto", "3")
                                Escribe(f, "txtMinutos", "4")
                                Pulsa(f, "tsbGuardar")
                            End Sub)
        Assert.Equal(3, CInt(Valor("SELECT tipo_act FROM tblactividades WHERE codactiv='E1'")))
        Assert.Equal(1, CInt(Valor("SELECT tipo_act FROM tblactividades WHERE codactiv='A2'")))
    End Sub

    ' M60002 "Permisos" (FrmCng00): for the user the F3 list gives, the menu tree is built; the
    ' options checked are saved one row each and replace the user's earlier rows.
    <Fact>
    Public Sub Permisos_GuardaLasOpcionesMarcadas()
        Empresa("Gen", "tblaccesostks")
        Ejecuta("INSERT INTO tblaccesostks (iduser, idacceso, operacion, edoitem) VALUES (7, 'M70000', 2, 1)")
        Dim forma As Type = DesdeMenu("M60002", Sub(f)
                                                    ' What the F3 list of users (a modal window) leaves.
                                                    f.GetType.GetField("IDuser", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 7)
                                                    Escribe(f, "txtNCliente", "ANA RUIZ")
                                                    f.GetType.GetMethod("CargarPermisosUsuario", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                                                    Dim arbol As TreeView = Control(Of TreeView)(f, "TreeView1")
                                                    Assert.True(arbol.Nodes.Find("M70000", True)(0).Checked)
                                                    arbol.Nodes.Find("M70000", True)(0).Checked = False
                                                    arbol.Nodes.Find("M60001", True)(0).Checked = True
                                                    arbol.Nodes.Find("M60002", True)(0).Checked = True
                                                    Pulsa(f, "tstGuardar")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmCng00), forma)
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM tblaccesostks WHERE iduser=7")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblaccesostks WHERE iduser=7 AND idacceso='M60002'")))
    End Sub

    ' M60001 "Usuarios" (FrmGen07): the users of CompacWAdmin are listed; the one picked is edited
    ' and saved by its id.
    <Fact>
    Public Sub Usuarios_CambiaElUsuarioElegido()
        Empresa("Gen")
        Dim clave As String = "k" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As SqlException
            ' made by an earlier test
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso, Totalopc, email, Clavec, Servsmtp, Puerto, Seguridad) VALUES ('ANA', 'RUIZ', 'SOTO', '" & clave & "', 0, 0, 'ana@x.mx', '', '', 25, 0)")
        Dim forma As Type = DesdeMenu("M60001", Sub(f)
                                                    Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvUsuarios")
                                                    For Each fila As DataGridViewRow In lista.Rows
                                                        If (fila.Cells("cClave2").Value & "").Trim = clave Then lista.CurrentCell = fila.Cells("Paterno")
                                                    Next
                                                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
                                                    Assert.Equal("RUIZ", Control(Of TextBox)(f, "txtPaterno").Text)
                                                    Escribe(f, "txtMaterno", "SOTO MAYOR")
                                                    Pulsa(f, "TstEmbarque")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen07), forma)
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            cn.Open()
            Assert.Equal("SOTO MAYOR", CStr(New SqlCommand("SELECT materno FROM tbl00001tk WHERE clave='" & clave & "'", cn).ExecuteScalar()).Trim)
        End Using
        ' Closing the form goes back to the company's database.
        Assert.Equal(Base, CStr(Odb.GetField("ruta").GetValue(Nothing)))
    End Sub

    ' M60001 "Usuarios" (FrmGen07): a user's key changed to one that another user has is refused and
    ' nothing is saved; changed to a free key, it is saved.
    <Fact>
    Public Sub Usuarios_CambiaLaClave()
        Empresa("Gen")
        Dim clave As String = "k" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim otra As String = clave & "o", nueva As String = clave & "n"
        Usuario(otra)
        Usuario(clave)
        Dim mensajes As New List(Of String)
        DesdeMenu("M60001", Sub(f)
                                Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvUsuarios")
                                For Each fila As DataGridViewRow In lista.Rows
                                    If (fila.Cells("cClave2").Value & "").Trim = clave Then lista.CurrentCell = fila.Cells("Paterno")
                                Next
                                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
                                Escribe(f, "txtClave", otra)
                                Pulsa(f, "TstEmbarque")
                                Espera(Function() mensajes.Count > 0)
                                Assert.Equal(1, ConsultaEn("CompacWAdmin", "SELECT iduser FROM tbl00001tk WHERE clave='" & clave & "'").Rows.Count)
                                Escribe(f, "txtClave", nueva)
                                Pulsa(f, "TstEmbarque")
                            End Sub, mensajes)
        Assert.Equal({"La clave que desea cambiar ya se encuentra dada de alta, favor de poner otra clave"}, mensajes)
        Assert.Equal(0, ConsultaEn("CompacWAdmin", "SELECT iduser FROM tbl00001tk WHERE clave='" & clave & "'").Rows.Count)
        Assert.Equal("RUIZ", CStr(ConsultaEn("CompacWAdmin", "SELECT paterno FROM tbl00001tk WHERE clave='" & nueva & "'").Rows(0)(0)).Trim)
        Assert.Equal(1, ConsultaEn("CompacWAdmin", "SELECT iduser FROM tbl00001tk WHERE clave='" & otra & "'").Rows.Count)
    End Sub

    ' M60006 "Fecha del Servidor" (FrmCng02): the server's address row is made on opening, and the
    ' address typed is saved in it.
    <Fact>
    Public Sub FechaDelServidor_GuardaLaDireccion()
        Empresa("Gen", "tblconceptostk")
        Dim forma As Type = DesdeMenu("M60006", Sub(f)
                                                    Espera(Function() Control(Of TextBox)(f, "txtIPServidor").Enabled)
                                                    Escribe(f, "txtIPServidor", "127.0.0.1")
                                                    Pulsa(f, "tstGuardar")
                                                    Espera(Function() Control(Of TextBox)(f, "txtIPServidor").Enabled)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmCng02), forma)
        Assert.Equal("127.0.0.1", CStr(Valor("SELECT clave FROM tblconceptostk WHERE ident=2 AND ctipodoc=5001")).Trim)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblconceptostk WHERE ident=3 AND ctipodoc=5002")))
    End Sub

    ' M60008 "Calendario destajo" (FrmGen24): Generar splits the period into weeks that end the day
    ' before the chosen start day; the first and last weeks are cut to the period.
    <Fact>
    Public Sub CalendarioDestajo_GeneraLasSemanas()
        Empresa("Gen", "tblcalendario")
        Dim forma As Type = DesdeMenu("M60008", Sub(f)
                                                    Control(Of DateTimePicker)(f, "dtInicio").Value = New Date(2026, 1, 1)
                                                    Control(Of DateTimePicker)(f, "dtfinal").Value = New Date(2026, 1, 31)
                                                    Control(Of ComboBox)(f, "cmbDiaSem").SelectedIndex = 1
                                                    Control(Of Button)(f, "btnGenerar").PerformClick()
                                                    Dim semanas As DataGridView = Control(Of DataGridView)(f, "dgvSemanas")
                                                    Dim filas = semanas.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(3).Value IsNot Nothing).ToList
                                                    Assert.Equal(5, filas.Count)
                                                    Assert.Equal(New Date(2026, 1, 4), CDate(filas(0).Cells(2).Value))
                                                    Assert.Equal(New Date(2026, 1, 26), CDate(filas(4).Cells(1).Value))
                                                    Assert.Equal(New Date(2026, 1, 31), CDate(filas(4).Cells(2).Value))
                                                    Assert.True(Control(Of Button)(f, "btnGuardarSemanas").Enabled)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen24), forma)
    End Sub

    ' M60008: Guardar confirmed with Aceptar saves the weeks generated.
    <Fact>
    Public Sub CalendarioDestajo_GuardaAlAceptar()
        Empresa("Gen", "tblcalendario")
        DesdeMenu("M60008", Sub(f)
                                Control(Of DateTimePicker)(f, "dtInicio").Value = New Date(2026, 1, 1)
                                Control(Of DateTimePicker)(f, "dtfinal").Value = New Date(2026, 1, 31)
                                Control(Of ComboBox)(f, "cmbDiaSem").SelectedIndex = 1
                                Control(Of Button)(f, "btnGenerar").PerformClick()
                                Control(Of Button)(f, "btnGuardarSemanas").PerformClick()
                            End Sub, New List(Of String), DialogResult.OK)
        Assert.Equal(5, CInt(Valor("SELECT COUNT(*) FROM tblcalendario")))
    End Sub

End Class
