' Provides a custom-painted, scrollable multi-column control base with a header row, plus the
' item, column and column-collection types it uses. A Column raises Changed from its Text and
' Width setters; ColumnCollection forwards that event, and the View repaints and raises its own
' ColumnsChanged. Each paint fills the background, lets the subclass draw rows, lays out the
' scroll bars, then draws the headers and the border on top. Subclasses must implement DrawItems
' and keep TotalHeight current, and BeginUpdate stops painting until EndUpdate. An Item keeps its
' selected flag in step with its view's SelectedItems and toggles it when a mouse press lands
' inside its Bounds.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.ComponentModel.Design.Serialization
Imports System.Reflection
Imports System.Globalization

''' <summary>
''' A row entry bound to one view and an optional parent node.
''' </summary>
Public Class Item
    ''' <summary>
    ''' ParentNode may be omitted, leaving it Nothing.
    ''' </summary>
    Public Sub New(ByVal v As TreeListView, Optional ParentNode As Node = Nothing)
        mView = v
        mParentNode = ParentNode
    End Sub

    Private mView As TreeListView
    Public ReadOnly Property View() As TreeListView
        Get
            Return mView
        End Get
    End Property

    Private mParentNode As Node
    Public ReadOnly Property ParentNode() As Node
        Get
            Return mParentNode
        End Get
    End Property

    Private mText As String
    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            mText = Value
        End Set
    End Property

    Private mSelected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            ' The early exit means SelectedItems gets one Add per switch to True and one Remove
            ' per switch to False, never a repeat.
            If mSelected = Value Then Exit Property
            mSelected = Value
            If mSelected Then
                mView.SelectedItems.Add(Me)
            Else
                mView.SelectedItems.Remove(Me)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Friend, so other code in the assembly assigns it; HitTest treats it as the clickable area in
    ''' control coordinates.
    ''' </summary>
    Friend mBounds As Rectangle
    Public ReadOnly Property Bounds() As Rectangle
        Get
            Return mBounds
        End Get
    End Property

    ''' <summary>
    ''' A press is ignored when the parent node has its own parent that is not expanded. The bounds
    ''' test is half-open: with X=10 and Width=50, x from 10 to 59 hits and 60 misses. On a hit,
    ''' MouseDown is raised first, then selection toggles, then the view repaints to show the
    ''' highlight.
    ''' </summary>
    Protected Friend Sub HitTest(e As MouseEventArgs)
        If (Not mParentNode.ParentNode Is Nothing) Then
            If (mParentNode.ParentNode.State <> NodeState.Expanded) Then
                Return
            End If
        End If
        If (e.X < mBounds.X OrElse e.X >= (mBounds.X + mBounds.Width) OrElse e.Y < mBounds.Y OrElse e.Y >= (mBounds.Y + mBounds.Height)) Then Return
        OnMouseDown(Me, e)
        Selected = (Not Selected)
        mView.Invalidate()
    End Sub

    Public Event MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
    Protected Friend Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub
End Class

