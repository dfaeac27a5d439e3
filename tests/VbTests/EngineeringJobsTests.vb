''' <summary>
''' The engineering and planning catalogues and reports of 001 that the menu opens (FrmIng02-FrmIng23,
''' FrmPln06, FrmRpIng01, FrmRptIng21), each shown as its menu item shows it, on a company database of
''' the SQL Server stand-in made as EngineeringFormsTests makes it. A question box is answered Yes, as
''' the user who asked for the job answers it. Runs under Xvfb.
''' </summary>
Public Class EngineeringJobsTests
    Private ReadOnly bd As New EngineeringFormsTests
    Private ReadOnly mensajes As New System.Collections.Generic.List(Of String)

    Private Function Nueva(ByVal nombre As String) As Form
        Return EngineeringFormsTests.NuevaForma(nombre)
    End Function

    Private Shared Function Busca(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return EngineeringFormsTests.Busca(Of T)(padre, nombre)
    End Function

    Private Function Valor(ByVal sql As String) As Object
        Dim t = bd.Consulta(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>Clicks the toolbar button of that name, on whichever tool strip of the form holds it.</summary>
    Private Shared Sub Pulsa(ByVal forma As Form, ByVal nombre As String)
        Dim campo = forma.GetType().GetProperty(nombre, System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        CType(campo.GetValue(forma), ToolStripItem).PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the form modally, as the menu does, and runs the user's steps once it is up; a message
    ''' box is answered Yes and its text kept.
    ''' </summary>
    Private Sub Muestra(ByVal forma As Form, ByVal pasos As Action)
        ' a timer of its own answers the boxes, as the steps' timer does not tick again while they run
        Dim respuesta As New Timer With {.Interval = 200}
        AddHandler respuesta.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                        Dim campo = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
                        mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.DialogResult = DialogResult.Yes
                        f.Close()
                    End If
                Next
            End Sub
        Dim reloj As New Timer With {.Interval = 300}
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                If Not hecho AndAlso forma.Visible Then
                    hecho = True
                    pasos()
                    reloj.Stop()
                    forma.Close()
                ElseIf DateTime.Now > limite Then
                    reloj.Stop()
                    forma.Close()
                End If
            End Sub
        respuesta.Start()
        reloj.Start()
        forma.ShowDialog()
        reloj.Stop()
        respuesta.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    ' M21001 "Procesos" (FrmIng11): a new process is saved at its stored scale, then deleted.
    <Fact>
    Public Sub ProcesosDaDeAltaYEliminaUnProceso()
        bd.CreaEmpresa("procesos", "moldes", "tblconfiguraciontk")
        Dim forma = Nueva("FrmIng11")
        Dim tras As Object = Nothing
        Muestra(forma,
            Sub()
                Pulsa(forma, "ToolStripButton2")
                Busca(Of TextBox)(forma, "txtClave").Text = "INY"
                Busca(Of TextBox)(forma, "txtDescrip").Text = "Inyección"
                Busca(Of TextBox)(forma, "txtValInef").Text = "85"
                Busca(Of TextBox)(forma, "txtmerma").Text = "5"
                Pulsa(forma, "TstEmbarque")
                tras = Valor("SELECT V_inef FROM procesos WHERE clave='INY'")

                Pulsa(forma, "ToolStripButton1")
            End Sub)
        Assert.Equal(3060.0, CDbl(tras))
        Assert.Equal(0, bd.Consulta("SELECT clave FROM procesos").Rows.Count)
    End Sub
End Class
