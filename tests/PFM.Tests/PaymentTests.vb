Imports System.IO

''' <summary>Payments, their actioning, and period end, run from the main window.</summary>
Public Class PaymentTests

    ''' <summary>
    ''' Bank A is the default account; Mortgage has interest on at 5 percent and is used as the
    ''' linked account in the variable-payment test.
    ''' </summary>
    Private Const Banks As String = "INSERT INTO account (seq, bankname, [default], interestonoff, interestpercent) VALUES (1, 'Bank A', 1, 0, 0), (2, 'Mortgage', 0, 1, 5);"

    ''' <summary>
    ''' Builds a positional sorder insert, so values follow the table's column order: credit 0,
    ''' debit 10, the 'Food' value the actioned payments allocate to, frequency, start date, end
    ''' date, next date, a current flag of 1, account Bank A and the linked account. endDate and
    ''' bond go in unquoted, so callers pass NULL or a quoted SQL literal, while start and nextDate
    ''' take only yyyy-MM-dd and get the time appended here.
    ''' </summary>
    Private Shared Function Payment(ByVal index As Integer, ByVal description As String, ByVal frequency As String, ByVal start As String, ByVal nextDate As String, Optional ByVal endDate As String = "NULL", Optional ByVal bond As String = "NULL") As String
        Return String.Format("INSERT INTO sorder VALUES ({0}, '{1}', 0, 10, 'Food', '{2}', '{3} 00:00:00', {4}, '{5} 00:00:00', 1, 'Bank A', {6});",
                             index, description, frequency, start, endDate, nextDate, bond)
    End Function

    ''' <summary>
    ''' Reads sonextdate from the form's in-memory dataset, not the file, taking the first row whose
    ''' description matches.
    ''' </summary>
    Private Shared Function NextDate(ByVal main As PFM.Form1, ByVal description As String) As Date
        Return CDate(main.Money_dataDataSet.sorder.Select("sodescription = '" & description & "'")(0)("sonextdate"))
    End Function

    <Fact>
    Sub AddedPaymentIsCurrentMonthlyAndDeleteRemovesIt()
        FreshDatabase(Banks)
        Dim main As PFM.Form1 = StartForm1()
        ' ToolStripButton2 adds a row named New Payment, filled with the default account, Monthly
        ' and today's date.
        main.ToolStripButton2.PerformClick()
        Dim added As DataRow = main.Money_dataDataSet.sorder.Select("sodescription = 'New Payment'")(0)
        Assert.Equal("Bank A", added("soaccount"))
        Assert.Equal("Monthly", added("sofrequency"))
        Assert.Equal(Today, added("sonextdate"))
        ' Moving the current cell onto the new row makes it the one ToolStripButton20 deletes; OK
        ' answers its confirmation.
        main.SorderDataGridView.CurrentCell = main.SorderDataGridView.Rows(0).Cells("PaymentDescription")
        Using answers As New DialogAnswers(DialogResult.OK)
            main.ToolStripButton20.PerformClick()
        End Using
        Assert.Equal(0, main.Money_dataDataSet.sorder.Select().Length)
    End Sub

    <Fact>
    Sub FuturePaymentsMoveEachFrequencyOnAndAllocateToTheBudget()
        ' All thirteen payments have a next date of 30 September 2026, the date entered below, so
        ' each falls due and is actioned once, then moved on by its own frequency.
        FreshDatabase(Banks, "INSERT INTO budget VALUES (1, 'Food', 100, 1);",
                      Payment(1, "Monthly", "Monthly", "2026-01-15", "2026-09-30"),
                      Payment(2, "Two Monthly", "2 Monthly", "2026-01-15", "2026-09-30"),
                      Payment(3, "Four Weekly", "4 Weekly", "2026-01-15", "2026-09-30"),
                      Payment(4, "Two Weekly", "2 Weekly", "2026-01-15", "2026-09-30"),
                      Payment(5, "Weekly", "Weekly", "2026-01-15", "2026-09-30"),
                      Payment(6, "Quarterly", "Quarterly", "2026-01-15", "2026-09-30"),
                      Payment(7, "Half Yearly", "Half Yearly", "2026-01-15", "2026-09-30"),
                      Payment(8, "Yearly", "Yearly", "2026-01-15", "2026-09-30"),
                      Payment(9, "Two Yearly", "2 Yearly", "2026-01-15", "2026-09-30"),
                      Payment(10, "Previous", "Monthly Previous Working Day", "2026-01-31", "2026-09-30"),
                      Payment(11, "Next", "Monthly Next Working Day", "2026-01-31", "2026-09-30"),
                      Payment(12, "Once", "Once", "2026-01-15", "2026-09-30"),
                      Payment(13, "Ending", "Monthly", "2026-01-15", "2026-09-30", "'2026-10-15 00:00:00'"))
        ' With paymentsufix on, created transactions get " (payment)" after the description, which
        ' the Weekly query below checks.
        Settings.paymentsufix = True
        Dim main As PFM.Form1 = StartForm1()
        main.ActionFuturePaymentsToolStripMenuItem.PerformClick()
        Pump()
        Forms.Form2.BanknameComboBox.Text = "Bank A"
        Forms.Form2.DateTimePicker1.Value = New Date(2026, 9, 30)
        Using answers As New DialogAnswers()
            Forms.Form2.Button1.PerformClick()
            ' Exactly two dialogs appear during the run, both left at their default answers.
            Assert.Equal(2, answers.Captions.Count)
        End Using
        ' Plain frequencies keep the next date's day: Monthly goes from 30 September to 30
        ' October, 4 Weekly adds 28 days to 28 October, 2 Weekly 14 days, Weekly 7, Quarterly
        ' three months to 30 December.
        Assert.Equal(New Date(2026, 10, 30), NextDate(main, "Monthly"))
        Assert.Equal(New Date(2026, 11, 30), NextDate(main, "Two Monthly"))
        Assert.Equal(New Date(2026, 10, 28), NextDate(main, "Four Weekly"))
        Assert.Equal(New Date(2026, 10, 14), NextDate(main, "Two Weekly"))
        Assert.Equal(New Date(2026, 10, 7), NextDate(main, "Weekly"))
        Assert.Equal(New Date(2026, 12, 30), NextDate(main, "Quarterly"))
        Assert.Equal(New Date(2027, 3, 30), NextDate(main, "Half Yearly"))
        Assert.Equal(New Date(2027, 9, 30), NextDate(main, "Yearly"))
        Assert.Equal(New Date(2028, 9, 30), NextDate(main, "Two Yearly"))
        ' The working-day frequencies take their day from the start date, 31: 31 October 2026 is a
        ' Saturday, so Previous lands on Friday 30 October and Next on Monday 2 November.
        Assert.Equal(New Date(2026, 10, 30), NextDate(main, "Previous"))
        Assert.Equal(New Date(2026, 11, 2), NextDate(main, "Next"))
        ' A Once payment stops being current after it is actioned; Ending would move on to 30
        ' October, past its 15 October end date, so it stops too.
        Assert.Equal(False, main.Money_dataDataSet.sorder.Select("sodescription = 'Once'")(0)("socurrent"))
        Assert.Equal(False, main.Money_dataDataSet.sorder.Select("sodescription = 'Ending'")(0)("socurrent"))
        ' Each of the thirteen payments, Once and Ending included, made one transaction and one
        ' allocation of 10 to Food.
        Assert.Equal(13, main.Money_dataDataSet.transactions.Rows.Count)
        Assert.Equal(1, main.Money_dataDataSet.transactions.Select("description = 'Weekly (payment)' AND debit = 10").Length)
        Assert.Equal(13, main.Money_dataDataSet.budget_trans.Select("budget_desc = 'Food' AND value = 10").Length)
    End Sub

    <Fact>
    Sub VariablePaymentTakesAMonthOfInterestOfTheLinkedAccount()
        ' Mortgage carries a balance of 12000 at 5 percent interest; "Interest" links to it, while
        ' "Lost" links to an account that does not exist.
        FreshDatabase(Banks, "INSERT INTO transactions VALUES (1, 12000, 0, '2026-01-01 00:00:00', 0, 'Loan', 'Mortgage', 12000);",
                      Payment(1, "Interest", "Monthly", "2026-01-15", "2026-12-15", bond:="'Mortgage'"),
                      Payment(2, "Lost", "Monthly", "2026-01-15", "2026-12-15", bond:="'Nowhere'"))
        Settings.paymentsufix = False
        Dim main As PFM.Form1 = StartForm1()
        Using answers As New DialogAnswers()
            ' Called directly rather than through Form2, with the account and the due date.
            PFM.Module1.DoPayments("Bank A", New Date(2026, 12, 15))
            Assert.Equal({"Due Payments error..."}, answers.Captions)
        End Using
        Dim interest As DataRow = main.Money_dataDataSet.transactions.Select("description = 'Interest'")(0)
        ' One month of interest on the linked account: 12000 at 5% is 600 a year, then 600 / 365 ×
        ' 30 = 49.315..., rounded to 49.32; the 30 equals the days from 15 November to 15
        ' December.
        Assert.Equal(Math.Round(600D / 365 * 30, 2), CDec(interest("debit")))
        Assert.Equal(0, main.Money_dataDataSet.transactions.Select("description = 'Lost'").Length)
        ' The payment with the missing link raises the one error dialog, makes no transaction and
        ' is set not current.
        Assert.Equal(False, main.Money_dataDataSet.sorder.Select("sodescription = 'Lost'")(0)("socurrent"))
    End Sub

    <Fact>
    Sub PeriodEndRemovesCheckedTransactionsAndAddsTheOpeningBalance()
        ' Transactions 1 and 2 are checked (fifth value 1) and 3 is not; the Food allocation hangs
        ' off transaction 2.
        FreshDatabase(Banks, "INSERT INTO transactions VALUES (1, 1000, 0, '2026-12-01 00:00:00', 1, 'Salary', 'Bank A', 1000), (2, 0, 30, '2026-12-02 00:00:00', 1, 'Lunch', 'Bank A', 970), (3, 0, 20, '2026-12-03 00:00:00', 0, 'Fuel', 'Bank A', 950);",
                      "INSERT INTO budget VALUES (1, 'Food', 100, 1); INSERT INTO budget_trans VALUES (1, 2, 'Food', 30);")
        ' Earlier period-end files are removed so Assert.Single below counts only the one this run
        ' writes.
        For Each old As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "PERIOD_END_*")
            File.Delete(old)
        Next
        Dim main As PFM.Form1 = StartForm1()
        main.PeriodEndToolStripMenuItem.PerformClick()
        Pump()
        Forms.periodend.BanknameComboBox.Text = "Bank A"
        Using answers As New DialogAnswers(DialogResult.OK)
            Forms.periodend.Button1.PerformClick()
        End Using
        ' Period end writes a file whose name carries the account name.
        Assert.Single(Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "PERIOD_END_Bank A_*"))
        Dim left As DataRow() = main.Money_dataDataSet.transactions.Select("account = 'Bank A'", "date")
        ' Checked rows 1 and 2 are replaced by one opening balance of 1000 - 30 = 970, dated 2
        ' December, the date of the last checked row; Fuel's balance follows as 970 - 20 = 950.
        Assert.Equal({"Opening Balance (Period End)", "Fuel"}, left.Select(Function(r) CStr(r("description"))))
        Assert.Equal(970D, CDec(left(0)("credit")))
        Assert.Equal(New Date(2026, 12, 2), left(0)("date"))
        Assert.Equal(950D, CDec(left(1)("balance")))
        ' The allocation of removed transaction 2 is removed with it.
        Assert.Equal(0, main.Money_dataDataSet.budget_trans.Select().Length)
    End Sub

    <Fact>
    Sub PeriodEndWarnsOfUncheckedBetweenCheckedAndCancelKeepsAll()
        ' Unchecked Lunch lies between checked Salary and checked Fuel, which brings up the
        ' warning; Tea comes after the last checked row.
        FreshDatabase(Banks, "INSERT INTO transactions VALUES (1, 1000, 0, '2026-12-01 00:00:00', 1, 'Salary', 'Bank A', 1000), (2, 0, 30, '2026-12-02 00:00:00', 0, 'Lunch', 'Bank A', 970), (3, 0, 20, '2026-12-03 00:00:00', 1, 'Fuel', 'Bank A', 950), (4, 0, 5, '2026-12-04 00:00:00', 0, 'Tea', 'Bank A', 945);")
        Dim main As PFM.Form1 = StartForm1()
        main.PeriodEndToolStripMenuItem.PerformClick()
        Pump()
        Forms.periodend.BanknameComboBox.Text = "Bank A"
        ' OK answers the first dialog and Cancel answers the "Warning..." one.
        Using answers As New DialogAnswers(DialogResult.OK, DialogResult.Cancel)
            Forms.periodend.Button1.PerformClick()
            Assert.Equal("Warning...", answers.Captions(1))
        End Using
        ' The cancel is recorded in Cancel_PeriodEnd and all four transactions stay.
        Assert.True(PFM.Module1.Cancel_PeriodEnd)
        Assert.Equal(4, main.Money_dataDataSet.transactions.Select().Length)
    End Sub
    <Fact>
    Sub AnAccountNameWithAnApostropheGoesThroughPeriodEndAndDelete()
        ' The doubled quote stores a single apostrophe, so the name "Bob's Bank" itself goes
        ' through period end and then through account deletion.
        FreshDatabase("INSERT INTO account (seq, bankname, [default], interestonoff, interestpercent) VALUES (1, 'Bob''s Bank', 1, 0, 0);",
                      "INSERT INTO transactions VALUES (1, 1000, 0, '2026-12-01 00:00:00', 1, 'Salary', 'Bob''s Bank', 1000), (2, 0, 20, '2026-12-03 00:00:00', 0, 'Fuel', 'Bob''s Bank', 980);")
        Dim main As PFM.Form1 = StartForm1()
        main.PeriodEndToolStripMenuItem.PerformClick()
        Pump()
        Forms.periodend.BanknameComboBox.Text = "Bob's Bank"
        Using answers As New DialogAnswers(DialogResult.OK)
            Forms.periodend.Button1.PerformClick()
        End Using
        ' An empty filter with sort "date" returns every row in date order.
        Assert.Equal({"Opening Balance (Period End)", "Fuel"}, main.Money_dataDataSet.transactions.Select("", "date").Select(Function(r) CStr(r("description"))))
        Forms.periodend.Close()
        Using answers As New DialogAnswers(DialogResult.Yes)
            ' ToolStripButton5, confirmed with Yes, deletes the account and, as the counts show,
            ' its transactions too.
            main.ToolStripButton5.PerformClick()
        End Using
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM transactions"))
        Assert.Equal(0L, QueryScalar("SELECT count(*) FROM account"))
    End Sub

    <Fact>
    Sub NegativePaymentAmountIsRefusedAndALongDescriptionMarked()
        FreshDatabase(Banks, Payment(1, "Rent", "Monthly", "2026-01-15", "2027-01-15"))
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.SorderDataGridView
        For Each amount As String In {"Debit", "Credit"}
            grid.CurrentCell = grid.Rows(0).Cells("Payment" & amount)
            ' Each amount cell gets -5.25; moving the current cell ends the edit and runs
            ' validation, which shows a dialog naming that column.
            grid.BeginEdit(True)
            grid.EditingControl.Text = "-5.25"
            Using answers As New DialogAnswers()
                grid.CurrentCell = grid.Rows(0).Cells("PaymentDescription")
                Assert.Equal({"Payment " & amount & " cell validation error..."}, answers.Captions)
            End Using
            ' Setting 0 lets the cell pass validation, so the next move can leave it.
            grid.EditingControl.Text = "0"
        Next
        grid.CurrentCell = grid.Rows(0).Cells("PaymentDescription")
        grid.BeginEdit(True)
        ' 51 characters; the over-long description is marked with the cell's ErrorText instead of
        ' a dialog.
        grid.EditingControl.Text = New String("x"c, 51)
        grid.CurrentCell = grid.Rows(0).Cells("PaymentDebit")
        Assert.Equal("The payment description is too long.", grid.Rows(0).Cells("PaymentDescription").ErrorText)
    End Sub

    <Fact>
    Sub APaymentRenamedSoItSortsElsewhereIsSavedAndAnAmountLeftAsItWasIsKept()
        ' Renaming Alpha to Zed puts it after Beta by name; the checks by soindex after saving
        ' show that the rename reached row 1 and left row 2 alone.
        FreshDatabase(Banks, Payment(1, "Alpha", "Monthly", "2030-01-20", "2030-01-20"), Payment(2, "Beta", "Monthly", "2030-01-21", "2030-01-21"))
        Dim main As PFM.Form1 = StartForm1()
        Dim grid As DataGridView = main.SorderDataGridView
        Using answers As New DialogAnswers()
            ' Entering edit on the debit cell and leaving without typing must raise no dialog and
            ' keep the 10.
            grid.CurrentCell = grid.Rows(0).Cells("PaymentDebit")
            grid.BeginEdit(True)
            grid.CurrentCell = grid.Rows(0).Cells("PaymentDescription")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Zed"
            grid.CurrentCell = grid.Rows(0).Cells("PaymentCredit")
            Assert.Empty(answers.Captions)
        End Using
        ' DoSave writes the dataset to the file, which the queries below read.
        PFM.Module1.DoSave()
        Assert.Equal("Zed", QueryScalar("SELECT sodescription FROM sorder WHERE soindex = 1"))
        Assert.Equal("Beta", QueryScalar("SELECT sodescription FROM sorder WHERE soindex = 2"))
        Assert.Equal(10D, Convert.ToDecimal(QueryScalar("SELECT soamountdebit FROM sorder WHERE soindex = 1")))
    End Sub
End Class