''' <summary>
''' Derived classes must implement DrawItems and set TotalHeight so the scroll range matches the
''' content.
''' </summary>
Public MustInherit Class View
    Inherits Control

    ''' <summary>
    ''' Child scroll bars stay hidden until content overflows; SetupScrolls repositions them on
    ''' every paint.
    ''' </summary>
    Friend WithEvents VScroll As VScrollBar = New VScrollBar
    Friend WithEvents HScroll As HScrollBar = New HScrollBar

    Protected RowHeight As Integer
    Protected HeaderHeight As Integer


    Public Sub New()
        VScroll.Minimum = 0
        ' RowHeight still holds zero here; OnFontChanged resets SmallChange once a row height is
        ' computed.
        VScroll.SmallChange = RowHeight
        VScroll.Parent = Me
        VScroll.Hide()

        HScroll.Minimum = 0
        HScroll.SmallChange = 32
        HScroll.Parent = Me
        HScroll.Hide()

        AddHandler VScroll.Scroll, AddressOf OnScroll
        AddHandler HScroll.Scroll, AddressOf OnScroll

        ' Column edits arrive here through ColumnCollection.Changed, which turns them into a
        ' repaint.
        AddHandler mColumns.Changed, AddressOf OnColumnsChanged

        ' With UserPaint, AllPaintingInWmPaint and Opaque, OnPaint does all drawing, background
        ' included, which is why DrawBackground runs first.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.Opaque, True)

        SetStyle(ControlStyles.Selectable, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserMouse, True)

        BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Cleared by BeginUpdate and set again by EndUpdate; OnPaint skips everything while it is
    ''' False.
    ''' </summary>
    Private AllowPaint As Boolean = True

    Private mSelectedColor As Color = Color.FromArgb(192, 192, 255)
    <DefaultValue(GetType(Color), "192, 192, 255")> _
    Public Property SelectedColor() As Color
        Get
            Return mSelectedColor
        End Get
        Set(ByVal Value As Color)
            If Not mSelectedColor.Equals(Value) Then
                mSelectedColor = Value
                Invalidate()
            End If
        End Set
    End Property

    Private mBackColor As Color = SystemColors.Window
    ''' <summary>
    ''' Shadows hides Control.BackColor; DrawBackground reads only mBackColor, so painting follows
    ''' this property.
    ''' </summary>
    <DefaultValue(GetType(Color), "Window")> _
    Public Shadows Property BackColor() As Color
        Get
            Return mBackColor
        End Get
        Set(ByVal Value As Color)
            If Not mBackColor.Equals(Value) Then
                mBackColor = Value
                Invalidate()
            End If
        End Set
    End Property

    Private WithEvents mColumns As New ColumnCollection
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Columns() As ColumnCollection
        Get
            Return mColumns
        End Get
    End Property

    ''' <summary>
    ''' Width needed for all columns plus the vertical bar if shown, e.g. columns of 100 and 75 with
    ''' a 17-pixel bar give 192; SetupScrolls compares it with the client width.
    ''' </summary>
    Private ReadOnly Property TotalWidth() As Integer
        Get
            Dim Total As Integer = 0
            For i As Integer = 0 To mColumns.Count - 1
                Total += mColumns(i).Width
            Next
            If VScroll.Visible Then
                Total += VScroll.Width
            End If
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' The area under the header row and inside the border where the rows are drawn, less the
    ''' scroll bars that are shown.
    ''' </summary>
    Protected ReadOnly Property Viewport() As Rectangle
        Get
            ' A 2-pixel border is left on every side: a 200x150 client with HeaderHeight 18 and no
            ' bars yields (2, 20, 196, 128). Math.Max keeps the size non-negative on very small
            ' controls.
            Dim r As Rectangle = ClientRectangle
            Dim w As Integer = r.Width - 4
            Dim h As Integer = r.Height - HeaderHeight - 4
            If VScroll.Visible Then w -= VScroll.Width
            If HScroll.Visible Then h -= HScroll.Height
            Return New Rectangle(r.Left + 2, r.Top + HeaderHeight + 2, Math.Max(w, 0), Math.Max(h, 0))
        End Get
    End Property

    ''' <summary>
    ''' Pixel height of all rows; SetupScrolls adds the header and border before comparing with the
    ''' client height.
    ''' </summary>
    Private mTotalHeight As Integer
    Protected Property TotalHeight() As Integer
        Get
            Return mTotalHeight
        End Get
        Set(ByVal Value As Integer)
            mTotalHeight = Value
        End Set
    End Property

    Public Event Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
    ''' <summary>
    ''' Shared by both scroll bars; the repaint picks up the new Value as the drawing offset.
    ''' </summary>
    Protected Friend Sub OnScroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        Invalidate()
        RaiseEvent Scroll(sender, e)
    End Sub

    Public Event ColumnsChanged(ByVal sender As Object, ByVal e As EventArgs)
    Protected Friend Sub OnColumnsChanged(ByVal sender As Object, ByVal e As EventArgs)
        Invalidate()
        RaiseEvent ColumnsChanged(sender, e)
    End Sub

    ''' <summary>
    ''' No nesting count is kept, so a single EndUpdate resumes painting.
    ''' </summary>
    Public Sub BeginUpdate()
        AllowPaint = False
    End Sub

    Public Sub EndUpdate()
        AllowPaint = True
        Invalidate()
    End Sub

    Protected MustOverride Sub DrawItems(ByVal g As Graphics, ByVal r As Rectangle)

    ''' <summary>
    ''' Rows are drawn before headers so the header row covers rows scrolled up beneath it; scroll
    ''' bars are laid out mid-paint from the current TotalHeight.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If Not AllowPaint Then Exit Sub

        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = ClientRectangle
        DrawBackground(g, r)
        DrawItems(g, r)
        ' Needed height is content plus header plus the 4 pixels of border.
        SetupScrolls(r, mTotalHeight + HeaderHeight + 4)
        DrawColumns(g, r)
        DrawBorder(g, r)
    End Sub

    ''' <summary>
    ''' A visible horizontal bar adds its height to the needed height. Example: r.Height 200 and
    ''' TotalHeight 250 show the vertical bar with Maximum 250, LargeChange 200, and Value held at
    ''' or below 50.
    ''' </summary>
    Private Sub SetupScrolls(ByVal r As Rectangle, ByVal TotalHeight As Integer)
        Dim WasHScroll = HScroll.Visible
        Dim WasVScroll = VScroll.Visible
        If HScroll.Visible Then
            TotalHeight += HScroll.Height
        End If
        If TotalHeight > r.Height Then
            VScroll.Top = r.Top + 1
            VScroll.Left = r.Right - 5 - VScroll.Width
            VScroll.Maximum = TotalHeight
            VScroll.LargeChange = r.Height

            If HScroll.Visible Then
                VScroll.Height = r.Height - 4 - HScroll.Height
            Else
                VScroll.Height = r.Height - 2
            End If

            ' The clamp keeps the scroll position valid after content shrinks or the control
            ' grows.
            If VScroll.Value > TotalHeight - r.Height Then
                VScroll.Value = TotalHeight - r.Height
            End If

            VScroll.Show()
        Else
            VScroll.Hide()
            VScroll.Value = 0
        End If
        ' TotalWidth is read after the vertical bar's visibility is settled, so it includes that
        ' bar's width.
        If TotalWidth > r.Width Then
            HScroll.Top = r.Bottom - 5 - HScroll.Height
            HScroll.Left = r.Left + 1
            HScroll.Maximum = TotalWidth
            HScroll.LargeChange = r.Width

            If VScroll.Visible Then
                HScroll.Width = r.Width - 4 - VScroll.Width
            Else
                HScroll.Width = r.Width - 2
            End If

            If HScroll.Value > TotalWidth - r.Width Then
                HScroll.Value = TotalWidth - r.Width
            End If

            HScroll.Show()
        Else
            HScroll.Hide()
            HScroll.Value = 0
        End If
        ' This pass was laid out with the old visibility, so a change asks for one more paint with
        ' the new layout.
        If WasHScroll <> HScroll.Visible OrElse WasVScroll <> VScroll.Visible Then
            Invalidate()
        End If
    End Sub

    Private Sub DrawBackground(ByVal g As Graphics, ByVal r As Rectangle)
        Using b As New SolidBrush(mBackColor)
            g.FillRectangle(b, r)
        End Using
    End Sub

    ''' <summary>
    ''' After the columns, a filler header covers the space from the summed widths to 5 pixels short
    ''' of the right edge.
    ''' </summary>
    Private Sub DrawColumns(ByVal g As Graphics, ByVal r As Rectangle)
        Dim TotalWidth As Integer = 1
        For i As Integer = 0 To mColumns.Count - 1
            Dim c As Column = mColumns(i)
            Dim b As Rectangle = GetColBounds(i)
            g.FillRectangle(SystemBrushes.Control, b)
            ' Text is centred vertically: (HeaderHeight minus font height) / 2, less one pixel,
            ' from the header top.
            g.DrawString(ClipText(c.Text, g, c.Width), Font, SystemBrushes.ControlText, b.Left + 2, b.Top + (HeaderHeight - Font.GetHeight) / 2 - 1)
            ControlPaint.DrawBorder3D(g, b, Border3DStyle.Raised)
            TotalWidth += c.Width
        Next
        If TotalWidth < r.Width Then
            Dim rr As New Rectangle(TotalWidth, 2, r.Width - TotalWidth - 5, HeaderHeight)
            g.FillRectangle(SystemBrushes.Control, rr)
            ControlPaint.DrawBorder3D(g, rr, Border3DStyle.Raised)
        End If
    End Sub

    ''' <summary>
    ''' The corner square where both bars meet is filled with the control colour instead of showing
    ''' the background.
    ''' </summary>
    Private Sub DrawBorder(ByVal g As Graphics, ByVal r As Rectangle)
        ControlPaint.DrawBorder3D(g, r, Border3DStyle.Sunken)
        If VScroll.Visible AndAlso HScroll.Visible Then
            g.FillRectangle(SystemBrushes.Control, VScroll.Left, HScroll.Top, VScroll.Width, HScroll.Height)
        End If
    End Sub

    ''' <summary>
    ''' Left edge is the sum of earlier widths minus HScroll.Value: widths 100 and 75 scrolled by 30
    ''' place column 1 at x=70, width 75, top 2.
    ''' </summary>
    Protected Function GetColBounds(ByVal col As Integer) As Rectangle
        Dim TotalWidth As Integer = 0
        For i As Integer = 0 To col - 1
            TotalWidth += mColumns(i).Width
        Next
        Dim r As New Rectangle(TotalWidth - HScroll.Value, 2, mColumns(col).Width, HeaderHeight)
        Return r
    End Function

    ''' <summary>
    ''' The right edge is exclusive and the bottom edge inclusive.
    ''' </summary>
    Protected Function MouseInRect(ByVal e As MouseEventArgs, ByVal r As Rectangle) As Boolean
        Return (e.X >= r.Left AndAlso e.X < r.Right AndAlso e.Y >= r.Top AndAlso e.Y <= r.Bottom)
    End Function

    ''' <summary>
    ''' Characters are dropped from the end with "..." appended until the measured width fits; for
    ''' an 11-character text the first try keeps 8 characters plus the dots.
    ''' </summary>
    Protected Function ClipText(ByVal text As String, ByVal g As Graphics, ByVal ToWidth As Integer) As String
        If g.MeasureString(text, Font).Width <= ToWidth Then Return text
        For i As Integer = text.Length - 3 To 1 Step -1
            Dim s As String = text.Substring(0, i) + "..."
            If g.MeasureString(s, Font).Width <= ToWidth Then
                Return s
            End If
        Next
    End Function

    ''' <summary>
    ''' Column drag state: OnMouseMove sets TheColumn and ColSizeHover while hovering, OnMouseDown
    ''' starts sizing from them, and OnMouseUp ends it.
    ''' </summary>
    Dim LeftHeld As Boolean = False
    Dim TheColumn As Integer
    Dim ColSizing As Boolean = False
    Dim ColSizeHover As Boolean = False
    Dim ColStartDrag As Integer
    Dim OrigColWidth As Integer
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' During a drag the width is the original plus mouse travel: original 75, press at x=180,
        ' mouse at 200 gives 95. Positions left of the column's left edge plus 14 are ignored, so
        ' it stays roughly 14 pixels or wider.
        If ColSizing Then
            Dim r As Rectangle = GetColBounds(TheColumn)
            If e.X < r.Left + 14 Then Exit Sub
            mColumns(TheColumn).Width = OrigColWidth + (e.X - ColStartDrag)
            Invalidate()
        Else
            ' The grab zone runs from 3 pixels left of a column's right edge to 3 pixels right of
            ' it, above HeaderHeight; the first matching column wins, otherwise the cursor is
            ' reset.
            For i = 0 To mColumns.Count - 1
                Dim r As Rectangle = GetColBounds(i)
                If (e.X >= r.Right - 3 AndAlso e.X < r.Right + 4) AndAlso e.Y < HeaderHeight Then
                    Cursor = Cursors.VSplit
                    ColSizeHover = True
                    TheColumn = i
                    Exit For
                Else
                    Cursor = Cursors.Default
                    ColSizeHover = False
                End If
            Next
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LeftHeld = True
        End If
        ' Sizing starts only when a left press is within the top RowHeight pixels and an edge is
        ' being hovered. TheColumn then comes from the last mouse move.
        If e.Y < RowHeight AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            If Not ColSizeHover Then Exit Sub
            ColSizing = True
            ColStartDrag = e.X
            OrigColWidth = mColumns(TheColumn).Width
        End If
    End Sub

    ''' <summary>
    ''' Releasing the left button ends a drag; the width was already applied while moving.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LeftHeld = False
            If ColSizing Then
                ColSizing = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Row and header heights follow the font: a font height of 15 gives RowHeight 17 and
    ''' HeaderHeight 21, the Single results rounded on assignment to Integer.
    ''' </summary>
    Protected Overrides Sub OnFontChanged(ByVal e As System.EventArgs)
        MyBase.OnFontChanged(e)
        RowHeight = Font.GetHeight + 2
        VScroll.SmallChange = RowHeight
        HeaderHeight = Font.GetHeight + 6
        Invalidate()
    End Sub

    ''' <summary>
    ''' Wheel delta is used directly as a pixel offset, so one 120-unit notch up moves the value 120
    ''' toward Minimum. A step that would leave the range snaps to Minimum when scrolling up or to
    ''' Maximum minus LargeChange when scrolling down.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If Me.VScroll.Visible Then
            If Me.VScroll.Value + (1 - e.Delta) <= Me.VScroll.Maximum - Me.VScroll.LargeChange AndAlso Me.VScroll.Value + (0 - e.Delta) >= Me.VScroll.Minimum Then
                Me.VScroll.Value += (0 - e.Delta)
                Me.Invalidate()
            Else
                If (0 - e.Delta) < 1 Then
                    Me.VScroll.Value = Me.VScroll.Minimum
                    Me.Invalidate()
                Else
                    Me.VScroll.Value = Me.VScroll.Maximum - Me.VScroll.LargeChange
                    Me.Invalidate()
                End If
            End If
        End If
    End Sub
End Class
''' <summary>
''' Typed column list; Add and Insert hook each column's Changed and raise Changed themselves, so
''' the view repaints on membership changes and on column edits.
''' </summary>
<Serializable()> _
Public Class ColumnCollection
    Inherits System.Collections.CollectionBase

    Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)

    Default Public Property Item(ByVal index As Integer) As Column
        Get
            Return List.Item(index)
        End Get
        Set(ByVal Value As Column)
            List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As Column) As Integer
        Add = List.Add(value)
        AddHandler value.Changed, AddressOf OnChanged
        OnChanged(Me, New EventArgs)
    End Function

    ''' <summary>
    ''' Inside these overloads the function name Add serves as the return variable, and Add(Add)
    ''' calls the Column overload, which stores and hooks the new column.
    ''' </summary>
    Public Function Add(ByVal text As String) As Column
        Add = New Column
        Add.Text = text
        Add(Add)
    End Function

    ''' <summary>
    ''' Without this overload a new column keeps the 75-pixel default width.
    ''' </summary>
    Public Function Add(ByVal text As String, ByVal width As Integer) As Column
        Add = New Column
        Add.Text = text
        Add.Width = width
        Add(Add)
    End Function

    Public Function IndexOf(ByVal value As Column) As Integer
        IndexOf = List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Column)
        List.Insert(index, value)
        AddHandler value.Changed, AddressOf OnChanged
        OnChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Raises Changed so the view drops the removed column on the next paint.
    ''' </summary>
    Public Sub Remove(ByVal value As Column)
        List.Remove(value)
        OnChanged(Me, New EventArgs)
    End Sub

    Public Function Contains(ByVal value As Column) As Boolean
        Return List.Contains(value)
    End Function

    ''' <summary>
    ''' The original sender is passed on: the column for property edits, the collection for
    ''' membership changes.
    ''' </summary>
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub
End Class

''' <summary>
''' Defaults are the text "Column" and width 75; setters raise Changed only when the value actually
''' differs.
''' </summary>
<Serializable(), _
TypeConverter(GetType(ColumnTypeConverter))> _
Public Class Column
    Private mText As String = "Column"
    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            If mText <> Value Then
                mText = Value
                OnChanged(Me, New EventArgs)
            End If
        End Set
    End Property

    Private mWidth As Integer = 75
    Public Property Width() As Integer
        Get
            Return mWidth
        End Get
        Set(ByVal Value As Integer)
            If mWidth <> Value Then
                mWidth = Value
                OnChanged(Me, New EventArgs)
            End If
        End Set
    End Property

    Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)

    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub
End Class

''' <summary>
''' Lets the designer write each column as a parameterless constructor call; isComplete False then
''' lets the designer write Text and Width as separate statements.
''' </summary>
Public Class ColumnTypeConverter
    Inherits TypeConverter

    Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destType As Type) As Boolean
        If (destType Is GetType(InstanceDescriptor)) Then
            Return True
        End If

        Return MyBase.CanConvertTo(context, destType)
    End Function

    ' This code is called to create the source code
    ' for the object's constructor.
    Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object, ByVal destType As Type) As Object
        ' Any other destination type or value goes to the base converter.
        If (destType Is GetType(InstanceDescriptor) AndAlso TypeOf (value) Is Column) Then
            Dim c As Column = CType(value, Column)

            ' Create an InstanceDescriptor that takes 0 params, the default constructor
            Dim ctor As ConstructorInfo = GetType(Column).GetConstructor(New Type() {})

            ' Return the InstanceDescriptor.  This will cause the Framework
            ' to serialize the constructor seen in the InstanceDescriptor
            ' into source code.
            Return New InstanceDescriptor(ctor, New Object() {}, False)
        End If

        Return MyBase.ConvertTo(context, culture, value, destType)
    End Function
End Class
