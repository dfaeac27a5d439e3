''' <summary>
''' A list control drawn on the View base class, where each row is an item whose subitems fill the
''' columns after the first. Rows sit in a collection that raises Changed on Add, Insert and Remove.
''' The control handles that event by recomputing TotalHeight from the row count and repainting. A
''' subitem's Text or Tag change goes up to its subitem collection, then to its owning item, but no
''' further. A mouse click toggles a row's Selected flag and adds it to, or removes it from,
''' SelectedItems. The type converters let the designer rebuild items and subitems through their
''' parameterless constructors.
''' </summary>
Public Class ListViewEx
    Inherits View

    ''' <summary>
    ''' The WithEvents declaration connects this collection's Changed event to OnItemsChanged, which
    ''' is how row changes reach the layout and paint code.
    ''' </summary>
    Private WithEvents mItems As ListViewExItemCollection = New ListViewExItemCollection(Me)
    ''' <summary>
    ''' OnMouseDown adds and removes rows here at the same time it sets their Selected flag. No
    ''' handler is attached to this collection's Changed event, so changing it does not resize or
    ''' repaint the control.
    ''' </summary>
    Private WithEvents mSelectedItems As ListViewExItemCollection = New ListViewExItemCollection(Me)

    'Provide access to collections
    '-----------------------------------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> Public ReadOnly Property Items() As ListViewExItemCollection
        Get
            ' Returns the live collection. The attribute on this property makes the designer
            ' serialize the rows it contains, not replace the collection object.
            Return mItems
        End Get
    End Property

    Public ReadOnly Property SelectedItems() As ListViewExItemCollection
        Get
            Return mSelectedItems
        End Get
    End Property

    'Called by the collection when its content changes
    '-----------------------------------------------------------------
    Public Event ItemsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Each row is RowHeight tall, so 10 rows with RowHeight 18 give TotalHeight 180 for the scroll
    ''' range. The event is raised again with the sender the collection passed in.
    ''' </summary>
    Protected Friend Sub OnItemsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItems.Changed
        TotalHeight = mItems.Count * RowHeight
        Invalidate()
        RaiseEvent ItemsChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The row's top is its index times RowHeight, pushed below the header and pulled up by the
    ''' scroll offset. For example, row 3 with RowHeight 20, HeaderHeight 24 and VScroll.Value 30
    ''' gives 60 + 24 - 30 = 54. The height is RowHeight - 1, which leaves a one-pixel gap between
    ''' rows. The width leaves room for the border, and also for the scrollbar when it is shown.
    ''' </summary>
    Private Function GetItemBounds(ByVal item As Integer) As Rectangle
        If VScroll.Visible Then
            Return New Rectangle(1, (item * RowHeight) + HeaderHeight - VScroll.Value, Me.Width - 4 - VScroll.Width, RowHeight - 1)
        Else
            Return New Rectangle(1, (item * RowHeight) + HeaderHeight - VScroll.Value, Me.Width - 4, RowHeight - 1)
        End If
    End Function

    ''' <summary>
    ''' IndexOf gives -1 for an item that is not in Items, which places the rectangle one row above
    ''' row 0.
    ''' </summary>
    Private Function GetItemBounds(ByVal item As ListViewExItem) As Rectangle
        Return GetItemBounds(mItems.IndexOf(item))
    End Function

    ''' <summary>
    ''' Paints only the rows that cross the clip rectangle r. It fills and outlines selected rows,
    ''' then writes the item text in column 0 and each subitem in the column after it.
    ''' </summary>
    Protected Overrides Sub DrawItems(ByVal g As System.Drawing.Graphics, ByVal r As System.Drawing.Rectangle)
        Dim selectedBrush As New SolidBrush(SelectedColor)
        Dim i As Integer
        Dim item As ListViewExItem
        Dim itemR As Rectangle
        Dim colR As Rectangle
        Dim subItem As ListViewExSubItem
        Dim j As Integer

        ' Recomputed on every paint as well as on each collection change, so the scroll range
        ' follows the row count even when the Changed event did not fire.
        TotalHeight = mItems.Count * RowHeight

        For i = 0 To mItems.Count - 1
            item = mItems.Item(i)
            itemR = GetItemBounds(i)
            ' The subitem loop below overwrites colR, so it is reset to column 0 for each row.
            colR = GetColBounds(0)

            ' Rows are laid out top to bottom in index order. Rows that end above the clip area
            ' are skipped, and the first row that starts below it ends the loop.
            If itemR.Bottom < r.Top Then
                Continue For
            End If

            If itemR.Top > r.Bottom Then
                Exit For
            End If

            If item.Selected = True Then
                g.FillRectangle(selectedBrush, itemR)
                g.DrawRectangle(SystemPens.Highlight, itemR)
            End If

            ' ClipText receives column 0's width. The text starts one pixel inside the column and
            ' one pixel below the row top.
            g.DrawString(ClipText(item.Text, g, colR.Width), Font, SystemBrushes.WindowText, colR.Left + 1, itemR.Top + 1)

            ' Subitem j is drawn in column j + 1, because column 0 holds the item's own text.
            For j = 0 To item.SubItems.Count - 1
                subItem = item.SubItems.Item(j)
                ' An exception from GetColBounds stops this row's remaining subitems from being
                ' drawn, and painting moves on to the next row.
                Try
                    colR = GetColBounds(j + 1)
                Catch
                    Exit For
                End Try

                g.DrawString(ClipText(subItem.Text, g, colR.Width), Font, SystemBrushes.WindowText, colR.Left + 1, itemR.Top + 1)
            Next
        Next
        ' The brush was created once for the whole paint pass and is released here after every row
        ' is drawn.
        selectedBrush.Dispose()
    End Sub

    ''' <summary>
    ''' The base handler runs first. Then the click is tested against each row's rectangle, and only
    ''' the first row hit is toggled. A click that hits no row changes nothing and does not repaint.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)

        Dim i As Integer
        For i = 0 To mItems.Count - 1
            If MouseInRect(e, GetItemBounds(i)) Then
                ' Whether the row counts as selected is read from membership in SelectedItems, not
                ' from the row's own Selected flag. Both are then flipped together.
                If mSelectedItems.Contains(mItems.Item(i)) Then
                    mItems.Item(i).Selected = False
                    mSelectedItems.Remove(mItems.Item(i))
                Else
                    mItems.Item(i).Selected = True
                    mSelectedItems.Add(mItems.Item(i))
                End If

                Invalidate()

                Exit For
            End If
        Next

    End Sub

End Class

''' <summary>
''' A typed list of rows built on CollectionBase, with a reference back to the owning control.
''' Changed is raised by Add, Insert and Remove only. Replacing a row through Item does not raise
''' it.
''' </summary>
<Serializable()> _
Public Class ListViewExItemCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Set once by the constructor.
    ''' </summary>
    Private mListViewEx As ListViewEx

    Public Sub New(ByVal view As ListViewEx)
        mListViewEx = view
    End Sub

    Public ReadOnly Property ListViewEx() As ListViewEx
        Get
            Return mListViewEx
        End Get
    End Property

    ''' <summary>
    ''' The setter replaces a row without raising Changed.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As ListViewExItem
        Get
            Return CType(List.Item(index), ListViewExItem)
        End Get
        Set(ByVal Value As ListViewExItem)
            List.Item(index) = CType(Value, Object)
        End Set
    End Property

    ''' <summary>
    ''' Returns the index at which the row was stored, and raises Changed after the row is in the
    ''' list.
    ''' </summary>
    Public Function Add(ByVal value As ListViewExItem) As Integer
        Dim i As Integer = List.Add(CType(value, Object))

        Me.OnChanged(Me, New System.EventArgs)

        Return i
    End Function

    ''' <summary>
    ''' Creates a row with the given text and goes through the other Add overload, so Changed is
    ''' raised once. Returns the new row, not its index.
    ''' </summary>
    Public Function Add(ByVal text As String) As ListViewExItem
        Dim itm As New ListViewExItem
        itm.Text = text
        Me.Add(itm)

        Return itm
    End Function

    ''' <summary>
    ''' Returns -1 when the row is not in the list.
    ''' </summary>
    Public Function IndexOf(ByVal value As ListViewExItem) As Integer
        Return List.IndexOf(CType(value, Object))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ListViewExItem)
        List.Insert(index, CType(value, Object))
        Me.OnChanged(Me, New System.EventArgs)
    End Sub

    Public Sub Remove(ByVal value As ListViewExItem)
        List.Remove(CType(value, Object))
        Me.OnChanged(Me, New System.EventArgs)
    End Sub

    Public Function Contains(ByVal value As ListViewExItem) As Boolean
        Return List.Contains(CType(value, Object))
    End Function

    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raises Changed with whatever sender it is given. The collection's own methods pass
    ''' themselves.
    ''' </summary>
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub

