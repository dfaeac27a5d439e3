''' <summary>
''' 001's consult of a saved distribution of expenses (FrmCos11), opened from the "Consultar" button of
''' M44009's distribution by factor (FrmCos10) and driven through its F3 search of folios, against the
''' SQL Server stand-in (SQLSERVER_INSTANCE), on data the test enters. Runs under Xvfb.
''' </summary>
Public Class CostConsultTests
    Public Sub New()
        Decimales(2, 2)
    End Sub

    ' Folio 1 as FrmCos10 saves it: 100 of freight (FLE) on orders 12A (P1, factor 3) and 13A (P2, factor 1),
    ' then 40 of handling (MAN) on the same orders (factor 1 each).
    Private Shared Sub Distribucion()
        Empresa("Cc", "tblconceptostk", "tblfactorserv", "planea_produccion", "tblDistribucion", "tblmovcostos")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'FLE', 'Flete'), (2, 'P1', 'Playera'), (3, 'P2', 'Gorra'), (4, 'MAN', 'Maniobra')",
                "INSERT INTO tblfactorserv (idprodu01, idservicio, factor) VALUES (2, 1, 3), (3, 1, 1), (2, 4, 1), (3, 4, 1)",
                "INSERT INTO tblDistribucion (folio, fecha, idprodu01, Ordenpro, idservic, cantidad, costouni, costoord, factor, resultad, composic, distribu, costonue) VALUES " &
                "(1, '2026-12-05', 2, '12A->OP', 1, 10, 5, 50, 3, 30, 0.75, 75, 12.5), (1, '2026-12-05', 3, '13A->OP', 1, 10, 2, 20, 1, 10, 0.25, 25, 4.5), " &
                "(1, '2026-12-05', 2, '12A->OP', 4, 10, 5, 50, 1, 10, 0.5, 20, 7), (1, '2026-12-05', 3, '13A->OP', 4, 10, 2, 20, 1, 10, 0.5, 20, 4)")
    End Sub

    ' The Consultar button of FrmCos10 opens FrmCos11; its search button lists the folios, and the folio
    ' chosen shows the distribution saved under it.
    <Fact>
    Public Sub ConsultaDistribucionPorFolio()
        Distribucion()
        Dim filas As New List(Of String)
        Dim folio As String = Nothing, fecha As Date
        Dim paso = 0
        Dim mensajes = Menu("M44009_Click",
            Function()
                Select Case paso
                    Case 0
                        Dim f = Abierta("FrmCos10")
                        If f Is Nothing Then Return False
                        paso = 1
                        Clic(f, "ToolStripButton2")
                        Return True
                    Case 1
                        Dim c = Abierta("FrmCos11")
                        If c Is Nothing Then Return False
                        paso = 2
                        Using elige = EligeEnBusqueda("1")
                            Pulsa(c, "btnConcepto")
                        End Using
                        Dim grid = Control(Of DataGridView)(c, "dgvProrrateo")
                        filas = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(x) Convert.ToString(x.Value)))).ToList()
                        folio = Control(Of TextBox)(c, "txtFolio").Text
                        fecha = Control(Of DateTimePicker)(c, "dtpFecha").Value
                        c.Close()
                End Select
                Return False
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal("1", folio)
        Assert.Equal(New Date(2026, 12, 5), fecha.Date)
        ' Each service heads its orders, each with its cost, units, factor and share of the service's amount;
        ' a line under each service's orders totals their factors, results, composition and distribution.
        Assert.Equal({"FLE|Flete||||||||", "12A->OP|P1|Playera|5|10|50|3|30|0.75|75", "13A->OP|P2|Gorra|2|10|20|1|10|0.25|25", "||||||4.00|40.00|1.00|100.00",
                      "MAN|Maniobra||||||||", "12A->OP|P1|Playera|5|10|50|1|10|0.5|20", "13A->OP|P2|Gorra|2|10|20|1|10|0.5|20", "||||||2|20|1|40"}, filas)
    End Sub
End Class
