' Runs the pre-save checks on the order grid DgvPedidos of FrmVts01: stock, customer credit,
' customer purchase order, product structure, production lead time and customer date. Most checks
' walk the grid rows and look values up through IClsDevuelveDts and IClsFuncionesTk. They collect
' the offending lines into a message box and return DevSi when something is flagged, or DevNo
' otherwise; exisProd differs, as its summary says. estructura and buscaArreglo share the form
' field arregloEstruct, which estructura resets on each call and buscaArreglo reads to skip
' repeats. diasProd also writes, inserting one Tiempos_de_liberacion row for each line that is
' short of lead time.
Imports System.Data.SqlClient
Imports COMERCIAL.ClassOperacionesMantto
Imports COMERCIAL.FuncionesClass
Imports System.Data

Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    '28-Enero-2014 Inicio
    '28-Enero-2014 Fin
    ''' <summary>
    ''' Returns DevSi when any line is short. When nothing is short, or after an exception is shown,
    ''' the return value is never assigned and stays at the Byte default.
    ''' </summary>
    Private Function exisProd() As Byte
        Dim mensaj As String = ""
        Dim mensaj1 As String = ""
        Dim bndIns As Byte = DevNo
        Dim bndIns1 As Byte = DevNo
        Try
            ' Each grid row is checked one of two ways, by its product type in Mgw10005: type "2"
            ' rows are checked component by component, and any other row is checked as a single
            ' product.
            For k As Integer = 0 To DgvPedidos.RowCount - 1

                '09-Agosto-2013 Inicio
                Dim tp1 As Boolean = IClsDevuelveDts.DevuelveValor("Ctipopro01", "Mgw10005", "WHERE Cidprodu01=" & DgvPedidos.Item("Idprod", k).Value, "S") = "2"


                If tp1 = True Then
                    Dim dtsPaq As DataTable
                    ' Components come from Mgw10015 by the row's Idpaq1 package id, and each one
                    ' is checked against the row's clmn7 warehouse.
                    dtsPaq = IClsDevuelveDts.DevuelveDTS("Mgw10015.Cidprodu01,Cnombrep01", "Mgw10015 INNER JOIN Mgw10005 ON Mgw10015.Cidprodu01=Mgw10005.Cidprodu01", "WHERE Cidpaquete=" & DgvPedidos.Item("Idpaq1", k).Value, 0).Tables(0)

                    For i As Integer = 0 To dtsPaq.Rows.Count - 1
                        Dim exis As Double
                        exis = IClsFuncionesTk.ExistenciasAdmin(dtsPaq.Rows(i)(0), "cidalmacen=" & DgvPedidos.Item("clmn7", k).Value)

                        ' For components only a zero stock is flagged; a stock below the ordered
                        ' quantity is not tested in this branch.
                        If exis = 0 Then
                            Dim an As String
                            an = IClsDevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10003", "WHERE Cidalmacen=" & DgvPedidos.Item("clmn7", k).Value, "S")
                            ' The message names the component by the first column of the query,
                            ' which is its product id.
                            mensaj = mensaj & dtsPaq.Rows(i)(0) & " que pertenece al paquete " & DgvPedidos.Item("Npaquete1", k).Value & " En el Almacén: " & an & Chr(13)
                            bndIns = DevSi


                        End If
                    Next
                Else


                    ' Single products are checked for stock in the clmn7 warehouse, while the
                    ' warehouse code shown in the message is looked up from the Almacen column.
                    Dim exist As Double = IClsFuncionesTk.ExistenciasAdmin(DgvPedidos.Item("Idprod", k).Value, "cidalmacen=" & DgvPedidos.Item("clmn7", k).Value)
                    '09-Agosto-2013 Fin
                    If exist = 0 Then

                        '09-Agosto-2013 Inicio
                        Dim Almacen As String = Trim(IClsDevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10003", "WHERE Cidalmacen=" & DgvPedidos.Item("Almacen", k).Value, "S"))
                        '09-Agosto-2013 Fin

                        mensaj = mensaj & DgvPedidos.Item("Npaquete", k).Value & " En el Almacén: " & Almacen & Chr(13)
                        bndIns = DevSi
                    ElseIf exist < DgvPedidos.Item("Cant_producto", k).Value Then
                        mensaj1 = mensaj1 & DgvPedidos.Item("Cant_producto", k).Value & Chr(13)
                        bndIns1 = DevSi
                    End If
                End If
            Next
            ' Both messages can appear in one call, and either flag sets the same DevSi return.
            If bndIns = DevSi Then
                MsgBox("Los siguientes productos no tienen existencias:" & Chr(13) & mensaj)
                exisProd = bndIns
            End If
            If bndIns1 = DevSi Then
                MsgBox("Los siguientes productos, la cantidad es mayor a las existencias:" & Chr(13) & mensaj1)
                exisProd = bndIns1
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Function verificaCredito() As Byte
        Dim limPedClie As Double
        Dim limPedClieNat As Double
        Dim tPed As String
        Dim pedCliente As String
        ' Both sums total the non-cancelled mgw10008 documents for client idCli dated up to the
        ' server date, split by cnatural01 values 1 and 0; an empty or "NULL" sum counts as zero.
        tPed = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total", "mgw10008 ", "WHERE ccancelado =0 AND cidclien01 =" & idCli & " and cnatural01=1" & " AND cfecha <= {^" & Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd") & "}", "S")
        If tPed <> "" And tPed <> "NULL" Then
            limPedClie = tPed
        Else
            limPedClie = 0
        End If

        tPed = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total", "mgw10008 ", "WHERE ccancelado =0 AND cidclien01 =" & idCli & " and cnatural01=0" & " AND cfecha <= {^" & Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd") & "}", "S")
        If tPed <> "" And tPed <> "NULL" Then
            limPedClieNat = tPed
        Else
            limPedClieNat = 0
        End If
        ' The balance is the cnatural01=0 total plus the current order total minus the
        ' cnatural01=1 total. Example: 10000 + 1500 - 4000 = 7500.
        limPedClieNat = limPedClieNat + TxtTotal.Text - limPedClie

        pedCliente = IClsDevuelveDts.DevuelveValor("climitec01", "mgw10002", "WHERE cidclien01 =" & idCli, "S")
        If pedCliente = "NULL" Then
            pedCliente = 0
        End If

        ' DevSi means the balance exceeds the climitec01 limit. With a limit of 7000, the 7500
        ' above returns DevSi; a "NULL" limit becomes 0, so any positive balance counts as over.
        If CDbl(pedCliente) < limPedClieNat Then
            verificaCredito = DevSi
        Else
            verificaCredito = DevNo
        End If

    End Function
    Private Function ordencli() As Byte
        ordencli = DevNo
        ' Returns DevSi, with a warning, only when ordCli1 holds no purchase order text.
        If ordCli1 = "" Then
            ordencli = DevSi

            MsgBox("El pedido no cuenta con la orden de compra del cliente")
        End If

    End Function
    Private Function estructura() As Byte
        Dim mensaj As String
        Dim bndIns As Byte = DevNo
        Dim j As Integer = 0
        mensaj = ""
        ' Resets the shared arregloEstruct with RowCount+1 slots, which is enough because j grows
        ' at most once per row.
        ReDim arregloEstruct(DgvPedidos.RowCount - 1 + 1)
        For k As Integer = 0 To DgvPedidos.RowCount - 1
            Dim codigo As String = DgvPedidos.Item("Idprod", k).Value
            '01- Septiemmbre -2010 Inicio
            Dim tpopr1 As String = IClsDevuelveDts.DevuelveValor("CTIPOPRO01", "Mgw10005", "WHERE Cidprodu01=" & DgvPedidos.Item("Idprod", k).Value, "S")
            '01- Septiemmbre -2010 Fin
            If tpopr1 <> "3" Then
                'Inicio 04/ene/2010
                Dim bndACum As Boolean

                ' bndIns is raised on a match in Estruc_Producto with N_optimo=1 before the repeat
                ' check runs, so a repeated product still makes the function return DevSi.
                bndACum = IClsDevuelveDts.DevuelveBand("idprodu01", "Estruc_Producto", "WHERE idprodu01 =" & codigo & " AND N_optimo=1") = DevSi
                If bndACum = True Then
                    bndIns = DevSi

                    ' buscaArreglo looks for the row's Idp among the arregloEstruct entries, so a
                    ' product listed twice in the grid appears only once in the message.
                    Dim bndRep As Boolean = buscaArreglo(DgvPedidos.Rows.Item(k).Cells("Idp").Value, DgvPedidos.RowCount - 1) = DevNo
                    If bndRep = True Then
                        mensaj = mensaj & DgvPedidos.Rows(k).Cells(1).Value & " " & DgvPedidos.Rows(k).Cells("Producto").Value & Chr(13)
                        arregloEstruct(j).codigo = DgvPedidos.Rows(k).Cells("Idp").Value
                        arregloEstruct(j).descrip = DgvPedidos.Rows(k).Cells("Producto").Value
                        j += 1

                    End If

                End If
                'Fin 04/ene/2010
            End If
        Next
        If bndIns = DevSi Then
            MsgBox("Los siguientes productos no cuentan con estructura: " & Chr(13) & mensaj)

        End If
        estructura = bndIns

    End Function
    Private Function buscaArreglo(ByVal codigo As String, ByVal total As Integer) As Byte
        buscaArreglo = DevNo
        ' Scans slots 0 through total, including slots not yet filled in this call, and returns
        ' DevSi on the first match.
        For k As Integer = 0 To total
            If codigo = arregloEstruct(k).codigo Then
                buscaArreglo = DevSi
                Exit For
            End If
        Next
    End Function
    Private Function diasProd()
        Dim dias() As Integer
        Dim diasConfig As String
        Dim fe As String = DateTime.Parse(IClsLlenaControl.FechaServer)
        Dim Fec1 As Date 'Fecha de entrega del Producto
        Dim mensje As String = ""
        Dim bndIns As Byte = DevNo
        Dim dif As Integer
        Dim j As Integer = 0
        'INTERCAMBIO 25-ENE-2010


        diasConfig = IClsDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", "WHERE ident = 14", "S")
        If diasConfig <> "" AndAlso diasConfig <> "NULL" Then
            Dim a1 As Date = IClsLlenaControl.FechaServer

            ReDim dias(DgvPedidos.RowCount)

            Dim fecha3 As String
            For k As Integer = 0 To DgvPedidos.RowCount - 1

                Fec1 = FormatDateTime(DgvPedidos.Rows(k).Cells("Fechasurte").Value, DateFormat.ShortDate)

                fecha3 = Fec1.ToString("dd/MM/yyyy")
                ' dif counts the days from the order date in TxtFecha to the line's Fechasurte.
                ' Example: an order on 1 March with supply on 5 March gives 4, and with 7
                ' configured days the line is flagged and 4 is stored in dias.
                dif = DateDiff(DateInterval.Day, CDate(TxtFecha.Text), CDate(fecha3))


                'INTERCAMBIO 25-ENE-2010

                If dif < CDbl(diasConfig) Then

                    mensje = mensje & DgvPedidos.Rows(k).Cells("Cant").Value & " " & DgvPedidos.Rows(k).Cells("Producto").Value & Chr(13)
                    dias(j) = dif
                    j += 1
                    bndIns = DevSi
                End If
            Next
            If bndIns = DevSi Then

                MsgBox("Los siguientes productos no tienen los " & CInt(diasConfig) & " días para la producción:" & Chr(13) & mensje)
                'inicio data 
                For k As Integer = 0 To j - 1
                    Dim sQuery(6) As String
                    sQuery(0) = "INSERT INTO Tiempos_de_liberacion (Cfolio,depto,T_faltante,fecha) VALUES ("
                    sQuery(1) = CStr(Val(TxtNoPedido.Text))
                    sQuery(2) = ",'Ventas',"
                    sQuery(3) = dias(k)
                    sQuery(4) = ",{^"
                    sQuery(5) = Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd")
                    sQuery(6) = "})"
                    IClsManttoTablas.operacion(String.Concat(sQuery))
                Next
                'fin data
            End If
        End If
        diasProd = bndIns
    End Function

    Private Function fechacli() As Byte 'PARA QUE TENGA FECHA DE CLIENTE

        Dim mensaj As String = ""
        Dim bndIns As Byte = DevNo
        For k As Integer = 0 To DgvPedidos.RowCount - 1
            ' Flags each row whose customer date column holds an empty value.
            If DgvPedidos.Item("DateTimePickerColumn", k).Value = "" Then 'para que tenga fecha de cliente
                mensaj = mensaj & DgvPedidos.Rows(k).Cells("Npaquete").Value & " " & DgvPedidos.Rows(k).Cells("Clave").Value & Chr(13)
                bndIns = DevSi
            End If
        Next
        If bndIns = DevSi Then
            'PARA QUE TENGA FECHA DE CLIENTE
            MsgBox("Los siguientes productos no tienen fecha de cliente" & mensaj)
        End If
        fechacli = bndIns
    End Function



End Class
End Namespace
