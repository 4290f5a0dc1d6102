Partial Public Class Form1

    ''' <summary>
    ''' A DataGridView column whose cells edit a date with a DateTimePicker. The cells show the
    ''' date in the column's DefaultCellStyle.Format, which DoDateFormats sets.
    ''' </summary>
    Public Class CalendarColumn
        Inherits DataGridViewColumn

        ''' <summary>
        ''' The base constructor takes a CalendarCell as the cell template, so every cell this
        ''' column creates is a CalendarCell.
        ''' </summary>
        Public Sub New()
            MyBase.New(New CalendarCell())
        End Sub

        Public Overrides Property CellTemplate() As DataGridViewCell
            Get
                Return MyBase.CellTemplate
            End Get
            Set(ByVal value As DataGridViewCell)
                ' A Nothing template passes the check and is stored as it is.
                If value IsNot Nothing AndAlso Not value.GetType().IsAssignableFrom(GetType(CalendarCell)) Then
                    Throw New InvalidCastException("Must be a CalendarCell")
                End If
                MyBase.CellTemplate = value
            End Set
        End Property
    End Class

    Public Class CalendarCell
        Inherits DataGridViewTextBoxCell

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            ' MyBase is not called: Mono's text box cell puts its own text box in as the grid's
            ' editing control, over the date picker the grid has made from EditType.
            Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
            ' A custom format is needed for the picker to show the cell style's format string.
            ctl.Format = DateTimePickerFormat.Custom
            ' When DoDateFormats has left the style format empty, the picker falls back to
            ' day/month/year with a four-digit year.
            ctl.CustomFormat = If(dataGridViewCellStyle.Format = "", "dd/MM/yyyy", dataGridViewCellStyle.Format)
            ' A new or empty cell opens the picker on today's date. Any other Value must convert
            ' to Date, or CType throws.
            If IsDBNull(Value) OrElse Value Is Nothing Then
                ctl.Value = Today
            Else
                ctl.Value = CType(Value, Date)
            End If
        End Sub

        ''' <summary>
        ''' The grid creates its editing control from this type. InitializeEditingControl casts
        ''' DataGridView.EditingControl to the same type, so the two must match.
        ''' </summary>
        Public Overrides ReadOnly Property EditType() As Type
            Get
                Return GetType(CalendarEditingControl)
            End Get
        End Property

        ''' <summary>
        ''' Committed values are typed as Date, so the grid converts edits to dates rather than
        ''' keeping text.
        ''' </summary>
        Public Overrides ReadOnly Property ValueType() As Type
            Get
                Return GetType(Date)
            End Get
        End Property

        ''' <summary>
        ''' Matches the picker's default in InitializeEditingControl, so a new row starts on today's
        ''' date either way.
        ''' </summary>
        Public Overrides ReadOnly Property DefaultNewRowValue() As Object
            Get
                Return Today
            End Get
        End Property
    End Class

    Class CalendarEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        ''' <summary>
        ''' Set by the grid through EditingControlDataGridView and read by OnValueChanged to flag
        ''' the cell as dirty.
        ''' </summary>
        Private grid As DataGridView
        Private valueIsChanged As Boolean
        Private rowIndexNum As Integer

        Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                ' The short date string follows the current culture, not the picker's
                ' CustomFormat.
                Return Value.ToShortDateString()
            End Get
            Set(ByVal value As Object)
                ' Values that are not strings are ignored. Date.Parse throws on text that does not
                ' read as a date.
                If TypeOf value Is String Then Me.Value = Date.Parse(CStr(value))
            End Set
        End Property

        ''' <summary>
        ''' The context is ignored, so this returns the same text as the
        ''' EditingControlFormattedValue getter.
        ''' </summary>
        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return Value.ToShortDateString()
        End Function

        Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            ' As Form1's calendars: Mono draws the days of a month calendar at 8 points.
            CalendarFont = New Font(Font.FontFamily, 8)
            CalendarForeColor = dataGridViewCellStyle.ForeColor
            CalendarMonthBackground = dataGridViewCellStyle.BackColor
        End Sub

        Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return rowIndexNum
            End Get
            Set(ByVal value As Integer)
                rowIndexNum = value
            End Set
        End Property

        Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            ' Masking with Keys.KeyCode drops the modifier bits, so Shift+Left is matched as Left.
            Select Case key And Keys.KeyCode
                ' Arrow, Home, End and page keys stay with the picker for moving through the date,
                ' rather than moving the grid's current cell.
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
                Case Else
                    ' Any other key goes to the picker only when the grid does not want it.
                    Return Not dataGridViewWantsInputKey
            End Select
        End Function

        ''' <summary>
        ''' Nothing is prepared, and selectAll is ignored.
        ''' </summary>
        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                ' The grid keeps the control's size and position when the date changes.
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
                Return valueIsChanged
            End Get
            Set(ByVal value As Boolean)
                valueIsChanged = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                ' Over the editing panel, the control's own cursor is shown.
                Return MyBase.Cursor
            End Get
        End Property

        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            ' Tell the grid that the cell's value has changed, so it is committed.
            valueIsChanged = True
            ' grid stays Nothing until the grid sets EditingControlDataGridView, so a change made
            ' before then only sets the flag.
            If grid IsNot Nothing Then grid.NotifyCurrentCellDirty(True)
            ' The base call comes last, so ValueChanged subscribers run after the grid has been
            ' told the cell is dirty.
            MyBase.OnValueChanged(eventargs)
        End Sub
    End Class
End Class
