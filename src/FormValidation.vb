''' <summary>
''' Mono has no ContainerControl.Validate, so what is typed into the control that has the focus
''' would not reach its row before a save. Validate of these forms writes that control's bindings
''' back, as validating it does; a value that does not convert stays unwritten.
''' </summary>
Module FormValidation
    Sub WriteActiveBindings(ByVal form As ContainerControl)
        Dim active As Control = form.ActiveControl
        While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
            active = CType(active, ContainerControl).ActiveControl
        End While
        If active Is Nothing Then Exit Sub
        For Each b As Binding In active.DataBindings
            Try
                b.WriteValue()
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidCastException
            End Try
        Next
    End Sub
End Module

Partial Public Class Form1
    Public Shadows Function Validate() As Boolean
        WriteActiveBindings(Me)
        Return True
    End Function
End Class

Partial Public Class prefs
    Public Shadows Function Validate() As Boolean
        WriteActiveBindings(Me)
        Return True
    End Function
End Class

''' <summary>
''' Mono's DataGridView never raises RowValidating or RowValidated. This grid raises them when its
''' current cell is moved to another row, before the move, as Windows does when a row is left; a
''' cancelled RowValidating keeps the current cell on its row. It also mends the other faults of
''' Mono's grid that the main window's grids meet, each told below.
''' </summary>
Public Class RowValidatingDataGridView
    Inherits DataGridView

    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        ' A move to no cell comes from the list, which ends or cancels its new item itself.
        If rowIndex < 0 AndAlso InNewItem() Then MonoField("new_row_editing").SetValue(Me, False)
        ' Mono moves to the old position of a list it has just been handed, before that position is
        ' set right for the new list; the move then fails, so the grid has no current cell until
        ' the position is set.
        Dim source As BindingSource = TryCast(DataSource, BindingSource)
        If source IsNot Nothing AndAlso source.Position >= source.Count Then
            MyBase.SetCurrentCellAddressCore(-1, -1, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Return False
        End If
        ' Mono adds a row to the list whenever the grid's new row becomes current, as it does when the
        ' list's last row goes; so only a move of the user's own, with the grid focused, goes there.
        ' While Mono binds a list, its last row is a row of the list, not yet the new row.
        If AllowUserToAddRows AndAlso rowIndex >= 0 AndAlso rowIndex = NewRowIndex AndAlso Not ContainsFocus AndAlso Rows.SharedRow(rowIndex) Is MonoField("editing_row").GetValue(Me) Then
            MyBase.SetCurrentCellAddressCore(-1, -1, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Return False
        End If
        Dim leaving As DataGridViewCell = CurrentCell
        ' The edit is ended before Mono picks the cell to move to, as it may sort the rows anew.
        If rowIndex >= 0 AndAlso IsCurrentCellInEditMode Then
            If Not EndEdit() Then Return False
            leaving = CurrentCell
        End If
        If rowIndex >= 0 AndAlso leaving IsNot Nothing AndAlso leaving.RowIndex >= 0 AndAlso leaving.RowIndex < Rows.Count AndAlso leaving.RowIndex <> rowIndex Then
            Dim e As New DataGridViewCellCancelEventArgs(leaving.ColumnIndex, leaving.RowIndex)
            OnRowValidating(e)
            If e.Cancel Then Return False
            OnRowValidated(New DataGridViewCellEventArgs(leaving.ColumnIndex, leaving.RowIndex))
        End If
        Dim withinNewItem As Boolean = rowIndex >= 0 AndAlso InNewItem()
        If withinNewItem AndAlso rowIndex <> CurrentCell.RowIndex Then
            LeaveNewItem()
            withinNewItem = False
        End If
        If withinNewItem Then MonoField("allowUserToAddRows").SetValue(Me, False)
        Try
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Finally
            If withinNewItem Then MonoField("allowUserToAddRows").SetValue(Me, True)
        End Try
    End Function

    Private Shared Function MonoField(ByVal name As String) As Reflection.FieldInfo
        Return GetType(DataGridView).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' Mono ends the list's new item when an edit of one of its cells ends, and moves on into a
    ''' further new row; it cancels the item on any move from one of its cells. Windows does both
    ''' only when the row is left. So within that row Mono's new row is set aside, and the item is
    ''' ended when its row is left, or cancelled if nothing was entered in it.
    ''' </summary>
    Private Function InNewItem() As Boolean
        Return CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = NewRowIndex AndAlso CBool(MonoField("new_row_editing").GetValue(Me))
    End Function

    Private Sub LeaveNewItem()
        Dim source As BindingSource = TryCast(DataSource, BindingSource)
        Dim item As DataRowView = TryCast(source.Current, DataRowView)
        MonoField("new_row_editing").SetValue(Me, False)
        MyBase.SetCurrentCellAddressCore(-1, -1, False, False, False)
        If item IsNot Nothing AndAlso item.IsNew Then source.CancelEdit()
        PrepareNewRow()
    End Sub

    Private Sub PrepareNewRow()
        MonoField("new_row_editing").SetValue(Me, False)
        GetType(DataGridView).GetMethod("PrepareEditingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, {False, False})
    End Sub

    ''' <summary>
    ''' Mono's Escape in the new row cancels the list's new item, and when that takes the grid's
    ''' last row it is left with no current cell and fails; so the edit is cancelled and the item
    ''' dropped as when its row is left, and the new row is made current again.
    ''' </summary>
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If e.KeyData <> Keys.Escape OrElse Not IsCurrentCellInEditMode OrElse Not InNewItem() Then Return MyBase.ProcessDataGridViewKey(e)
        Dim column As Integer = CurrentCell.ColumnIndex
        MonoField("allowUserToAddRows").SetValue(Me, False)
        MyBase.CancelEdit()
        MonoField("allowUserToAddRows").SetValue(Me, True)
        LeaveNewItem()
        CurrentCell = Rows(NewRowIndex).Cells(column)
        Return True
    End Function

    ''' <summary>
    ''' When the list's new item is ended, the list tells of it as an added item, and Mono adds a
    ''' second row for it, a row with no item in which an entry would be lost; so once Mono has
    ''' taken the list's news, a row beyond the list's items is taken away. When the new item is taken
    ''' out of the list, Mono gives the grid no new row again.
    ''' </summary>
    Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
        Dim manager As CurrencyManager = CType(BindingContext(DataSource, DataMember), CurrencyManager)
        RemoveHandler manager.ListChanged, AddressOf ListChangedAfterMono
        AddHandler manager.ListChanged, AddressOf ListChangedAfterMono
        MyBase.OnDataBindingComplete(e)
    End Sub

    Private Sub ListChangedAfterMono(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
        Dim source As BindingSource = TryCast(DataSource, BindingSource)
        Dim rowsOfItems As Integer = Rows.Count - If(MonoField("editing_row").GetValue(Me) Is Nothing, 0, 1)
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso source IsNot Nothing AndAlso rowsOfItems > source.Count Then
            Rows.GetType().GetMethod("RemoveAtInternal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Rows, {rowsOfItems - 1})
        ElseIf e.ListChangedType = System.ComponentModel.ListChangedType.ItemDeleted AndAlso Not CBool(MonoField("new_row_editing").GetValue(Me)) AndAlso MonoField("editing_row").GetValue(Me) Is Nothing Then
            PrepareNewRow()
        End If
    End Sub

    ''' <summary>
    ''' Mono takes away the new row while it is the current one, before it adds the list's new
    ''' item in its place; that move cancelled the new item at once, and on an empty list a second
    ''' one was added, so the grid's rows no longer matched the list. The new row is left first.
    ''' </summary>
    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        MyBase.SetCurrentCellAddressCore(-1, -1, False, False, False)
        MyBase.OnUserAddedRow(e)
    End Sub

    ''' <summary>
    ''' Mono writes an edited value straight into its row, and a value that sorts the row elsewhere
    ''' then makes the grid's rows anew while it is still editing, and the value goes on into the
    ''' row now at that place. So the row takes the value as an edit of its own, sorted only once
    ''' the grid's edit has ended.
    ''' </summary>
    Public Shadows Function EndEdit() As Boolean
        Dim source As BindingSource = TryCast(DataSource, BindingSource)
        Dim item As DataRowView = Nothing
        If IsCurrentCellInEditMode AndAlso source IsNot Nothing AndAlso source.Position >= 0 AndAlso source.Position < source.Count Then item = TryCast(source.Current, DataRowView)
        If item IsNot Nothing AndAlso item.IsNew Then item = Nothing
        Dim newItem As Boolean = IsCurrentCellInEditMode AndAlso InNewItem()
        Dim ended As Boolean = False
        If newItem Then MonoField("allowUserToAddRows").SetValue(Me, False)
        Try
            ' Windows reads an empty text back as an empty value; Mono fails on it for an amount,
            ' so an empty cell left empty is left as it was.
            If IsCurrentCellInEditMode AndAlso IsDBNull(CurrentCell.Value) AndAlso EditingControl.Text = "" Then Return CancelEdit()
            If item IsNot Nothing Then item.BeginEdit()
            ended = MyBase.EndEdit()
            If item IsNot Nothing Then item.EndEdit()
            Return ended
        Finally
            If newItem Then MonoField("allowUserToAddRows").SetValue(Me, True)
            ' Mono shows the new row empty whatever its item holds; so once a value is in, the row
            ' is the item's own and a new row is put below it, as Windows does.
            If newItem AndAlso ended Then PrepareNewRow()
        End Try
    End Function

    ''' <summary>Leaving the grid ends the edit as EndEdit does, before Mono's own.</summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        EndEdit()
        MyBase.OnLeave(e)
    End Sub

    ''' <summary>
    ''' A click ends the edit as EndEdit does, before Mono's own. After a message box, Mono leaves
    ''' the keyboard focus off a grid that is still its form's active control, and a click does not
    ''' give it back: typing then goes nowhere.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If IsCurrentCellInEditMode Then
            EndEdit()
        ElseIf Not Focused Then
            Focus()
        End If
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Mono reads an amount back from its text without the cell's currency style, so "£80.00" left
    ''' as it was is refused; the box for editing an amount is given the plain number. Mono's list
    ''' of a cell bound to a binding source shows that source's current item, not the cell's value,
    ''' so the cell's value is chosen in it.
    ''' </summary>
    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)
        If TypeOf CurrentCell.Value Is Decimal Then e.Control.Text = CDec(CurrentCell.Value).ToString("0.00")
        Dim list As ComboBox = TryCast(e.Control, ComboBox)
        If list IsNot Nothing AndAlso list.DataSource IsNot Nothing Then list.SelectedIndex = list.FindStringExact(CStr(CurrentCell.FormattedValue))
    End Sub

    ''' <summary>
    ''' Mono raises CellValidated before it writes the edited value to the cell, so the handlers
    ''' would read the old amount; an amount is written first here.
    ''' </summary>
    Protected Overrides Sub OnCellValidated(ByVal e As DataGridViewCellEventArgs)
        If IsCurrentCellInEditMode AndAlso TypeOf CurrentCell.Value Is Decimal Then CurrentCell.Value = CurrentCell.ParseFormattedValue(CurrentCell.EditedFormattedValue, CurrentCell.InheritedStyle, Nothing, Nothing)
        MyBase.OnCellValidated(e)
    End Sub
End Class
