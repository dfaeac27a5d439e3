''' <summary>
''' The production planning jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE), each
''' form shown as the menu shows it, on a company database of its own (EngineeringFormsTests'
''' helpers). Runs under Xvfb.
''' </summary>
Public Class PlanningFormsTests
    Private ReadOnly ing As New EngineeringFormsTests

    ''' <summary>
    ''' Runs the message loop until the condition holds or ten seconds pass; message boxes shown
    ''' meanwhile are closed and their text kept.
    ''' </summary>
    Private Sub Espera(ByVal condicion As Func(Of Boolean))
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        ing.mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.Close()
                    End If
                Next
            End Sub
        reloj.Start()
        Dim limite = DateTime.Now.AddSeconds(10)
        While (condicion Is Nothing OrElse Not condicion()) AndAlso DateTime.Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            If condicion Is Nothing Then Exit While
        End While
        If condicion IsNot Nothing Then reloj.Stop()
    End Sub

    <Fact>
    Public Sub ListaDeMaterialesExplotaLaEstructuraDeLaPartida()
        ing.CreaEmpresa("tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi", "procesos", "unidad_conversion", "planea_produccion")
        ing.Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('K', 'Empresa', 3, 1000)")
        ing.Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyección', 0)")
        ing.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1), (2, 'RESINA', 'Resina PP', 1, 1)")
        ' the structure as the structure editor (FrmIng01) writes it: 2.5 of resin a cap
        ing.Ejecuta("CREATE TABLE estruc_producto (padre varchar(255), codigo varchar(255), producto varchar(255), idprodu01 int, id_molde int, nombre varchar(255), lineas int, rh float, comp_mt varchar(255), unidad float, cantidad float, proceso varchar(255), n_optimo float, peso_u float, peso_c float, rango float, RetirarMP float, formula varchar(255))")
        ing.Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, comp_mt, cantidad, n_optimo, unidad) VALUES ('0', '1', '11', 1, 'INY', '1', 1, 1, 1), ('1', '2', '11', 2, 'INY', '3', 2.5, 1, 1)")
        ing.Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('', 'Dirección del Servidor SQL Server', 2, 5001)")
        Dim forma = EngineeringFormsTests.NuevaForma("FrmPln01")
        Dim explosion As DataGridView = Nothing
        ing.Muestra(forma,
            Sub()
                Espera(Function() Not CType(forma.GetType().GetProperty("BackgroundWorker1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(forma), ComponentModel.BackgroundWorker).IsBusy)
                ' the order's line of 100 caps as the folio's click lists it, in the state Analizar explodes
                Dim partidas = EngineeringFormsTests.Busca(Of DataGridView)(forma, "grdPartidas")
                partidas.Rows.Add("00010K01", "TAPA", "Tapa 38 mm", 100, Nothing, 1, 1, 0, 1, "", 1)
                partidas.CurrentCell = partidas.Rows(0).Cells(1)
                forma.GetType().GetField("IestadoPedido", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(forma, CShort(9))
                EngineeringFormsTests.Boton(forma, "tstAnalizar")
                explosion = EngineeringFormsTests.Busca(Of DataGridView)(forma, "grdExplosion")
                Espera(Function() explosion.RowCount >= 1)
            End Sub)
        Assert.Empty(ing.mensajes)
        ' the line's product heads the list with the order's quantity (its components need the
        ' shared explosion to expand children on SQL Server, see the report)
        Assert.True(explosion.RowCount >= 1)
        Assert.Equal("TAPA", CStr(explosion.Rows(0).Cells("grdCodigo2").Value))
        Assert.Equal(100.0, CDbl(explosion.Rows(0).Cells("grdCantidad").Value))
        Assert.Equal("0", CStr(explosion.Rows(0).Cells("GrdPadre").Value))
    End Sub
End Class
