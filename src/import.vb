' Copies the data of an older SQLite (.db3) database into the DataSet held by Form1, replacing
' what it holds. The start button confirms the overwrite, asks for the file, and opens it with a
' password taken from the end of myconnection. If the old file's password table enables one, it
' shows the login dialog. It then deletes every row of Form1's five tables, saves, and copies
' accounts, budgets, payments, transactions and budget transactions in that order. Finally it
' recalculates balances with dobal, saves again and rebinds the account lists, while the Load
' handler centres the form and resets the stage check boxes.
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.IO

Public Class import


    ''' <summary>
    ''' Runs the whole import in one pass on the UI thread, and the DoEvents calls let the log,
    ''' progress bar and check boxes repaint between rows. Each stage fills a fresh DataSet from the
    ''' old file, walks a DataView of it, and adds NewRow copies to the matching Form1 table, so
    ''' every copied column name must exist on both sides.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim cnt As Integer = 0
        ProgressBar1.Value = cnt

        RichTextBox1.Text = ""

        Dim dv As DataView
        Dim s As String
        Dim ds As DataSet
        ' dtb is declared as Object, so its count and dispose calls on each DataView are
        ' late-bound.
        Dim dtb As Object
        Dim da As SQLiteDataAdapter
        Dim o As Object
        Dim dr As DataRowView
        Dim myconnectionsqlite As SQLiteConnection
        Dim p As OpenFileDialog

        Dim strSQL As String
        Dim conStr As String
        Dim ret As Boolean = False

        ' The overwrite prompt appears only when at least one of the five bound tables has rows;
        ' an empty current database goes straight to the file dialog.
        If Form1.AccountBindingSource.Count > 0 Then
            ret = True
        End If
        If Form1.TransactionsBindingSource.Count > 0 Then
            ret = True
        End If
        If Form1.Budget_transBindingSource.Count > 0 Then
            ret = True
        End If
        If Form1.SorderBindingSource.Count > 0 Then
            ret = True
        End If
        If Form1.BudgetBindingSource.Count > 0 Then
            ret = True
        End If
        If ret = True Then
            Dim msg As MsgBoxResult = MessageBox.Show("The current database will be overwritten!", "Confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            ' Answering No closes the import form without touching either database; only Yes
            ' continues.
            If msg = MsgBoxResult.No Then
                Me.Close()
                Exit Sub
            End If
        End If
        ProgressBar1.Value = 0

        p = New OpenFileDialog()
        p.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory & ""
        p.Filter = "Old PFM database (*.db3)|*.db3"
        p.FilterIndex = 1
        p.Title = "Select previous PFM database to Import"
        p.FileName = "money_data2.db3"

        p.Multiselect = False
        ' A cancelled dialog blanks FileName, so the empty branch below runs and nothing happens.
        If p.ShowDialog() <> DialogResult.OK Then p.FileName = ""

        If p.FileName = "" Then
        Else
            Dim str As String
            ' The extension is lower-cased first, so a file ending in .DB3 also passes the check.
            str = LCase(Path.GetExtension(p.FileName))
            If str <> ".db3" Then
                MsgBox("Wrong database type, previous versions of PFM's database has the extension 'db3'.", MsgBoxStyle.Information, "Incorrect import database...")
                Exit Sub
            End If

            myconnectionsqlite = New SQLiteConnection()

            Try
                Dim s1 As String
                Dim pos As Integer
                ' The old file's password is the text after the last '=' in myconnection; for a
                ' value ending 'Password=abc' that is 'abc'. With no '=' at all, InStrRev returns
                ' 0 and Mid returns the whole string.
                s1 = myconnection
                pos = InStrRev(s1, "=", -1, CompareMethod.Text)
                s1 = Mid(s1, pos + 1)

                conStr = "provider=System.Data.SQLite;data source=" & p.FileName & ";Password=" & s1
                myconnectionsqlite.ConnectionString = conStr
                myconnectionsqlite.Open()

            Catch
                ' Any failure while building or opening the connection ends the handler here,
                ' before anything in Form1's DataSet is deleted.
                MsgBox("An error has occured opening the old database.", MsgBoxStyle.Information, "Error...")
                Exit Sub
            End Try

            'check of pw is required
            Try
                strSQL = "SELECT * FROM password"
                Dim pda As SQLiteDataAdapter = New SQLiteDataAdapter(strSQL, myconnectionsqlite)

                Dim pds As DataSet = New DataSet
                pda.Fill(pds, "password")

                Dim pdv As Object
                pdv = New DataView(pds.Tables("password"), "", "", DataViewRowState.CurrentRows)

                Dim passwordrequired As Boolean = False
                ' Only the first row with passwordON set is used: its password goes into
                ' strPassword before login is shown. With no such row the dialog is skipped.
                For Each rt1 As Object In pdv
                    If rt1("passwordON") = True Then
                        strPassword = rt1("password")
                        passwordrequired = True
                        Exit For
                    End If
                Next

                If passwordrequired = True Then
                    login.ShowDialog()
                    login.Dispose() ' Mono fails to finalize a dialog left undisposed.
                    ' pleaseExit set after the dialog aborts the import, closing the connection
                    ' and this form before any deletion.
                    If pleaseExit = True Then
                        pda.Dispose()
                        myconnectionsqlite.Close()
                        Me.Close()
                        Exit Sub
                    End If
                End If

                pda.Dispose()

            Catch ex As Exception
                ' A missing password table or column also lands here, so the import stops rather
                ' than running without the check.
                MsgBox("An error has occured while checking for a password in the old database.", MsgBoxStyle.Information, "Error...")
                myconnectionsqlite.Close()
                Exit Sub
            End Try

            ' From here the current data is destroyed; disabling the button keeps a second click
            ' from starting another import while DoEvents pumps messages.
            Button1.Enabled = False
            RichTextBox1.Text = "Deleteing current database...."
            ' Every row of the five tables is marked deleted through a view, and the DoSave call
            ' after these loops runs before any old row is copied in.
            dv = New DataView(Form1.Money_dataDataSet.account)
            For Each dr In dv
                dr.Delete()
            Next

            dv = New DataView(Form1.Money_dataDataSet.transactions)
            For Each dr In dv
                dr.Delete()
            Next

            dv = New DataView(Form1.Money_dataDataSet.budget)
            For Each dr In dv
                dr.Delete()
            Next

            dv = New DataView(Form1.Money_dataDataSet.budget_trans)
            For Each dr In dv
                dr.Delete()
            Next

            dv = New DataView(Form1.Money_dataDataSet.sorder)
            For Each dr In dv
                dr.Delete()
            Next

            RichTextBox1.Text = RichTextBox1.Text & " Completed"
            DoSave()
            cleardb.Checked = True

            strSQL = "SELECT * FROM account"
            s = strSQL
            da = New SQLiteDataAdapter(s, myconnectionsqlite)
            ds = New DataSet
            da.Fill(ds, "account")

            dtb = New DataView(ds.Tables("account"), "", "", DataViewRowState.CurrentRows)

            ' The maximum is the total number of rows read, but the bar advances only for rows
            ' actually added, so skipped duplicates leave it short of full.
            ProgressBar1.Maximum = dtb.count
            Me.Text = "Import - Running..."

            For Each o In dtb

                ' The shared importing flag stays True through every copy loop and is cleared only
                ' after the last source table has been read.
                importing = True

                ' Duplicates are found by bankname. Single quotes are doubled for the filter
                ' syntax, so Smith's Bank becomes 'Smith''s Bank', and appending "" turns a null
                ' name into an empty string.
                dv = New DataView(Form1.Money_dataDataSet.Tables("account"), "bankname = '" & Replace(o.Item("bankname") & "", "'", "''") & "'", "", DataViewRowState.CurrentRows)

                If dv.Count = 0 Then

                    ' Log lines are prepended, so the newest message is at the top of the box.
                    RichTextBox1.Text = "Adding account '" & o.Item("bankname") & "'" & vbCrLf & RichTextBox1.Text
                    cnt += 1
                    ProgressBar1.Value = cnt

                    Dim rowx As DataRow = Form1.Money_dataDataSet.Tables("account").NewRow
                    rowx("accounttype") = o.Item("accounttype")
                    rowx("accountnumber") = o.Item("accountnumber")
                    rowx("sortcode") = o.Item("sortcode")
                    rowx("accountname") = o.Item("accountname")
                    rowx("bankname") = o.Item("bankname")
                    rowx("address") = o.Item("address")
                    rowx("phone") = o.Item("phone")
                    rowx("contactname") = o.Item("contactname")
                    rowx("url") = o.Item("url")
                    rowx("notes") = o.Item("notes")
                    rowx("default") = o.Item("default")
                    rowx("interestpercent") = o.Item("interestpercent")
                    rowx("interestonoff") = o.Item("interestonoff")
                    ' Reading a column the old file lacks throws, so each colour falls back to an
                    ' empty string instead of ending the import.
                    Try

                        rowx("forecolourcolour") = o.Item("forecolourcolour")
                    Catch
                        rowx("forecolourcolour") = ""
                    End Try
                    Try
                        rowx("backcolourcolour") = o.Item("backcolourcolour")
                    Catch
                        rowx("backcolourcolour") = ""
                    End Try

                    Form1.Money_dataDataSet.Tables("account").Rows.Add(rowx)
                Else
                    RichTextBox1.Text = o.Item("bankname") & " already in database. (not added)" & vbCrLf & RichTextBox1.Text
                End If
            Next
            dtb.dispose()

            RichTextBox1.Text = "Import Accounts complete." & vbCrLf & vbCrLf & RichTextBox1.Text
            importaccounts.Checked = True
            ' The check box caption gets the number of rows added, not the number read.
            importaccounts.Text = importaccounts.Text & " " & cnt

            My.Application.DoEvents()

            strSQL = "SELECT * FROM budget"
            s = strSQL
            da = New SQLiteDataAdapter(s, myconnectionsqlite)
            ds = New DataSet
            da.Fill(ds, "budget")

            ' Budgets are read sorted by description, and a description already in Form1's budget
            ' table is skipped.
            dtb = New DataView(ds.Tables("budget"), "", "description", DataViewRowState.CurrentRows)

            cnt = 0
            ProgressBar1.Maximum = dtb.count
            ProgressBar1.Value = cnt

            For Each o In dtb

                importing = True

                dv = New DataView(Form1.Money_dataDataSet.Tables("budget"), "description = '" & Replace(o.Item("description") & "", "'", "''") & "'", "", DataViewRowState.CurrentRows)

                If dv.Count = 0 Then

                    RichTextBox1.Text = "Adding budget '" & o.Item("description") & vbCrLf & RichTextBox1.Text
                    cnt += 1
                    ProgressBar1.Value = cnt

                    Application.DoEvents()

                    Dim rowx As DataRow = Form1.Money_dataDataSet.Tables("budget").NewRow
                    rowx("description") = o.Item("description")
                    rowx("amount") = o.Item("amount")
                    rowx("yesno") = o.Item("yesno")

                    Form1.Money_dataDataSet.Tables("budget").Rows.Add(rowx)
                Else
                    RichTextBox1.Text = "Budget " & o.Item("description") & " already in database. (not added)" & vbCrLf & RichTextBox1.Text
                End If
            Next
            dtb.dispose()

            RichTextBox1.Text = "Import Budgets complete." & vbCrLf & vbCrLf & RichTextBox1.Text
            importbudgets.Checked = True
            importbudgets.Text = importbudgets.Text & " " & cnt

            My.Application.DoEvents()

            strSQL = "SELECT * FROM sorder"
            s = strSQL
            da = New SQLiteDataAdapter(s, myconnectionsqlite)
            ds = New DataSet
            da.Fill(ds, "sorder")

            ' Payments follow the same pattern, sorted and de-duplicated on sodescription.
            dtb = New DataView(ds.Tables("sorder"), "", "sodescription", DataViewRowState.CurrentRows)

            cnt = 0
            ProgressBar1.Maximum = dtb.count
            ProgressBar1.Value = cnt

            For Each o In dtb

                importing = True

                dv = New DataView(Form1.Money_dataDataSet.Tables("sorder"), "sodescription = '" & Replace(o.Item("sodescription") & "", "'", "''") & "'", "", DataViewRowState.CurrentRows)

                If dv.Count = 0 Then

                    RichTextBox1.Text = "Adding payment '" & o.Item("sodescription") & vbCrLf & RichTextBox1.Text
                    cnt += 1
                    ProgressBar1.Value = cnt

                    Application.DoEvents()

                    Dim rowx As DataRow = Form1.Money_dataDataSet.Tables("sorder").NewRow
                    rowx("sodescription") = o.Item("sodescription")
                    rowx("soamountcredit") = o.Item("soamountcredit")
                    rowx("soamountdebit") = o.Item("soamountdebit")
                    rowx("budgetdescription") = o.Item("budgetdescription")
                    rowx("sofrequency") = o.Item("sofrequency")
                    rowx("sostartdate") = o.Item("sostartdate")
                    rowx("soenddate") = o.Item("soenddate")
                    rowx("sonextdate") = o.Item("sonextdate")
                    rowx("socurrent") = o.Item("socurrent")
                    rowx("soaccount") = o.Item("soaccount")
                    rowx("bondaccount") = o.Item("bondaccount")

                    Form1.Money_dataDataSet.Tables("sorder").Rows.Add(rowx)
                Else
                    RichTextBox1.Text = "Payment " & o.Item("sodescription") & " already in database. (not added)" & vbCrLf & RichTextBox1.Text
                End If
            Next
            dtb.dispose()

            RichTextBox1.Text = "Import Payments complete." & vbCrLf & vbCrLf & RichTextBox1.Text
            importpayments.Checked = True
            importpayments.Text = importpayments.Text & " " & cnt

            My.Application.DoEvents()

            strSQL = "SELECT * FROM transactions"
            s = strSQL
            da = New SQLiteDataAdapter(s, myconnectionsqlite)
            ds = New DataSet
            da.Fill(ds, "transactions")

            ' Transactions are read in date order and are never checked for duplicates: every
            ' source row is copied, including its seq and balance.
            dtb = New DataView(ds.Tables("transactions"), "", "date", DataViewRowState.CurrentRows)

            cnt = 0
            ProgressBar1.Maximum = dtb.count
            ProgressBar1.Value = cnt

            For Each o In dtb

                importing = True

                ' One log line for each side above zero: a row with both credit and debit above
                ' zero logs twice, and a row with both at zero logs £0.00.
                If o.Item("credit") > 0 Then
                    RichTextBox1.Text = "Adding transaction '" & o.Item("description") & " £" & o.Item("credit") & vbCrLf & RichTextBox1.Text
                End If
                If o.Item("debit") > 0 Then
                    RichTextBox1.Text = "Adding transaction '" & o.Item("description") & " £" & o.Item("debit") & vbCrLf & RichTextBox1.Text
                End If
                If o.Item("debit") = 0 And o.Item("credit") = 0 Then
                    RichTextBox1.Text = "Adding transaction '" & o.Item("description") & " £0.00" & vbCrLf & RichTextBox1.Text
                End If

                cnt += 1
                ProgressBar1.Value = cnt

                Application.DoEvents()

                Dim rowx As DataRow = Form1.Money_dataDataSet.Tables("transactions").NewRow
                rowx("credit") = o.Item("credit")
                rowx("debit") = o.Item("debit")
                rowx("date") = o.Item("date")
                rowx("checked") = o.Item("checked")
                rowx("description") = o.Item("description")
                rowx("account") = o.Item("account")
                rowx("balance") = o.Item("balance")
                ' seq is copied unchanged because the budget-transaction stage matches
                ' link_trans_seq against it.
                rowx("seq") = o.Item("seq")

                Form1.Money_dataDataSet.Tables("transactions").Rows.Add(rowx)

            Next
            dtb.dispose()

            RichTextBox1.Text = "Import Transactions complete." & vbCrLf & vbCrLf & RichTextBox1.Text
            importtransactions.Checked = True
            importtransactions.Text = importtransactions.Text & " " & cnt

            My.Application.DoEvents()

            strSQL = "SELECT * FROM budget_trans"
            s = strSQL
            da = New SQLiteDataAdapter(s, myconnectionsqlite)
            ds = New DataSet
            da.Fill(ds, "budget_trans")

            ' This stage must follow the transactions stage. Each row is kept only if a
            ' transaction with a matching seq is among the rows added in this run
            ' (DataViewRowState.Added); otherwise it is logged as orphaned and dropped.
            dtb = New DataView(ds.Tables("budget_trans"), "", "link_trans_seq", DataViewRowState.CurrentRows)

            cnt = 0
            ProgressBar1.Maximum = dtb.count
            ProgressBar1.Value = cnt

            For Each o In dtb

                importing = True

                Dim dv2 As DataView = New DataView(Form1.Money_dataDataSet.Tables("transactions"), "seq = '" & o.Item("link_trans_seq") & "'", "", DataViewRowState.Added)
                If dv2.Count = 0 Then
                    RichTextBox1.Text = "Orphaned budget transaction '" & o.Item("budget_desc") & " £" & o.Item("value") & " (not added)" & vbCrLf & RichTextBox1.Text
                Else
                    RichTextBox1.Text = "Adding budget transaction '" & o.Item("budget_desc") & " £" & o.Item("value") & vbCrLf & RichTextBox1.Text

                    cnt += 1
                    ProgressBar1.Value = cnt

                    Application.DoEvents()

                    Dim rowx As DataRow = Form1.Money_dataDataSet.Tables("budget_trans").NewRow
                    rowx("link_trans_seq") = o.Item("link_trans_seq")
                    rowx("budget_desc") = o.Item("budget_desc")
                    rowx("value") = o.Item("value")

                    Form1.Money_dataDataSet.Tables("budget_trans").Rows.Add(rowx)

                End If
            Next
            dtb.dispose()

            RichTextBox1.Text = "Import Budget Transactions complete." & vbCrLf & vbCrLf & RichTextBox1.Text
            importbud_trans.Checked = True
            importbud_trans.Text = importbud_trans.Text & " " & cnt

            My.Application.DoEvents()

            ' All five source tables have been read by this point, so the old file is closed
            ' before balances are recalculated.
            myconnectionsqlite.Close()

            importing = False

            RichTextBox1.Text = "Recalculating balances..." & vbCrLf & RichTextBox1.Text
            ' dobal is called with 'import' only after importing has been reset to False.
            dobal("import")
            balances.Checked = True

            RichTextBox1.Text = "Saving imported database..." & vbCrLf & RichTextBox1.Text
            ' This second save stores the imported rows together with the recalculated balances.
            DoSave()
            savedb.Checked = True

            RichTextBox1.Text = "Import Finished." & vbCrLf & RichTextBox1.Text
            finished.Checked = True

            ProgressBar1.Value = 0

            Me.Text = "Import - Finished"
            ' The button stays disabled after a finished import, and the Load handler enables it
            ' again the next time the form loads.
            Button1.Enabled = False

            Try
                Dim rowPosition As Integer = 0
                ' Rebinding moves the account list to the row whose default column is true; any
                ' error here is swallowed, and the import still reports completion.
                Form1.BindAccountLists()
                rowPosition = Form1.AccountBindingSource.Find("default", "true")
                Form1.AccountBindingSource.Position = rowPosition
            Catch
            End Try

            MsgBox("Old PFM database import complete. You can delete the old database via windows explorer, once you are happy that the import was successful?" & vbCrLf & _
                   vbCrLf & "The old database name is 'money_data2.db3' and any backups you may have made will end in the '.db3' extension." & vbCrLf & _
                   vbCrLf & "The new database (money_data2.sdf) format is encrypted and by enabling the PFM start-up password (via preferences) your data will be secure.", MsgBoxStyle.Information, "Security...")
        End If

    End Sub

    ''' <summary>
    ''' Centres this form over Form1. For example, with Form1 at Left 100 and Width 800 and this
    ''' form 400 wide, Left becomes 100 + 400 - 200 = 300, and CInt rounds the half values that odd
    ''' widths produce.
    ''' </summary>
    Private Sub import_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = CInt(PFM.Form1.Left + ((PFM.Form1.Width / 2) - (Me.Width) / 2))
        Me.Top = CInt(PFM.Form1.Top + ((PFM.Form1.Height / 2) - (Me.Height) / 2))


        RichTextBox1.Text = vbCrLf & vbCrLf & " Import database from a previous version of PFM." & vbCrLf & vbCrLf
        RichTextBox1.Text = RichTextBox1.Text & " IMPORTANT, Use the backup option prior to running this import routine if you wish to save the current database, as it will get overwritten. That includes everything including budgets etc." & vbCrLf & vbCrLf
        RichTextBox1.Text = RichTextBox1.Text & "    Press 'Start Import' to continue..."

        ' All nine stage indicators start cleared, and Button1_Click ticks each one as its stage
        ' completes.
        cleardb.Checked = False
        importaccounts.Checked = False
        importbudgets.Checked = False
        importbud_trans.Checked = False
        importpayments.Checked = False
        importtransactions.Checked = False
        balances.Checked = False
        savedb.Checked = False
        finished.Checked = False

        Button1.Enabled = True

    End Sub

End Class
