' Form1 event handlers for the transactions grid, the budget allocation grid, account creation and
' deletion, and a find box. Nearly every handler returns at once while the form-level importing
' flag is set. CalcBudgetTransUnAllocated keeps three text boxes in step: TextBox1 holds the
' current transaction's amount, TextBox2 the sum of its budget rows, and TextBox3 the difference.
' Row validation and budget cell entry then read that difference back from TextBox3. Deletions
' mark rows deleted in Money_dataDataSet and cascade to linked rows by seq, with InDeleteProcess
' set while rows are removed and dobal called afterwards.
Imports System.io
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Collections

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates a transactions row before the grid commits it; setting e.Cancel keeps the user on
    ''' the row. The checks only run once FinishedLoading is true, and a ColumnIndex of -1 skips the
    ''' cell checks.
    ''' </summary>
    Private Sub TransactionsDataGridView_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles TransactionsDataGridView.RowValidating
        If importing Then
            Exit Sub
        End If


        If FinishedLoading = True Then
            ' The description check is skipped while NewTransRow is set, and also for the grid's
            ' own placeholder new row.
            If NewTransRow = False Then
                If TransactionsDataGridView.Rows(e.RowIndex).IsNewRow = False Then
                    'can not validate a data gridview 'new row', the default values have not been applied yet
                    'just let it fail and update the cancel property

                    If e.ColumnIndex <> -1 Then
                        Dim myrow As DataGridViewRow = TransactionsDataGridView.Rows(e.RowIndex)
                        Dim myDescriptionCell As DataGridViewCell = myrow.Cells(TransactionsDataGridView.Columns.Item("Description").Index())
                        If IsDBNull(myDescriptionCell.Value) Then
                            MessageBox.Show("Transaction Desciption must not be blank!", "Transaction row validation error...", MessageBoxButtons.OK)
                            e.Cancel = True
                        End If
                    End If
                End If

            End If
            ' A row may carry a debit or a credit but not both. A zero or DBNull in either cell
            ' counts as empty, so debit 10 with credit 0 passes, but debit 10 with credit 5
            ' cancels.
            If e.ColumnIndex <> -1 Then
                Dim myrow As DataGridViewRow = TransactionsDataGridView.Rows(e.RowIndex)
                Dim myDebitCell As DataGridViewCell = myrow.Cells(TransactionsDataGridView.Columns.Item("Debit").Index())
                Dim myCreditCell As DataGridViewCell = myrow.Cells(TransactionsDataGridView.Columns.Item("Credit").Index())

                If IsDBNull(myDebitCell.Value) = False Then
                    If myDebitCell.Value <> 0.0 Then
                        If IsDBNull(myCreditCell.Value) = False AndAlso myCreditCell.Value <> 0.0 Then
                            MessageBox.Show("You have values in both the DEBIT and CREDIT fields!", "Row Transaction validation error...", MessageBoxButtons.OK)
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
            ' With the WarnTBA setting on, leaving a row that still has a positive unallocated
            ' amount in TextBox3 shows a warning label and beeps. For example, 20 unallocated on a
            ' row described "Rent" shows "Rent 20 Unallocated", with TextBox3's currency text in
            ' place of the 20. No warning is given while the budget grid has focus.
            If My.Settings.WarnTBA = True Then
                If Budget_transDataGridView.Focused = False Then
                    If CType(TextBox3.Text, Double) > 0 Then
                        ' The calendar is hidden and its menu tick cleared so that the warning
                        ' label can be seen.
                        If MonthCalendar1.Visible = True Then
                            MonthCalendar1.Visible = False
                            CalendarToolStripMenuItem.Checked = False
                        End If
                        Label7.Visible = True
                        Label7.Text = previousdescription & " " & TextBox3.Text & " Unallocated"
                        Beep()
                    Else
                        Label7.Text = ""
                        Label7.Visible = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Columns 2 and 3 are the same indexes that CalcBudgetTransUnAllocated reads as the
    ''' transaction amount. A change to either recomputes the allocation totals and the running
    ''' balance.
    ''' </summary>
    Private Sub TransactionsDataGridView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransactionsDataGridView.CellValueChanged
        If importing Then
            Exit Sub
        End If
        If e.RowIndex <> -1 Then
            If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
                CalcBudgetTransUnAllocated()
                dobal("TransactionsDataGridView_CellValueChanged")
            End If
            ' An edit in column 1 only raises the form-level DateChanged flag; nothing is
            ' recalculated here.
            If e.ColumnIndex = 1 Then
                DateChanged = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the selected transaction rows and any budget_trans rows linked to them through
    ''' link_trans_seq. It runs in two phases: first it asks about each selected row and collects
    ''' the seq of each row to delete, and only then does it delete anything. Cancel at any prompt
    ''' exits before any row is deleted.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, DeleteTransactionToolStripMenuItem.Click
        'deletes the selected transaction row... 
        EndEdit()
        Dim i, j As Int32
        Dim Check As Boolean = False
        Dim deleteall As Boolean = False
        Dim dvBudgetTrans As DataView
        Dim drvBudgetTrans As DataRowView
        Dim generic As Object

        Dim rowCount As Integer = TransactionsDataGridView.Rows.GetRowCount(DataGridViewElementStates.Selected)
        ' Slots for unconfirmed rows stay at zero, and both delete loops skip zero entries. The
        ' array holds rowCount + 1 slots, so its last slot is never filled.
        Dim selectedIntArray() As Integer = New Int32(rowCount) {} 'allocate an array to store the selected rows sequence numbers.

        If rowCount > 0 Then
            For k As Integer = 0 To (rowCount - 1) Step 1
                ' After two rows have been asked about individually, one question can switch off
                ' the rest of the prompts. With 5 rows selected, rows 1 and 2 are prompted, then
                ' the question is asked, and Yes records rows 3 to 5 without asking.
                If rowCount > 2 And k = 2 Then
                    generic = MessageBox.Show("Supress further prompts and delete remaining without prompting?", "Deletion prompts...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If generic = DialogResult.Yes Then
                        deleteall = True
                    End If
                End If
                If deleteall Then GoTo delincollection
                'if the row is not new then ask hang on... is it blank.
                If IsDBNull(TransactionsDataGridView("Description", TransactionsDataGridView.SelectedRows(k).Index).Value) = False Then

                    generic = MessageBox.Show("Selected transaction " & k + 1 & " of " & rowCount & vbCrLf & vbCrLf & "Delete transaction '" & TransactionsDataGridView("Description", TransactionsDataGridView.SelectedRows(k).Index).Value & "' dated " & TransactionsDataGridView("MyDate", TransactionsDataGridView.SelectedRows(k).Index).Value, "Are you sure...", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Else
                    generic = MessageBox.Show("Selected transaction " & k + 1 & " of " & rowCount & vbCrLf & vbCrLf & "Delete transaction dated " & TransactionsDataGridView("MyDate", TransactionsDataGridView.SelectedRows(k).Index).Value, "Are you sure...", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                End If
                If generic = DialogResult.Cancel Then
                    Exit Sub
                ElseIf generic = DialogResult.No Then
                    'skip
                ElseIf generic = DialogResult.Yes Then
delincollection:
                    'delete
                    Check = True
                    selectedIntArray(k) = TransactionsDataGridView("Seq", TransactionsDataGridView.SelectedRows(k).Index).Value
                End If
            Next

            If Check = False Then
                Exit Sub
            End If
        Else
            MessageBox.Show("No transactions selected.", "Delete transactions...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        InDeleteProcess = True
        For i = 0 To selectedIntArray.GetUpperBound(0) Step 1 'NB GetUpperBound does not take 1 from value!!
            If Not selectedIntArray(i) = 0 Then
                ' The form-level highestdeletedseq keeps the largest seq ever deleted.
                If selectedIntArray(i) > highestdeletedseq Then highestdeletedseq = selectedIntArray(i)

                Dim onedrowTrans As money_dataDataSet.transactionsRow = Money_dataDataSet.transactions.FindByseq(selectedIntArray(i))
                onedrowTrans.Delete()
            End If
        Next
        'delete any linked budget transactions
        Dim arraybudgetsequences() As Integer
        Dim tempInt As Int32 = Money_dataDataSet.budget_trans.Count


        ' Every budget row could be linked, so the table's row count is the largest number of
        ' linked sequences this loop can collect.
        arraybudgetsequences = New Int32(tempInt) {}
        Dim count As Integer = 0
        Dim x As Integer
        For x = 0 To selectedIntArray.GetUpperBound(0) Step 1 'NB GetUpperBound does not take 1 from value!!
            If Not selectedIntArray(x) = 0 Then
                ' A DataView filtered on link_trans_seq finds the budget rows belonging to each
                ' deleted transaction seq.
                dvBudgetTrans = New DataView(Money_dataDataSet.Tables("budget_trans"), "link_trans_seq = " & selectedIntArray(x), "link_trans_seq", DataViewRowState.CurrentRows)
                For Each drvBudgetTrans In dvBudgetTrans
                    arraybudgetsequences(count) = drvBudgetTrans("seq")
                    count = count + 1
                Next
            End If
        Next

        ' After the shrink the array keeps count + 1 slots, so the last one stays at zero. The
        ' Nothing check below skips any lookup that finds no row.
        ReDim Preserve arraybudgetsequences(count)
        For j = 0 To arraybudgetsequences.GetUpperBound(0) Step 1
            Dim onedrowBudgetTrans As money_dataDataSet.budget_transRow = Money_dataDataSet.budget_trans.FindByseq(arraybudgetsequences(j))
            If Not onedrowBudgetTrans Is Nothing Then
                onedrowBudgetTrans.Delete()
            End If

        Next
        ' ToolStripButton1 is enabled here because the dataset now holds unsaved deletions.
        ToolStripButton1.Enabled = True

        dobal("ToolStripButton3_Click delete transaction")
        InDeleteProcess = False
        Label7.Text = ""
        Label7.Visible = False
    End Sub

    ''' <summary>
    ''' When the user enters a cell on a budget row that has a description but no value, the
    ''' remaining unallocated amount from TextBox3 is written into the value cell. Tab then moves
    ''' the user on. For example, with a 100 transaction and 80 already allocated, a new described
    ''' row is filled with 20. Any error, such as there being no current cell, is silently ignored.
    ''' </summary>
    Private Sub Budget_transDataGridView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Budget_transDataGridView.CellEnter
        If importing Then
            Exit Sub
        End If
        Try
            If FinishedLoading Then
                If CType(TextBox3.Text, Double) > 0 Then
                    If IsDBNull(Budget_transDataGridView("BudgetTransDescription", Budget_transDataGridView.CurrentCell.RowIndex).Value) = False Then
                        If IsDBNull(Budget_transDataGridView("BudgetTransValue", Budget_transDataGridView.CurrentCell.RowIndex).Value) Then
                            ' NumberStyles.Currency lets the currency-formatted text in TextBox3,
                            ' symbol included, parse back to a Decimal.
                            Budget_transDataGridView("BudgetTransValue", Budget_transDataGridView.CurrentCell.RowIndex).Value = Decimal.Parse(TextBox3.Text, Globalization.NumberStyles.Currency)
                            SendKeys.Send("{TAB}")

                        End If
                    End If
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub Budget_transDataGridView_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Budget_transDataGridView.CellValidated
    End Sub

    Private Sub Budget_transDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Budget_transDataGridView.CellEndEdit
        If importing Then
            Exit Sub
        End If
        CalcBudgetTransUnAllocated()
    End Sub

    ''' <summary>
    ''' Recomputes the three allocation boxes for the transaction in the current row. For example, a
    ''' transaction of 100 with budget rows of 30 and 50 gives 100, 80 and an Un-Allocated figure of
    ''' 20. Budget rows totalling 120 give -20, and the label turns red and reads Over Allocated.
    ''' </summary>
    Private Sub CalcBudgetTransUnAllocated()

        ' TextBox1 starts at zero. It stays there if the lookup below fails, for instance when
        ' there is no current cell or a cell holds DBNull.
        TextBox1.Text = Format(0, "Currency")
        Try
            If TransactionsDataGridView.Item(3, TransactionsDataGridView.CurrentCell.RowIndex).Value > 0 Then
                TextBox1.Text = Format(TransactionsDataGridView.Item(3, TransactionsDataGridView.CurrentCell.RowIndex).Value, "Currency")
            End If
            ' Column 2 is checked last, so if both amount columns are positive, column 2 wins.
            If TransactionsDataGridView.Item(2, TransactionsDataGridView.CurrentCell.RowIndex).Value > 0 Then
                TextBox1.Text = Format(TransactionsDataGridView.Item(2, TransactionsDataGridView.CurrentCell.RowIndex).Value, "Currency")
            End If
        Catch
        End Try

        Dim tempDecimal As Decimal = 0
        Dim rows As DataGridViewRow
        ' DBNull budget values, including the grid's empty new row, are skipped rather than
        ' counted as zero.
        For Each rows In Budget_transDataGridView.Rows
            If IsDBNull(rows.Cells("BudgetTransValue").Value) = False Then
                tempDecimal = tempDecimal + rows.Cells("BudgetTransValue").Value
            End If
        Next
        TextBox2.Text = Format(tempDecimal, "Currency")

        ' The subtraction works on the two formatted currency strings, relying on Visual Basic
        ' converting the text back to numbers.
        TextBox3.Text = Format(TextBox1.Text - TextBox2.Text, "Currency")
        If CType(TextBox3.Text, Double) < 0 Then
            TextBox3.ForeColor = Color.Red
            Label3.Text = "Over Allocated:"
            Label3.ForeColor = Color.Red
        Else
            TextBox3.ForeColor = Color.Black
            Label3.Text = "Un-Allocated:"
            Label3.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Recomputing on every row repaint keeps the totals current as budget rows are added, edited
    ''' or removed. It also means the calculation runs once for each painted row.
    ''' </summary>
    Private Sub Budget_transDataGridView_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles Budget_transDataGridView.RowPostPaint
        If importing Then
            Exit Sub
        End If
        If e.RowIndex <> -1 Then
            CalcBudgetTransUnAllocated()
        End If
    End Sub

    Private Sub Budget_transDataGridView_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles Budget_transDataGridView.UserAddedRow
        'necessary procedure
    End Sub


    ''' <summary>
    ''' Adds an account after prompting for a name. The prompt repeats until it gets a name that is
    ''' 30 characters or shorter, has none of the listed characters, and is not already a bankname.
    ''' An empty answer or Cancel leaves without adding anything.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'new account = ToolStripButton4
        'insert a new blank row at the correct sorted position in the account dataview
        EndEdit()
        Dim myDataView As DataView
 Revalidate:
        Dim AccountName As String
        AccountName = InputBox("Enter New Account Name: ", "New Account...")
        If AccountName = "" Then Exit Sub
        Dim tempstring As String = AccountName
        Dim length As Integer
        length = Len(tempstring)
        If length > 30 Then
            MessageBox.Show("Account name is too long, input another.", "Invalid account name...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Revalidate
        End If
        Dim invalidcharacters As String
        ' The name is scanned one character at a time: each pass takes the leftmost character and
        ' cuts it off the front. For "Home,Car", the fifth pass reaches "," and the user is asked
        ' again.
        For x = 1 To length Step 1
            invalidcharacters = Strings.Left(tempstring, 1)
            tempstring = Strings.Right(tempstring, length - x)

            If invalidcharacters = "\" Or invalidcharacters = "/" Or invalidcharacters = "&" Or invalidcharacters = "*" Or invalidcharacters = "^" Or invalidcharacters = "$" _
            Or invalidcharacters = "£" Or invalidcharacters = "?" Or invalidcharacters = ">" Or invalidcharacters = "<" Or invalidcharacters = "|" Or invalidcharacters = ":" _
            Or invalidcharacters = Chr(34) Or invalidcharacters = "'" Or invalidcharacters = "%" Or invalidcharacters = "," Or invalidcharacters = "." Then
                MessageBox.Show("Account name contains the invalid character [ " & invalidcharacters & " ] input another account name.", "Invalid account name...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Revalidate
            End If
        Next
        ' A single quote is one of the rejected characters, so the name can go inside the quoted
        ' RowFilter without escaping. Any match means the name is a duplicate.
        myDataView = New DataView(Money_dataDataSet.account)
        myDataView.RowFilter = "bankname = '" & AccountName & "'"
        If myDataView.Count <> 0 Then
            MessageBox.Show("Account name " & AccountName & " is already in use. Click OK to enter a different name.", "Invalid Account Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            GoTo Revalidate
        End If

        myDataView.Dispose()

        TextBox1.Text = Format(0, "Currency")
        TextBox2.Text = Format(0, "Currency")
        TextBox3.Text = Format(0, "Currency")


        ' The new account row gets explicit defaults: not the default account, interest off, and a
        ' zero interest percent.
        Dim NewRowData As DataRow = Money_dataDataSet.Tables("account").NewRow()
        NewRowData("bankname") = AccountName
        NewRowData("default") = False
        NewRowData("interestonoff") = False
        NewRowData("interestpercent") = "0.00"
        Money_dataDataSet.Tables("account").Rows.Add(NewRowData)
        ' When this is the first account, the account lists are bound now, since there was nothing
        ' to bind to before.
        If AccountBindingSource.Count = 1 Then BindAccountLists()

        ' Moves the binding source to the new row so that the form shows the account just added.
        Dim i As Integer = AccountBindingSource.Find("bankname", AccountName)
        AccountBindingSource.Position = i
        ' An error from EndEdit or the database update is shown, and the new row stays in the
        ' dataset.
        Try
            AccountBindingSource.EndEdit()
            AccountTableAdapter.Update(Money_dataDataSet.account)
        Catch ex As Exception
            MessageBox.Show("An error has occured saving account table." & ex.Message, "Account save error...", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the account named in ComboBox1 and everything that belongs to it. The order is each
    ''' of its transactions along with their linked budget_trans rows, then its sorder rows, and
    ''' last the account row itself. It ends by calling DoSave.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'delete account
        EndEdit()
        Dim answer As Object
        Dim tempInt As Int32 = AccountBindingSource.Count
        If tempInt = 0 Then
            Exit Sub
        End If
        If Money_dataDataSet.account.Rows.Count < 2 Then
        End If
        answer = MessageBox.Show("Are you sure you want to delete the account " & ComboBox1.Text & " all it's transactions and payments?", "Delete Account?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If answer = DialogResult.No Then
            Exit Sub
        ElseIf answer = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim temppayee As String = ComboBox1.Text
            Dim tempDataView As New DataView
            ''''delete all associated transactions'''''''''''''''''''''''''
            tempDataView = New DataView(Money_dataDataSet.transactions)
            ' CurrentRows keeps rows that are already marked deleted out of each view.
            tempDataView.RowStateFilter = DataViewRowState.CurrentRows
            ' Single quotes are doubled, since an imported account name may hold one.
            tempDataView.RowFilter = "account = '" & temppayee.Replace("'", "''") & "'"
            If tempDataView.Count > 0 Then
                ' For each transaction, the budget rows linked by its seq are deleted before the
                ' transaction row itself.
                For Each drv As DataRowView In tempDataView
                    Dim budgetDataView As New DataView(Money_dataDataSet.budget_trans)
                    budgetDataView.RowStateFilter = DataViewRowState.CurrentRows
                    budgetDataView.RowFilter = "link_trans_seq = '" & drv("seq") & "'"
                    If budgetDataView.Count > 0 Then
                        For Each dr2 As DataRowView In budgetDataView
                            dr2.Delete()
                        Next
                    End If
                    drv.Delete()
                Next
            End If

            ' sorder rows are matched on soaccount, using the same quote-doubled name as the
            ' transaction filter.
            tempDataView = New DataView(Money_dataDataSet.sorder)
            tempDataView.RowStateFilter = DataViewRowState.CurrentRows
            tempDataView.RowFilter = "soaccount = '" & temppayee.Replace("'", "''") & "'"
            If tempDataView.Count > 0 Then
                For Each drv As DataRowView In tempDataView
                    drv.Delete()
                Next
            End If

            tempDataView = New DataView(Money_dataDataSet.account)
            tempDataView.RowStateFilter = DataViewRowState.CurrentRows
            tempDataView.RowFilter = "bankname = '" & temppayee.Replace("'", "''") & "'"
            If tempDataView.Count > 0 Then
                For Each drv As DataRowView In tempDataView
                    drv.Delete()
                Next
            End If
            Me.Cursor = Cursors.Default
            DoSave()
            InDeleteProcess = False
        End If
    End Sub

    ''' <summary>
    ''' Switching account clears the three allocation boxes, since they describe a transaction from
    ''' the previous account.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox1.Text = Format(0, "Currency")
        TextBox2.Text = Format(0, "Currency")
        TextBox3.Text = Format(0, "Currency")

    End Sub

    ''' <summary>
    ''' Finds the next transactions row matching the text in TextBox4, starting just below the
    ''' current row. If the text converts to a Decimal, it matches an amount in the Debit, Credit or
    ''' Balance columns. Otherwise it does a case-insensitive substring search of the descriptions.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'find...
        EndEdit()
        If TransactionsBindingSource.Count = 0 Then
            Exit Sub
        End If

        If TextBox4.Text = "" Then
            MessageBox.Show("Enter a Transaction Amount, Balance or a Description before pressing Find!", "No search text entered...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim myDecimal As Decimal
        Dim valid As Boolean
        Try
            ' This conversion decides the search mode: text that cannot become a Decimal throws,
            ' and valid stays false.
            myDecimal = Format(TextBox4.Text, "Currency")
            valid = True
        Catch ex As Exception
            valid = False
        End Try
        Dim Ctrl As String = ""
        Dim Match As Boolean = False
        ' linenumber counts how many times the search has wrapped back to the top. It allows one
        ' wrap before a miss is reported.
        Dim linenumber As Single = 0

        Dim ValueToCheck As String = ""
        Dim Mycounter As Int32
        ' The search starts one row below the current cell. For example, with 10 rows and row 6
        ' current, the first pass checks rows 7 to 9, then the wrap checks rows 0 to 9.
        Mycounter = TransactionsDataGridView.CurrentCell.RowIndex + 1
SearchAgain:
        For Mycounter = Mycounter To TransactionsDataGridView.Rows.Count - 1
            ' Within a row, Debit is tested before Credit and Balance, so the first column that
            ' matches is the one selected. Each cell and the search text go through the same
            ' Currency formatting before the two strings are compared.
            If valid Then
                ValueToCheck = Convert.ToString(TransactionsDataGridView("Debit", Mycounter).Value)
                If Format(ValueToCheck, "Currency") = Format(TextBox4.Text, "Currency") Then
                    Match = True
                    Ctrl = "Debit"
                    Exit For
                End If

                ValueToCheck = Convert.ToString(TransactionsDataGridView("Credit", Mycounter).Value)
                If Format(ValueToCheck, "Currency") = Format(TextBox4.Text, "Currency") Then
                    Match = True
                    Ctrl = "Credit"
                    Exit For
                End If

                ValueToCheck = Convert.ToString(TransactionsDataGridView("Balance", Mycounter).Value)
                If Format(ValueToCheck, "Currency") = Format(TextBox4.Text, "Currency") Then
                    Match = True
                    Ctrl = "Balance"
                    Exit For
                End If
            End If
            If valid = False Then
                'search for description
                ValueToCheck = Convert.ToString(TransactionsDataGridView("Description", Mycounter).Value)
                ' The search text is wrapped in * wildcards for the Like operator, so any *, ?, #
                ' or [ typed by the user also acts as a pattern character.
                If LCase(ValueToCheck) Like "*" & LCase(TextBox4.Text) & "*" Then
                    Match = True
                    Exit For
                End If
            End If
        Next
        ' On the first miss the counter goes back to row 0 and the whole grid is searched again.
        ' Only a miss after that wrap shows the not-found message.
        If Match = False Then
            If Not linenumber < 1 Then
                MessageBox.Show("No instances of " & TextBox4.Text & " found.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Question)
                Exit Sub
            End If
            Mycounter = 0
            linenumber = linenumber + 1
            GoTo SearchAgain
        End If

        ' Moving CurrentCell to the matching column selects the match and scrolls the grid to it.
        If Match Then
            If valid Then
                If Ctrl = "Credit" Then
                    TransactionsDataGridView.CurrentCell = TransactionsDataGridView("Credit", Mycounter)
                End If
                If Ctrl = "Debit" Then
                    TransactionsDataGridView.CurrentCell = TransactionsDataGridView("Debit", Mycounter)
                End If
                If Ctrl = "Balance" Then
                    TransactionsDataGridView.CurrentCell = TransactionsDataGridView("Balance", Mycounter)
                End If
            End If
            If valid = False Then
                TransactionsDataGridView.CurrentCell = TransactionsDataGridView("Description", Mycounter)
            End If

        End If
    End Sub


End Class
