' Watches warehouse stock on a timer and mails alerts for products outside their stored limits.
' Timer1 counts whole minutes against NudTiempo, then starts BackgroundWorker1, which loads
' product-warehouse rows from the joined tables off the UI thread. RunWorkerCompleted compares
' each row's computed stock with its two stored limit columns and sorts the row into a minimum
' list, a maximum list or a comma-separated ID string. It sends one mail per non-empty list, and
' outlookMen records each send result in My.Settings. lblver passes the ID string to FrmRpAlm01,
' while the interval and the last send time persist in My.Settings.
Namespace COMERCIAL
Partial Public Class FrmRpAlm02
    Dim IDDTS As New CLSdevuelveDts()
    Dim FTK As New ClsFuncionesTK
    Dim OFCE As New ClsAutomatizacionOffice
    Dim MANTOT As New ClsManttoTablas
    Dim Minutos As Integer
    Dim AProd As DataTable
    ''' <summary>
    ''' Mail body buffer filled in RunWorkerCompleted and cleared after each send, both there and in
    ''' outlookMen.
    ''' </summary>
    Dim DatosProd As String = ""

#Region "Declaracion Variables "
    ''' <summary>
    ''' Product IDs whose stock lies within both limits, each followed by a comma (for example
    ''' "12,40,"); rebuilt on every completed run and handed to FrmRpAlm01 by lblver_Click.
    ''' </summary>
    Dim cadenas As String = ""
    Dim PExcistenias As Double
    Dim IDProd As Integer
    Dim IDAlmacen As Integer
    Dim FRows As DataRow()
    Dim FrowsM As DataRow()
    Dim PRows As DataRow()
    ''' <summary>
    ''' Whole minutes counted since the last check; it goes back to 0 when it reaches NudTiempo.
    ''' </summary>
    Dim TIME_ESPERA As Integer = 0
    ''' <summary>
    ''' Starts at the minute of construction, so the first minute change counts as one.
    ''' </summary>
    Dim UltimoMinuto As Integer = DateTime.Now.Minute
    Public rutactual As String
    Public rutatemp As String

#End Region

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            Label3.Text = Date.Now
            If NudTiempo.Value > 0 Then

                ' The timer ticks every second, so TIME_ESPERA advances on the first tick of each
                ' new minute and counts whole minutes toward the NudTiempo interval.
                If DateTime.Now.Minute <> UltimoMinuto Then
                    UltimoMinuto = DateTime.Now.Minute
                    TIME_ESPERA = TIME_ESPERA + 1
                End If

                If TIME_ESPERA >= NudTiempo.Value Then
                    TIME_ESPERA = 0
                    ' Clearing MEnviado before each run means RunWorkerCompleted finds 0 and sends
                    ' mail again in this cycle.
                    My.Settings.MEnviado = 0
                    My.Settings.Save()
                    ' If the previous run is still busy, RunWorkerAsync throws, and the Catch
                    ' below shows the message.
                    BackgroundWorker1.RunWorkerAsync()

                End If

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmTempo_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            rutactual = FrmPrincipal.PRutaEmpresa
            ' Mid is 1-based and LastIndexOf is 0-based, so the length equals the backslash
            ' position and the result stops before it: "C:\Emp\Datos" gives index 6 and "C:\Emp".
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))

            Call CreaConnection(rutactual, sTipoSistema)

            ' A stored 0 keeps the designer value; setting Value here also raises
            ' NudTiempo_ValueChanged, which saves the same number back.
            If My.Settings.TIMEB > 0 Then
                NudTiempo.Value = My.Settings.TIMEB
            End If


            Me.Label6.Text = My.Settings.Ufecha
            Me.Timer1.Start()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' Only fills AProd here, because this runs off the UI thread; all comparison and
            ' control updates wait for RunWorkerCompleted.
            AProd = IDDTS.DevuelveDTS(" M5.CIDPRODU01, M5.CCODIGOP01 AS CODIGO, M5.CNOMBREP01 AS NOMBRE, M16.CEXISTEN01, M16.CEXISTEN02, M16.CIDALMACEN, M3.CCODIGOA01, M3.CNOMBREA01 ",
                                      " MGW10005 M5 INNER JOIN  MGW10016 M16  ON M5.CIDPRODU01=M16.CIDPRODU01 INNER JOIN MGW10003 M3 ON M3.CIDALMACEN=M16.CIDALMACEN ", "", 0).Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rethrowing puts the exception in e.Error, so RunWorkerCompleted exits without
            ' reading AProd.
            Throw
        End Try
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Try
            If e.Error IsNot Nothing Then Exit Sub
            cadenas = ""

            Dim X As Integer = 0
            Dim Y As Integer = 0
            Dim aEstados As Integer = 0
            Dim aEstadosM As Integer = 0
            Dim bandera As Integer = 0
            ' VB array bounds are upper bounds, so each array holds Rows.Count + 1 entries, enough
            ' even if every row lands in one list.
            Dim FaMM(AProd.Rows.Count, 3) As String
            Dim FaMAx(AProd.Rows.Count, 3) As String


            If AProd.Rows.Count > 0 Then
                For x1 = 0 To AProd.Rows.Count - 1
                    ' Column 0 is CIDPRODU01 and column 5 is CIDALMACEN in the select list above;
                    ' the strings convert implicitly to Integer.
                    IDProd = AProd.Rows(x1).Item(0).ToString
                    IDAlmacen = AProd.Rows(x1).Item(5).ToString
                    ' Current stock for this product in this warehouse, used as the threshold in
                    ' both Select filters below.
                    PExcistenias = FTK.ExistenciasAdmin(IDProd, "cidalmacen=" & IDAlmacen)
                    ' With CEXISTEN01 = 10, CEXISTEN02 = 50 and stock 5, this matches and the row
                    ' goes to FaMM; with stock 60 the next filter matches and it goes to FaMAx;
                    ' with stock 20 neither matches and the ID is appended to cadenas.
                    FRows = AProd.Select("cidprodu01=" & IDProd & " AND cidalmacen=" & IDAlmacen & " AND cexisten01>" & PExcistenias)

                    If FRows.Count = 0 Then
                        FrowsM = AProd.Select("cidprodu01=" & IDProd & " AND cidalmacen=" & IDAlmacen & " AND cexisten02<" & PExcistenias)
                    End If
                    If FRows.Count > 0 Then
                        FaMM(X, 0) = AProd.Rows(x1)("cidprodu01").ToString.Trim : FaMM(X, 1) = AProd.Rows(x1)("CODIGO").ToString.Trim : FaMM(X, 2) = AProd.Rows(x1)("NOMBRE").ToString.Trim : FaMM(X, 3) = FormatNumber(PExcistenias) : X = X + 1
                    ElseIf FrowsM.Count > 0 Then
                        FaMAx(Y, 0) = AProd.Rows(x1)("cidprodu01").ToString.Trim : FaMAx(Y, 1) = AProd.Rows(x1)("CODIGO").ToString.Trim : FaMAx(Y, 2) = AProd.Rows(x1)("NOMBRE").ToString.Trim : FaMAx(Y, 3) = FormatNumber(PExcistenias) : Y = Y + 1
                    ElseIf FRows.Count = 0 And FrowsM.Count = 0 Then
                        ' Reached only when the stock is within both limits.
                        cadenas = cadenas & AProd.Rows(x1)("cidprodu01").ToString.Trim & ","
                    End If
                Next

                If X > 0 Or Y > 0 Then

                    If My.Settings.MEnviado = 0 Then
                        ttMensaje.ShowAlways = 1
                        ttMensaje.Show("Se encontraron productos con Maximos y Minimos en almacenes", CType(picMensajes, System.Windows.Forms.IWin32Window))
                        If X > 0 Then

                            For I = 0 To X - 1
                                DatosProd += FaMM(I, 3) & " " & FaMM(I, 1) & "  " & FaMM(I, 2) & vbCr
                            Next
                            ' Code 1 selects the minimum-stock mail, and outlookMen reads the
                            ' returned status as 0 sent, 1 error and 2 Outlook missing, going by
                            ' its messages.
                            aEstados = OFCE.EnvioCorreoElectronico(1, "Productos con Minimos de existencias" & vbCr & DatosProd, "")
                            outlookMen(aEstados)
                            DatosProd = ""
                        End If

                        If Y > 0 Then
                            For I = 0 To Y - 1
                                DatosProd += FaMAx(I, 1) & " " & FaMAx(I, 2) & "  " & FaMAx(I, 3) & vbCr
                            Next
                            aEstados = OFCE.EnvioCorreoElectronico(2, "Productos con Maximos de existencias" & vbCr & DatosProd, "")
                            outlookMen(aEstados)
                            DatosProd = ""
                        End If

                        ' Enabling lblver lets the user open FrmRpAlm01 with the in-range IDs
                        ' collected in cadenas.
                        lblver.Enabled = 1
                        Me.lblver.ForeColor = System.Drawing.Color.Blue
                    End If

                Else
                    ' No row fell outside its limits, so lblver is disabled and turned red.
                    Me.lblver.Enabled = 0
                    Me.lblver.ForeColor = System.Drawing.Color.Red

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub outlookMen(ByVal val As Integer)
        'Se utiliza para mostrar los mensajes correspondientes al envio de correo electronico.
        Try
            ' Only a successful send updates Ufecha and Label6; MEnviado keeps the last result as
            ' 1 for sent, 2 for failed and 0 when Outlook is absent.
            Select Case val
                Case 0
                    Me.ttMensaje.ToolTipIcon = ToolTipIcon.Info
                    Me.ttMensaje.Show("Se envio correctamente el mensaje", CType(Me.picMensajes, System.Windows.Forms.IWin32Window))
                    My.Settings.Ufecha = Date.Now
                    My.Settings.MEnviado = 1
                    My.Settings.Save()
                    Me.Label6.Text = My.Settings.Ufecha
                    DatosProd = ""
                Case 1
                    Me.ttMensaje.ToolTipIcon = ToolTipIcon.Error
                    Me.ttMensaje.Show("Error durante el envío del mensaje, la operación solicitada no se realizará", CType(Me.picMensajes, System.Windows.Forms.IWin32Window))
                    My.Settings.MEnviado = 2
                    My.Settings.Save()
                    DatosProd = ""
                Case 2
                    Me.ttMensaje.ToolTipIcon = ToolTipIcon.Warning
                    Me.ttMensaje.Show("La operación solicitada no se realizará, no tiene instalado MS Outlook", CType(Me.picMensajes, System.Windows.Forms.IWin32Window))
                    My.Settings.MEnviado = 0
                    My.Settings.Save()
                    DatosProd = ""
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub picMensajes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.Click
        Try
            ' Hides the alert tooltip that ShowAlways keeps visible over picMensajes.
            Me.ttMensaje.Hide(CType(Me.picMensajes, System.Windows.Forms.IWin32Window))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub lblver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblver.Click
        Try

            ' MINMAX is set before ShowDialog, and lblver stays disabled afterwards until a later
            ' run finds products outside their limits.
            FrmRpAlm01.MINMAX = Me.cadenas
            FrmRpAlm01.ShowDialog()
            Me.lblver.Enabled = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub NudTiempo_ValueChanged(sender As Object, e As System.EventArgs) Handles NudTiempo.ValueChanged
        Try

            ' Convert.ToInt32 rounds the decimal value, and saving at once keeps the interval for
            ' the next load.
            My.Settings.TIMEB = Convert.ToInt32(Me.NudTiempo.Value)
            My.Settings.Save()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
