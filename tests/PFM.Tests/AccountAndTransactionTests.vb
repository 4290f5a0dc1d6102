''' <summary>Accounts, transactions, allocations and budgets, run from the main window.</summary>
Public Class AccountAndTransactionTests

    ''' <summary>
    ''' Bank A is the only default account, and the default-account features depend on that; Bank Z
    ''' gives a second account to move to, switch to or delete down to.
    ''' </summary>
    Private Const Banks As String = "INSERT INTO account (seq, bankname, [default], interestonoff, interestpercent) VALUES (1, 'Bank A', 1, 0, 0), (2, 'Bank Z', 0, 0, 0);"
    ''' <summary>
    ''' Columns run seq, credit, debit, date, checked, description, account, balance. Each balance
    ''' is the running total: 1000, then 1000 - 30 = 970, then 970 - 20 = 950. Only Salary is ticked
    ''' as checked.
    ''' </summary>
    Private Const Transactions As String = "INSERT INTO transactions VALUES (1, 1000, 0, '2026-12-01 00:00:00', 1, 'Salary', 'Bank A', 1000), (2, 0, 30, '2026-12-02 00:00:00', 0, 'Lunch', 'Bank A', 970), (3, 0, 20, '2026-12-03 00:00:00', 0, 'Fuel', 'Bank A', 950);"
    ''' <summary>
    ''' The budget columns are seq, description, amount and yesno. The one allocation (seq 1) puts
    ''' the whole 30 of Lunch (transaction seq 2) into Food, and leaves Fuel unallocated.
    ''' </summary>
    Private Const Budgets As String = "INSERT INTO budget VALUES (1, 'Food', 100, 1); INSERT INTO budget_trans VALUES (1, 2, 'Food', 30);"

    ''' <summary>
    ''' Makes the row with the given Seq the grid's current and only selected row, so the menu
    ''' commands act on exactly that transaction.
    ''' </summary>
    Private Shared Sub SelectOnly(ByVal main As PFM.Form1, ByVal seq As Long)
        Dim row As DataGridViewRow = main.TransactionsDataGridView.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("Seq").Value) = seq)
        ' The current cell is set before ClearSelection, because moving the current cell can
        ' itself select cells.
        main.TransactionsDataGridView.CurrentCell = row.Cells("Description")
        main.TransactionsDataGridView.ClearSelection()
        row.Selected = True
    End Sub

    <Fact>
    Sub NewAccountRefusesBadNamesAndDuplicatesThenSavesTheNewOne()
        FreshDatabase(Banks)
        Dim main As PFM.Form1 = StartForm1()
        ' The answers alternate between name prompts and message boxes. Captions(1) is the reply
        ' to the name containing "/", Captions(3) the reply to the existing name "Bank A", and
        ' "Bank B" is finally accepted.
        Using answers As New DialogAnswers("Bad/Name", DialogResult.OK, "Bank A", DialogResult.OK, "Bank B")
            main.ToolStripButton4.PerformClick()
            Assert.Equal("Invalid account name...", answers.Captions(1))
            Assert.Equal("Invalid Account Name", answers.Captions(3))
        End Using
        ' The new account becomes the one shown, and the count shows it was written to the
        ' database, not only added to the list.
        Assert.Equal("Bank B", main.ComboBox1.Text)
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM account WHERE bankname = 'Bank B'"))
    End Sub

    <Fact>
    Sub DeleteAccountTakesItsTransactionsAllocationsAndPayments()
        ' Bank A owns transactions, an allocation and a standing order, so deleting it must
        ' cascade through all three tables.
        FreshDatabase(Banks, Transactions, Budgets, "INSERT INTO sorder (soindex, sodescription, soamountcredit, soamountdebit, sofrequency, socurrent, soaccount) VALUES (1, 'Rent', 0, 5, 'Monthly', 1, 'Bank A');")
        Dim main As PFM.Form1 = StartForm1()
        Using answers As New DialogAnswers(DialogResult.Yes)
            main.ToolStripButton5.PerformClick()
        End Using
        ' Bank Z is left with no rows in any table, so its account row is the only one that
        ' survives.
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM account WHERE bankname = 'Bank A'"))
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM transactions"))
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM budget_trans"))
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM sorder"))
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM account"))
    End Sub

    <Fact>
    Sub InterestIsAMonthOfThePercentOnTheBalance()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        main.interestcheckbox.Checked = True
        main.InterestpercentTextBox.Text = "12"
        ' A month of 12% on the 950 balance is 950 × 12 / 100 / 12 = 9.50, shown in currency
        ' format.
        Assert.Equal("£9.50", main.TextBox6.Text)
    End Sub

    <Fact>
    Sub AddedTransactionGetsItsBalanceAndIsSaved()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        main.ToolStripButton1.PerformClick()
        ' The added row takes the next key after the seeded seqs 1–3.
        Dim added As DataRow = main.Money_dataDataSet.transactions.FindByseq(4)
        added("debit") = 50D
        added("description") = "Shoes"
        ' Balances are recomputed before saving, so the saved row carries 950 - 50 = 900.
        PFM.Module1.dobal("test")
        ' The OK answer clears the message box that saving raises.
        Using answers As New DialogAnswers(DialogResult.OK)
            main.SaveAllToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(900D, Convert.ToDecimal(QueryScalar("SELECT balance FROM transactions WHERE seq = 4")))
    End Sub

    <Fact>
    Sub DeletedTransactionTakesItsAllocationAndUndeleteBringsBothBack()
        FreshDatabase(Banks, Transactions, Budgets)
        Dim main As PFM.Form1 = StartForm1()
        SelectOnly(main, 2)
        Using answers As New DialogAnswers(DialogResult.Yes)
            main.DeleteTransactionToolStripMenuItem.PerformClick()
        End Using
        ' Removing Lunch also removes its allocation, and Fuel's balance rises by Lunch's 30 to
        ' 1000 - 20 = 980.
        Assert.Null(main.Money_dataDataSet.transactions.FindByseq(2))
        Assert.Equal(0, main.Money_dataDataSet.budget_trans.Select().Length)
        Assert.Equal(980D, CDec(main.Money_dataDataSet.transactions.FindByseq(3)("balance")))
        main.UndeleteTransactionsToolStripMenuItem1.PerformClick()
        ' Pump lets the undelete window appear before its button is clicked.
        Pump()
        Forms.undotransactions.ToolStripButton1.PerformClick()
        Assert.NotNull(main.Money_dataDataSet.transactions.FindByseq(2))
        Assert.Equal(1, main.Money_dataDataSet.budget_trans.Select().Length)
        ' Restoring Lunch brings back its allocation and puts Fuel's balance back to 950.
        Assert.Equal(950D, CDec(main.Money_dataDataSet.transactions.FindByseq(3)("balance")))
    End Sub

    <Fact>
    Sub FindWrapsRoundToADescriptionAndRefusesNothing()
        ' The extra Bus row has a NULL credit, so the search has to pass over a DBNull cell.
        FreshDatabase(Banks, Transactions, "INSERT INTO transactions VALUES (4, NULL, 5, '2026-12-04 00:00:00', 0, 'Bus', 'Bank A', 945);")
        Dim main As PFM.Form1 = StartForm1()
        ' The search starts from Lunch. Lunch, Fuel and Bus do not match "sal", so the match must
        ' come from wrapping round to Salary. The lower-case text also shows the match ignores
        ' case.
        SelectOnly(main, 2)
        main.TextBox4.Text = "sal"
        main.Button1.PerformClick()
        Assert.Equal(1L, CLng(main.TransactionsDataGridView("Seq", main.TransactionsDataGridView.CurrentCell.RowIndex).Value))
        ' The search text matches the Debit cell's formatted text, so the currency-formatted value
        ' finds Lunch's 30 debit.
        main.TextBox4.Text = "£30.00"
        main.Button1.PerformClick()
        Assert.Equal("Debit", main.TransactionsDataGridView.CurrentCell.OwningColumn.Name)
        main.TextBox4.Text = ""
        ' An empty search only shows a message; nothing is asked of the user.
        Using answers As New DialogAnswers()
            main.Button1.PerformClick()
            Assert.Equal({"No search text entered..."}, answers.Captions)
        End Using
    End Sub

    <Fact>
    Sub MoveTransactionToAnotherAccountWithItsAllocationAndSuffix()
        FreshDatabase(Banks, Transactions, Budgets)
        ' With this setting on, a moved transaction's description gets the source account
        ' appended.
        Settings.movecopysufix = True
        Dim main As PFM.Form1 = StartForm1()
        SelectOnly(main, 2)
        main.CopyMoveTransactionToolStripMenuItem1.PerformClick()
        Pump()
        Dim move As PFM.movecopy = Forms.movecopy
        move.ComboBox1.Text = "Bank Z"
        ' RadioButton1 chooses a move, not a copy: the original row is removed below.
        move.RadioButton1.Checked = True
        move.Button2.PerformClick()
        Assert.Null(main.Money_dataDataSet.transactions.FindByseq(2))
        ' The moved transaction is re-added under the next key, 4. Its allocation follows it to
        ' the new seq.
        Dim moved As DataRow = main.Money_dataDataSet.transactions.FindByseq(4)
        Assert.Equal("Bank Z", moved("account"))
        Assert.Equal("Lunch (moved from Bank A)", moved("description"))
        Assert.Equal(30D, CDec(moved("debit")))
        Assert.Equal("Food", main.Money_dataDataSet.budget_trans.Select("link_trans_seq = 4")(0)("budget_desc"))
    End Sub

    <Fact>
    Sub NewBudgetRefusesBadNamesAndABudgetInUseIsNotDeleted()
        FreshDatabase(Banks, Transactions, Budgets)
        Dim main As PFM.Form1 = StartForm1()
        ' The prompts work as in the account case: a name with "." and the existing "Food" are
        ' refused, then "Travel" is accepted.
        Using answers As New DialogAnswers("Bad.Name", DialogResult.OK, "Food", DialogResult.OK, "Travel")
            main.ToolStripButton19.PerformClick()
            Assert.Equal("Invalid budget name...", answers.Captions(1))
            Assert.Equal("Invalid Budget Name", answers.Captions(3))
        End Using
        Assert.Equal(1, main.Money_dataDataSet.budget.Select("description = 'Travel'").Length)
        ' Food is made the current budget. Its allocation to Lunch means the delete button must
        ' refuse it.
        main.BudgetDataGridView.CurrentCell = main.BudgetDataGridView.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("budgetdescription").Value) = "Food").Cells("budgetdescription")
        Using answers As New DialogAnswers(DialogResult.OK)
            main.ToolStripButton18.PerformClick()
            Assert.Equal({"Unable to delete budget"}, answers.Captions)
        End Using
        Assert.Equal(1, main.Money_dataDataSet.budget.Select("description = 'Food'").Length)
    End Sub
    <Fact>
    Sub BudgetForecasterAnnualisesAndInflatesTheAllocations()
        ' The two Food allocations total 100 and fall on transactions 182 days apart, which gives
        ' the span the forecast scales by.
        FreshDatabase(Banks, "INSERT INTO transactions VALUES (1, 0, 50, '2026-01-01 00:00:00', 0, 'Shop', 'Bank A', -50), (2, 0, 50, '2026-07-02 00:00:00', 0, 'Shop', 'Bank A', -100);",
                      "INSERT INTO budget VALUES (1, 'Food', 100, 1); INSERT INTO budget_trans VALUES (1, 1, 'Food', 50), (2, 2, 'Food', 50);")
        Dim main As PFM.Form1 = StartForm1()
        ' The single answer is the inflation rate in percent.
        Using answers As New DialogAnswers("5")
            main.ToolStripButton12.PerformClick()
        End Using
        Dim grid As DataGridView = main.BudgetDataGridView
        ' Column 3 holds the total allocated, 100. Column 4 annualises it to 100 / 182 × 365 ≈
        ' 200.55. Column 5 adds 5% to that, ≈ 210.58, compared after rounding to two places.
        Assert.Equal(100D, CDec(grid.Item(3, 0).Value))
        Assert.Equal(100D / 182 * 365, CDec(grid.Item(4, 0).Value))
        Assert.Equal(Math.Round(100D / 182 * 365 * 1.05D, 2), Math.Round(CDec(grid.Item(5, 0).Value), 2))
        ' While forecast figures are shown, new budgets cannot be added.
        Assert.False(main.ToolStripButton19.Enabled)
    End Sub

    <Fact>
    Sub TheForecasterWithNoDefaultAccountOneDateOrNoRateLeavesTheBudgetsAsTheyWere()
        FreshDatabase("INSERT INTO account (seq, bankname, [default], interestonoff, interestpercent) VALUES (1, 'Bank A', 0, 0, 0);",
                      "INSERT INTO transactions VALUES (1, 0, 50, '2026-01-01 00:00:00', 0, 'Shop', 'Bank A', -50);", "INSERT INTO budget VALUES (1, 'Food', 100, 1);")
        Dim main As PFM.Form1 = StartForm1()
        ' The first pass has no default account. Before the second pass the default is ticked, so
        ' "five" is refused as not a number. Each pass shows a prompt and one message, and leaves
        ' the grid unchanged, with adding enabled and normal sorting.
        For Each answer As String In {"5", "five"}
            Using answers As New DialogAnswers(answer, DialogResult.OK)
                main.ToolStripButton12.PerformClick()
                Assert.Equal(2, answers.Captions.Count)
            End Using
            Assert.True(main.ToolStripButton19.Enabled)
            Assert.Equal(DataGridViewColumnSortMode.Automatic, main.BudgetDataGridView.Columns("amount").SortMode)
            main.Money_dataDataSet.account.Rows(0)("default") = True
        Next
        ' Now the rate and the default are valid, but all of Bank A's transactions share one date,
        ' so no span can be computed.
        Using answers As New DialogAnswers("5", DialogResult.OK)
            main.ToolStripButton12.PerformClick()
            Assert.Equal("Default account transactions on one date...", answers.Captions.Last())
        End Using
        ' The delete button stays available, so the budgets were not switched to forecast view.
        Assert.True(main.ToolStripButton18.Enabled)
    End Sub

    <Fact>
    Sub ARightClickOnAGridWithNoCurrentCellDoesNothing()
        FreshDatabase(Banks)
        Dim main As PFM.Form1 = StartForm1()
        ' Bank A has no transactions, so all three grids are empty, and a right-click must not
        ' create a current cell.
        For Each grid As DataGridView In {main.TransactionsDataGridView, main.Budget_transDataGridView, main.SorderDataGridView}
            Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Assert.Null(grid.CurrentCell)
        Next
    End Sub
    <Fact>
    Sub DefaultAccountIsTheOnlyOneTickedAndGoToDefaultFindsIt()
        FreshDatabase(Banks)
        Dim main As PFM.Form1 = StartForm1()
        main.AccountBindingSource.Position = main.AccountBindingSource.Find("bankname", "Bank Z")
        ' OnClick is protected, so reflection stands in for a user click. WriteValue then pushes
        ' the checkbox into the bound row.
        main.DefaultCheckBox.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.DefaultCheckBox, {EventArgs.Empty})
        main.DefaultCheckBox.DataBindings("CheckState").WriteValue()
        ' Ticking Bank Z clears Bank A's tick, leaving exactly one default.
        Assert.Equal({"Bank Z"}, main.Money_dataDataSet.account.Select("default = true").Select(Function(r) CStr(r("bankname"))))
        main.AccountBindingSource.Position = main.AccountBindingSource.Find("bankname", "Bank A")
        ' Going to the default account from Bank A switches the shown account to Bank Z.
        main.ToolStripButton6.PerformClick()
        Assert.Equal("Bank Z", main.ComboBox1.Text)
    End Sub

    <Fact>
    Sub GoToADateAndToTheFirstCheckedTransaction()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        ' A time of noon still lands on Lunch, whose date is midnight of that day.
        main.DateTimePicker1.Value = New Date(2026, 12, 2, 12, 0, 0)
        Assert.Equal(2L, CLng(main.TransactionsDataGridView("Seq", main.TransactionsDataGridView.CurrentCell.RowIndex).Value))
        ' Salary (seq 1) is the only checked transaction, so it must become current.
        main.PictureBox1.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.PictureBox1, {EventArgs.Empty})
        Assert.Equal(1L, CLng(CType(main.TransactionsBindingSource.Current, DataRowView)("seq")))
    End Sub

    <Fact>
    Sub SelectNoneAndAllBudgetsForReports()
        FreshDatabase(Banks, "INSERT INTO budget VALUES (1, 'Food', 100, 1), (2, 'Fuel', 50, 0);")
        Dim main As PFM.Form1 = StartForm1()
        ' EndEdit commits the binding source's pending edit, so the DataTable reflects the ticks
        ' before the count is taken.
        main.ToolStripButton10.PerformClick()
        main.BudgetBindingSource.EndEdit()
        Assert.Equal(0, main.Money_dataDataSet.budget.Select("yesno = true").Length)
        main.ToolStripButton11.PerformClick()
        main.BudgetBindingSource.EndEdit()
        Assert.Equal(2, main.Money_dataDataSet.budget.Select("yesno = true").Length)
    End Sub
    <Fact>
    Sub ClosingTheWindowSavesAndARowWithCreditAndDebitStopsIt()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        SelectOnly(main, 2)
        ' Lunch already has a 30 debit, so adding a credit gives a row with both. Closing is
        ' cancelled with a message and the window stays open.
        main.Money_dataDataSet.transactions.FindByseq(2)("credit") = 5D
        Using answers As New DialogAnswers()
            main.Close()
            Assert.Equal({"Exit and Save Cancelled."}, answers.Captions)
        End Using
        Assert.True(main.Visible)
        main.Money_dataDataSet.transactions.FindByseq(2)("credit") = 0D
        main.Money_dataDataSet.transactions.FindByseq(2)("description") = "Dinner"
        ' Once the row is valid again, closing saves pending changes without asking.
        main.Close()
        Assert.Equal("Dinner", QueryScalar("SELECT description FROM transactions WHERE seq = 2"))
    End Sub
    <Fact>
    Sub NegativeCreditIsRefusedByTheGrid()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("Seq").Value) = 2)
        grid.CurrentCell = row.Cells("Credit")
        grid.BeginEdit(True)
        ' The typed value goes only into the editing box. Moving the current cell then triggers
        ' cell validation.
        grid.EditingControl.Text = "-5"
        Using answers As New DialogAnswers()
            grid.CurrentCell = row.Cells("Description")
            Assert.Equal({"Transaction Credit cell validation error..."}, answers.Captions)
        End Using
        ' The failed validation keeps the user on the Credit cell and leaves the stored credit at
        ' 0.
        Assert.Equal("Credit", grid.CurrentCell.OwningColumn.Name)
        Assert.Equal(0D, CDec(main.Money_dataDataSet.transactions.FindByseq(2)("credit")))
    End Sub

    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal seq As Long) As DataGridViewRow
        ' Rows whose Seq is DBNull, such as the grid's new-row placeholder, are skipped so CLng is
        ' never applied to them.
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Not IsDBNull(r.Cells("Seq").Value) AndAlso CLng(r.Cells("Seq").Value) = seq)
    End Function

    ''' <summary>Types into a cell as the keys do: the grid opens its editing box on the cell.</summary>
    Private Shared Sub TypeInto(ByVal grid As DataGridView, ByVal cell As DataGridViewCell, ByVal text As String)
        ' The text stays in the editing box until the current cell moves, which commits it to the
        ' bound row.
        grid.CurrentCell = cell
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
    End Sub

    <Fact>
    Sub LeavingARowRunsItsChecksAndAddTransactionComesBack()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        ' Adding a transaction disables the add button until the new row passes its checks.
        main.ToolStripButton1.PerformClick()
        Assert.False(main.ToolStripButton1.Enabled)
        Using answers As New DialogAnswers()
            ' The added row (seq 4) has no description yet, so leaving it is refused and the user
            ' is kept on it.
            grid.CurrentCell = RowOf(grid, 2).Cells("Description")
            Assert.Contains("Transaction row validation error...", answers.Captions)
        End Using
        Assert.Equal(4L, CLng(grid("Seq", grid.CurrentCell.RowIndex).Value))
        TypeInto(grid, RowOf(grid, 4).Cells("Description"), "Shoes")
        ' Once the new row has a description it can be left, and adding becomes possible again.
        grid.CurrentCell = RowOf(grid, 2).Cells("Description")
        Assert.True(main.ToolStripButton1.Enabled)
        ' Giving Lunch a credit beside its 30 debit makes the row invalid, so leaving it is
        ' refused and focus stays on seq 2.
        TypeInto(grid, RowOf(grid, 2).Cells("Credit"), "5")
        Using answers As New DialogAnswers()
            grid.CurrentCell = RowOf(grid, 1).Cells("Credit")
            Assert.Contains("Row Transaction validation error...", answers.Captions)
        End Using
        Assert.Equal(2L, CLng(grid("Seq", grid.CurrentCell.RowIndex).Value))
    End Sub

    <Fact>
    Sub ADateChangedInItsDatePickerIsKeptAndTheBalancesFollow()
        FreshDatabase(Banks, Transactions)
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        grid.CurrentCell = RowOf(grid, 3).Cells("MyDate")
        grid.BeginEdit(True)
        ' The date column edits through a DateTimePicker, so the value is set on that control
        ' rather than as text.
        CType(grid.EditingControl, DateTimePicker).Value = New Date(2026, 11, 30)
        ' Moving to another cell commits the picked date.
        grid.CurrentCell = grid.Rows(2).Cells("Description")
        Dim fuel As DataRow = main.Money_dataDataSet.transactions.FindByseq(3)
        Assert.Equal(New Date(2026, 11, 30), CDate(fuel("date")))
        Assert.Equal(New Date(2026, 12, 1), CDate(main.Money_dataDataSet.transactions.FindByseq(1)("date")))
        ' Fuel now comes first, so its balance is 0 - 20 = -20. Lunch, now last, gets 1000 - 20 -
        ' 30 = 950. Salary's date is unchanged.
        Assert.Equal(-20D, CDec(fuel("balance")))
        Assert.Equal(950D, CDec(main.Money_dataDataSet.transactions.FindByseq(2)("balance")))
    End Sub

    <Fact>
    Sub SwitchingAccountFromALateTransactionShowsTheOtherAccount()
        ' Bank Z gets a single Refund row, so switching to it must show just that row.
        FreshDatabase(Banks, Transactions, "INSERT INTO transactions VALUES (4, 5, 0, '2026-12-04 00:00:00', 0, 'Refund', 'Bank Z', 5);")
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        ' The current row index 2 does not exist in Bank Z's one-row list, so the old position
        ' must not be carried across the switch.
        grid.CurrentCell = grid.Rows(2).Cells("Description")
        main.ComboBox1.SelectedIndex = 1
        Pump()
        Assert.Equal("Bank Z", main.ComboBox1.Text)
        Assert.Equal("Refund", CType(main.TransactionsBindingSource.Current, DataRowView)("description"))
        Assert.Equal(1, grid.Rows.Count)
    End Sub

    <Fact>
    Sub AFirstAllocationIsEnteredInTheNewRowAndSavedAndTheFiguresFollowTheTransaction()
        FreshDatabase(Banks, Transactions, Budgets)
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        grid.CurrentCell = RowOf(grid, 3).Cells("Description")
        Pump()
        ' Fuel has nothing allocated, so all of its 20 shows as unallocated.
        Assert.Equal("£20.00", main.TextBox3.Text)
        split.Focus()
        ' The allocation grid has only its new row here, so the entry starts there.
        split.CurrentCell = split.Rows(split.Rows.Count - 1).Cells("BudgetTransDescription")
        split.BeginEdit(True)
        Dim budgetList As ComboBox = CType(split.EditingControl, ComboBox)
        ' The budget column edits through a ComboBox, so the budget is chosen by index.
        budgetList.SelectedIndex = budgetList.FindStringExact("Food")
        split.CurrentCell = split.Rows(split.CurrentCell.RowIndex).Cells("BudgetTransValue")
        TypeInto(split, split.CurrentCell, "20")
        grid.CurrentCell = RowOf(grid, 2).Cells("Description")
        Pump()
        ' Back on Lunch, its 30 is fully allocated to Food: TextBox1 reads £30.00 and TextBox3
        ' £0.00.
        Assert.Equal("£30.00", main.TextBox1.Text)
        Assert.Equal("£0.00", main.TextBox3.Text)
        grid.CurrentCell = RowOf(grid, 1).Cells("Description")
        Pump()
        ' Salary has no allocation, so the whole 1,000 shows in TextBox3.
        Assert.Equal("£1,000.00", main.TextBox3.Text)
        PFM.Module1.DoSave()
        Assert.Equal(20D, Convert.ToDecimal(QueryScalar("SELECT value FROM budget_trans WHERE link_trans_seq = 3 AND budget_desc = 'Food'")))
    End Sub

    Private Shared Sub Raise(ByVal grid As DataGridView, ByVal method As String, ByVal args As Object)
        ' OnMouseDown and ProcessDialogKey are protected members of DataGridView, so they are
        ' invoked by name through reflection with one argument.
        GetType(DataGridView).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {args})
    End Sub

    ''' <summary>Starts the main window on the Fuel transaction, which has no allocation, with its allocation grid focused.</summary>
    Private Shared Function StartOnFuel() As PFM.Form1
        FreshDatabase(Banks, Transactions, Budgets)
        Dim main As PFM.Form1 = StartForm1()
        main.TransactionsDataGridView.CurrentCell = RowOf(main.TransactionsDataGridView, 3).Cells("Description")
        ' Pump lets the allocation grid refill for Fuel before it takes focus.
        Pump()
        ' Focusing the allocation grid makes the later edits act as keyboard entry in that grid.
        main.Budget_transDataGridView.Focus()
        Return main
    End Function

    Private Shared Sub ChooseInTheNewRow(ByVal split As DataGridView, ByVal budget As String)
        ' The budget is always picked in the new-row placeholder, which starts a fresh allocation.
        split.CurrentCell = split.Rows(split.NewRowIndex).Cells("BudgetTransDescription")
        split.BeginEdit(True)
        Dim budgetList As ComboBox = CType(split.EditingControl, ComboBox)
        budgetList.SelectedIndex = budgetList.FindStringExact(budget)
    End Sub

    ''' <summary>Picks a budget in the allocation grid's new row, types the value and presses Enter.</summary>
    Private Shared Sub AllocateInTheNewRow(ByVal split As DataGridView, ByVal budget As String, ByVal value As String)
        ChooseInTheNewRow(split, budget)
        TypeInto(split, split.Rows(split.CurrentCell.RowIndex).Cells("BudgetTransValue"), value)
        ' Enter commits the row as a user would, rather than only moving the current cell.
        Raise(split, "ProcessDialogKey", Keys.Return)
    End Sub

    <Fact>
    Sub AllocationsCommittedWithEnterAreSavedAfterAnotherTransactionIsChosen()
        Dim main As PFM.Form1 = StartOnFuel()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        AllocateInTheNewRow(split, "Food", "15")
        ' After Enter the current cell is back on the new row, ready for the next entry.
        Assert.Equal(split.NewRowIndex, split.CurrentCell.RowIndex)
        AllocateInTheNewRow(split, "Food", "5")
        ' The count is the two Fuel allocations plus the new row.
        Assert.Equal(3, split.Rows.Count)
        grid.CurrentCell = RowOf(grid, 2).Cells("Description")
        Pump()
        PFM.Module1.DoSave()
        ' The saved rows, in seq order, are Lunch's seeded 30 and then Fuel's 15 and 5.
        Assert.Equal("2:30,3:15,3:5", QueryScalar("SELECT group_concat(link_trans_seq || ':' || value) FROM (SELECT * FROM budget_trans ORDER BY seq)"))
    End Sub

    <Fact>
    Sub EscapeInTheNewRowDropsTheEntryAndTheNewRowTakesTheNext()
        Dim main As PFM.Form1 = StartOnFuel()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        ChooseInTheNewRow(split, "Food")
        ' Escape abandons the half-made entry. The new row stays current, so the next entry still
        ' starts there.
        Raise(split, "ProcessDialogKey", Keys.Escape)
        Assert.Equal(split.NewRowIndex, split.CurrentCell.RowIndex)
        AllocateInTheNewRow(split, "Food", "5")
        grid.CurrentCell = RowOf(grid, 2).Cells("Description")
        Pump()
        PFM.Module1.DoSave()
        ' Only the 5 entered after Escape is saved for Fuel.
        Assert.Equal("2:30,3:5", QueryScalar("SELECT group_concat(link_trans_seq || ':' || value) FROM (SELECT * FROM budget_trans ORDER BY seq)"))
    End Sub

    <Fact>
    Sub ABudgetChosenAndTabbedPastIsShownWithTheUnallocatedAmountAndSaved()
        Dim main As PFM.Form1 = StartOnFuel()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        ChooseInTheNewRow(split, "Food")
        ' Tabbing past a chosen budget fills in Fuel's unallocated 20 as the value.
        Raise(split, "ProcessDialogKey", Keys.Tab)
        Assert.Equal("Food", split.Rows(0).Cells("BudgetTransDescription").Value)
        Assert.Equal(20D, CDec(split.Rows(0).Cells("BudgetTransValue").Value))
        grid.CurrentCell = RowOf(grid, 1).Cells("Description")
        Pump()
        PFM.Module1.DoSave()
        Assert.Equal("Food", QueryScalar("SELECT budget_desc FROM budget_trans WHERE link_trans_seq = 3 AND value = 20"))
    End Sub

    <Fact>
    Sub DeleteAllocationInTheNewRowLeavesANewRow()
        Dim main As PFM.Form1 = StartOnFuel()
        Dim split As DataGridView = main.Budget_transDataGridView
        ChooseInTheNewRow(split, "Food")
        ' Deleting while the new row is being edited cancels it, so no allocation row remains and
        ' NewRowIndex is 0.
        main.DeleteAllocationToolStripMenuItem.PerformClick()
        Assert.Equal(0, split.NewRowIndex)
        split.CurrentCell = split.Rows(split.NewRowIndex).Cells("BudgetTransDescription")
        ' A second delete on the bare new row must also leave it in place.
        main.DeleteAllocationToolStripMenuItem.PerformClick()
        Assert.Equal(0, split.NewRowIndex)
        AllocateInTheNewRow(split, "Food", "5")
        ' The count is one committed allocation plus the new row.
        Assert.Equal(2, split.Rows.Count)
    End Sub

    <Fact>
    Sub AnEmptyAmountLeftEmptyInTheNewRowLetsTheUserMoveOnAndSavesNothing()
        Dim main As PFM.Form1 = StartOnFuel()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        split.CurrentCell = split.Rows(split.NewRowIndex).Cells("BudgetTransValue")
        ' The amount cell is entered and left without typing anything.
        split.BeginEdit(True)
        split.CurrentCell = split.Rows(split.CurrentCell.RowIndex).Cells("BudgetTransDescription")
        Assert.Equal("BudgetTransDescription", split.CurrentCell.OwningColumn.Name)
        split.BeginEdit(True)
        grid.Focus()
        grid.CurrentCell = RowOf(grid, 1).Cells("Description")
        Pump()
        PFM.Module1.DoSave()
        ' Only the seeded Lunch allocation exists, so nothing was saved for the untouched new row.
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM budget_trans"))
    End Sub

    <Fact>
    Sub AnAllocationHasACurrentCellForItsRightClickAndItsListShowsItsOwnBudget()
        ' Bills is added and made the current budget below, so the allocation's list can be shown
        ' to follow its own row rather than the budget grid's position.
        FreshDatabase(Banks, Transactions, Budgets, "INSERT INTO budget VALUES (2, 'Bills', 50, 0);")
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.TransactionsDataGridView
        Dim split As DataGridView = main.Budget_transDataGridView
        main.BudgetBindingSource.Position = main.BudgetBindingSource.Find("description", "Bills")
        grid.CurrentCell = RowOf(grid, 2).Cells("Description")
        Pump()
        ' A y of 30 falls below the column headers, on Lunch's one allocation, which becomes
        ' current for the context menu.
        Raise(split, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 30, 0))
        Assert.Equal(0, split.CurrentCell.RowIndex)
        split.Focus()
        split.CurrentCell = split.Rows(0).Cells("BudgetTransDescription")
        split.BeginEdit(True)
        ' The editor shows the row's own budget, Food, not the current budget Bills.
        Assert.Equal("Food", split.EditingControl.Text)
        grid.CurrentCell = RowOf(grid, 1).Cells("Description")
        PFM.Module1.DoSave()
        ' Opening the list and leaving does not change the saved budget.
        Assert.Equal("Food", QueryScalar("SELECT budget_desc FROM budget_trans WHERE seq = 1"))
    End Sub

    <Fact>
    Sub ABudgetAmountLeftAsShownIsKept()
        ' No transactions are seeded, so only the budget grid is involved.
        FreshDatabase(Banks, Budgets, "INSERT INTO budget VALUES (2, 'Fuel', 50, 0);")
        Dim main As PFM.Form1 = StartForm1()
        Dim budgetGrid As DataGridView = main.BudgetDataGridView
        Using answers As New DialogAnswers()
            budgetGrid.CurrentCell = budgetGrid.Rows(0).Cells("amount")
            ' The amount cell is opened and left unchanged.
            budgetGrid.BeginEdit(True)
            budgetGrid.CurrentCell = budgetGrid.Rows(1).Cells("budgetdescription")
            ' Leaving an unedited amount raises no message, and the value stays 100.
            Assert.Empty(answers.Captions)
        End Using
        Assert.Equal(100D, CDec(main.Money_dataDataSet.budget.FindByseq(1)("amount")))
    End Sub
End Class
