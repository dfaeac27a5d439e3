Imports COMERCIAL

' The rules of 001's shared classes that the forms' jobs rest on: the message line, the key
' filters of the text boxes, the filter lists and the SDK text buffers.
Public Class SharedTypesTests

    Private Shared ReadOnly Naranja As Integer = Color.FromArgb(255, 128, 0).ToArgb()

    <Theory>
    <InlineData(CShort(0), "RoyalBlue")>
    <InlineData(CShort(1), "Naranja")>
    <InlineData(CShort(2), "Red")>
    <InlineData(CShort(3), "RoyalBlue")>
    Public Sub Mensaje_ShowsTheTextInTheColourOfItsKind(tipo As Short, nombreColor As String)
        Dim llena As New CLSLlenaControl
        Dim lbl As New Label
        Dim pic As New PictureBox With {.Visible = False}

        llena.Mensaje(lbl, pic, "Proceso terminado", tipo)

        Assert.Equal("Proceso terminado", lbl.Text)
        Dim esperado As Integer = If(nombreColor = "Naranja", Naranja, Color.FromName(nombreColor).ToArgb())
        Assert.Equal(esperado, lbl.ForeColor.ToArgb())
        Assert.True(pic.Visible)
    End Sub

    <Fact>
    Public Sub Mensaje_WithoutTextClearsTheLine()
        Dim llena As New CLSLlenaControl
        Dim lbl As New Label With {.Text = "Espere un momento"}
        Dim pic As New PictureBox With {.Visible = True}

        llena.Mensaje(lbl, pic)

        Assert.Equal("", lbl.Text)
        Assert.False(pic.Visible)
    End Sub

    <Fact>
    Public Sub Numeros_WithoutLimitsTakesDigitsAndOnePoint()
        Dim llena As New CLSLlenaControl
        Dim txt As New TextBox With {.Text = "12.5"}

        Dim digito As New KeyPressEventArgs("7"c)
        llena.numeros(digito, txt)
        Dim letra As New KeyPressEventArgs("a"c)
        llena.numeros(letra, txt)
        Dim punto As New KeyPressEventArgs("."c)
        llena.numeros(punto, txt)

        Assert.False(digito.Handled)
        Assert.True(letra.Handled)
        Assert.True(punto.Handled)
    End Sub

    <Fact>
    Public Sub Numeros_KeepsRoomForTheDecimals()
        ' Length 8 with 2 decimals leaves 5 digits before the point.
        Dim llena As New CLSLlenaControl
        Dim txt As New TextBox With {.Text = "12345"}

        Dim sexto As New KeyPressEventArgs("6"c)
        llena.numeros(sexto, txt, 8, 2)
        Dim punto As New KeyPressEventArgs("."c)
        llena.numeros(punto, txt, 8, 2)

        Assert.True(sexto.Handled)
        Assert.False(punto.Handled)
    End Sub

    <Fact>
    Public Sub ElaboraFiltro_TurnsAListIntoAnOrFilter()
        Dim llena As New CLSLlenaControl

        Assert.Equal("( cidalmacen=1 OR  cidalmacen=2)", llena.ElaboraFiltro(0, "cidalmacen", "", "1,2,"))
        Assert.Equal("( Ccodigoc01='A' OR  Ccodigoc01='B')", llena.ElaboraFiltro(0, "Ccodigoc01", "'", "A,B,"))
    End Sub

    <Fact>
    Public Sub EliminaEspaciosNulos_KeepsTheTextBeforeTheNull()
        Dim sdk As New ClsFuncionesSDK

        Assert.Equal("ABC", sdk.fEliminaEspaciosNulos("ABC  " & ChrW(0) & "basura"))
        Assert.Equal("ABC", sdk.fEliminaEspaciosNulos("  ABC  "))
    End Sub

End Class
