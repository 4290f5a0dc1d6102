''' <summary>Reports chosen from the main window, through Report_Criteria and DoReport to the viewer.</summary>
Public Class ReportTests

    ''' <summary>
    ''' Bank A is the default account; every test lays in these two rows so that the criteria window
    ''' has account names to tick.
    ''' </summary>
    Private Const Accounts As String = "INSERT INTO account (seq, bankname, [default]) VALUES (1, 'Bank A', 1), (2, 'Bank B', 0);"

    ''' <summary>Chooses the report in ComboBox2, ticks the accounts and the dates given, and presses Report.</summary>
    Private Shared Sub RunReport(ByVal main As PFM.Form1, ByVal report As String, ByVal accounts() As String, ByVal fromDate As Date?, ByVal toDate As Date?)
        ' Choosing a report is expected to bring up Report_Criteria, and Pump runs the queued
        ' window messages so that window is ready before its controls are set.
        main.ComboBox2.SelectedItem = report
        Pump()
        Dim criteria As PFM.Report_Criteria = Forms.Report_Criteria
        For i As Integer = 0 To criteria.CheckedListBox1.Items.Count - 1
            ' Every item is set, ticked or unticked, so ticks from an earlier run never carry
            ' over; names must match the item text exactly.
            criteria.CheckedListBox1.SetItemChecked(i, accounts.Contains(CStr(criteria.CheckedListBox1.Items(i))))
        Next
        ' An unticked picker leaves that bound open, and a Value is written only when a date is
        ' given.
        criteria.DateTimePicker1.Checked = fromDate.HasValue
        If fromDate.HasValue Then criteria.DateTimePicker1.Value = fromDate.Value
        criteria.DateTimePicker2.Checked = toDate.HasValue
        If toDate.HasValue Then criteria.DateTimePicker2.Value = toDate.Value
        ' Button1 is the Report button, and the second Pump lets the viewer receive the report
        ' before the caller reads it.
        criteria.Button1.PerformClick()
        Pump()
    End Sub

    <Fact>
    Sub BudgetPieForOneAccountAndADateRange()
        FreshDatabase(Accounts, "INSERT INTO budget VALUES (1, 'Food', 100, 1), (2, 'Fuel', 50, 0);")
        Dim main As PFM.Form1 = StartForm1()
        RunReport(main, "Budget Pie", {"Bank A"}, New Date(2026, 12, 1), New Date(2026, 12, 31))
        Assert.IsType(Of PFM.budget_pie)(main.CrystalReportViewer1.ReportSource)
        ' Expected order: account clause, then upper date bound before lower, then budget.yesno;
        ' dates are written #yyyy,MM,dd#, and the trailing space belongs to the formula.
        Assert.Equal("{transactions.account}='Bank A' AND {transactions.date}<=#2026,12,31# AND {transactions.date}>=#2026,12,01# AND {budget.yesno}=true ", main.CrystalReportViewer1.SelectionFormula)
        Dim page As String = main.CrystalReportViewer1.PageText
        Assert.Contains("Accounts: Bank A.", page)
        Assert.Contains("Date range: 01/12/2026 to 31/12/2026", page)
        ' Fuel has yesno 0, so it is listed as not selected.
        Assert.Contains("Budgets not selected: Fuel.", page)
        Assert.False(Forms.Report_Criteria.Visible)
    End Sub

    <Fact>
    Sub TransactionsOfAllAccountsBetweenTheBoundsOnlyChecked()
        FreshDatabase(Accounts)
        Dim main As PFM.Form1 = StartForm1()
        ' Transactions is chosen first so that Report_Criteria exists when CheckBox2 is cleared.
        main.ComboBox2.SelectedItem = "Transactions"
        Pump()
        Forms.Report_Criteria.CheckBox2.Checked = False
        RunReport(main, "Transactions", {"Bank A", "Bank B"}, Nothing, Nothing)
        ' Each ticked account gets its own full clause, and the clauses are joined by OR; open
        ' bounds become 1753-01-01 and 9998-12-31, and clearing CheckBox2 adds
        ' {transactions.checked}=true.
        Assert.Equal("{transactions.account}='Bank A' AND {transactions.date}<=#9998,12,31# AND {transactions.date}>=#1753,01,01# AND {transactions.checked}=true  OR " &
                     "{transactions.account}='Bank B' AND {transactions.date}<=#9998,12,31# AND {transactions.date}>=#1753,01,01# AND {transactions.checked}=true ",
                     main.CrystalReportViewer1.SelectionFormula)
    End Sub

    <Fact>
    Sub BudgetReportWithNoBudgetTickedSaysSoAndShowsNothing()
        FreshDatabase(Accounts, "INSERT INTO budget VALUES (1, 'Food', 100, 0);")
        Dim main As PFM.Form1 = StartForm1()
        ' With no answers queued, DialogAnswers gives OK to each modal window; only one window is
        ' expected, because the only budget has yesno 0.
        Using answers As New DialogAnswers()
            RunReport(main, "Transactions by Budget", {"Bank A"}, Nothing, Nothing)
            Pump()
            Assert.Equal({"No budgets..."}, answers.Captions)
        End Using
        Assert.Null(main.CrystalReportViewer1.ReportSource)
    End Sub

    <Fact>
    Sub TransactionsByBudgetHeadingNamesTheChosenAccounts()
        ' A third account is added so the heading is seen joining two chosen names with a comma.
        FreshDatabase(Accounts, "INSERT INTO account (seq, bankname, [default]) VALUES (3, 'Cash Tin', 0);", "INSERT INTO budget VALUES (1, 'Food', 100, 1);")
        Dim main As PFM.Form1 = StartForm1()
        RunReport(main, "Transactions by Budget", {"Bank A", "Cash Tin"}, Nothing, Nothing)
        Assert.Contains("Accounts: Bank A, Cash Tin.", main.CrystalReportViewer1.PageText)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched for the second run and restored in Finally so later tests keep
        ' their own; the date bounds are expected in the same #yyyy,MM,dd# form.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            RunReport(main, "Transactions", {"Bank A"}, Nothing, Nothing)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Contains("{transactions.date}<=#9998,12,31# AND {transactions.date}>=#1753,01,01#", main.CrystalReportViewer1.SelectionFormula)
    End Sub
End Class
