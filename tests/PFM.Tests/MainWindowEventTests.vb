''' <summary>The menu items and events of the main window that the first commit left unjoined.</summary>
Public Class MainWindowEventTests

    Private Const BankA As String = "INSERT INTO account (seq, bankname, [default]) VALUES (1, 'Bank A', 1);"
    ''' <summary>
    ''' Balances run 10.5, then 10.5 - 3.25 = 7.25, then 7.25 - 10 = -2.75; seq 3 debits 10, which
    ''' the allocation test splits.
    ''' </summary>
    Private Const ThreeTransactions As String = "INSERT INTO transactions VALUES (1, 10.5, 0, '2026-12-01 00:00:00', 0, 'Salary', 'Bank A', 10.5), (2, 0, 3.25, '2026-12-02 00:00:00', 0, 'Lunch', 'Bank A', 7.25), (3, 0, 10, '2026-12-03 00:00:00', 0, 'Shop', 'Bank A', -2.75);"

    <Fact>
    Sub TotalSelectedTransactionsAddsTheSelectedRows()
        FreshDatabase(BankA, ThreeTransactions)
        Dim main As PFM.Form1 = StartForm1()
        main.TransactionsDataGridView.ClearSelection()
        For Each row As DataGridViewRow In main.TransactionsDataGridView.Rows
            ' Selects seq 1 and 2 only, so the totals are credit 10.50, debit 3.25 and 10.50 -
            ' 3.25 = 7.25.
            row.Selected = (CLng(row.Cells("Seq").Value) <> 3)
        Next
        Using answers As New DialogAnswers()
            main.TotalSlectedTransactionsToolStripMenuItem.PerformClick()
            Assert.Equal({"Total Selected Transactions"}, answers.Captions)
            Assert.Contains("Credit: £10.50", answers.Messages(0))
            Assert.Contains("Debit: £3.25", answers.Messages(0))
            Assert.Contains("Total: £7.25", answers.Messages(0))
        End Using
    End Sub

    <Fact>
    Sub DeleteAllocationRemovesTheCurrentSplitAndShowsTheUnallocatedAmount()
        ' Transaction 3 debits 10 and is split 4 to Food and 6 to Home.
        FreshDatabase(BankA, ThreeTransactions, "INSERT INTO budget VALUES (1, 'Food', 0, 1), (2, 'Home', 0, 1);",
                      "INSERT INTO budget_trans VALUES (1, 3, 'Food', 4), (2, 3, 'Home', 6);")
        Dim main As PFM.Form1 = StartForm1()
        ' Find takes the key column name and a Long matching the seq column type; moving to
        ' transaction 3 first makes the allocation grid show its two splits.
        main.TransactionsBindingSource.Position = main.TransactionsBindingSource.Find("seq", 3L)
        Pump()
        main.Budget_transBindingSource.Position = main.Budget_transBindingSource.Find("seq", 1L)
        main.DeleteAllocationToolStripMenuItem.PerformClick()
        Dim left As DataRow() = main.Money_dataDataSet.budget_trans.Select("link_trans_seq = 3")
        Assert.Equal({"Home"}, left.Select(Function(r) CStr(r("budget_desc"))))
        ' Once the Food 4 is removed only Home's 6 stays allocated, so 10 - 6 = 4 is shown as
        ' unallocated.
        Assert.Equal("£4.00", main.TextBox3.Text)
    End Sub

    <Fact>
    Sub CompactDbSavesAndKeepsTheData()
        FreshDatabase(BankA)
        Dim main As PFM.Form1 = StartForm1()
        main.TransactionsDataGridView.Focus()
        ' With the transactions grid focused, ToolStripButton1 adds the Bank A "Opening Balance"
        ' row; the query below expects that row in the file, so compacting must write pending
        ' changes first.
        main.ToolStripButton1.PerformClick()
        Using answers As New DialogAnswers()
            main.CompactDbToolStripMenuItem.PerformClick()
            Assert.Equal({"Compact Db..."}, answers.Captions)
        End Using
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM transactions WHERE account = 'Bank A' AND description = 'Opening Balance'"))
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM account"))
    End Sub

    <Theory>
    <InlineData(True, 1L)>
    <InlineData(False, 0L)>
    Sub DuePaymentsAreActionedAtStartOnlyWhenAutoPaymentsIsOn(ByVal autoPayments As Boolean, ByVal expected As Long)
        ' The payment's next date is yesterday, so it is already due when the program starts.
        FreshDatabase(BankA, "INSERT INTO sorder (soindex, sodescription, soamountcredit, soamountdebit, sofrequency, sostartdate, sonextdate, socurrent, soaccount) VALUES (1, 'Rent', 0, 500, 'Monthly', '2026-11-01 00:00:00', '" & Today.AddDays(-1).ToString("yyyy-MM-dd") & " 00:00:00', 1, 'Bank A');")
        Settings.AutoPayments = autoPayments
        Dim main As PFM.Form1 = StartForm1()
        Pump(20)
        ' expected serves twice, as the number of transactions made and as the months added to the
        ' next date: on gives one payment and a date moved a month, off gives none and the date
        ' unchanged.
        Assert.Equal(CInt(expected), main.Money_dataDataSet.transactions.Rows.Count)
        Assert.Equal(Today.AddDays(-1).AddMonths(CInt(expected)), main.Money_dataDataSet.sorder.Rows(0)("sonextdate"))
    End Sub
End Class
