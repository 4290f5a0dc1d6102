Imports System.IO

''' <summary>Preferences, tip of the day and backup, run from their screens.</summary>
Public Class PreferencesTests

    <Fact>
    Sub OptionsChosenInPreferencesAreKeptAndTheDateFormatApplied()
        FreshDatabase()
        Dim main As PFM.Form1 = StartForm1()
        main.PreferencesToolStripMenuItem.PerformClick()
        Pump()
        Dim preferences As PFM.prefs = Forms.prefs
        ' Only CheckBox1 is ticked and AutoPayments is the only setting asserted true; the three
        ' unticked boxes show up as TipOfTheDay, RedDebits and movecopysufix all false.
        preferences.CheckBox1.Checked = True
        preferences.CheckBox3.Checked = False
        preferences.CheckBox8.Checked = False
        preferences.CheckBox7.Checked = False
        preferences.ComboBox1.SelectedItem = "MMDDYYYY"
        preferences.Close()
        ' Reload rereads the stored settings and drops in-memory values, so the asserts see only
        ' what closing the form saved.
        Settings.Reload()
        Assert.True(Settings.AutoPayments)
        Assert.False(Settings.TipOfTheDay)
        Assert.False(Settings.RedDebits)
        Assert.False(Settings.movecopysufix)
        Assert.Equal("MMDDYYYY", Settings.DateFormat)
        ' MMDDYYYY becomes the .NET format MM/dd/yyyy on the date column.
        Assert.Equal("MM/dd/yyyy", main.TransactionsDataGridView.Columns("MyDate").DefaultCellStyle.Format)
        ' Puts back the date format and the two display options and saves them, so later tests
        ' start from these values.
        Settings.DateFormat = "DDMMYYYY"
        Settings.movecopysufix = True
        Settings.RedDebits = True
        Settings.Save()
    End Sub

    ''' <summary>A click as the mouse gives it: the box ticks itself, then Click runs.</summary>
    Private Shared Sub Click(ByVal box As CheckBox)
        ' CheckBox has no public PerformClick; the protected OnClick, reached by reflection, flips
        ' Checked and then raises Click, as a real click does.
        box.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    Private Shared Sub Type(ByVal preferences As PFM.prefs, ByVal password As String, ByVal again As String)
        ' Each box is made active before its text is set, as when the user types in it.
        preferences.ActiveControl = preferences.TextBox1
        preferences.TextBox1.Text = password
        preferences.ActiveControl = preferences.TextBox3
        preferences.TextBox3.Text = again
        For Each box As TextBox In {preferences.TextBox1, preferences.TextBox3}
            ' Setting Text raises no key events, so OnKeyUp is invoked on both boxes to run
            ' whatever checks follow a key release.
            box.GetType().GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.A)})
        Next
    End Sub

    <Fact>
    Sub StartUpPasswordIsSetWithItsRulesAndClearedThroughLogin()
        FreshDatabase()
        Dim main As PFM.Form1 = StartForm1()
        main.PreferencesToolStripMenuItem.PerformClick()
        Pump()
        Dim preferences As PFM.prefs = Forms.prefs
        Click(preferences.PasswordONCheckBox)
        ' Ticking the box shows the password fields.
        Assert.True(preferences.TextBox1.Visible)
        Using answers As New DialogAnswers()
            ' "abc" is under six characters and is refused with the "too short" message.
            Type(preferences, "abc", "abc")
            preferences.Button1.PerformClick()
            ' Closing the program saves all; the refused password and its tick are not in it.
            PFM.Module1.DoSave()
            Assert.Equal(False, QueryScalar("SELECT passwordON FROM password"))
            Assert.Equal("", QueryScalar("SELECT password FROM password"))
            ' Ticking again starts a second attempt.
            Click(preferences.PasswordONCheckBox)
            Type(preferences, "secret12", "secret13")
            ' Entries that differ keep Button1 disabled; matching ones enable it.
            Assert.False(preferences.Button1.Enabled)
            Type(preferences, "secret12", "secret12")
            preferences.Button1.PerformClick()
            Assert.Equal({"Password to short. (min 6 characters)", "Password saved!"}, answers.Messages)
        End Using
        Assert.Equal("secret12", QueryScalar("SELECT password FROM password"))
        Assert.Equal(True, QueryScalar("SELECT passwordON FROM password"))
        ' Unticking asks for the current password: secret12 is typed in and OK closes the
        ' confirmation.
        Using answers As New DialogAnswers("secret12", DialogResult.OK)
            Click(preferences.PasswordONCheckBox)
            Assert.Equal("Password cleared!", answers.Messages.Last())
        End Using
        Assert.Equal(False, QueryScalar("SELECT passwordON FROM password"))
    End Sub

    <Fact>
    Sub TipOfTheDayStartsAfterTheLastSeenAndWrapsBothWays()
        FreshDatabase()
        Settings.LastTipNo = 7
        Dim main As PFM.Form1 = StartForm1()
        main.TipOfTheDayToolStripMenuItem.PerformClick()
        Pump()
        Dim tip As PFM.TipDay = Forms.TipDay
        ' The tip number is read from the binding source's current row; the form opens on 8, the
        ' one after the last seen tip 7.
        Assert.Equal(8L, CLng(CType(tip.MotdBindingSource.Current, DataRowView)("tipno")))
        tip.NextTip.PerformClick()
        ' Next from 8 wraps round to 1, so 8 is the last tip; two Previous clicks then go from 1
        ' to 8 to 7.
        Assert.Equal(1L, CLng(CType(tip.MotdBindingSource.Current, DataRowView)("tipno")))
        tip.PreviousTip.PerformClick()
        tip.PreviousTip.PerformClick()
        Assert.Equal(7L, CLng(CType(tip.MotdBindingSource.Current, DataRowView)("tipno")))
        tip.Close()
        ' After closing on tip 7, LastTipNo reads 7.
        Assert.Equal(7, Settings.LastTipNo)
    End Sub

    <Fact>
    Sub BackupWritesACopyThatRestoreReadsBackAndTheLiveDatabaseIsNotDeleted()
        FreshDatabase("INSERT INTO account (seq, bankname, [default]) VALUES (1, 'Bank A', 1);")
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "backups")
        ' The folder is removed and made again so Single below finds this backup only.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Settings.BackupPath = folder
        Dim main As PFM.Form1 = StartForm1()
        main.BackupPFMDataToolStripMenuItem.PerformClick()
        Pump()
        Using answers As New DialogAnswers(DialogResult.OK)
            Forms.backup.Button1.PerformClick()
        End Using
        Dim copy As String = Directory.GetFiles(folder, "*.sdf").Single()
        ' Accounts are deleted straight in the file, so only the restore can bring the row back.
        RunSql("DELETE FROM account;")
        main.BackupPFMDataToolStripMenuItem.PerformClick()
        Pump()
        ' Yes confirms the restore, the copy is picked in the file dialog, and No answers the last
        ' question.
        Using answers As New DialogAnswers(DialogResult.Yes, copy, DialogResult.No)
            Forms.backup.Button3.PerformClick()
            Assert.Equal("Restore successful", answers.Captions.Last())
        End Using
        Assert.Equal(1L, QueryScalar("SELECT count(*) FROM account"))
        ' Both the file and the form's dataset hold the restored account.
        Assert.Equal(1, main.Money_dataDataSet.account.Rows.Count)
        ' AutoPayments reads false after the restore.
        Assert.False(Settings.AutoPayments)
        main.BackupPFMDataToolStripMenuItem.PerformClick()
        Pump()
        ' Choosing the live database file for deletion is refused.
        Using answers As New DialogAnswers(DatabaseFile, DialogResult.OK)
            Forms.backup.Button2.PerformClick()
            Assert.Equal("Database Delete canceled...", answers.Captions.Last())
        End Using
        main.BackupPFMDataToolStripMenuItem.PerformClick()
        Pump()
        ' A path that goes through ".." into the base directory and ends in money_data2.sdf is
        ' refused as well.
        Using answers As New DialogAnswers(Path.Combine(folder, "..", "money_data2.sdf"), DialogResult.OK)
            Forms.backup.Button2.PerformClick()
            Assert.Equal("Database Delete canceled...", answers.Captions.Last())
        End Using
        ' The live database file still exists after both refused deletions.
        Assert.True(File.Exists(DatabaseFile))
    End Sub
End Class