End Class

''' <summary>
''' Holds one row: its text, a tag, a selection flag and its subitems. Setting Text or Selected
''' raises no event. Tag raises Changed only when a different object is assigned, and subitem
''' collection changes are forwarded as this item's Changed.
''' </summary>
<System.ComponentModel.TypeConverterAttribute(GetType(ListViewExItemTypeConverter)), Serializable()> _
Public Class ListViewExItem
    'Data container for one item
    '--------------------------------------------
    Private mText As String
    Private mTag As Object
    Private mSelected As Boolean = False
    ''' <summary>
    ''' The collection receives this item as its owner. WithEvents routes its Changed event to
    ''' OnChanged.
    ''' </summary>
    Private WithEvents mSubItems As ListViewExSubItemCollection = New ListViewExSubItemCollection(Me)

    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            mText = Value
        End Set
    End Property

    Public Property Tag() As Object
        Get
            Return mTag
        End Get
        Set(ByVal newVal As Object)
            ' References are compared, so assigning the same object again raises nothing.
            If mTag Is newVal Then Exit Property
            mTag = newVal
            OnChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property

    'Provide access to subitems via collection
    '-------------------------------------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> Public ReadOnly Property SubItems() As ListViewExSubItemCollection
        Get
            Return mSubItems
        End Get
    End Property

    ''' <summary>
    ''' The type converter's InstanceDescriptor points at this parameterless constructor.
    ''' </summary>
    Public Sub New()
    End Sub

    'Called by our subitem collection when content changes
    '-----------------------------------------------------------
    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Forwards the sender unchanged. That sender is either the subitem collection or, for a Text
    ''' or Tag edit, the subitem itself.
    ''' </summary>
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSubItems.Changed
        RaiseEvent Changed(sender, e)
    End Sub

