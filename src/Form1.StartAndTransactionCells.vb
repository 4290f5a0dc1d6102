Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Flags

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        prefs.Close()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If SplashScreen1.CanFocus Then
            SplashScreen1.Close()
        End If

        If TransactionsDataGridView.Rows.Count <> 0 Then

            If IsDBNull(TransactionsDataGridView("Credit", TransactionsDataGridView.CurrentCell.RowIndex).Value) = True Then
                MessageBox.Show("Transaction CREDIT field has no value!", "Warning..", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                e.Cancel = True
                Exit Sub
            End If

            If IsDBNull(TransactionsDataGridView("Debit", TransactionsDataGridView.CurrentCell.RowIndex).Value) = True Then
                MessageBox.Show("Transaction Debit field has no value!", "Warning..", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                e.Cancel = True
                Exit Sub
            End If

            If TransactionsDataGridView("Credit", TransactionsDataGridView.CurrentCell.RowIndex).Value > 0.0 Then
                If TransactionsDataGridView("Debit", TransactionsDataGridView.CurrentCell.RowIndex).Value > 0.0 Then
                    MessageBox.Show("You must not have a value in both the Transaction DEBIT and CREDIT fields!", "Exit and Save Cancelled.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If TransactionsDataGridView("Credit", TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0 Then
                If TransactionsDataGridView("Debit", TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0 Then
                    Dim qb2 As MsgBoxResult
                    qb2 = MessageBox.Show("Both Transaction CREDIT and DEBIT fields have no values!" & vbCrLf & "There can be a valid reason for this, what do you want to do, Press Okay to save or Cancel to change?", "Warning..", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                    If qb2 = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If

            If IsDBNull(TransactionsDataGridView("Description", TransactionsDataGridView.CurrentCell.RowIndex).Value) = True Then
                MessageBox.Show("You must enter some TEXT in the Transaction Description Field!" & vbCrLf & "Exit and Save Cancelled.", "PFM closing validation error...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
                Exit Sub
            End If
        End If

        DoSave()

        If procID <> Nothing Then
            Dim proc As Process
            Try
                proc = Process.GetProcessById(procID)
                proc.CloseMainWindow()
            Catch
            End Try
        End If

        If WindowState = FormWindowState.Maximized Then
            My.Settings.ismax = True
        Else
            My.Settings.ismax = False
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "PFM" & " v" & My.Application.Info.Version.ToString
        If My.Settings.UpgradeSettings = True Then
            My.Settings.Upgrade()
            My.Settings.Reload()
            My.Settings.UpgradeSettings = False
        End If
        myconnection = "data source=" & AppDomain.CurrentDomain.BaseDirectory & _
           RijndaelSimple.Decrypt(My.Settings.connstring, _
                EncryptionKey, _
                "SALT_VALUE_HERE", _
                "MD5", _
                1, _
                "INIT_VECTOR_16CH", _
                256)

        'Added to stop error opening database if connection string is set to null.
        If myconnection = "data source=" & AppDomain.CurrentDomain.BaseDirectory Then
            MsgBox("Error opening database, connection string null." & vbCrLf & vbCrLf & _
                   "To fix, delete any folders beginning with 'PFM' on this path:" & vbCrLf & vbCrLf & _
                   "Windows XP: 'C:\Documents and Settings\XXX\Local Settings\Application Data\DalnoTec'" & vbCrLf & vbCrLf & _
                   "Windows Visa/7: 'C:\Users\XXX\AppData\Local\DalnoTec'" & vbCrLf & vbCrLf & _
                   "where XXX is your windows logon name." & vbCrLf & vbCrLf & _
                   "Then next time you open PFM the original connection string will be restored.", _
                   vbOKOnly + vbInformation, "Error...")
            Exit Sub
        End If
        'End New

        If myconnection.Contains("useutf16encoding") Then
            Dim dbpassword As String
            Dim index As Integer

            dbpassword = myconnection
            index = InStrRev(dbpassword, "=", , 1)
            dbpassword = Mid(dbpassword, index + 1)
            My.Settings.connstring = RijndaelSimple.Encrypt("money_data2.sdf;Password=" & dbpassword, _
                     EncryptionKey, _
                     "SALT_VALUE_HERE", _
                     "MD5", _
                     1, _
                     "INIT_VECTOR_16CH", _
                     256)
            My.Settings.Save()
            myconnection = "data source=" & _
            AppDomain.CurrentDomain.BaseDirectory & _
           "money_data2.sdf;Password=" & dbpassword
        End If

        Try
            PasswordTableAdapter.Connection.ConnectionString = myconnection
            Me.PasswordTableAdapter.Fill(Me.Money_dataDataSet.password)
        Catch ex As Exception
            'Added to stop error opening database if connection string is incorrect.
            MsgBox("Error opening database, connection string invalid." & vbCrLf & vbCrLf & _
                   "To fix, delete any folders beginning with 'PFM' on this path:" & vbCrLf & vbCrLf & _
                   "Windows XP: 'C:\Documents and Settings\XXX\Local Settings\Application Data\DalnoTec'" & vbCrLf & vbCrLf & _
                   "Windows Visa/7: 'C:\Users\XXX\AppData\Local\DalnoTec'" & vbCrLf & vbCrLf & _
                   "where XXX is your windows logon name." & vbCrLf & vbCrLf & _
                   "Then next time you open PFM the original connection string will be restored.", _
                   vbOKOnly + vbInformation, "Error...")
            Exit Sub
            'End New
        End Try

        Dim index2 As Integer
        index2 = PasswordBindingSource.Find("passwordON", "true")
        If index2 > -1 Then
            PasswordBindingSource.Position = index2
            strPassword = PasswordBindingSource.Item(index2).item("password").ToString()
            login.ShowDialog()
            login.Dispose() ' Mono fails to finalize a dialog left undisposed.
            If pleaseExit Then
                Me.Close()
                Exit Sub
            End If
        End If

        AccountTableAdapter.Connection.ConnectionString = myconnection
        TransactionsTableAdapter.Connection.ConnectionString = myconnection
        SorderTableAdapter.Connection.ConnectionString = myconnection
        Budget_transTableAdapter.Connection.ConnectionString = myconnection
        BudgetTableAdapter.Connection.ConnectionString = myconnection
        AccounttypeTableAdapter.Connection.ConnectionString = myconnection

        DateChanged = False
        FinishedLoading = False

        If My.Settings.AlternatingRows = True Then
            TransactionsDataGridView.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            SorderDataGridView.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
        End If

        Try
            Me.AccountTableAdapter.Fill(Me.Money_dataDataSet.account)
            Me.TransactionsTableAdapter.Fill(Me.Money_dataDataSet.transactions)
            Me.SorderTableAdapter.Fill(Me.Money_dataDataSet.sorder)
            Me.BudgetTableAdapter.Fill(Me.Money_dataDataSet.budget)
            Me.Budget_transTableAdapter.Fill(Me.Money_dataDataSet.budget_trans)
            Me.AccounttypeTableAdapter.Fill(Me.Money_dataDataSet.accounttype)
        Catch ex As Exception
            MessageBox.Show("A problem has occured opening PFM's database!" & vbCrLf & vbCrLf & ex.Message, "Db Error...", MessageBoxButtons.OK)
            Me.Close()
            Exit Sub
        End Try

        BindAccountLists()

        AccountBindingSource.Sort = "bankname"
        AccountBindingSource1.Sort = "bankname"

        Try
            Dim index3 As Integer
            index3 = AccountBindingSource.Find("default", "true")
            AccountBindingSource.Position = index3
        Catch
        End Try

        Dim ThisDay As String
        Dim TheDay As String
        Dim TheDayEnd As String
        Dim TheMonth As String
        ThisDay = Format(Now, "dddd")
        TheDay = Format(Now, "%d")
        TheDayEnd = "th"
        If TheDay = 1 Or TheDay = 21 Or TheDay = 31 Then TheDayEnd = "st"
        If TheDay = 2 Or TheDay = 22 Then TheDayEnd = "nd"
        If TheDay = 3 Or TheDay = 23 Then TheDayEnd = "rd"
        TheMonth = Format(Now, "MMMM(M) yyyy")
        TheDate = ThisDay & " " & TheDay & TheDayEnd & " " & TheMonth

        CrystalReportViewer1.DisplayStatusBar = True
        CrystalReportViewer1.DisplayToolbar = True
        CrystalReportViewer1.DisplayGroupTree = True
        CrystalReportViewer1.DisplayBackgroundEdge = True

        DoDateFormats()

        Label4.Text = TheDate

        'Do the validation here, set add transaction button.
        TransactionsDataGridView.Focus()

        If My.Settings.TipOfTheDay = True Then
            TipDay.Show()
        End If

        If My.Settings.ismax = True Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' Add the event handler for handling non-UI thread exceptions to the event.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf MYExHandler

        ' Add the event handler for handling UI thread exceptions to the event. 
        AddHandler Application.ThreadException, AddressOf MYThreadHandler

        Activate()
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Binds the transactions, their allocations and the payments to the current account. Under
    ''' Mono a binding source that follows a relation has no sortable list while the account table
    ''' is empty, so this waits for the first account to bind them anew, with the grids let go of
    ''' their lists meanwhile; and Mono's account box loses the current account when the table is
    ''' filled, so it is shown again.
    ''' </summary>
    Friend Sub BindAccountLists()
        If AccountBindingSource.Count = 0 Then Exit Sub
        ComboBox1.SelectedIndex = AccountBindingSource.Position
        TransactionsDataGridView.DataSource = Nothing
        Budget_transDataGridView.DataSource = Nothing
        SorderDataGridView.DataSource = Nothing
        TransactionsBindingSource.DataMember = ""
        Budget_transBindingSource.DataMember = ""
        SorderBindingSource.DataMember = ""
        Me.TransactionsBindingSource.DataSource = Me.AccountBindingSource
        Me.TransactionsBindingSource.DataMember = "accounttransactions"
        Me.TransactionsBindingSource.Sort = "account, date DESC, seq DESC"

        Me.Budget_transBindingSource.DataSource = Me.TransactionsBindingSource
        Me.Budget_transBindingSource.DataMember = "transactionsbudget_trans"

        Me.SorderBindingSource.DataSource = Me.AccountBindingSource
        Me.SorderBindingSource.DataMember = "accountsorder"
        Me.SorderBindingSource.Sort = "socurrent desc, sodescription"
        TransactionsDataGridView.DataSource = TransactionsBindingSource
        Budget_transDataGridView.DataSource = Budget_transBindingSource
        SorderDataGridView.DataSource = SorderBindingSource
    End Sub

    ''' <summary>
    ''' Mono's binding sources drop their sort when another account becomes current and they take
    ''' its list, so the sort is put back on that list.
    ''' </summary>
    Private Sub AccountLists_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TransactionsBindingSource.ListChanged, SorderBindingSource.ListChanged
        Dim source As BindingSource = CType(sender, BindingSource)
        Dim view As DataView = TryCast(source.List, DataView)
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso view IsNot Nothing AndAlso view.Sort = "" AndAlso source.Sort <> "" Then
            view.Sort = source.Sort
        End If
    End Sub

    ''' <summary>
    ''' Mono puts the next transaction's allocations under the allocation grid just after this
    ''' event, and the grid then fails while it is still editing, or reads the old position in the
    ''' new list; an allocation typed in its new row would be left out, and the grid would offer no
    ''' new row again. So the edit is ended (or cancelled where it can't be), a typed allocation
    ''' committed and an empty one dropped, and the grid let go of its list until the new one is in.
    ''' </summary>
    Private Sub TransactionsBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransactionsBindingSource.CurrentChanged
        If Not Budget_transDataGridView.EndEdit() Then Budget_transDataGridView.CancelEdit()
        Dim allocation As DataRowView = TryCast(Budget_transBindingSource.Current, DataRowView)
        If allocation IsNot Nothing AndAlso allocation.IsNew AndAlso IsDBNull(allocation("budget_desc")) Then
            Budget_transBindingSource.CancelEdit()
        Else
            Budget_transBindingSource.EndEdit()
        End If
        GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(Budget_transDataGridView, False)
        Budget_transDataGridView.DataSource = Nothing
    End Sub

    Private Sub Budget_transBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles Budget_transBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso Budget_transDataGridView.DataSource Is Nothing AndAlso TransactionsDataGridView.DataSource IsNot Nothing Then
            Budget_transDataGridView.DataSource = Budget_transBindingSource
            CalcBudgetTransUnAllocated()
        End If
    End Sub

    'Our handler to trap unhandled exceptions in standard processes and threads, e.g. Reporting.

    Private Sub MYExHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception
        ex = CType(e.ExceptionObject, Exception)
        SendError("PFM - Unhandled Exception." + vbCrLf + ex.Message + vbCrLf + ex.StackTrace)
    End Sub

    Private Sub MYThreadHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        SendError("PFM - Unhandled Exception thread behind form." + vbCrLf + e.Exception.Message + vbCrLf + e.Exception.StackTrace)
    End Sub

    Private Sub SendError(ByVal error_message As String)
        If error_message.Contains("SplashScreen") Then
            If SplashScreen1.CanFocus Then
                SplashScreen1.Close()
            End If
        Else
            MsgBox(error_message, vbOKOnly + vbInformation, "Unhandled Exception Error...")
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        EndEdit()
        'Add Transaction button - if no account then post a message box stop clown guy adding anything to the DataGridView!
        If ComboBox1.Text = "" Then
            MessageBox.Show("Create an Account before adding transactions.", "No Account...", MessageBoxButtons.OK)
            Exit Sub
        End If

        If TransactionsDataGridView.RowCount <> 0 Then
            ' Fix bug caused by changing date with a filter or condition that transaction being movedp to 
            ' another day so current row of datagrid no longer exists and new transactions is added there, 
            ' moving to a new record - date now just set as now date so still selected if change the filter back.
            TransactionsDataGridView.CurrentCell = TransactionsDataGridView("MyDate", TransactionsDataGridView.CurrentCell.RowIndex)
        End If

        'NewSeq works on dataset not datagrid so no need to change, careful to remember this.
        GetNextTransactionSeq()

        'Set a new column tranaction flag - when on, cellformat is trigger ignored as can change balance unpredictably when adding a transaction from filtered list.
        NewTransRow = True

        Dim r As DataRow = Money_dataDataSet.Tables("transactions").NewRow()

        r("date") = Format(Now, "dd/MM/yyyy")
        r("account") = ComboBox1.Text
        r("credit") = "0.00"
        r("debit") = "0.00"
        r("balance") = "0.00"
        r("Checked") = False
        r("seq") = MyTransactionNextSeq

        'Put Opening Balance in Description for the time being only.
        If TransactionsDataGridView.RowCount = 0 Then r("description") = "Opening Balance"

        Try
            Money_dataDataSet.Tables("transactions").Rows.Add(r)
        Catch
            ' Nothing to do here silly goose!
        End Try

        Dim index As Integer
        Try
        index = TransactionsBindingSource.Find("seq", MyTransactionNextSeq)
        TransactionsBindingSource.Position = index
        Catch
            ' probably a slow machine, but screw 'em!
            ' Nothing to do here silly goose!
        End Try

        TextBox1.Text = "£0.00"
        TextBox2.Text = "£0.00"
        TextBox3.Text = "£0.00"

        ToolStripButton1.Enabled = False
        TransactionsDataGridView.Focus()

        NewTransRow = False

    End Sub

    Private Sub TransactionsDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles TransactionsDataGridView.CellFormatting

        Dim backColor As System.Drawing.Color

        If e.ColumnIndex = -1 Then
            Exit Sub
        End If

        If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Balance" Then
            If IsDBNull(e.Value) = False Then
                If Not e.Value Is Nothing Then
                    If e.Value < 0 Then
                        e.CellStyle.ForeColor = Color.Red
                    End If
                End If
            End If
        End If

        If My.Settings.RedDebits = True Then
            If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Debit" Then
                e.CellStyle.ForeColor = Color.Red
            End If
        Else
            If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Debit" Then
                e.CellStyle.ForeColor = Color.Black
            End If
        End If

    End Sub

    Private Sub TransactionsDataGridView_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransactionsDataGridView.CellValidated

        If importing Then
            Exit Sub
        End If

        If e.ColumnIndex > 2 And e.ColumnIndex < 4 Then
            If TransactionsDataGridView("Credit", TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0 Then
                If TransactionsDataGridView("Debit", TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0 Then
                    MessageBox.Show("Both Transaction CREDIT and DEBIT are zero." & vbCrLf & _
                        "There can be a valid reason for this, for example to display a memo or reminder.", "Warning..", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dobal("TransactionsDataGridView_CellValidated")
                End If
            End If
        End If

    End Sub
    Private Sub TransactionsDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles TransactionsDataGridView.CellValidating
        Dim newDecimal As Decimal
        If importing Then
            Exit Sub
        End If
        If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Credit" Then
            If Not IsDBNull(e.FormattedValue) And Not e.FormattedValue.ToString() = "" And Decimal.TryParse(e.FormattedValue.ToString(), newDecimal) Then
                If e.FormattedValue < 0 Then
                    MessageBox.Show("Transaction Credit cannnot be negative!", "Transaction Credit cell validation error...", MessageBoxButtons.OK)
                    e.Cancel = True
                End If
            End If
        End If

        If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Debit" Then
            If Not IsDBNull(e.FormattedValue) And Not e.FormattedValue.ToString() = "" And Decimal.TryParse(e.FormattedValue.ToString(), newDecimal) Then
                If e.FormattedValue < 0 Then
                    MessageBox.Show("Transaction Debit cannnot be negative!" & vbCrLf & vbCrLf & "Values entered in Debit fields are treated as negatives automatically.", "Transaction Debit cell validation error...", MessageBoxButtons.OK)
                    e.Cancel = True
                End If
            End If
        End If

        If TransactionsDataGridView.Columns.Item(e.ColumnIndex).Name = "Description" Then
            If Not IsDBNull(e.FormattedValue) And Not e.FormattedValue.ToString() = "" Then
                If CStr(e.FormattedValue).Length > 75 Then
                    TransactionsDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "The transaction description is too long."
                Else
                    TransactionsDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
                End If
            End If
        End If

    End Sub

End Class
