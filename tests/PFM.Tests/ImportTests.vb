Imports System.IO

''' <summary>Import Previous PFM Database, from the Maintenance menu, of a .db3 made here.</summary>
Public Class ImportTests

    ''' <summary>
    ''' The old database is built next to the test binaries and deleted first, so a run never
    ''' imports rows that an earlier run left behind.
    ''' </summary>
    Private Shared ReadOnly OldDatabase As String = AppDomain.CurrentDomain.BaseDirectory & "old_money_data2.db3"

    ''' <summary>
    ''' Builds the schema from money_data2.sql and fills it with rows chosen for the import checks:
    ''' an apostrophe in a bank name, a Savings account with interest on, two payments, three
    ''' transactions and two budget allocations, one of which points at transaction 99, which does
    ''' not exist.
    ''' </summary>
    Private Shared Sub MakeOldDatabase()
        If File.Exists(OldDatabase) Then File.Delete(OldDatabase)
        ' Every insert travels in one command text after the schema script, so the tables exist
        ' before their rows; the doubled quote in 'O''Brien Bank' is SQL escaping for a single
        ' apostrophe.
        Using conn As New System.Data.SQLite.SQLiteConnection("data source=" & OldDatabase), cmd As New System.Data.SQLite.SQLiteCommand(
            File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "money_data2.sql") &
            "INSERT INTO account (seq, bankname, [default], interestonoff, interestpercent) VALUES (1, 'O''Brien Bank', 1, 0, 0), (2, 'Savings', 0, 1, 2.5);" &
            "INSERT INTO budget VALUES (1, 'Food', 100, 1), (2, 'Fuel', 50, 1);" &
            "INSERT INTO sorder (soindex, sodescription, soamountcredit, soamountdebit, sofrequency, sostartdate, sonextdate, socurrent, soaccount) VALUES (1, 'Rent', 0, 500, 'Monthly', '2026-01-01 00:00:00', '2027-01-01 00:00:00', 1, 'O''Brien Bank'), (2, 'Pay', 900, 0, 'Monthly', '2026-01-25 00:00:00', '2027-01-25 00:00:00', 1, 'O''Brien Bank');" &
            "INSERT INTO transactions VALUES (5, 100, 0, '2026-11-01 00:00:00', 1, 'Opening', 'O''Brien Bank', 0), (6, 0, 30, '2026-11-02 00:00:00', 0, 'Shop', 'O''Brien Bank', 0), (7, 50, 0, '2026-11-03 00:00:00', 0, 'Interest', 'Savings', 0);" &
            "INSERT INTO budget_trans VALUES (1, 6, 'Food', 30), (2, 99, 'Fuel', 12);", conn)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Sub ImportBringsInTheOldDatabaseWithoutDuplicatesAndSkipsOrphans()
        MakeOldDatabase()
        ' The current database holds a different account, budget and Rent payment (debit 450), so
        ' the counts and the 500 below show the old data replacing it rather than being added
        ' beside it.
        FreshDatabase("INSERT INTO account (seq, bankname, [default]) VALUES (1, 'Current', 1);",
                      "INSERT INTO budget VALUES (1, 'Food', 80, 1);",
                      "INSERT INTO sorder (soindex, sodescription, soamountcredit, soamountdebit, sofrequency, socurrent, soaccount) VALUES (1, 'Rent', 0, 450, 'Monthly', 1, 'Current');")
        Dim main As PFM.Form1 = StartForm1()
        main.ImportPreviousDatabaseToolStripMenuItem.PerformClick()
        Pump()
        Dim importForm As PFM.import = Forms.import
        ' Yes answers the "Confirm..." question, the old file's path answers the open dialog, and
        ' OK closes the last message, whose caption is "Security...".
        Using answers As New DialogAnswers(DialogResult.Yes, OldDatabase, DialogResult.OK)
            importForm.Button1.PerformClick()
            Pump()
            Assert.Equal("Confirm...", answers.Captions(0))
            Assert.Equal("Security...", answers.Captions.Last())
        End Using
        Assert.Equal("Import - Finished", importForm.Text)
        ' Each counter label ends with the number of rows brought in: 2 accounts, 2 budgets, 2
        ' payments, 3 transactions and only 1 of the 2 budget allocations.
        Assert.EndsWith(" 2", importForm.importaccounts.Text)
        Assert.EndsWith(" 2", importForm.importbudgets.Text)
        Assert.EndsWith(" 2", importForm.importpayments.Text)
        Assert.EndsWith(" 3", importForm.importtransactions.Text)
        Assert.EndsWith(" 1", importForm.importbud_trans.Text)
        ' The Fuel allocation names transaction 99, which the old file lacks, so it is reported
        ' and left out instead of imported.
        Assert.Contains("Orphaned budget transaction 'Fuel", importForm.RichTextBox1.Text)
        Assert.Equal(2L, QueryScalar("SELECT count(*) FROM account"))
        Assert.Equal(3L, QueryScalar("SELECT count(*) FROM transactions"))
        ' Balances are worked out again on import because the old rows carry 0: transaction 5
        ' credits 100 and transaction 6 debits 30, giving 100 - 30 = 70.
        Assert.Equal(70D, Convert.ToDecimal(QueryScalar("SELECT balance FROM transactions WHERE seq = 6")))
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM budget_trans WHERE link_trans_seq = 6"))
        Assert.Equal(500D, Convert.ToDecimal(QueryScalar("SELECT soamountdebit FROM sorder WHERE sodescription = 'Rent'")))
        Pump()
        ' The old file's default account, O'Brien Bank, is selected, and its grid holds
        ' transactions 5 and 6, since transaction 7 belongs to Savings.
        Assert.Equal("O'Brien Bank", main.ComboBox1.Text)
        Assert.Equal(2, main.TransactionsDataGridView.Rows.Count)
    End Sub

    <Fact>
    Sub AFileThatIsNotADb3IsRefused()
        FreshDatabase()
        Dim notOld As String = AppDomain.CurrentDomain.BaseDirectory & "notes.txt"
        File.WriteAllText(notOld, "not a database")
        Dim main As PFM.Form1 = StartForm1()
        main.ImportPreviousDatabaseToolStripMenuItem.PerformClick()
        Pump()
        ' With an empty database the queued answers begin at the file path, with no Yes for a
        ' confirm question; the text file is then refused.
        Using answers As New DialogAnswers(notOld, DialogResult.OK)
            Forms.import.Button1.PerformClick()
            Pump()
            Assert.Equal("Incorrect import database...", answers.Captions.Last())
        End Using
        ' Button1 stays enabled so another file can be chosen.
        Assert.True(Forms.import.Button1.Enabled)
    End Sub

    <Fact>
    Sub CancelInTheFileDialogImportsNothingAndMakesNoFile()
        FreshDatabase("INSERT INTO account (seq, bankname, [default]) VALUES (1, 'Current', 1);")
        Dim preset As String = AppDomain.CurrentDomain.BaseDirectory & "money_data2.db3"
        ' The default path is removed first, so the check at the end proves that cancelling
        ' creates no file there.
        If File.Exists(preset) Then File.Delete(preset)
        Dim main As PFM.Form1 = StartForm1()
        main.ImportPreviousDatabaseToolStripMenuItem.PerformClick()
        Pump()
        Using answers As New DialogAnswers(DialogResult.Yes, DialogResult.Cancel)
            Forms.import.Button1.PerformClick()
            Pump()
            ' Only the confirm question and the file dialog appear; nothing follows the Cancel.
            Assert.Equal(2, answers.Captions.Count)
        End Using
        Assert.False(File.Exists(preset))
        Assert.Equal("Current", main.ComboBox1.Text)
    End Sub
End Class
