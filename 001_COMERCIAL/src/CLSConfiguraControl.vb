' Sets up Windows Forms screens for the commercial module. It opens the shared search form near a
' text box, styles and places other forms, and applies per-user menu permissions. Permisos copies
' a MenuStrip into a checkable TreeView, with the user's granted item Names already checked.
' obtenerOpciones reads the checked Names back as a comma-separated list. configuraMenu loads a
' user's granted Names and enables or disables each menu item to match. All three walk nested
' drop-downs recursively and test membership with buscaOpcion.
Namespace COMERCIAL
Public Class CLSConfiguraControl
    ' BuscaF3's placement of the search under the text box, under the name some callers use.
    Public Const cTextoMC As Byte = 0
    ''' <summary>
    ''' Query source for configuraMenu, which reads only the first table of what its DevuelveDTS
    ''' returns.
    ''' </summary>
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Opens FrmGen002_Busquedas modally at a spot tied to txtbusca. pos 0, 1 and 2 pick fixed
    ''' offsets and sizes, and any other value leaves the form's bounds as they were. The form's
    ''' default instance is reused, so the dt and flag set here stay on the form for the next call.
    ''' </summary>
    Public Sub BuscaF3(ByVal txtbusca As TextBox, Optional ByVal pos As Byte = 0, Optional ByVal cargaMiDT As Byte = 0, Optional ByVal miDT As DataTable = Nothing)
        Dim ptsOrigen As Point
        Dim ptsTextBox As Point
        ' Converting the default (0,0) point gives the text box's top-left corner in screen
        ' coordinates, which SetBounds on the top-level search form needs.
        ptsTextBox = txtbusca.PointToScreen(ptsOrigen)
        ' A supplied table is passed with flag 1. Without one the flag is 0 and the form's earlier
        ' dt is not cleared.
        If miDT IsNot Nothing Then
            FrmGen002_Busquedas.cargaMiDT = 1
            FrmGen002_Busquedas.dt = miDT
        Else
            FrmGen002_Busquedas.cargaMiDT = 0
        End If
        Dim ptsForm As Point
        ptsForm = FrmGen002_Busquedas.PointToClient(ptsTextBox)
        If pos = 0 Then
            With FrmGen002_Busquedas
                .SetBounds(ptsTextBox.X, ptsTextBox.Y, 470, 400)
                ' The later SetBounds gives the final bounds: left edges aligned, top just under
                ' the box, 750x500. For example, a box at (100,200) that is 20 high puts the form
                ' at (100,220).
                .SetBounds(ptsTextBox.X, ptsTextBox.Y + txtbusca.Height, 750, 500)
                .BringToFront()
            End With
        ElseIf pos = 1 Then
            With FrmGen002_Busquedas
                .SetBounds(ptsTextBox.X, ptsTextBox.Y, 400, 200)
                ' Moves the form 190 px left and 175 px below the box's bottom edge. For example,
                ' a box at (400,300) that is 20 high gives (210,495).
                .SetBounds(ptsTextBox.X - 190, ptsTextBox.Y + txtbusca.Height + 175, 380, 500)
                .BringToFront()
            End With
        ElseIf pos = 2 Then
            With FrmGen002_Busquedas
                .SetBounds(ptsTextBox.X, ptsTextBox.Y, 500, 400)
                ' The top starts 80 px above the box's bottom edge, so the form covers the box.
                .SetBounds(ptsTextBox.X, ptsTextBox.Y + txtbusca.Height - 80, 650, 500)
                .BringToFront()
            End With
        End If
        FrmGen002_Busquedas.ShowDialog()
    End Sub
    ''' <summary>
    ''' Unlike the If operator, both branch values are evaluated before the call.
    ''' </summary>
    Public Function IIF(ByVal condicion As Boolean, ByVal siVerdadero As Object, ByVal siFalso As Object) As Object
        Return If(condicion, siVerdadero, siFalso)
    End Function
    ''' <summary>
    ''' Hides the form while it is restyled, then shows it again. It is centred horizontally in the
    ''' primary screen's working area and placed a quarter of the free height from the top. For
    ''' example, a 1366x728 area and an 800x400 form give (283,82).
    ''' </summary>
    Public Sub InicializaForm(ByVal formulario As Form, ByVal formNombre As String)
        formulario.Visible = 0
        formulario.BackColor = System.Drawing.SystemColors.ControlLight
        formulario.ForeColor = System.Drawing.SystemColors.WindowText
        formulario.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        formulario.MaximizeBox = False
        formulario.MinimizeBox = False
        formulario.Text = FrmPrincipal.PNomEmpresa + " -->:: " + formNombre
        formulario.Icon = My.Resources.produccionico
        Dim screenHorizontal = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
        Dim screenVertical = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
        formulario.Location = New Point((screenHorizontal - formulario.Width) / 2, (screenVertical - formulario.Height) / 4)
        formulario.Visible = 1
    End Sub
    ''' <summary>
    ''' Adds an "Opciones" root node, with one child per top-level menu item that takes the item's
    ''' Name and is checked when that Name is in arreglo. Nodes are appended to what the tree
    ''' already holds.
    ''' </summary>
    Public Sub Permisos(ByRef menuOpciones As MenuStrip, ByRef trvOpciones As TreeView, ByRef arreglo As String())
        Dim myTreeNode As New TreeNode
        
        Dim smi As New ToolStripMenuItem
        Dim smo As New ToolStripMenuItem
        Dim childNode As New TreeNode
        myTreeNode.Text = "Opciones"
        trvOpciones.Nodes.Add(myTreeNode)
        For i As Integer = 0 To menuOpciones.Items.Count - 1
            childNode = myTreeNode.Nodes.Add(menuOpciones.Items(i).Text)
            childNode.Name = menuOpciones.Items(i).Name
            If buscaOpcion(arreglo, childNode.Name) Then
                childNode.Checked = True
            End If
            smo = CType(menuOpciones.Items(i), ToolStripMenuItem)
            If smo.DropDownItems.Count > 0 Then
                recursiveHijo(smo, childNode, arreglo)
            End If
        Next
        trvOpciones.ExpandAll()

    End Sub

    ''' <summary>
    ''' Entries with empty Text, such as separators, are skipped together with anything below them.
    ''' </summary>
    Private Sub recursiveHijo(ByRef HijoToolStripMenuItem As ToolStripMenuItem, ByRef NodoPadre As TreeNode, ByRef arreglo As String())
        Dim myTreeNode As TreeNode
        Dim separador As New ToolStripSeparator
        Dim TotalHijos As Integer = HijoToolStripMenuItem.DropDownItems.Count - 1
        For j As Integer = 0 To TotalHijos
            Dim textSeparete As String = HijoToolStripMenuItem.DropDownItems(j).Text
            If textSeparete <> "" Then
                myTreeNode = NodoPadre.Nodes.Add(HijoToolStripMenuItem.DropDownItems(j).Text)
                myTreeNode.Name = HijoToolStripMenuItem.DropDownItems(j).Name
                If buscaOpcion(arreglo, myTreeNode.Name) Then
                    myTreeNode.Checked = True
                End If

                Dim smo As ToolStripMenuItem = CType(HijoToolStripMenuItem.DropDownItems(j), ToolStripMenuItem)
                If smo.DropDownItems.Count > 0 Then
                    recursiveHijo(smo, myTreeNode, arreglo)
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Appends the Name of each checked node, except the node titled "Opciones", to whatever
    ''' opciones already holds, then drops the trailing comma. For example, checked mnuA and mnuB
    ''' give "mnuA,mnuB". If nothing was collected, band becomes 1; otherwise band is left
    ''' unchanged.
    ''' </summary>
    Public Function obtenerOpciones(ByRef arbolMenu As TreeView, ByRef opciones As String, ByRef band As Integer) As String
        For Each n As TreeNode In arbolMenu.Nodes
            arbolRecursivo(n, opciones)
        Next
        If Len(opciones) = 0 Then
            band = 1
            opciones = ""
        Else
            opciones = Mid(opciones, 1, (Len(opciones) - 1))
        End If
        Return opciones
    End Function

    ''' <summary>
    ''' Handles a node before its children, so Names come out in tree order.
    ''' </summary>
    Private Function arbolRecursivo(ByVal n As TreeNode, ByRef opciones As String) As String
        If n.Checked = True Then
            If n.Text <> "Opciones" Then
                opciones = opciones + n.Name + ","
            End If

        End If
        For Each n1 As TreeNode In n.Nodes
            arbolRecursivo(n1, opciones)
        Next
        Return opciones
    End Function
    ''' <summary>
    ''' Enables each item whose Name matches one of the user's idacceso values and disables the
    ''' rest, through all sub-menus. Children of a disabled item are still judged on their own
    ''' Names.
    ''' </summary>
    Public Sub configuraMenu(ByRef menu As MenuStrip, ByRef idUser As Integer)
        Dim smo As New ToolStripMenuItem
        Dim dtaccesos As DataTable = ICLSDevuelveDts.DevuelveDTS(" idacceso ", " tblaccesostks ", " WHERE iduser=" & idUser, 0).Tables(0)
        ' VB array bounds are upper indices, so this has Rows.Count + 1 slots and the last one
        ' stays Nothing.
        Dim opcMenu(dtaccesos.Rows.Count) As String
        For i As Integer = 0 To dtaccesos.Rows.Count - 1
            opcMenu(i) = dtaccesos.Rows(i).Item(0).ToString.Trim
        Next
        For i As Integer = 0 To menu.Items.Count - 1
            If buscaOpcion(opcMenu, menu.Items(i).Name) Then
                menu.Items(i).Enabled = True
            Else
                menu.Items(i).Enabled = False
            End If
            smo = CType(menu.Items(i), ToolStripMenuItem)
            If smo.DropDownItems.Count > 0 Then
                recusivemenu(smo, opcMenu)
            End If
        Next
    End Sub

    Private Sub recusivemenu(ByRef toolStripSubmenu As ToolStripMenuItem, ByRef opcMenu As String())
        Dim itemHijoToolStripMenuItem As ToolStripMenuItem
        For j As Integer = 0 To toolStripSubmenu.DropDownItems.Count - 1
            ' Entries with empty Text keep their Enabled state, and their sub-items are not
            ' visited.
            Dim textSeparete As String = toolStripSubmenu.DropDownItems(j).Text
            If textSeparete <> "" Then
                If buscaOpcion(opcMenu, toolStripSubmenu.DropDownItems(j).Name) Then
                    toolStripSubmenu.DropDownItems(j).Enabled = True
                Else
                    toolStripSubmenu.DropDownItems(j).Enabled = False
                End If

                itemHijoToolStripMenuItem = CType(toolStripSubmenu.DropDownItems(j), ToolStripMenuItem)
                If itemHijoToolStripMenuItem.DropDownItems.Count > 0 Then
                    recusivemenu(itemHijoToolStripMenuItem, opcMenu)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Linear search that returns 1 on the first match and 0 otherwise; If treats these values as
    ''' True and False.
    ''' </summary>
    Private Function buscaOpcion(ByRef opcionArray As String(), ByRef valor As String) As Byte
        For i As Integer = 0 To opcionArray.Length - 1
            If valor = opcionArray(i) Then
                buscaOpcion = 1
                Exit Function
            End If
        Next
        buscaOpcion = 0
    End Function
    ''' <summary>
    ''' Same search and result as buscaOpcion.
    ''' </summary>
    Private Function buscaCheck(ByRef opcionArray As String(), ByRef valor As String) As Byte
        For i As Integer = 0 To opcionArray.Length - 1
            If valor = opcionArray(i) Then
                buscaCheck = 1
                Exit Function
            End If
        Next
        buscaCheck = 0
    End Function
End Class
End Namespace
