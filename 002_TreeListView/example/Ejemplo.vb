Imports TreeListView

''' <summary>
''' The TreeListView library in a window: a product with its components, one expanded.
''' </summary>
Module Ejemplo
    Sub Main()
        Dim arbol As New TreeListView.TreeListView With {.Dock = DockStyle.Fill, .Indent = 16}
        arbol.Columns.Add("Producto", 200)
        arbol.Columns.Add("Cantidad", 80)
        Dim mesa As Node = arbol.Nodes.Add("Mesa")
        mesa.Items.Add("1")
        mesa.Nodes.Add("Cubierta").Items.Add("1")
        mesa.Nodes.Add("Pata").Items.Add("4")
        mesa.Expand()
        arbol.Nodes.Add("Silla").Items.Add("6")
        Dim ventana As New Form With {.Text = "TreeListView", .Width = 360, .Height = 220}
        ventana.Controls.Add(arbol)
        Application.Run(ventana)
    End Sub
End Module
