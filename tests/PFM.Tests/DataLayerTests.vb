''' <summary>The table adapters over money_data2.sdf, with the connection string Form1_Load makes.</summary>
Public Class DataLayerTests

    ''' <summary>A new DataSet filled by new adapters, as a restart of the program would.</summary>
    Private Shared Function Reload() As PFM.money_dataDataSet
        ' A separate DataSet is used, so the checks read what reached the database, not the rows
        ' still held in the main window.
        Dim ds As New PFM.money_dataDataSet
        Dim account As New PFM.money_dataDataSetTableAdapters.accountTableAdapter
        ' Each new adapter is given the program's connection string before Fill, so it reads the
        ' same database file that DoSave wrote.
        account.Connection.ConnectionString = PFM.Module1.myconnection
        account.Fill(ds.account)
        Dim transactions As New PFM.money_dataDataSetTableAdapters.transactionsTableAdapter
        transactions.Connection.ConnectionString = PFM.Module1.myconnection
        transactions.Fill(ds.transactions)
        Dim budget As New PFM.money_dataDataSetTableAdapters.budgetTableAdapter
        budget.Connection.ConnectionString = PFM.Module1.myconnection
        budget.Fill(ds.budget)
        Dim budgetTrans As New PFM.money_dataDataSetTableAdapters.budget_transTableAdapter
        budgetTrans.Connection.ConnectionString = PFM.Module1.myconnection
        budgetTrans.Fill(ds.budget_trans)
        Dim sorder As New PFM.money_dataDataSetTableAdapters.sorderTableAdapter
        sorder.Connection.ConnectionString = PFM.Module1.myconnection
        sorder.Fill(ds.sorder)
        Dim password As New PFM.money_dataDataSetTableAdapters.passwordTableAdapter
        password.Connection.ConnectionString = PFM.Module1.myconnection
        password.Fill(ds.password)
        Dim motd As New PFM.money_dataDataSetTableAdapters.motdTableAdapter
        motd.Connection.ConnectionString = PFM.Module1.myconnection
        motd.Fill(ds.motd)
        Dim accounttype As New PFM.money_dataDataSetTableAdapters.accounttypeTableAdapter
        accounttype.Connection.ConnectionString = PFM.Module1.myconnection
        accounttype.Fill(ds.accounttype)
        Return ds
    End Function

    <Fact>
    Sub RowsAddedChangedAndDeletedComeBackSoAfterSave()
        FreshDatabase()
        Dim main As PFM.Form1 = StartForm1()
        Dim ds As PFM.money_dataDataSet = main.Money_dataDataSet
        ' Nothing in the key position lets the column supply its own key; new keys must not clash
        ' with saved rows.
        Dim account As DataRow = ds.account.Rows.Add(Nothing, "Current", "123", "12-34-56", "Me", "Bank A")
        account("default") = True
        account("interestpercent") = 2.5D
        ' The values follow the column order: seq, credit, debit, date, checked, description,
        ' account, balance.
        ds.transactions.Rows.Add(1L, 10.5D, 0D, New Date(2026, 12, 1), True, "Salary", "Bank A", 10.5D)
        ds.transactions.Rows.Add(2L, 0D, 3.25D, New Date(2026, 12, 2), False, "Lunch", "Bank A", 7.25D)
        Dim budget As DataRow = ds.budget.Rows.Add(Nothing, "Food", 100D, True)
        ds.budget_trans.Rows.Add(Nothing, 2L, "Food", 3.25D)
        ' Nothing in the end-date position is saved as DBNull, as the check on soenddate shows.
        ds.sorder.Rows.Add(Nothing, "Rent", 0D, 500D, "Food", "Monthly", New Date(2026, 1, 5), Nothing, New Date(2027, 1, 5), True, "Bank A", Nothing)
        ' The password table already holds a row after a fresh database, so that row is changed
        ' rather than a new one added.
        ds.password.Rows(0)("password") = "secret1"
        PFM.Module1.DoSave()

        Dim saved As PFM.money_dataDataSet = Reload()
        Assert.Equal("Bank A", saved.account.Rows(0)("bankname"))
        Assert.Equal(True, saved.account.Rows(0)("default"))
        Assert.Equal(2.5D, saved.account.Rows(0)("interestpercent"))
        Assert.Equal(3.25D, saved.transactions.FindByseq(2)("debit"))
        Assert.Equal(New Date(2026, 12, 2), saved.transactions.FindByseq(2)("date"))
        Assert.Equal(False, saved.transactions.FindByseq(2)("checked"))
        Assert.Equal("Food", saved.budget.Rows(0)("description"))
        Assert.Equal(2L, saved.budget_trans.Rows(0)("link_trans_seq"))
        Assert.Equal(New Date(2027, 1, 5), saved.sorder.Rows(0)("sonextdate"))
        Assert.True(IsDBNull(saved.sorder.Rows(0)("soenddate")))
        Assert.Equal("secret1", saved.password.Rows(0)("password"))
        ' The message-of-the-day and account-type rows come with the fresh database, not from this
        ' save.
        Assert.Equal(8, saved.motd.Count)
        Assert.True(saved.accounttype.Rows.Count > 0)

        ds.transactions.FindByseq(1)("description") = "Pay"
        budget("amount") = 120D
        ds.sorder.Rows(0)("socurrent") = False
        ' Delete only marks the rows as Deleted, so DoSave sends deletes for them. The allocation
        ' is removed along with the transaction it points to.
        ds.budget_trans.Rows(0).Delete()
        ds.transactions.FindByseq(2).Delete()
        PFM.Module1.DoSave()

        saved = Reload()
        Assert.Equal("Pay", saved.transactions.FindByseq(1)("description"))
        Assert.Null(saved.transactions.FindByseq(2))
        Assert.Equal(120D, saved.budget.Rows(0)("amount"))
        Assert.Equal(False, saved.sorder.Rows(0)("socurrent"))
        Assert.Equal(0, saved.budget_trans.Count)
    End Sub

    <Fact>
    Sub NewKeysAfterARestartDoNotCollideWithSavedOnes()
        ' The seeded keys 7, 9 and 4 sit above 1, so a key source that restarted from the bottom
        ' would collide with them.
        FreshDatabase("INSERT INTO budget VALUES (7, 'Food', 10, 1);",
                      "INSERT INTO sorder (soindex, sodescription, soamountcredit, soamountdebit, sofrequency, socurrent, soaccount) VALUES (9, 'Rent', 0, 5, 'Monthly', 1, 'Bank A');",
                      "INSERT INTO budget_trans VALUES (4, 1, 'Food', 2);")
        Dim ds As PFM.money_dataDataSet = StartForm1().Money_dataDataSet
        Dim budget As DataRow = ds.budget.Rows.Add(Nothing, "Fuel", 5D, False)
        ' Only the key and description are given; the remaining columns keep their defaults.
        Dim payment As DataRow = ds.sorder.Rows.Add(Nothing, "Gym")
        Dim split As DataRow = ds.budget_trans.Rows.Add(Nothing, 1L, "Fuel", 1D)
        ' New keys must start above the highest key loaded.
        Assert.True(CLng(budget("seq")) > 7)
        Assert.True(CLng(payment("soindex")) > 9)
        Assert.True(CLng(split("seq")) > 4)
        PFM.Module1.DoSave()
        ' Each table has two rows after the save, so every insert succeeded without a key clash.
        Assert.Equal(2L, QueryScalar("SELECT count(*) FROM budget"))
        Assert.Equal(2L, QueryScalar("SELECT count(*) FROM sorder"))
        Assert.Equal(2L, QueryScalar("SELECT count(*) FROM budget_trans"))
    End Sub
End Class