End Class

''' <summary>
''' A typed list of subitems that knows its owning row. Add and Insert subscribe to each subitem's
''' Changed event and Remove unsubscribes, so edits to a contained subitem come out as this
''' collection's Changed.
''' </summary>
<Serializable()> _
Public Class ListViewExSubItemCollection
    Inherits CollectionBase

    'Data container for multiple collection items
    '---------------------------------------------------
    Private mOwnerItem As ListViewExItem

    Public Sub New(ByVal item As ListViewExItem)
        mOwnerItem = item
    End Sub

    'provide access to our item collection
    '-------------------------------------------

    Public ReadOnly Property OwnerItem() As ListViewExItem
        Get
            Return mOwnerItem
        End Get
    End Property

    Default Public Property Item(ByVal index As Integer) As ListViewExSubItem
        Get
            Return CType(List.Item(index), ListViewExSubItem)
        End Get
        Set(ByVal Value As ListViewExSubItem)
            List.Item(index) = CType(Value, Object)
        End Set
    End Property

    'Add method to create a new object directly and add it into the collection
    '----------------------------------------------------------------------------
    Public Function Add(ByVal value As ListViewExSubItem) As Integer
        Dim i As Integer = List.Add(CType(value, Object))
        ' From here on, Text or Tag edits on this subitem re-raise Changed through this collection
        ' with the subitem as sender.
        AddHandler value.Changed, AddressOf OnChanged
        Me.OnChanged(Me, New System.EventArgs)

        Return i
    End Function

    Public Function Add(ByVal text As String) As ListViewExSubItem
        Dim itm As New ListViewExSubItem
        itm.Text = text
        ' Goes through the typed Add, so the handler is attached and Changed is raised.
        Me.Add(itm)

        Return itm
    End Function

    ''' <summary>
    ''' Each element goes through Add, so an array of N subitems raises Changed N times.
    ''' </summary>
    Public Sub AddRange(ByVal values As ListViewExSubItem())
        Dim value As ListViewExSubItem
        For Each value In values
            Me.Add(value)
        Next
    End Sub

    'Other collection methods
    '-------------------------------------------------------------------
    Public Function IndexOf(ByVal value As ListViewExSubItem) As Integer
        Return List.IndexOf(CType(value, Object))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ListViewExSubItem)
        List.Insert(index, CType(value, Object))
        AddHandler value.Changed, AddressOf OnChanged
        Me.OnChanged(Me, New System.EventArgs)
    End Sub

    Public Sub Remove(ByVal value As ListViewExSubItem)
        List.Remove(CType(value, Object))
        ' Detaching here stops a removed subitem from raising Changed through this collection.
        RemoveHandler value.Changed, AddressOf OnChanged
        Me.OnChanged(Me, New System.EventArgs)
    End Sub

    Public Function Contains(ByVal value As ListViewExSubItem) As Boolean
        Return List.Contains(CType(value, Object))
    End Function

    'Raise our own event when the collection changes
    '------------------------------------------------------------
    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub

