Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Utilities, lookups and general reports of 001, each opened through the main window's
''' menu as the program does, on a fresh company database of the SQL Server stand-in
''' (SQLSERVER_INSTANCE) for each test.
''' </summary>
Public Class UtilitiesJobsTests
    ' M10003 "Validación de movimientos" (FrmUti01): the received and issued quantities of a
    ' planned order are set from the movements of documents 32 and 33 that carry its key.
    <Fact>
    Public Sub ValidacionDeMovimientos_RecalculaLaOrden()
        Empresa("Uti", "planea_produccion", "tblmovcostos", "sustitucionmulti")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, seccion, idprodu01, ent_prod, salida_act) VALUES (5, 'A', 'OP', '', '0', 1, 10, 0, 0), (5, 'A', 'OP', '', '10', 3, 20, 0, 0)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CTEXTOEXTRA1, CIDPRODUCTO, CIDDOCUMENTODE, CUNIDADES) VALUES (1, '5A->OP', 10, 32, 7), (2, '5A->OP', 20, 33, 3), (3, '5A->OP', 20, 33, 1), (4, '6A->OP', 20, 33, 9)")
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M10003", Sub(f) Pulsa(f, "tsbNuevo"), mensajes)
        Assert.Equal(GetType(COMERCIAL.FrmUti01), forma)
        Assert.Equal({"El proceso termino de forma satisfactoria"}, mensajes.ToArray)
        Assert.Equal(7.0, CDbl(Valor("SELECT ent_prod FROM planea_produccion WHERE idprodu01=10")))
        Assert.Equal(4.0, CDbl(Valor("SELECT salida_act FROM planea_produccion WHERE idprodu01=20")))
    End Sub

    ' FrmUti01: the issued quantity of the order's received rows (sections 1 and 2) is left as it is.
    <Fact>
    Public Sub ValidacionDeMovimientos_DejaLoRecibido()
        Empresa("Uti", "planea_produccion", "tblmovcostos", "sustitucionmulti")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, seccion, idprodu01, ent_prod, salida_act) VALUES (5, 'A', 'OP', '', '0', 1, 10, 0, 2)")
        DesdeMenu("M10003", Sub(f) Pulsa(f, "tsbNuevo"), New List(Of String))
        Assert.Equal(2.0, CDbl(Valor("SELECT salida_act FROM planea_produccion WHERE idprodu01=10")))
    End Sub

    Private Shared ReadOnly TablasSaldoCero As String() = {"seguimiento", "seguimientolog", "planea_produccion", "transacciodocto",
        "transacciomovi", "acumuladolotestk", "tblReservado", "tblmovcostos", "doc_embarque", "mov_embarque", "log_entregas_parciales",
        "subproducto", "tblActividades", "tblasignacion", "tblcapamov", "tblcostosgraltk", "tblcostunidmtks", "tbldetallecostostk",
        "tblgextras", "tblmaxmintk", "tblmonext", "tbloperarios", "tblprorrateoop", "tblsegcostoetks", "tiempos_de_liberacion",
        "unidad_conversion", "mails", "tblcalendario", "procesos", "maquinas", "moldes", "grupos", "moldes_maquina", "estruc_producto", "tblturnos"}

    ' M10005 "Saldo cero" (FrmGen23): with the user's password and the deletion confirmed, the
    ' production tables are emptied; the company's host tables are left.
    <Fact>
    Public Sub SaldoCero_VaciaLasTablasDeProduccion()
        Empresa("Uti", TablasSaldoCero)
        Dim clave As String = "s" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Ejecuta("INSERT INTO planea_produccion (orden, folio) VALUES (1, 'A')", "INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN) VALUES (1, '1')")
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M10005", Sub(f)
                                                    Escribe(f, "mskAcceso", clave)
                                                    Control(Of Button)(f, "btnConcepto").PerformClick()
                                                    Assert.Equal("Se han eliminado los registros", Control(Of Label)(f, "LblInfo").Text.Trim)
                                                End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(GetType(COMERCIAL.FrmGen23), forma)
        Assert.Equal(1, mensajes.Count)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM procesos")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM admAlmacenes")))
        Assert.Equal(Base, CStr(Odb.GetField("ruta").GetValue(Nothing)))
    End Sub

    ' FrmGen23: a wrong password deletes nothing and asks nothing; without "Incluir Ingeniería" the
    ' engineering catalogues stay.
    <Fact>
    Public Sub SaldoCero_ContrasenaYIngenieria()
        Empresa("Uti", TablasSaldoCero)
        Dim clave As String = "s" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Ejecuta("INSERT INTO planea_produccion (orden, folio) VALUES (1, 'A')", "INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1')")
        Dim mensajes As New List(Of String)
        DesdeMenu("M10005", Sub(f)
                                Escribe(f, "mskAcceso", clave & "x")
                                Control(Of Button)(f, "btnConcepto").PerformClick()
                                Assert.Equal("Contraseña incorrecta", Control(Of Label)(f, "LblInfo").Text.Trim)
                                Assert.Equal(0, mensajes.Count)
                                Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
                                Escribe(f, "mskAcceso", clave)
                                Control(Of CheckBox)(f, "chkIng").Checked = False
                                Control(Of Button)(f, "btnConcepto").PerformClick()
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM procesos")))
    End Sub

End Class
