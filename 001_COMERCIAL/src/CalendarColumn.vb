' Provides a date column for DataGridView. CalendarColumn builds its cells from a CalendarCell
' template. Each CalendarCell reports DateTime as its value type and CalendarEditingControl as its
' editor, and InitializeEditingControl loads the cell's date into the picker the grid hosts. While
' the user edits, every change in the picker marks the control as changed and tells the grid the
' cell is dirty. The grid then reads the picker's short-date text and converts it back into the
' cell's DateTime value.
Namespace COMERCIAL
''' <summary>
''' A DataGridView column whose cells hold a date and are edited with a DateTimePicker
''' (FRMPLN04's delivery date per line).
''' </summary>
Public Class CalendarColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' The CalendarCell passed here becomes the column's CellTemplate, so each new cell in this
        ' column is cloned from it.
        MyBase.New(New CalendarCell())
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            ' Nothing is let through so the template can be cleared. Any other cell type is
            ' refused because only CalendarCell names CalendarEditingControl as its EditType.
            If value IsNot Nothing AndAlso Not TypeOf value Is CalendarCell Then
                Throw New InvalidCastException("CalendarColumn holds CalendarCell cells only")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class

''' <summary>
''' The cell of CalendarColumn: a short date, edited in a CalendarEditingControl.
''' </summary>
Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        ' Format "d" shows the current culture's short date, the same form the editing control
        ' hands back through ToShortDateString.
        Me.Style.Format = "d"
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The cast holds because EditType made the grid create a CalendarEditingControl, and the
        ' base call above has already prepared that control.
        Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
        ' An empty cell, such as a new row or a DBNull from a bound source, starts the picker at
        ' DefaultNewRowValue instead of failing the DateTime cast.
        If Me.Value Is Nothing OrElse IsDBNull(Me.Value) Then
            ctl.Value = CType(Me.DefaultNewRowValue, DateTime)
        Else
            ctl.Value = CType(Me.Value, DateTime)
        End If
    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(DateTime)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' Read again on every use, so each new row gets the current moment, including the time
            ' of day, and not a fixed date.
            Return DateTime.Now
        End Get
    End Property
End Class

''' <summary>
''' The DateTimePicker that edits a CalendarCell inside the grid.
''' </summary>
Public Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    Private grid As DataGridView
    ''' <summary>
    ''' Set by OnValueChanged and exposed as EditingControlValueChanged, which the grid reads to
    ''' decide whether the cell has changes to commit.
    ''' </summary>
    Private cambiado As Boolean = False
    Private renglon As Integer

    Public Sub New()
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The picker's date is returned as short-date text in the current culture, and the
            ' grid parses it back into the cell's DateTime.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            ' Values that are not strings are ignored, and a string that DateTime.Parse cannot
            ' read throws.
            If TypeOf value Is String Then
                Me.Value = DateTime.Parse(CStr(value))
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Value.ToShortDateString()
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return renglon
        End Get
        Set(ByVal value As Integer)
            renglon = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Only the key code is compared, so Shift or Ctrl do not change the outcome. Arrow, Home,
        ' End and page keys always stay in the picker. Any other key stays there only when the
        ' grid does not claim it.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False keeps the editor's size and position unchanged when the date changes.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return grid
        End Get
        Set(ByVal value As DataGridView)
            grid = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return cambiado
        End Get
        Set(ByVal value As Boolean)
            cambiado = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Tells the grid the cell changed, so the new date is committed.
        cambiado = True
        ' The check skips the notification while no grid is attached to the control.
        If grid IsNot Nothing Then grid.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub
End Class
End Namespace
