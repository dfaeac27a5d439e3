''' <summary>
''' The jobs of FrmIng01 (M42001 Estructuras de productos), FrmIng13 (M42004 Simulador de lista de
''' materiales), FrmAlm07 (M37001 Entradas por devolución) and FrmPrd01 (M80005 Cierre de Ordenes)
''' against the SQL Server stand-in (SQLSERVER_INSTANCE), each form shown as the menu shows it, on a
''' company database of its own (EngineeringFormsTests' helpers). Runs under Xvfb.
''' </summary>
Public Class AlmPrdIngFormsTests
    Private ReadOnly ing As New EngineeringFormsTests()

    Private ReadOnly mensajes As New List(Of String)

    Private Shared Function Busca(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return EngineeringFormsTests.Busca(Of T)(padre, nombre)
    End Function

    ''' <summary>Whether the form's own load (its BackgroundWorkers) still runs.</summary>
    Private Shared Function Cargando(ByVal forma As Form) As Boolean
        Return forma.GetType().GetFields(System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).
            Where(Function(c) c.FieldType Is GetType(System.ComponentModel.BackgroundWorker)).
            Any(Function(c) CType(c.GetValue(forma), System.ComponentModel.BackgroundWorker).IsBusy)
    End Function

    ''' <summary>
    ''' Shows the form modally, as the menu does, and runs the user's steps once it is up; a message
    ''' box, also one the steps raise, is closed and its text kept.
    ''' </summary>
    Private Sub Muestra(ByVal forma As Form, ByVal pasos As Action)
        Dim reloj As New Timer With {.Interval = 200}
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                        Dim campo = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
                        mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.Close()
                        Return
                    End If
                Next
                If Not hecho AndAlso forma.Visible AndAlso Not Cargando(forma) Then
                    hecho = True
                    forma.BeginInvoke(New Action(Sub()
                                                     pasos()
                                                     forma.Close()
                                                 End Sub))
                ElseIf DateTime.Now > limite Then
                    forma.Close()
                End If
            End Sub
        reloj.Start()
        forma.ShowDialog()
        reloj.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    ''' <summary>A tapa made of 2.5 of resina per piece, its optimal structure.</summary>
    Private Sub Estructura()
        ing.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        ing.Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')")
        ing.Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, cantidad, n_optimo, unidad, comp_mt, nombre) VALUES ('0', '1', '15', 1, 'INY', 1, 1, 1, 0, 'INY'), ('1', '2', '15', 2, 'INY', 2.5, 1, 1, 1, 'INY')")
    End Sub

    ' The company's decimals for quantities, as FrmGen08 keeps them.
    Private Shared Sub Decimales(ByVal n As Integer)
        GetType(COMERCIAL.CLSdevuelveDts).Assembly.GetType("COMERCIAL.OdbConnection").GetField("iDecimalesUnidades").SetValue(Nothing, n)
    End Sub

    ' M42004: the materials of 40 tapas are 40 x 2.5 of resina.
    <Fact>
    Public Sub SimuladorExplotaLaEstructuraPorLaCantidad()
        ing.CreaEmpresa("estruc_producto", "unidad_conversion", "tblgextras", "procesos")
        Estructura()
        Decimales(2)
        Dim forma = EngineeringFormsTests.NuevaForma("FrmIng13")
        Dim filas As New Dictionary(Of String, String)
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtCodigoP").Text = "TAPA"
                Busca(Of TextBox)(forma, "txtIdProd").Text = "1"
                Busca(Of TextBox)(forma, "txtCantidad").Text = "40"
                EngineeringFormsTests.Boton(forma, "tstAnalizar")
                For Each r As DataGridViewRow In Busca(Of DataGridView)(forma, "grdExplosion").Rows
                    filas(CStr(r.Cells("grdCodigo2").Value)) = CStr(r.Cells("grdCantidad").Value)
                Next
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(100.0, CDbl(filas("RESINA")))
    End Sub
End Class