End Class

''' <summary>
''' Holds one cell's text and tag. Changed is raised only when Text gets a different value or Tag
''' gets a different object.
''' </summary>
<System.ComponentModel.TypeConverterAttribute(GetType(ListViewExSubItemTypeConverter)), Serializable()> _
Public Class ListViewExSubItem
    'Data container for one subitem
    '-------------------------------------------------
    Private mText As String
    Private mTag As Object

    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            ' Assigning text equal to the current value raises nothing.
            If Not mText = Value Then
                mText = Value
                OnChanged(Me, New System.EventArgs)
            End If
        End Set
    End Property

    Public Property Tag() As Object
        Get
            Return mTag
        End Get
        Set(ByVal newVal As Object)
            If mTag Is newVal Then Exit Property
            mTag = newVal
            OnChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub

End Class

''' <summary>
''' Tells the designer to write a row as a call to ListViewExItem's parameterless constructor. The
''' False passed to InstanceDescriptor marks the description as incomplete, so the designer then
''' writes the row's properties separately. Any other target type goes to the base TypeConverter.
''' </summary>
Public Class ListViewExItemTypeConverter
    Inherits System.ComponentModel.TypeConverter

    Public Overloads Overrides Function CanConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal destType As System.Type) As Boolean
        If destType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) Then
            Return True
        End If

        Return MyBase.CanConvertTo(context, destType)
    End Function

    Public Overloads Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destType As Type) As Object
        If destType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) AndAlso TypeOf value Is ListViewExItem Then
            Dim item As ListViewExItem = CType(value, ListViewExItem)
            Dim cons As System.Reflection.ConstructorInfo = GetType(ListViewExItem).GetConstructor(New Type() {})
            Return New System.ComponentModel.Design.Serialization.InstanceDescriptor(cons, New Object() {}, False)
        Else
            Return MyBase.ConvertTo(context, culture, value, destType)
        End If

    End Function

End Class

''' <summary>
''' Does the same for subitems, using ListViewExSubItem's parameterless constructor with the
''' description marked incomplete.
''' </summary>
Public Class ListViewExSubItemTypeConverter
    Inherits System.ComponentModel.TypeConverter

    Public Overloads Overrides Function CanConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal destType As System.Type) As Boolean
        If destType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) Then
            Return True
        End If

        Return MyBase.CanConvertTo(context, destType)
    End Function

    Public Overloads Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destType As Type) As Object
        If destType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) AndAlso TypeOf value Is ListViewExSubItem Then
            Dim item As ListViewExSubItem = CType(value, ListViewExSubItem)
            Dim cons As System.Reflection.ConstructorInfo = GetType(ListViewExSubItem).GetConstructor(New Type() {})
            Return New System.ComponentModel.Design.Serialization.InstanceDescriptor(cons, New Object() {}, False)
        Else
            Return MyBase.ConvertTo(context, culture, value, destType)
        End If

    End Function

End Class
