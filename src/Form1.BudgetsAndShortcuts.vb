' Event handlers for the main form's budget grid, interest controls, help topics, grid shortcuts
' and a few menu commands, all working on the shared Money_dataDataSet tables through the form's
' binding sources and grids. The budget forecaster adds three computed columns and a button column
' to BudgetDataGridView, fills them from the budget_trans totals, and hides them again on the next
' click, with BudgetForcasterOpen recording which state the grid is in. New and deleted budgets
' change only the dataset until SaveBudgets writes the budget table, which happens when the budget
' grid loses focus. FinishedLoading is set only in Form1_Shown, so the interest handlers do
' nothing while the form is still loading. The ReturnValue field carries each budget total from
' getbudgettransdata back to the forecaster loop.
Imports SPB
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Data.SQLite
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the forecaster. The data is saved before the grid is changed. Closing only hides the
    ''' columns that opening added and restores sorting and header height; opening asks for an
    ''' inflation rate, takes the date span of the default account's transactions, and fills each
    ''' budget row with its raw, yearly and inflated totals.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        'toggle budget forcasting open...
        DoSave()
        ' BudgetForcasterOpen is the only record of the current mode, so each branch must leave it
        ' set to match the grid.
        If BudgetForcasterOpen = True Then
            'budget forcaster is open so close.
            BudgetDataGridView.Columns("Transactions Value").Visible = False
            BudgetDataGridView.Columns("AdjustedTransValueColumn").Visible = False
            BudgetDataGridView.Columns("InflationAdjustedTransValueColumn").Visible = False
            BudgetDataGridView.Columns("update").Visible = False
            BudgetDataGridView.Columns("DataGridViewCheckBoxColumn1").SortMode = DataGridViewColumnSortMode.Automatic
            BudgetDataGridView.Columns("budgetdescription").SortMode = DataGridViewColumnSortMode.Automatic
            BudgetDataGridView.Columns("amount").SortMode = DataGridViewColumnSortMode.Automatic
            ' Header height goes back to 46 from the 80 used while the long forecast headers are
            ' showing.
            BudgetDataGridView.ColumnHeadersHeight = 46
            BudgetForcasterOpen = False
            ' Adding and deleting budgets is turned back on here, having been disabled while the
            ' forecast columns were filled.
            ToolStripButton18.Enabled = True
            ToolStripButton19.Enabled = True
        Else
            'budget forcaster is closed so open
            'check for records...
            Dim reccountforder As Integer = TransactionsBindingSource.Count
            ' When no transactions are bound, nothing is asked and the grid is left unchanged.
            If reccountforder = 0 Then Exit Sub
            'get inflation rate %
            Dim inflationValue As String
            inflationValue = InputBox("Enter inflation rate (ie 5): ", "Inflation %...", "")
            If inflationValue = Nothing Or IsDBNull(inflationValue) Or inflationValue = "" Then Exit Sub
            Dim sc As String = "%"
            Dim i As Integer
            ' The one-character string is cast to a Char array, so only trailing percent signs are
            ' trimmed; "5%" becomes "5", while "%5" keeps its sign and then fails the numeric
            ' check below.
            inflationValue = inflationValue.TrimEnd(CType(sc, Char())) ' remove any % char
            If Not IsNumeric(inflationValue) Then
                MsgBox("Enter the inflation rate as a number (ie 5).", MsgBoxStyle.Information, "Inflation %...")
                Exit Sub
            End If
            ' The percentage becomes a multiplier held back in the same string: "5" gives (5 +
            ' 100) / 100 = 1.05, which is used on every row at the end.
            inflationValue = ((CDbl(inflationValue) + 100) / 100)
            Dim days As Integer = 0
            ' get account days between dates.
            Dim dwaccounts As New DataView(Money_dataDataSet.account)
            Dim d1 As Date
            Dim d2 As Date
            Dim dwtransactions As DataView
            ' The default account is the first account row whose default flag is true; with none
            ' flagged, the user gets the message below and the grid is left unchanged.
            dwaccounts.RowFilter = "default = true"
            Dim defaultaccount As String = ""
            If dwaccounts.Count > 0 Then defaultaccount = dwaccounts.Item(0).Row("bankname")
            ' if null then no default account set so just msg...
            If defaultaccount = "" Or defaultaccount = Nothing Then
                MsgBox("Budget forcasting uses the default bank account first and last dates to get averages on all transactions.", MsgBoxStyle.Information, "No default account found...")
                dwaccounts.Dispose()
            Else
                dwaccounts.Dispose()
                dwtransactions = New DataView(Money_dataDataSet.transactions)
                ' Single quotes in the bank name are doubled so the name stays one literal inside
                ' the filter expression.
                dwtransactions.RowFilter = "account = " & "'" & defaultaccount.Replace("'", "''") & "'"
                If dwtransactions.Count = 0 Then
                    MsgBox("Budget forcasting uses the default bank account first and last dates to get averages on all transactions.", MsgBoxStyle.Information, "No default account transactions...")
                    dwtransactions.Dispose()
                    Exit Sub
                End If
                ' With newest first, row 0 gives d1 (latest date) and the last row gives d2
                ' (earliest date), so the day count below is not negative.
                dwtransactions.Sort = "date DESC"
                For i = 0 To dwtransactions.Count - 1
                    If i = 0 Then
                        d1 = dwtransactions.Item(i).Row("date")
                    End If
                    If i = dwtransactions.Count - 1 Then
                        d2 = dwtransactions.Item(i).Row("date")
                    End If
                Next
                dwtransactions.Dispose()
                ' For example, transactions from 1 January to 20 July of one year give a span of
                ' 200 days. When every transaction falls on one date the span is zero, and the
                ' method leaves before any column is added, which also prevents a division by zero
                ' below.
                days = DateDiff(DateInterval.Day, d2, d1)
                If days = 0 Then
                    MsgBox("Budget forcasting uses the default bank account first and last dates to get averages on all transactions.", MsgBoxStyle.Information, "Default account transactions on one date...")
                    Exit Sub
                End If
                ' Adding and deleting budgets is disabled while the computed cells are in place,
                ' and turned back on when the forecaster closes.
                ToolStripButton18.Enabled = False
                ToolStripButton19.Enabled = False
                ' Sorting is switched off on the three bound columns while the forecast figures
                ' are shown, and set back to Automatic on close.
                BudgetDataGridView.Columns("DataGridViewCheckBoxColumn1").SortMode = DataGridViewColumnSortMode.NotSortable
                BudgetDataGridView.Columns("budgetdescription").SortMode = DataGridViewColumnSortMode.NotSortable
                BudgetDataGridView.Columns("amount").SortMode = DataGridViewColumnSortMode.NotSortable
                BudgetDataGridView.ColumnHeadersHeight = 80

                ' admin section
                Dim inflationcol As New System.Windows.Forms.DataGridViewButtonColumn
                With inflationcol
                    .HeaderText = ""
                    .Name = "update"
                    .Text = "Update Budget"
                    .ToolTipText = "Update 'Annual Budget' with the value in Column 'Inflation Annually Adjusted Transactions Value'"
                    .UseColumnTextForButtonValue = True
                End With
                ' Columns are inserted in an order that moves this button column along: it goes in
                ' at 3, then the three value columns go in at 3, 4 and 5, which pushes it to index
                ' 6, the index that BudgetDataGridView_CellClick checks.
                BudgetDataGridView.Columns.Insert(3, inflationcol)
                Dim format As New DataGridViewCellStyle()
                format.Format = "C2"
                ' NullValue is what an empty cell displays, so rows without figures show a zero
                ' amount.
                format.NullValue = "£0.00"
                format.Alignment = DataGridViewContentAlignment.MiddleRight
                format.ForeColor = Color.Black
                Dim format2 As New DataGridViewCellStyle()
                format2.Format = "C2"
                format2.NullValue = "£0.00"
                format2.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The inflation column gets blue text on a wheat background to mark it as the
                ' figure the Update Budget button copies.
                format2.ForeColor = Color.Blue
                format2.BackColor = Color.Wheat

                Dim newColumn As New DataGridViewTextBoxColumn()
                With newColumn
                    .HeaderText = "All Transactions Value"
                    .Name = "Transactions Value"
                    .Width = 75
                    .DefaultCellStyle = format
                End With
                BudgetDataGridView.Columns.Insert(3, newColumn)
                Dim newColumn2 As New DataGridViewTextBoxColumn()
                With newColumn2
                    .HeaderText = "Annually Adjusted Transactions Value"
                    .Name = "AdjustedTransValueColumn"
                    .Width = 75
                    .DefaultCellStyle = format
                End With
                BudgetDataGridView.Columns.Insert(4, newColumn2)
                Dim newColumn3 As New DataGridViewTextBoxColumn()
                With newColumn3
                    .HeaderText = "Inflation Annually Adjusted Transactions Value"
                    .Name = "InflationAdjustedTransValueColumn"
                    .Width = 75
                    .DefaultCellStyle = format2
                End With
                BudgetDataGridView.Columns.Insert(5, newColumn3)
                Dim n As Integer = 0
                ' Column 1 of each row is matched against budget_desc. With a total of -600 over
                ' 200 days, column 3 gets -600, column 4 gets -600 / 200 * 365 = -1095, and column
                ' 5 gets -1095 * 1.05 = -1149.75.
                For n = 0 To BudgetDataGridView.Rows.Count - 1
                    getbudgettransdata(BudgetDataGridView.Item(1, n).Value)
                    BudgetDataGridView.Item(3, n).Value = ReturnValue
                    BudgetDataGridView.Item(4, n).Value = ReturnValue / days * 365
                    BudgetDataGridView.Item(5, n).Value = (ReturnValue / days * 365) * inflationValue
                Next
                BudgetForcasterOpen = True

            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums the value field of every budget_trans row whose budget_desc equals budgetcol, across
    ''' all accounts, and leaves the result in the ReturnValue field; a name with no allocations
    ''' gives 0.
    ''' </summary>
    Private Sub getbudgettransdata(ByVal budgetcol As String)
        'get all budget_trans.value for all budget_desc in budget_trans
        'load into ReturnValue
        ReturnValue = 0
        For Each budgetTransRow As DataRow In Money_dataDataSet.budget_trans.Rows
            If budgetTransRow("budget_desc") = budgetcol Then
                ReturnValue += budgetTransRow("value")
            End If
        Next
    End Sub
    Private Sub BudgetDataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BudgetDataGridView.CellClick
        ' Index 6 is where the Update Budget button column ends up after the forecaster's inserts;
        ' header clicks have RowIndex -1 and are skipped.
        If e.ColumnIndex = 6 AndAlso e.RowIndex > -1 Then
            ' Copies the inflation-adjusted yearly figure into the bound amount column, so it is
            ' saved like any other budget edit.
            BudgetDataGridView.Item("amount", e.RowIndex).Value = BudgetDataGridView.Item("InflationAdjustedTransValueColumn", e.RowIndex).Value
        End If
    End Sub
    Private Sub interestcheckbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles interestcheckbox.CheckedChanged
        ' Skipped until Form1_Shown has run, so setting the checkbox while loading does not run
        ' DoInterest.
        If FinishedLoading Then
            If interestcheckbox.Checked = True Then
                InterestpercentTextBox.Visible = True
                TextBox6.Visible = True
                Label6.Visible = True
                Label5.Visible = True
                DoInterest()
            Else
                ' When the text actually changes, this raises TextChanged, and the handler below
                ' then calls DoInterest with a zero rate.
                InterestpercentTextBox.Text = "0.00"
                InterestpercentTextBox.Visible = False
                TextBox6.Visible = False
                Label6.Visible = False
                Label5.Visible = False
            End If
        End If
    End Sub

    Private Sub InterestpercentTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterestpercentTextBox.TextChanged
        If FinishedLoading Then
            DoInterest()
        End If
    End Sub

    ''' <summary>
    ''' Each help button opens the compiled help file in the application folder at its own topic
    ''' page.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/payments.htm")
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/welcome.htm")
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/accounts.htm")
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/budgets.htm")
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' These two calls give the transactions grid as the parent control instead of the form.
        Help.ShowHelp(TransactionsDataGridView, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/transactions.htm")
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Help.ShowHelp(TransactionsDataGridView, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/Transactions Budget Allocations.htm")
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ' Deletion is refused when any budget_trans allocation or sorder payment uses the selected
        ' budget's description; otherwise the user must confirm, and the row is found by its seq
        ' key taken from the hidden budgetseq cell.
        If BudgetDataGridView.RowCount = 0 Then Exit Sub
        Dim dw As DataView
        dw = New DataView(Money_dataDataSet.budget_trans)
        ' The description is converted to text with single quotes doubled, so a null cell or a
        ' name containing an apostrophe still gives a valid filter.
        dw.RowFilter = "budget_desc = " & "'" & Convert.ToString(BudgetDataGridView.Item("budgetdescription", BudgetDataGridView.CurrentCell.RowIndex).Value).Replace("'", "''") & "'"
        Dim transcount As Integer = 0
        transcount = dw.Count
        dw.Dispose()
        Dim dw2 As DataView
        dw2 = New DataView(Money_dataDataSet.sorder)
        dw2.RowFilter = "budgetdescription = " & "'" & Convert.ToString(BudgetDataGridView.Item("budgetdescription", BudgetDataGridView.CurrentCell.RowIndex).Value).Replace("'", "''") & "'"
        Dim scount As Integer = 0
        scount = dw2.Count
        dw2.Dispose()
        If transcount > 0 Or scount > 0 Then
            MessageBox.Show("The budget '" & BudgetDataGridView.Item("budgetdescription", BudgetDataGridView.CurrentCell.RowIndex).Value & "' is in use:" & vbCrLf & vbCrLf & transcount & " Transaction Budget Allocation records" & vbCrLf & scount & " Payment records" & vbCrLf & vbCrLf & "delete cancelled!", "Unable to delete budget", MessageBoxButtons.OK)
        Else
            Dim response As MsgBoxResult = MessageBox.Show("Budget: '" & BudgetDataGridView.Item("budgetdescription", BudgetDataGridView.CurrentCell.RowIndex).Value & "' not in use." & vbCrLf & vbCrLf & "Delete the budget?", "Confirm budget delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            ' MessageBox.Show returns a DialogResult, and its Cancel value has the same number as
            ' MsgBoxResult.Cancel, so the comparison works.
            If response = MsgBoxResult.Cancel Then Exit Sub
            ' delete budget 
            Dim dr As money_dataDataSet.budgetRow = Money_dataDataSet.budget.FindByseq(BudgetDataGridView.Item("budgetseq", BudgetDataGridView.CurrentCell.RowIndex).Value)
            ' Delete only marks the row in the dataset; it reaches the database when SaveBudgets
            ' runs the table adapter update.
            dr.Delete()
        End If
    End Sub


    Private Sub BudgetDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles BudgetDataGridView.CellValidating
        ' validate change to budget from regular edit of the datagrid.
        'Don't try to validate in the importing routine.
        If importing Then Exit Sub

        ' Validate budget change
        If BudgetDataGridView.Columns(e.ColumnIndex).Name = "budgetdescription" Then
            ' Validate budget description not empty.
            If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                BudgetDataGridView.Rows(e.RowIndex).ErrorText =
                 "Budget Desciption must not be empty."
                MessageBox.Show("Budget Desciption must not be empty.")
                ' Cancelling keeps the focus in the empty cell until the user enters a
                ' description.
                e.Cancel = True
            Else
                ' Validate budget description length.
                If CStr(e.FormattedValue).Length > 50 Then
                    ' More than 50 characters only sets an error icon without cancelling, so the
                    ' value can still reach the commit and raise BudgetDataGridView_DataError.
                    BudgetDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "The budget description is too long."
                Else
                    BudgetDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
                End If
            End If
        End If
    End Sub

    Private Sub BudgetDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles BudgetDataGridView.DataError
        ' Only commit failures get a message; errors raised in other contexts are ignored with no
        ' message.
        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show("Possible reasons can include budget description too long...", "Budget warning..", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub TransactionsDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles TransactionsDataGridView.DataError
        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show("Possible reasons can include transaction description too long...", "Transaction warning..", MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub SorderDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles SorderDataGridView.DataError
        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show("Possible reasons can include payment description too long....", "Payments warning..", MessageBoxButtons.OK)
        End If
    End Sub


    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        ' Pending edits are ended first. Each rejected name jumps back to label AA for a new
        ' prompt, until the user enters a valid name or gives an empty one or cancels, which both
        ' return "".
        EndEdit()
        Dim budgetName As String
AA:
        budgetName = InputBox("Enter New Budget Name: ", "New Budget...", "")
        If budgetName = "" Then Exit Sub
        ' an input is taken cannot contain an invalid character
        Dim character As String
        Dim strinvalid As String
        Dim linvalid As Integer
        strinvalid = budgetName
        linvalid = Len(strinvalid)
        ' first the length of budget name
        If linvalid > 50 Then
            MessageBox.Show("Budget name is too long, input another.", "Invalid budget name...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo AA
        End If
        Dim i As Integer
        ' Each pass takes the first character and keeps the rest; with "ab.c", pass 1 checks "a"
        ' and leaves "b.c", pass 2 checks "b", and pass 3 finds "." and prompts again.
        For i = 1 To linvalid
            character = Strings.Left(strinvalid, 1)
            strinvalid = Strings.Right(strinvalid, linvalid - i)
            ' check for invalid characters
            If character = "\" _
            Or character = "/" _
            Or character = "*" _
            Or character = "^" _
            Or character = "$" _
            Or character = "£" _
            Or character = "?" _
            Or character = ">" _
            Or character = "<" _
            Or character = "|" _
            Or character = ":" _
            Or character = Chr(34) _
            Or character = "'" _
            Or character = "%" _
            Or character = "," _
            Or character = "." _
            Then
                MessageBox.Show("Budget name contains the invalid character [ " & character & " ] input another budget name.", "Invalid budget name...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo AA
            End If
        Next
        Dim dw As DataView
        dw = New DataView(Money_dataDataSet.budget)
        ' Apostrophes were already rejected above, so the name is put into the filter without
        ' escaping.
        dw.RowFilter = "description = " & "'" & budgetName & "'"
        If dw.Count = 0 Then
        Else
            MessageBox.Show(budgetName & " is already in use as a Budget Name! Click OK to try another.", "Invalid Budget Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            GoTo AA
        End If
        dw.Dispose()
        Dim newRow As DataRow
        ' The new row starts unticked with a zero amount; its seq value is read right after Add to
        ' find it again in the binding source.
        newRow = Money_dataDataSet.Tables("budget").NewRow()
        newRow("description") = budgetName
        newRow("yesno") = False
        newRow("amount") = "0.00"
        Money_dataDataSet.Tables("budget").Rows.Add(newRow)
        Dim pos As Integer
        Try
            ' A failed lookup is caught and ignored, leaving the binding position where it was.
            pos = BudgetBindingSource.Find("seq", newRow("seq"))
            BudgetBindingSource.Position = pos
        Catch
        End Try
        ' Putting the current cell on the amount column lets the user type the budget figure
        ' straight away.
        BudgetDataGridView.CurrentCell = BudgetDataGridView.Item("amount", BudgetBindingSource.Position)
        BudgetDataGridView.Focus()

    End Sub


    ''' <summary>
    ''' A right-click opens the calculator for the field named by the key string; the grid handlers
    ''' below do this only when the current cell is in a money column.
    ''' </summary>
    Private Sub TextBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox4.MouseDown
        If e.Button = MouseButtons.Right Then
            GetCalculator("searchfield")
        End If
    End Sub

    Private Sub InterestpercentTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InterestpercentTextBox.MouseDown
        If e.Button = MouseButtons.Right Then
            GetCalculator("interestfield")
        End If
    End Sub

    Private Sub Budget_transDataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Budget_transDataGridView.MouseDown
        If e.Button = MouseButtons.Right AndAlso Budget_transDataGridView.CurrentCell IsNot Nothing Then
            If Budget_transDataGridView.CurrentCell.ColumnIndex = 3 Then
                GetCalculator("budgetfield")
            End If
        End If
    End Sub

    Private Sub TransactionsDataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TransactionsDataGridView.MouseDown
        If e.Button = MouseButtons.Right AndAlso TransactionsDataGridView.CurrentCell IsNot Nothing Then
            ' Column 2 is credit and column 3 is debit; the current cell is checked, not the cell
            ' under the pointer.
            If TransactionsDataGridView.CurrentCell.ColumnIndex = 2 Then
                GetCalculator("creditfield")
            End If
            If TransactionsDataGridView.CurrentCell.ColumnIndex = 3 Then
                GetCalculator("debitfield")
            End If
        End If
    End Sub

    Private Sub SorderDataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SorderDataGridView.MouseDown
        Dim currentmouseposition As Point = Me.PointToClient(Control.MousePosition)
        If e.Button = MouseButtons.Right AndAlso SorderDataGridView.CurrentCell IsNot Nothing Then
            If SorderDataGridView.CurrentCell.ColumnIndex = 2 Then
                GetCalculator("paymentcreditfield")
            End If
            If SorderDataGridView.CurrentCell.ColumnIndex = 3 Then
                GetCalculator("paymentdebitfield")
            End If
            ' A right-click on column 4 clears the payment's budget, then moves off the column;
            ' the check at column 10 below reads the current cell after that move.
            If SorderDataGridView.CurrentCell.ColumnIndex = 4 Then
                SorderDataGridView.Item("PaymentBudgetDescription", SorderDataGridView.CurrentCell.RowIndex).Value = Nothing
                SorderDataGridView.CurrentCell = SorderDataGridView.Item("PaymentFrequency", SorderDataGridView.CurrentCell.RowIndex)
            End If
            ' From here on, any error jumps to label A at the end, leaving the method with no
            ' message.
            On Error GoTo A
            If SorderDataGridView.CurrentCell.ColumnIndex = 10 Then
                SorderDataGridView.Item("bondacc", SorderDataGridView.CurrentCell.RowIndex).Value = Nothing
                SorderDataGridView.CurrentCell = SorderDataGridView.Item("PaymentFrequency", SorderDataGridView.CurrentCell.RowIndex)
            End If
        End If
A:
    End Sub

    Private Sub AccountBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountBindingSource.PositionChanged
        If FinishedLoading Then
            ' Moving to another account recalculates interest for it, but only once loading is
            ' finished.
            DoInterest()
        End If
    End Sub

    ''' <summary>
    ''' Mono's binding sources take the next account's transactions only after this event, and read
    ''' the current transaction at the old position on the way; one beyond the next account's
    ''' transactions throws. So the first transaction is made current first.
    ''' </summary>
    Private Sub AccountBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountBindingSource.CurrentChanged
        If TransactionsBindingSource.Count > 0 Then TransactionsBindingSource.Position = 0
    End Sub

    Private Sub MenuStrip1_MenuActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.MenuActivate
        ' Pending edits are ended before any menu item runs.
        EndEdit()
    End Sub

    Private Sub CopyMoveTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMoveTransactionToolStripMenuItem.Click, CopyMoveTransactionToolStripMenuItem1.Click
        EndEdit()
        movecopy.Show()
    End Sub

    Private Sub AddTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddTransactionToolStripMenuItem.Click, AddTransactionToolStripMenuItem1.Click
        EndEdit()
        ' Reuses the toolbar button's add-transaction handler with Nothing passed as both sender
        ' and event arguments.
        ToolStripButton1_Click(Nothing, Nothing)
    End Sub

    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Key press activity
        If Me.TransactionsDataGridView.ContainsFocus Then
            If TransactionsDataGridView.CurrentCell.ColumnIndex = 4 Then
                If e.KeyChar = "#" Then
                    ' Handled stops the "#" from being typed into the cell; focus then moves to
                    ' the description cell of the first allocation row.
                    e.Handled = True
                    Budget_transDataGridView.CurrentCell = Budget_transDataGridView.Item("BudgetTransDescription", 0)
                    Budget_transDataGridView.Focus()
                End If
            End If
            If e.KeyChar = Chr(27) Then
                ' ESC key
                e.Handled = False
                dobal("TransactionsDataGridView_KeyPress")
            End If
        End If
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 opens the same welcome topic as the Help menu.
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/welcome.htm")
        End If
    End Sub

    Private Sub TipOfTheDayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipOfTheDayToolStripMenuItem.Click
        TipDay.Show()
    End Sub


    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        If SorderDataGridView.RowCount = 0 Then Exit Sub
        Dim response As MsgBoxResult = MessageBox.Show("Are you sure you want to delete the payment: '" & SorderDataGridView.Item("PaymentDescription", SorderDataGridView.CurrentCell.RowIndex).Value & "'", "Confirm payment delete...", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        If response = MsgBoxResult.Cancel Then Exit Sub

        Dim dr As money_dataDataSet.sorderRow = Money_dataDataSet.sorder.FindBysoindex(SorderDataGridView.Item("DataGridViewTextBoxColumn1", SorderDataGridView.CurrentCell.RowIndex).Value)
        dr.Delete()

    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for this grid.
    ''' </summary>
    Private Sub Budget_transDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Budget_transDataGridView.DataError

    End Sub

    Private Sub TransactionsDataGridView_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransactionsDataGridView.KeyPress

    End Sub

    Private Sub BudgetDataGridView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BudgetDataGridView.Leave
        SaveBudgets()
    End Sub

    Private Sub SaveBudgets()
        ' The grid edit is ended, then the binding source's EndEdit commits the current row to the
        ' budget table, so the adapter's update includes it with every other added, changed or
        ' deleted budget row; a failure only shows its message.
        EndEdit()
        Try
            BudgetBindingSource.EndEdit()
            BudgetTableAdapter.Update(Money_dataDataSet.budget)
        Catch ex As Exception
            MessageBox.Show("An error has occured saving budget table." & ex.Message, "Budget save error...", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' These flags turn on the handlers that are skipped during loading, such as the interest
        ' recalculation.
        FinishedLoading = True
        MainFormLoadingComplete = True
    End Sub

    ''' <summary>
    ''' Runs once, just after the window is shown, so the messages of due payments come over it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Turned off before DoPayments, because its message boxes keep processing window messages
        ' and an enabled timer could tick again.
        Timer1.Enabled = False
        If My.Settings.AutoPayments = True Then
            DoPayments(Nothing, Today)
        End If
    End Sub

    Private Sub ImportPreviousDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportPreviousDatabaseToolStripMenuItem.Click
        EndEdit()
        import.Show()
    End Sub

    Private Sub CompactDbToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompactDbToolStripMenuItem.Click
        EndEdit()
        ' Changes are saved before compacting, so nothing pending is left out of the compacted
        ' file.
        DoSave()
        Try
            ' Compact(Nothing) compacts the database named in the myconnection string in place.
            Dim engine As New SqlCeEngine(myconnection)
            engine.Compact(Nothing)
            MessageBox.Show("PFM's database has been compacted.", "Compact Db...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("A problem has occured compacting PFM's database!" & vbCrLf & vbCrLf & ex.Message, "Db Error...", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub DeleteAllocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllocationToolStripMenuItem.Click
        ' The allocation grid's edit is ended before the row is removed, and the unallocated
        ' figure is recalculated afterwards.
        Budget_transDataGridView.EndEdit()
        If Budget_transBindingSource.Count = 0 Then Exit Sub
        Budget_transBindingSource.RemoveCurrent()
        CalcBudgetTransUnAllocated()
    End Sub

    Private Sub TotalSlectedTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalSlectedTransactionsToolStripMenuItem.Click
        EndEdit()
        Dim credit As Decimal = 0
        Dim debit As Decimal = 0
        ' Only fully selected rows are counted, and empty credit or debit cells are skipped; for
        ' example, credits of 100 and debits of 30 show a total of 70, formatted as currency for
        ' the current culture.
        For Each row As DataGridViewRow In TransactionsDataGridView.SelectedRows
            If Not IsDBNull(row.Cells("Credit").Value) Then credit = credit + row.Cells("Credit").Value
            If Not IsDBNull(row.Cells("Debit").Value) Then debit = debit + row.Cells("Debit").Value
        Next
        MessageBox.Show(TransactionsDataGridView.SelectedRows.Count & " transactions selected." & vbCrLf & vbCrLf & _
                        "Credit: " & Format(credit, "Currency") & vbCrLf & _
                        "Debit: " & Format(debit, "Currency") & vbCrLf & _
                        "Total: " & Format(credit - debit, "Currency"), "Total Selected Transactions", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        Try
            ' The page opens in the default browser, and any failure to start it is ignored.
            System.Diagnostics.Process.Start("http://www.pfm-website.example/index.html")
        Catch
            'Try statement that doesn't work, so do nothing, stops error raised.
        End Try
    End Sub
End Class
