Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Data
Imports System.Threading
Imports System.Globalization
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO


''' <summary>
''' Module-level Public fields act as shared state between the procedures below and the forms that
''' call them. Several of them (MyTransactionNextSeq, varamount, res, dobondError, Cancel_PeriodEnd,
''' PaymentEdit) carry results from one procedure to the next instead of return values, so the
''' procedures must run in the order that their callers here use them.
''' </summary>
Module Module1
    Public reportcriteriaStartdate, reportcriteriaEnddate As Date
    Public reportcriteriaCheckorCurrent, reportcriteriaChecked As Boolean
    Public myTextObjectOnReport As TextObject
    ''' <summary>
    ''' Holds the report most recently built by DoReport; the viewer goes on using it as its
    ''' ReportSource until DoReport builds another.
    ''' </summary>
    Public newRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Public myconnection As String
    Public strPassword As String
    Public importing As Boolean
    ''' <summary>
    ''' Filled by GetNextTransactionSeq. DoPayments copies it into a local counter, while
    ''' DoPeriodEnd increments it before each use, so the two number new rows from different
    ''' starting points.
    ''' </summary>
    Public MyTransactionNextSeq As Integer
    Public AccountTransTotal As Integer
    Public TheDate As String
    Public ReportNameSelected As String
    Public InDeleteProcess As Boolean
    ''' <summary>
    ''' GetNextTransactionSeq never returns a seq at or below highestdeletedseq, so raising this
    ''' value keeps the seqs of deleted transactions out of use.
    ''' </summary>
    Public highestdeletedseq, LastTipNo As Integer
    ''' <summary>
    ''' Win32 FindWindow returns the handle of a top-level window matching the class name and title
    ''' (either may be Nothing to match any), or IntPtr.Zero when no window matches.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "USER32.DLL" _
   (ByVal lpClassName As String, _
    ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' Used by GetCalculator to bring the window in calculatorHandle to the front before keystrokes
    ''' are sent to it.
    ''' </summary>
    Public Declare Auto Function SetForegroundWindow Lib "USER32.DLL" _
 (ByVal hWnd As IntPtr) As Boolean
    Public pleaseExit As Boolean = True
    ''' <summary>
    ''' Cancel_PeriodEnd is set by Check4UnChecked and read by DoPeriodEnd. PaymentEdit is set by
    ''' DoPayments once at least one payment has been posted in the current run.
    ''' </summary>
    Public Cancel_PeriodEnd, PaymentEdit As Boolean
    ''' <summary>
    ''' Set True by dobond when it cannot work out a variable amount. DoPayments clears it before
    ''' each call because dobond only ever sets it and never resets it.
    ''' </summary>
    Public dobondError As Boolean = False
    Public MainFormLoadingComplete As Boolean = False
    ''' <summary>
    ''' procID and calculatorHandle identify the external calculator that GetCalculator reads from.
    ''' Both are filled outside this module, and zero means there is none.
    ''' </summary>
    Public procID As Integer
    Public calculatorHandle As IntPtr
    ''' <summary>
    ''' Output of dobond: the variable payment amount, or 0 after any failure. It is typed Object,
    ''' so arithmetic on it is late-bound; DoPayments rounds it to 2 places when posting.
    ''' </summary>
    Public varamount As Object
    ''' <summary>
    ''' Filled by dobond with the linked account's interestpercent value exactly as stored in the
    ''' row.
    ''' </summary>
    Public bondpercentrate As Object
    ''' <summary>
    ''' Written by getdaysinyear as 365 or 366. dobond divides the yearly interest by it to get
    ''' interest per day.
    ''' </summary>
    Public res As Integer
    Public EncryptionKey As String = "justsomewordstobeusedasacryptionkey"
    ''' <summary>
    ''' Bounds 0 to 9999 give 10000 slots.
    ''' </summary>
    Public SelectAccountArray(9999) As String 'used to hold the strings which are the account names selected for reports
    ''' <summary>
    ''' Shows or hides the interest controls according to interestcheckbox. When they are shown, it
    ''' puts one month's interest on the balance of grid row 0 into TextBox6, worked out as balance
    ''' times rate / 100 / 12. With a balance of 1200 and a rate of 5 that is 1200 * 5 / 100 / 12 =
    ''' 5, shown in currency format. dobal calls it after every rebalance, so the figure follows the
    ''' new balances.
    ''' </summary>
    Sub DoInterest()
        ' Reset first, so every path that leaves early (no rows, rate text not a number, balance
        ' not positive) shows zero rather than an older figure.
        Form1.TextBox6.Text = "0.00"
        If Form1.interestcheckbox.Checked Then
            Form1.InterestpercentTextBox.Visible = True
            Form1.TextBox6.Visible = True
            Form1.Label6.Visible = True
            Form1.Label5.Visible = True
            ' An empty grid has no row 0, so reading Item("Balance", 0) would throw.
            If Not Form1.TransactionsDataGridView.RowCount = 0 Then
                Dim iAmOK As Boolean
                Dim tempdec As Decimal
                ' TryParse acts only as a guard. The multiplication below uses the text itself,
                ' converted by late binding, so non-numeric rate text is caught here instead of
                ' throwing there.
                iAmOK = Decimal.TryParse(Form1.InterestpercentTextBox.Text, tempdec)
                If iAmOK Then
                    ' A zero or negative balance earns no interest here.
                    If Form1.TransactionsDataGridView.Item("Balance", 0).Value > 0 Then
                        Form1.TextBox6.Text = Format((Form1.TransactionsDataGridView.Item("Balance", 0).Value * Form1.InterestpercentTextBox.Text / 100) / 12, "currency")
                    Else
                        Form1.TextBox6.Text = "0.00"
                    End If
                End If
            End If
        Else
            ' When unchecked, the rate is reset to "0.00" and the interest box is cleared as well
            ' as hidden, so ticking the box again starts from zero.
            Form1.InterestpercentTextBox.Text = "0.00"
            Form1.InterestpercentTextBox.Visible = False
            Form1.TextBox6.Text = ""
            Form1.TextBox6.Visible = False
            Form1.Label6.Visible = False
            Form1.Label5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Posts every due standing order from the sorder table into transactions. ForBankName limits
    ''' the run to one account; Nothing or "" (VB compares them as equal) means all accounts. An
    ''' order is due while its sonextdate is on or before ActionDate. The inner Do loop posts once
    ''' per due occurrence and advances sonextdate by the order's frequency each time, so an order
    ''' missed for three months gets three postings in one run. Variable orders (with a bondaccount)
    ''' take their amount from dobond.
    ''' </summary>
    Sub DoPayments(ByVal ForBankName As String, ByVal ActionDate As Date)
        Dim mydate As Date
        Dim FinancePrevious As Date
        Dim trans_row As DataRow
        Dim budget_trans_row As DataRow
        Dim newtrans_row As DataRow
        Dim newbudget_trans_row As DataRow
        ' Cleared so that the dobal at the end runs only when this call actually posted something.
        PaymentEdit = False
        ' Seeds the local counter from the highest existing seq. New rows are then numbered from
        ' that counter without re-reading the table.
        GetNextTransactionSeq()
        Dim mynewtranstotal As Integer = MyTransactionNextSeq
        For Each trans_row In Form1.Money_dataDataSet.sorder.Rows
            ' Exit Do leaves this loop and moves on to the next standing order. Reaching Loop
            ' posts the same order again for its next missed occurrence.
            Do
                ' A Nothing or empty ForBankName takes this branch, so every account's orders are
                ' processed.
                If ForBankName = Nothing Then
                    'ALL
                Else
                    If trans_row.Item("soaccount") <> ForBankName Then
                        'not the one selected so goto next
                        Exit Do
                    End If
                End If

                If trans_row.Item("socurrent") = False Then
                    Exit Do ' goto next trans_row as this one says it's not current.
                End If

                ' A payment dated exactly ActionDate counts as due and is posted.
                If trans_row.Item("sonextdate") <= ActionDate Then ' do payment
                    PaymentEdit = True
                    ' NewRow only creates a detached row with the table's columns; the row joins
                    ' the table at Rows.Add below.
                    newtrans_row = Form1.Money_dataDataSet.Tables("transactions").NewRow
                    newtrans_row.Item("account") = trans_row.Item("soaccount")
                    newtrans_row.Item("date") = trans_row.Item("sonextdate")

                    If My.Settings.paymentsufix = True Then
                        newtrans_row.Item("description") = trans_row.Item("sodescription") & " (payment)"
                    Else
                        newtrans_row.Item("description") = trans_row.Item("sodescription")
                    End If

                    newtrans_row.Item("checked") = False
                    ' Placeholder only; dobal writes the real running balance.
                    newtrans_row.Item("balance") = "0.00"

                    ' A bondaccount marks a variable payment. Its amount comes from interest on
                    ' the linked account, not from the stored credit or debit.
                    If Not IsDBNull(trans_row.Item("bondaccount")) Then
                        dobondError = False
                        dobond(CStr(trans_row.Item("bondaccount")), CDate(trans_row.Item("sonextdate")), CStr(trans_row.Item("sofrequency")), CDate(trans_row.Item("sostartdate")), CStr(trans_row.Item("sodescription")))
                        ' On failure the order is made non-current, and Continue For skips the
                        ' posting, the budget row and the date advance. It also skips the counter
                        ' increment after the Do loop, so the next order starts from the same seq;
                        ' no row has used that seq yet, so seqs stay unique.
                        If dobondError = True Then ' if error occured set trans_row to not current!
                            trans_row.Item("socurrent") = False
                            Continue For
                        End If
                        ' The computed amount replaces whichever side of the order is positive,
                        ' and the other side keeps the order's stored value. When both sides are
                        ' positive, the debit test runs last, leaving debit = computed amount and
                        ' credit = soamountcredit. When neither side is positive, credit and debit
                        ' are not assigned here, and dobal later writes 0 into any null amount.
                        If varamount > 0 Then
                            If trans_row.Item("soamountcredit") > 0 Then
                                newtrans_row.Item("credit") = Math.Round(varamount, 2)
                                newtrans_row.Item("debit") = trans_row.Item("soamountdebit")
                            End If
                            If trans_row.Item("soamountdebit") > 0 Then
                                newtrans_row.Item("debit") = Math.Round(varamount, 2)
                                newtrans_row.Item("credit") = trans_row.Item("soamountcredit")
                            End If
                        Else
                            ' A computed amount of zero, which includes the empty-bondaccount case
                            ' in dobond, still posts a row, with 0 on both sides.
                            newtrans_row.Item("credit") = 0.00
                            newtrans_row.Item("debit") = 0.00
                        End If
                    Else
                        newtrans_row.Item("credit") = trans_row.Item("soamountcredit")
                        newtrans_row.Item("debit") = trans_row.Item("soamountdebit")
                    End If

                    ' The row's seq is the local counter. The counter moves on after each extra
                    ' posting and after each standing order, so a run can leave gaps in the seq
                    ' numbers.
                    newtrans_row.Item("seq") = mynewtranstotal
                    Form1.Money_dataDataSet.Tables("transactions").Rows.Add(newtrans_row)

                    ' dobond reads the balance column of the linked account's newest transaction.
                    ' Rebalancing right after each variable posting makes any posting that touches
                    ' that account visible before dobond reads the balance again in the same run.
                    If Not IsDBNull(trans_row.Item("bondaccount")) Then
                        dobal("payments")
                    End If
                    'create budget_trans rows 
                    If IsDBNull(trans_row.Item("budgetdescription")) Then
                        ' A budget row is created only when budgetdescription is neither null nor
                        ' empty. Both jumps land on skipbud, which goes straight to advancing
                        ' sonextdate.
                        GoTo skipbud
                    ElseIf trans_row.Item("budgetdescription") = "" Then
                        GoTo skipbud
                    End If
                    ' The budget row is tied to the new transaction by link_trans_seq holding the
                    ' same seq. DoPeriodEnd finds and deletes budget rows through this link.
                    newbudget_trans_row = Form1.Money_dataDataSet.Tables("budget_trans").NewRow
                    newbudget_trans_row.Item("link_trans_seq") = mynewtranstotal
                    newbudget_trans_row.Item("budget_desc") = trans_row.Item("budgetdescription")
                    ' Variable payments record the rounded computed amount. Fixed payments record
                    ' the positive side, with the debit winning when both are positive; when
                    ' neither is positive, value is left unassigned.
                    If Not IsDBNull(trans_row.Item("bondaccount")) Then
                        newbudget_trans_row.Item("value") = Math.Round(varamount, 2)
                    Else
                        If trans_row.Item("soamountcredit") > 0 Then
                            newbudget_trans_row.Item("value") = trans_row.Item("soamountcredit")
                        End If
                        If trans_row.Item("soamountdebit") > 0 Then
                            newbudget_trans_row.Item("value") = trans_row.Item("soamountdebit")
                        End If
                    End If
                    Form1.Money_dataDataSet.Tables("budget_trans").Rows.Add(newbudget_trans_row)
skipbud:
                    'update sonextdate
                    If trans_row.Item("sofrequency") = "Monthly Previous Working Day" Then
                        ' The next date is one month on, then shifted by the start day minus the
                        ' current day of month to get back to the start's day. Example: an order
                        ' starting on the 31st with a current next date of 28 February becomes 28
                        ' March after one month, then 31 March after adding 31 - 28 = 3 days. This
                        ' undoes both DateAdd's month-end clamping and an earlier weekend shift.
                        FinancePrevious = DateAdd("m", 1, trans_row.Item("sonextdate"))
                        FinancePrevious = DateAdd("d", DatePart("d", trans_row.Item("sostartdate")) - DatePart("d", trans_row.Item("sonextdate")), FinancePrevious)
                        'now we may have fallen on a weekend so bring back to last working day..
                        Select Case Weekday(FinancePrevious)
                            ' Weekday numbers Sunday as 1 and Saturday as 7 by default, the same
                            ' values as FirstDayOfWeek.Sunday and FirstDayOfWeek.Saturday, so
                            ' these cases pick out weekend days. Saturday moves back one day and
                            ' Sunday back two, both landing on Friday.
                            Case FirstDayOfWeek.Saturday
                                FinancePrevious = DateAdd("d", -1, FinancePrevious)
                            Case FirstDayOfWeek.Sunday
                                FinancePrevious = DateAdd("d", -2, FinancePrevious)
                        End Select
                    End If
                    ' Uses the same month step and day correction as above, except that a weekend
                    ' date then moves forward to Monday.
                    If trans_row.Item("sofrequency") = "Monthly Next Working Day" Then
                        FinancePrevious = DateAdd("m", 1, trans_row.Item("sonextdate"))
                        FinancePrevious = DateAdd("d", DatePart("d", trans_row.Item("sostartdate")) - DatePart("d", trans_row.Item("sonextdate")), FinancePrevious)
                        ' A positive gap above 2 appears when the last payment was rolled forward
                        ' past a month end. Example: an order starting on the 30th was moved from
                        ' 30 June to 1 July. One month on gives 1 August, and adding 30 - 1 = 29
                        ' days gives 30 August, so one month is taken off to reach 30 July.
                        If DatePart("d", trans_row.Item("sostartdate")) - DatePart("d", trans_row.Item("sonextdate")) > 2 Then
                            'we have an odd situation where the start date is 21st31st and the previous monthly plymt was on the 1st, bring back to last month to date is at 21st....31st
                            FinancePrevious = DateAdd("m", -1, FinancePrevious)
                        End If
                        'now we may have fallen on a weekend so move forward to next working day..
                        Select Case Weekday(FinancePrevious)
                            ' Saturday moves forward two days and Sunday forward one, both landing
                            ' on Monday.
                            Case FirstDayOfWeek.Saturday
                                FinancePrevious = DateAdd("d", +2, FinancePrevious)
                            Case FirstDayOfWeek.Sunday
                                FinancePrevious = DateAdd("d", +1, FinancePrevious)
                        End Select
                    End If

                    ' DateAdd with "m" keeps the day of month but clamps it to the target month's
                    ' length. A Monthly order on 31 January therefore moves to the last day of
                    ' February, then stays on that day in later months, because each step starts
                    ' from sonextdate.
                    If trans_row.Item("sofrequency") = "Monthly" Then
                        FinancePrevious = DateAdd("m", 1, trans_row.Item("sonextdate"))
                    End If
                    If trans_row.Item("sofrequency") = "2 Monthly" Then
                        FinancePrevious = DateAdd("m", 2, trans_row.Item("sonextdate"))
                    End If
                    ' Week-based frequencies add fixed day counts, so they drift against calendar
                    ' months. A 4 Weekly order falls 28 days apart, giving 13 or 14 postings in a
                    ' year rather than 12.
                    If trans_row.Item("sofrequency") = "4 Weekly" Then
                        FinancePrevious = DateAdd("d", 28, trans_row.Item("sonextdate"))
                    End If
                    If trans_row.Item("sofrequency") = "2 Weekly" Then
                        FinancePrevious = DateAdd("d", 14, trans_row.Item("sonextdate"))
                    End If
                    If trans_row.Item("sofrequency") = "Weekly" Then
                        FinancePrevious = DateAdd("d", 7, trans_row.Item("sonextdate"))
                    End If
                    ' "q" adds one quarter, which is three months, with the same month-end
                    ' clamping as "m".
                    If trans_row.Item("sofrequency") = "Quarterly" Then
                        FinancePrevious = DateAdd("q", 1, trans_row.Item("sonextdate"))
                    End If
                    If trans_row.Item("sofrequency") = "Half Yearly" Then
                        FinancePrevious = DateAdd("m", 6, trans_row.Item("sonextdate"))
                    End If
                    ' "yyyy" adds whole years; 29 February becomes 28 February in a year that is
                    ' not a leap year.
                    If trans_row.Item("sofrequency") = "Yearly" Then
                        FinancePrevious = DateAdd("yyyy", 1, trans_row.Item("sonextdate"))
                    End If
                    If trans_row.Item("sofrequency") = "2 Yearly" Then
                        FinancePrevious = DateAdd("yyyy", 2, trans_row.Item("sonextdate"))
                    End If
                    ' A Once order is made non-current and its sonextdate is left unchanged. The
                    ' due test below then sends control back round the loop, where the current
                    ' check at the top of the Do ends it, so the order posts only once.
                    If trans_row.Item("sofrequency") = "Once" Then
                        'set current = false as it's either a payoff or one time only!
                        trans_row.Item("socurrent") = False
                        MessageBox.Show("Payment '" & trans_row.Item("sodescription") & "' on account " & trans_row.Item("soaccount") & " has been defered, frequency = Once!", "Payment Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        trans_row.Item("sonextdate") = FinancePrevious
                    End If

                    'Check to see if the processed date is past end date...
                    If Not IsDBNull(trans_row.Item("soenddate")) Then
                        ' First end-date rule: when the end date is already before ActionDate and
                        ' the advanced next date is also before it, the order is retired. The
                        ' payment just posted stays; only further postings stop.
                        If trans_row.Item("soenddate") < ActionDate Then
                            If trans_row.Item("sonextdate") < ActionDate Then
                                trans_row.Item("socurrent") = False
                                MessageBox.Show("Payment '" & trans_row.Item("sodescription") & "', Ending Date " & trans_row.Item("soenddate") & " on account " & trans_row.Item("soaccount") & " has been defered!", "Payment Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Do
                            End If
                        End If
                    End If

                    'Check to see if the processed date is past end date TAKE #2... added 21/12/2010
                    If Not IsDBNull(trans_row.Item("soenddate")) Then
                        ' Second end-date rule: an advanced next date later than the end date
                        ' retires the order, even when ActionDate is still before the end date.
                        If trans_row.Item("sonextdate") > trans_row.Item("soenddate") Then
                            trans_row.Item("socurrent") = False
                            MessageBox.Show("Payment '" & trans_row.Item("sodescription") & "', Ending Date " & trans_row.Item("soenddate") & " on account " & trans_row.Item("soaccount") & " has been defered!", "Payment Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Do
                        End If
                    End If

                    ' Once the advanced date is after ActionDate, the order is up to date.
                    ' Otherwise the counter moves on and the loop posts the next missed
                    ' occurrence.
                    If trans_row.Item("sonextdate") > ActionDate Then
                        Exit Do ' not due again yet so goto next trans_row
                    End If
                    mynewtranstotal = mynewtranstotal + 1 ' still due so process this trans_row again
                Else
                    Exit Do
                End If
            Loop
            ' Runs once per standing order whether or not anything was posted, so seqs that were
            ' never used are skipped.
            mynewtranstotal = mynewtranstotal + 1
        Next
        ' Fixed postings are balanced only here, once for the whole run.
        If PaymentEdit Then
            dobal("payments")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the balance column of every transaction as a running total of credit minus debit.
    ''' Rows are taken per account in date and seq order, and the total restarts at zero for each
    ''' new account. Example: credits of 100 and 0 with debits of 0 and 30 give balances of 100,
    ''' then 70. The method ends with DoInterest so the interest figure follows the new balances.
    ''' </summary>
    Sub dobal(ByVal sender As String)
        Dim trans_table As New DataView(Form1.Money_dataDataSet.Tables("transactions"))
        ' Only balance, credit and debit are written inside the loop, and none of them is a sort
        ' key, so rows keep their places in the view while it is walked.
        trans_table.Sort = "account, date, seq"
        Dim mybalance As Decimal
        Dim total_row As Integer = 0
        Dim account_name As String
        Dim i As Integer = 0
        mybalance = 0
        ' An empty table skips the loop but still refreshes the interest display below.
        If trans_table.Count = 0 Then
        Else
            account_name = CStr(trans_table(0).Row("account"))
            For i = 0 To trans_table.Count - 1
                ' A change of account name marks the first row of the next account, because the
                ' sort groups rows by account.
                If Not account_name = trans_table(i).Row("account") Then
                    account_name = CStr(trans_table(i).Row("account"))
                    mybalance = 0
                End If
                ' Null amounts are written back into the table as 0, not just treated as 0, so
                ' after any rebalance no credit or debit is null.
                If IsDBNull(trans_table(i).Row("credit")) Then trans_table(i).Row("credit") = 0
                If IsDBNull(trans_table(i).Row("debit")) Then trans_table(i).Row("debit") = 0
                ' Credit and debit arrive as Object and are combined by late binding; CDec keeps
                ' the running total in Decimal.
                mybalance = CDec((trans_table(i).Row("credit") - trans_table(i).Row("debit")) + mybalance)
                trans_table(i).Row("balance") = mybalance
            Next
            ' Refresh only redraws the grid; the values themselves were changed in the underlying
            ' table.
            Form1.TransactionsDataGridView.Refresh()
            trans_table.Dispose()
        End If
        DoInterest()
    End Sub

    ''' <summary>
    ''' Sets MyTransactionNextSeq to one more than the largest seq in transactions, or 1 when the
    ''' table is empty, then lifts it above highestdeletedseq if needed. Example: a largest seq of
    ''' 41 with highestdeletedseq 45 gives 46, while a largest seq of 50 gives 51. Callers read the
    ''' result from the field, not from a return value.
    ''' </summary>
    Sub GetNextTransactionSeq()
        Dim mydv As DataView
        ' A DataView shows current rows by default, so rows marked deleted but not yet saved do
        ' not count toward the largest seq. highestdeletedseq is what keeps those numbers out of
        ' use.
        mydv = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
        ' Mono's row filter keeps the max(seq) it first worked out until the table's changes are
        ' accepted, so the transaction with the largest seq is put first by sorting instead.
        mydv.Sort = "seq DESC"
        If mydv.Count = 0 Then
            MyTransactionNextSeq = 1
        Else
            ' After the descending sort, row 0 holds the largest seq.
            MyTransactionNextSeq = mydv(0).Row("seq") + 1
        End If
        mydv.Dispose()
        'if MyTransactionNextSeq is not past the Highest Deleted number then go past it!
        If MyTransactionNextSeq <= highestdeletedseq Then
            MyTransactionNextSeq = highestdeletedseq + 1
        End If
    End Sub

    ''' <summary>
    ''' Commits pending edits, writes each table back through its table adapter, marks the whole
    ''' data set unchanged and closes the Saving form. Each EndEdit must come before its Update so
    ''' that an edit still open in a bound control reaches the table. AcceptChanges must come last,
    ''' because Update only sends rows whose state is added, modified or deleted. If any Update
    ''' throws, the later tables, AcceptChanges and Close are all skipped.
    ''' </summary>
    Sub DoSave()
        ' Validate makes the focused control commit its value to its binding before the binding
        ' sources end their edits.
        Form1.Validate()
        Form1.AccountBindingSource.EndEdit()
        Form1.AccountTableAdapter.Update(Form1.Money_dataDataSet.account)
        Form1.TransactionsBindingSource.EndEdit()
        Form1.TransactionsTableAdapter.Update(Form1.Money_dataDataSet.transactions)
        Form1.AccounttypeBindingSource.EndEdit()
        Form1.AccounttypeTableAdapter.Update(Form1.Money_dataDataSet.accounttype)
        Form1.Budget_transBindingSource.EndEdit()
        Form1.Budget_transTableAdapter.Update(Form1.Money_dataDataSet.budget_trans)
        Form1.BudgetBindingSource.EndEdit()
        Form1.BudgetTableAdapter.Update(Form1.Money_dataDataSet.budget)
        Form1.Budget_transBindingSource.EndEdit()
        Form1.Budget_transTableAdapter.Update(Form1.Money_dataDataSet.budget_trans)
        Form1.SorderBindingSource.EndEdit()
        Form1.SorderTableAdapter.Update(Form1.Money_dataDataSet.sorder)
        Form1.PasswordBindingSource.EndEdit()
        Form1.PasswordTableAdapter.Update(Form1.Money_dataDataSet.password)
        ' After this call, rows marked deleted are removed from the tables and every other row
        ' becomes unchanged, so the next Update sends nothing until new edits are made.
        Form1.Money_dataDataSet.AcceptChanges()
        Saving.Close()
    End Sub

    ''' <summary>
    ''' Closes a period for one account (Bank) or for all accounts. It saves and copies the database
    ''' file as a backup. For each chosen account it keeps at least one transaction unchecked, warns
    ''' about unchecked rows between checked ones, and collects the seqs of checked transactions.
    ''' Those transactions and their linked budget_trans rows are then deleted. Each account gets an
    ''' "Opening Balance (Period End)" row dated the day before its earliest remaining transaction,
    ''' carrying the balance brought forward. Deletions stay pending in the data set until the next
    ''' DoSave.
    ''' </summary>
    Sub DoPeriodEnd(ByVal Bank As String)
        Dim Found_Account As DataRow
        Dim Found_Obj As DataRow
        ' Cleared here because Check4UnChecked only ever sets it.
        Cancel_PeriodEnd = False
        periodend.Label6.Text = "Saving Database..."
        My.Application.DoEvents()
        ' Saved first so the backup file holds the current data and every row is in the unchanged
        ' state before the deletes below.
        DoSave()
        Form1.Cursor = Cursors.WaitCursor
        Dim trans_table As DataView
        Dim trans_row As money_dataDataSet.transactionsRow
        Dim u As Integer
        Dim total_row As Integer
        Dim selbud As Boolean
        ' selbud True means all accounts. Bank = "" also holds for a Nothing Bank, because VB
        ' compares a Nothing string as equal to "".
        If IsDBNull(Bank) Or Bank = "" Then
            selbud = True
        Else
            selbud = False
        End If
        periodend.Label6.Text = "Copying PFM Database..."
        My.Application.DoEvents()
        Try
            If selbud = True Then
                ' Backup file names carry the weekday, day, month name, year and time to the
                ' second. Each run therefore gets its own file unless two runs fall within the
                ' same second.
                My.Computer.FileSystem.CopyFile(AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf", AppDomain.CurrentDomain.BaseDirectory & "PERIOD_END_All_Accounts_" & Format(Now(), "dddd_%d_MMMM_yyyy_HH_mm_ss") & "_money_data2.sdf", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If
            If selbud = False Then
                ' Per-account backups put the bank name into the file name exactly as given.
                My.Computer.FileSystem.CopyFile(AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf", AppDomain.CurrentDomain.BaseDirectory & "PERIOD_END_" & Bank & "_" & Format(Now(), "dddd_%d_MMMM_yyyy_HH_mm_ss") & "_money_data2.sdf", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If
        Catch ex As Exception
            'error copying database i.e. always delete requested but files open. If this happens that's it - no more period enb...
            Form1.Cursor = Cursors.Default
            ' If the copy fails, nothing has been deleted yet; the method stops here, leaving the
            ' data set as DoSave left it.
            MessageBox.Show("Error Copying PFM database!", "Period End backup error...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' With no transactions there is nothing to close; the backup has already been made.
        If Form1.Money_dataDataSet.transactions.Rows.Count = 0 Then
            Exit Sub
        End If
        ' VB array bounds are inclusive, so this array has Rows.Count + 1 slots. Slots are filled
        ' from index 1, which leaves slot 0 at 0 and still leaves room for every transaction to be
        ' collected once.
        Dim Todel(Form1.Money_dataDataSet.transactions.Rows.Count) As Integer
        total_row = 0

        For Each Found_Account In Form1.Money_dataDataSet.account.Rows
            If selbud = False Then
                If Not Found_Account.Item("bankname") = Bank Then
                    Continue For
                End If
            End If
            ' Runs before the gap check and before collecting, so an account whose rows are all
            ' checked keeps its newest row.
            Check4AllChecked(Found_Account.Item("bankname"))
            periodend.Label6.Text = "Checking for Un-Checked..."
            My.Application.DoEvents()
            Check4UnChecked(Found_Account.Item("bankname")) 'checks that user has only selected the latest but one(s) to delete.
            ' A Cancel answer stops the method before anything is deleted. Any row that
            ' Check4AllChecked unchecked stays unchecked, and the save and backup have already
            ' happened.
            If Cancel_PeriodEnd = True Then
                Form1.Cursor = Cursors.Default
                Exit Sub
            End If

            periodend.Label6.Text = "Deleting Checked transactions..."
            My.Application.DoEvents()
            trans_table = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
            ' Single quotes inside a bank name are doubled so the name stays one string literal in
            ' the filter; a name such as Shop's becomes 'Shop''s'.
            trans_table.RowFilter = "account = '" & Found_Account.Item("bankname").Replace("'", "''") & "'"
            trans_table.Sort = "date, seq"
            ' An account with fewer than two transactions has nothing collected, so a single row
            ' survives whether or not it is checked.
            If trans_table.Count < 2 Then Continue For 'if all gone. EmptyDB function deletes banks..(and passwords)
            Dim i As Integer = 0
            For i = 0 To trans_table.Count - 1
                ' Only seqs are collected here. Deleting inside this loop would change the view
                ' while it is being walked.
                If trans_table(i).Row("checked") = True Then
                    total_row = total_row + 1
                    Todel(total_row) = CInt(trans_table(i).Row("seq"))
                End If
            Next
        Next
        ' Trims the array to the collected count. With three seqs collected, the bounds become 0
        ' to 3 and slot 0 holds 0.
        ReDim Preserve Todel(total_row)
        ' Zero entries are skipped, which covers the unused slot 0.
        For i As Integer = 0 To Todel.GetUpperBound(0) 'now delete everything
            If Not Todel(i) = 0 Then
                ' FindByseq looks the row up by its seq. Because DoSave's AcceptChanges has just
                ' run, Delete marks the row as deleted rather than removing it, and the next save
                ' writes it out as a delete.
                trans_row = Form1.Money_dataDataSet.transactions.FindByseq(Todel(i))
                trans_row.Delete()
            End If
        Next

        'Now delete any budget_trans rows linked to these deleted trans_rows
        Dim todel_budtrans(Form1.Money_dataDataSet.budget_trans.Count) As Integer
        Dim budget_trans_selection As DataView
        Dim trans_budrow As DataRowView
        total_row = 0
        For i As Integer = 0 To Todel.GetUpperBound(0)
            If Not Todel(i) = 0 Then
                ' The filter selects budget rows whose link_trans_seq equals the deleted
                ' transaction's seq. CurrentRows keeps budget rows already marked deleted out of
                ' the view.
                budget_trans_selection = New DataView(Form1.Money_dataDataSet.Tables("budget_trans"), "link_trans_seq = " & Todel(i), "link_trans_seq", DataViewRowState.CurrentRows)
                For Each trans_budrow In budget_trans_selection
                    ' Budget seqs are stored from index 0, unlike Todel, and total_row counts
                    ' them.
                    todel_budtrans(total_row) = CInt(trans_budrow("seq"))
                    total_row = total_row + 1
                Next
            End If
        Next
        ' Keeps bounds 0 to total_row, so the last slot is the unfilled 0. FindByseq returns
        ' Nothing when no row matches, and the check below skips it.
        ReDim Preserve todel_budtrans(total_row)
        Dim localtodel As money_dataDataSet.budget_transRow
        For u = 0 To todel_budtrans.GetUpperBound(0)
            localtodel = Form1.Money_dataDataSet.budget_trans.FindByseq(todel_budtrans(u))
            If Not localtodel Is Nothing Then
                localtodel.Delete()
            End If
        Next

        'add the new opening balance record for each active account
        periodend.Label6.Text = "Adding new Opening Balance..."
        My.Application.DoEvents()
        ' The opening rows take seqs from MyTransactionNextSeq + 1 upward, because the field is
        ' incremented before each use below.
        GetNextTransactionSeq()
        Dim mynewtranstotal As Integer = 0
        For Each Found_Obj In Form1.Money_dataDataSet.account.Rows
            If selbud = False Then
                If Not Found_Obj.Item("bankname") = Bank Then
                    Continue For
                End If
            End If
            Dim newtrans_row As DataRow
            Dim trans_table1 As DataView
            ' The view shows current rows only, so the transactions just deleted are left out and,
            ' after the sort, row 0 is the earliest surviving transaction.
            trans_table1 = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
            trans_table1.RowFilter = "account = '" & Found_Obj.Item("bankname").Replace("'", "''") & "'"
            trans_table1.Sort = "date, seq"
            ' An account with no surviving transactions gets no opening row.
            If trans_table1.Count = 0 Then Continue For
            newtrans_row = Form1.Money_dataDataSet.Tables("transactions").NewRow
            newtrans_row.Item("account") = trans_table1(0).Row("account")
            ' Dated one day earlier so that the opening row sorts ahead of every remaining
            ' transaction.
            newtrans_row.Item("date") = DateAdd(DateInterval.Day, -1, trans_table1(0).Row("date"))
            ' The balance column has not been recalculated since the deletes, so row 0's balance
            ' still includes the deleted transactions. Adding back its debit and taking off its
            ' credit gives the balance just before that row. Example: a balance of 500 with debit
            ' 50 and credit 0 gives 550, posted as a credit of 550. A balance of -200 with credit
            ' 100 gives -300, posted as a debit of 300.
            If trans_table1(0).Row("balance") + trans_table1(0).Row("debit") - trans_table1(0).Row("credit") < 0 Then
                newtrans_row.Item("debit") = (trans_table1(0).Row("balance") + trans_table1(0).Row("debit") - trans_table1(0).Row("credit")) * -1
                newtrans_row.Item("credit") = "0.00"
            Else
                newtrans_row.Item("credit") = (trans_table1(0).Row("balance") + trans_table1(0).Row("debit") - trans_table1(0).Row("credit"))
                newtrans_row.Item("debit") = "0.00"
            End If
            newtrans_row.Item("description") = "Opening Balance (Period End)"
            ' The opening row is marked checked, so the next period end collects it with the other
            ' checked rows and folds it into the following opening balance.
            newtrans_row.Item("checked") = True
            MyTransactionNextSeq = MyTransactionNextSeq + 1
            newtrans_row.Item("seq") = MyTransactionNextSeq
            Form1.Money_dataDataSet.Tables("transactions").Rows.Add(newtrans_row)
        Next
        periodend.Label6.Text = "Calculating Balances..."
        My.Application.DoEvents()
        ' Rebalances with the opening rows in place, so each account's running totals now start
        ' from its opening balance.
        dobal("period end")
        Form1.Cursor = Cursors.Default
        periodend.Label6.Text = "Finished"
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Walks one account's transactions in date and seq order and warns each time a checked row
    ''' follows an unchecked one. Example: the sequence checked, unchecked, checked warns at the
    ''' third row. Cancel sets Cancel_PeriodEnd and stops the walk. OK carries on, and a later gap
    ''' warns again.
    ''' </summary>
    Private Sub Check4UnChecked(ByVal Check_Bankname As String)
        Dim LastWasUnTicked As Boolean
        Dim trans_table As DataView
        trans_table = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
        trans_table.RowFilter = "account = '" & Check_Bankname.Replace("'", "''") & "'"
        trans_table.Sort = "date, seq"
        ' An account with no transactions has nothing to check.
        If trans_table.Count = 0 Then Exit Sub
        Dim i As Integer = 0
        Dim dr As Object
        For i = 0 To trans_table.Count - 1
            ' LastWasUnTicked starts False, so the first row never warns.
            If LastWasUnTicked Then
                If trans_table(i).Row("checked") = True Then
                    dr = MessageBox.Show("You have unchecked transactions between checked ones in account: " & Check_Bankname & vbNewLine & vbNewLine & _
                    "The account will go out of balance so it's not advisable to Period End with this condition!" & vbNewLine & vbNewLine & _
                    "CONTINUE PERIOD END?", "Warning...", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                    If dr = DialogResult.Cancel Then
                        Form1.Cursor = Cursors.Default
                        Cancel_PeriodEnd = True
                        Exit Sub
                    End If
                End If
            End If
            ' The flag follows the latest row, so a run of unchecked rows warns only once, at the
            ' checked row that ends the run.
            If trans_table(i).Row("checked") = False Then LastWasUnTicked = True
            If trans_table(i).Row("checked") = True Then LastWasUnTicked = False
        Next
        trans_table.Dispose()
    End Sub

    ''' <summary>
    ''' Ensures an account never has every transaction checked. When its count of checked rows
    ''' equals its count of all rows, the newest row (latest date, then highest seq) is unchecked,
    ''' so period end leaves it behind. Example: three rows all checked gives 3 = 3, and the newest
    ''' is unchecked; two of three checked changes nothing. An account with no rows is left alone.
    ''' </summary>
    Private Sub Check4AllChecked(ByVal bank As String)
        Dim trans_table1 As DataView
        trans_table1 = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
        trans_table1.RowFilter = "account = '" & bank.Replace("'", "''") & "'"
        Dim trans_table As DataView
        If trans_table1.Count = 0 Then
        Else
            trans_table = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
            ' Same account, restricted to checked rows.
            trans_table.RowFilter = "account = '" & bank.Replace("'", "''") & "' and checked = 'true'"
            ' Descending date and seq put the newest checked row at index 0.
            trans_table.Sort = "account, date desc, seq desc"
            If trans_table.Count = trans_table1.Count Then
                'if all are checked uncheck the last one just to ensure the database is never completely empty.
                trans_table(0).Row("checked") = False
            End If
        End If
        trans_table1.Dispose()
    End Sub

    ''' <summary>
    ''' Saves, closes the criteria form, then builds a Crystal selection formula for the report
    ''' named by ReportName from the account list, the date range and the two check flags. It loads
    ''' the matching report class with the whole data set and hands the report and formula to the
    ''' viewer. Several reports also fill text objects with the account list, the date range and the
    ''' budget selection. A name that matches no branch leaves the viewer's previous report in
    ''' place.
    ''' </summary>
    Sub DoReport(ByVal ReportName As String, ByVal AccountNames As Array, ByVal CheckedOrCurrent As Boolean, _
                 ByVal UnCheckedOrNonCurrent As Boolean, ByVal BeginDate As Date, ByVal EndDate As Date)

        Dim SelectionFormula As String
        Dim AccountsTotal As Integer
        Dim Datetitle As String
        Dim DateRangeText As String


        ' Pending edits are committed and saved before the data set is handed to the report, so
        ' the report includes them.
        DoSave()
        Form1.Cursor = Cursors.WaitCursor
        Report_Criteria.Close()

        'BUDGET TRANSACTION REPORT
        If ReportName = "Transactions by Budget" Then
            ' tot counts budgets selected for reporting (yesno True), and u counts those not
            ' selected, whose descriptions are gathered for the report heading.
            Dim tot As Integer = 0
            Dim u As Integer = 0
            Dim NotSelectedstring As String = "Budgets not selected: "
            For Each b_row As DataRow In Form1.Money_dataDataSet.budget.Rows
                If b_row.Item("yesno") = True Then
                    tot = tot + 1
                End If
                If b_row.Item("yesno") = False Then
                    u = u + 1
                    NotSelectedstring = NotSelectedstring & b_row.Item("description").ToString & ", "
                End If
            Next
            ' With no budget selected the report is not built, although the save and the closing
            ' of the criteria form have already happened.
            If tot = 0 Then
                MsgBox("No budgets or no budgets selected for reporting. (Change selection in budget TAB)", MsgBoxStyle.Information, "No budgets...")
                Form1.Cursor = Cursors.Default
                Exit Sub
            End If

            ' With no unselected budgets the text becomes "Budgets selected: All"; otherwise the
            ' trailing ", " is cut, so "Budgets not selected: Food, Fuel, " becomes "Budgets not
            ' selected: Food, Fuel".
            If u = 0 Then
                NotSelectedstring = "Budgets selected: All"
            Else
                NotSelectedstring = Left(NotSelectedstring, NotSelectedstring.Length - 2)
            End If
            NotSelectedstring = NotSelectedstring & "."


            Datetitle = "Accounts: "
            Dim j As Integer
            SelectionFormula = ""
            ' Each non-Nothing account name adds one group: account equal to the name, AND date
            ' within BeginDate to EndDate, plus an optional checked filter. " OR " is added after
            ' every named entry that is not in the array's last slot, and AND binds within a
            ' group. Example for accounts A and B with only CheckedOrCurrent set:
            ' {transactions.account}='A' AND date bounds AND {transactions.checked}=true OR
            ' {transactions.account}='B' AND date bounds AND {transactions.checked}=true.
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & AccountNames(j) & ", "
                    SelectionFormula = SelectionFormula & "{transactions.account}='" & AccountNames(j) & "'"
                    ' Dates are written year,month,day with two-digit month and day inside #
                    ' delimiters.
                    SelectionFormula = SelectionFormula & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    SelectionFormula = SelectionFormula & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    ' Both flags set adds no checked filter. When neither flag is set, no filter
                    ' is added either, so both cases report all rows.
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        SelectionFormula = SelectionFormula & " OR "
                    End If
                End If
            Next

            ' Drops the trailing ", ". With no names at all, "Accounts: " also loses its colon and
            ' becomes "Accounts.".
            Datetitle = Left(Datetitle, Datetitle.Length - 2)
            Datetitle = Datetitle & "."
            AccountsTotal = Form1.AccountBindingSource.Count()
            ' After the For loop, j is one past the upper bound, which is the array length. The
            ' heading therefore says "Accounts: All." when the array has as many slots as the
            ' account binding source has rows, whether or not every slot holds a name.
            If AccountsTotal = j Then Datetitle = "Accounts: All."

            Dim BeginDateText As String = ""
            Dim EndDateText As String = ""
            ' The sentinel begin and end dates, meaning no limit, are shown as "Lower bounds" and
            ' "Upper bounds". Any other date goes through VB's Date-to-String conversion in the
            ' current culture.
            If BeginDate = #1/1/1753# Then
                BeginDateText = "Lower bounds"
            Else
                BeginDateText = BeginDate
            End If
            If EndDate = #12/31/9998# Then
                EndDateText = "Upper bounds"
            Else
                EndDateText = EndDate
            End If
            DateRangeText = "Date range: " & BeginDateText & " to " & EndDateText


            ' SetDataSource gives the report the whole data set; the viewer's SelectionFormula
            ' then decides which records appear.
            newRpt = New budgettransactions
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = True
            Form1.CrystalReportViewer1.SelectionFormula = SelectionFormula
            Form1.CrystalReportViewer1.ReportSource = newRpt
            ' Text objects are looked up by name in the report definition and their text replaced:
            ' Text9 gets the account list, Text10 the date range and Text2 the budget selection.
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text9"), TextObject)
            myTextObjectOnReport.Text = Datetitle
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text10"), TextObject)
            myTextObjectOnReport.Text = DateRangeText
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text2"), TextObject)
            myTextObjectOnReport.Text = NotSelectedstring
        End If

        'PAYMENT REEPORT
        If ReportName = "Payments" Then
            ' In the payments reports the check flags filter on socurrent instead of checked, and
            ' sonextdate takes the place of the transaction date. Here Datetitle holds the
            ' formula, not a title.
            Dim oldpay_description_width As Integer


            Datetitle = ""
            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{sorder.soaccount}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {sorder.sonextdate}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {sorder.sonextdate}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            Datetitle = Datetitle & " AND {sorder.socurrent}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            Datetitle = Datetitle & " AND {sorder.socurrent}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next

            newRpt = New payments_report
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            ' The group tree is shown when more than one slot is passed; the test counts array
            ' slots, not names.
            If AccountNames.Length > 1 Then
                Form1.CrystalReportViewer1.DisplayGroupTree = True
            Else
                Form1.CrystalReportViewer1.DisplayGroupTree = False
            End If

            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        'PAYMENT DUE REEPORT
        If ReportName = "Payments Due" Then
            ' Payments Due always restricts the report to current standing orders, and this branch
            ' does not use CheckedOrCurrent or UnCheckedOrNonCurrent.
            Datetitle = ""
            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{sorder.soaccount}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {sorder.sonextdate}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {sorder.sonextdate}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {sorder.socurrent}=true "
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next

            newRpt = New Payments_Due_report
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        'TRANSACTIONS REPORT
        If ReportName = "Transactions" Then
            ' Same formula shape as the budget report, built into Datetitle, with no text objects
            ' filled.
            Dim tran_description_width As Integer
            Datetitle = ""
            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{transactions.account}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next
        
            newRpt = New transaction_report
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            If AccountNames.Length > 1 Then
                Form1.CrystalReportViewer1.DisplayGroupTree = True
            Else
                Form1.CrystalReportViewer1.DisplayGroupTree = False
            End If
            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        '====================
        'BUDGET PIE REPORT
        '====================
        If ReportName = "Budget Pie" Then

            ' Builds the budget selection text the same way as Transactions by Budget.
            Dim tot As Integer = 0
            Dim u As Integer = 0
            Dim BudgetTotal As Integer
            Dim NotSelectedstring As String = "Budgets not selected: "
            For Each b_row As DataRow In Form1.Money_dataDataSet.budget.Rows
                If b_row.Item("yesno") = True Then
                    tot = tot + 1
                End If
                If b_row.Item("yesno") = False Then
                    u = u + 1
                    NotSelectedstring = NotSelectedstring & b_row.Item("description").ToString & ", "
                End If
            Next
            If tot = 0 Then
                MsgBox("No budgets or no budgets selected for reporting. (Change selection in budget TAB)", MsgBoxStyle.Information, "No budgets...")
                Form1.Cursor = Cursors.Default
                Exit Sub
            End If

            If u = 0 Then
                NotSelectedstring = "Budgets selected: All"
            Else
                NotSelectedstring = Left(NotSelectedstring, NotSelectedstring.Length - 2)
            End If
            NotSelectedstring = NotSelectedstring & "."

            Dim AccString As String = "Accounts: "
            Dim j As Integer
            SelectionFormula = ""
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    AccString = AccString & AccountNames(j) & ", "
                    SelectionFormula = SelectionFormula & "{transactions.account}='" & AccountNames(j) & "'"
                    SelectionFormula = SelectionFormula & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    SelectionFormula = SelectionFormula & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=false "
                        End If
                    End If
                    ' Each account group also requires {budget.yesno}=true, so only budgets
                    ' selected for reporting feed the chart.
                    SelectionFormula = SelectionFormula & " AND {budget.yesno}=true "

                    If j < AccountNames.GetUpperBound(0) Then
                        SelectionFormula = SelectionFormula & " OR "
                    End If
                End If
            Next

            AccString = Left(AccString, AccString.Length - 2)
            AccString = AccString & "."
            AccountsTotal = Form1.AccountBindingSource.Count()
            ' Same slot-count test as the budget report for "Accounts: All.".
            If AccountsTotal = j Then AccString = "Accounts: All."

            Dim BeginDateText As String = ""
            Dim EndDateText As String = ""
            If BeginDate = #1/1/1753# Then
                BeginDateText = "Lower bounds"
            Else
                BeginDateText = BeginDate
            End If
            If EndDate = #12/31/9998# Then
                EndDateText = "Upper bounds"
            Else
                EndDateText = EndDate
            End If
            DateRangeText = "Date range: " & BeginDateText & " to " & EndDateText

            newRpt = New budget_pie
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = SelectionFormula
            Form1.CrystalReportViewer1.ReportSource = newRpt
            ' Text1 gets the account list, Text2 the date range and Text3 the budget selection.
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text1"), TextObject)
            myTextObjectOnReport.Text = AccString
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text2"), TextObject)
            myTextObjectOnReport.Text = DateRangeText
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text3"), TextObject)
            myTextObjectOnReport.Text = NotSelectedstring
        End If

        'ACCOUNT SUMMARY REPORT
        If ReportName = "Account Summary" Then
            Dim acc_description_width As Integer
            Datetitle = ""

            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{transactions.account}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next

            Dim BeginDateText As String = ""
            Dim EndDateText As String = ""
            If BeginDate = #1/1/1753# Then
                BeginDateText = "Lower bounds"
            Else
                BeginDateText = BeginDate
            End If
            If EndDate = #12/31/9998# Then
                EndDateText = "Upper bounds"
            Else
                EndDateText = EndDate
            End If
            DateRangeText = "Date range: " & BeginDateText & " to " & EndDateText


            ' Only the date-range text object, Text10, is filled for this report.
            newRpt = New AccountSummary
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text10"), TextObject)
            myTextObjectOnReport.Text = DateRangeText
        End If
        '=====================================================
        'BUDGET SPEND BY ACCOUNT REPORT
        '=====================================================
        If ReportName = "Budget Spend By Account" Then
            ' Built like Budget Pie, but the text goes into Text4, Text5 and Text7.
            Dim tot As Integer = 0
            Dim u As Integer = 0
            Dim BudgetTotal As Integer
            Dim NotSelectedstring As String = "Budgets not selected: "
            For Each b_row As DataRow In Form1.Money_dataDataSet.budget.Rows
                If b_row.Item("yesno") = True Then
                    tot = tot + 1
                End If
                If b_row.Item("yesno") = False Then
                    u = u + 1
                    NotSelectedstring = NotSelectedstring & b_row.Item("description").ToString & ", "
                End If
            Next
            If tot = 0 Then
                MsgBox("No budgets or no budgets selected for reporting. (Change selection in budget TAB)", MsgBoxStyle.Information, "No budgets...")
                Form1.Cursor = Cursors.Default
                Exit Sub
            End If

            If u = 0 Then
                NotSelectedstring = "Budgets selected: All"
            Else
                NotSelectedstring = Left(NotSelectedstring, NotSelectedstring.Length - 2)
            End If
            NotSelectedstring = NotSelectedstring & "."

            Dim AccString As String = "Accounts: "
            Dim j As Integer
            SelectionFormula = ""
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    AccString = AccString & AccountNames(j) & ", "
                    SelectionFormula = SelectionFormula & "{transactions.account}='" & AccountNames(j) & "'"
                    SelectionFormula = SelectionFormula & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    SelectionFormula = SelectionFormula & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            SelectionFormula = SelectionFormula & " AND {transactions.checked}=false "
                        End If
                    End If
                    SelectionFormula = SelectionFormula & " AND {budget.yesno}=true "

                    If j < AccountNames.GetUpperBound(0) Then
                        SelectionFormula = SelectionFormula & " OR "
                    End If
                End If
            Next

            AccString = Left(AccString, AccString.Length - 2)
            AccString = AccString & "."
            AccountsTotal = Form1.AccountBindingSource.Count()
            If AccountsTotal = j Then AccString = "Accounts: All."

            Dim BeginDateText As String = ""
            Dim EndDateText As String = ""
            If BeginDate = #1/1/1753# Then
                BeginDateText = "Lower bounds"
            Else
                BeginDateText = BeginDate
            End If
            If EndDate = #12/31/9998# Then
                EndDateText = "Upper bounds"
            Else
                EndDateText = EndDate
            End If
            DateRangeText = "Date range: " & BeginDateText & " to " & EndDateText

            newRpt = New budgetspendbyaccount
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = True
            Form1.CrystalReportViewer1.SelectionFormula = SelectionFormula
            Form1.CrystalReportViewer1.ReportSource = newRpt
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text4"), TextObject)
            myTextObjectOnReport.Text = AccString
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text5"), TextObject)
            myTextObjectOnReport.Text = DateRangeText
            myTextObjectOnReport = CType(newRpt.ReportDefinition.ReportObjects("Text7"), TextObject)
            myTextObjectOnReport.Text = NotSelectedstring
        End If

        'BALANCE PLOT
        If ReportName = "Balance Plot" Then
            Dim tran_description_width As Integer
            Datetitle = ""
            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{transactions.account}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next

            ' Uses the same formula as the Transactions report.
            newRpt = New balance_plot
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        'BUDGET AMOUNT VS SPEND
        If ReportName = "Budget Comparison" Then
            ' Budget Comparison ignores the accounts, dates and flags; its only filter keeps
            ' budgets with an amount above 0.
            newRpt = New budget_comparison
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = "{budget.amount}>0"
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        'INCOME vs EXPENDITURE REPORT
        If ReportName = "Income vs Expenditure" Then
            Dim tran_description_width As Integer
            Datetitle = ""
            Dim j As Integer
            For j = 0 To AccountNames.GetUpperBound(0)
                If Not AccountNames(j) = Nothing Then '
                    Datetitle = Datetitle & "{transactions.account}='" & AccountNames(j) & "'"
                    Datetitle = Datetitle & " AND {transactions.date}<=#" & EndDate.ToString("yyyy,MM,dd") & "#"
                    Datetitle = Datetitle & " AND {transactions.date}>=#" & BeginDate.ToString("yyyy,MM,dd") & "#"
                    If CheckedOrCurrent = True And UnCheckedOrNonCurrent = True Then
                        ' do nothing
                    Else
                        If CheckedOrCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=true "
                        End If
                        If UnCheckedOrNonCurrent = True Then
                            Datetitle = Datetitle & " AND {transactions.checked}=false "
                        End If
                    End If
                    If j < AccountNames.GetUpperBound(0) Then
                        Datetitle = Datetitle & " OR "
                    End If
                End If
            Next

            newRpt = New incomeVSexpenditure_report
            newRpt.SetDataSource(Form1.Money_dataDataSet)
            Form1.CrystalReportViewer1.DisplayGroupTree = False
            Form1.CrystalReportViewer1.SelectionFormula = Datetitle
            Form1.CrystalReportViewer1.ReportSource = newRpt
        End If

        Form1.CrystalReportViewer1.Zoom(1)
        ' Looks for the viewer's PageView child and, inside it, a TabControl, then shrinks its tab
        ' headers to one pixel high. Fixed size mode makes the ItemSize apply to every tab.
        ' GetType Is GetType matches the exact type only, not subclasses.
        For Each c As Control In Form1.CrystalReportViewer1.Controls 'ensure that the PageView does not display maximised tabs
            If c.GetType Is GetType(CrystalDecisions.Windows.Forms.PageView) Then
                Dim thePageView As CrystalDecisions.Windows.Forms.PageView = DirectCast(c, CrystalDecisions.Windows.Forms.PageView)
                For Each d As Control In thePageView.Controls
                    If d.GetType Is GetType(TabControl) Then
                        Dim theTabCtrl As TabControl = DirectCast(d, TabControl)
                        theTabCtrl.ItemSize = New Size(0, 1)
                        theTabCtrl.SizeMode = TabSizeMode.Fixed
                    End If
                Next
            End If
        Next

        ' Focus and the cursor reset run for every branch, including a ReportName that matched
        ' none.
        Form1.CrystalReportViewer1.Focus()
        Form1.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the display of the external calculator, identified by calculatorHandle and procID,
    ''' into the field named by cell, then asks the calculator to close. It clears the clipboard,
    ''' brings the calculator to the front, sends Ctrl+C with a 100 ms pause on each side, and reads
    ''' the clipboard text. For amount fields the opposite side of the row is set to 0 first, and
    ''' the current cell then moves to the row's description column. An unknown cell value writes
    ''' nothing but still closes the calculator.
    ''' </summary>
    Sub GetCalculator(ByVal cell As String)
        ' A zero handle means no calculator was started, so nothing is touched, not even the
        ' clipboard.
        If calculatorHandle = Nothing Then Exit Sub
        Dim SendThisProc As Process
        ' Cleared first so that a failed copy leaves the target empty instead of filling it with
        ' older clipboard text.
        My.Computer.Clipboard.Clear()

        ' Bring the Calculator to the Foreground.
        SetForegroundWindow(calculatorHandle)
        ' AppActivate throws when no process has that ID; the method then stops before reading or
        ' writing anything.
        Try
            AppActivate(procID)
        Catch
            Exit Sub
        End Try

        ' Wait to allow processing
        Thread.Sleep(100)
        ' Copy all the text to the Clipboard.
        SendKeys.SendWait("^c")
        ' Pause to send the Copy to the Clipboard.
        Thread.Sleep(100)

        If cell = "searchfield" Then
            Form1.TextBox4.Text = Clipboard.GetText()
        End If

        If cell = "interestfield" Then
            Form1.InterestpercentTextBox.Text = Clipboard.GetText()
        End If

        If cell = "creditfield" Then
            ' Debit is zeroed before Credit is set, so the row carries only the calculator's
            ' value, on the credit side.
            Form1.TransactionsDataGridView.Item("Debit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0
            Form1.TransactionsDataGridView.Item("Credit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value = Clipboard.GetText()
            Form1.TransactionsDataGridView.CurrentCell = Form1.TransactionsDataGridView.Item("Description", Form1.TransactionsDataGridView.CurrentCell.RowIndex)
        End If

        If cell = "debitfield" Then
            Form1.TransactionsDataGridView.Item("Credit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value = 0.0
            Form1.TransactionsDataGridView.Item("Debit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value = Clipboard.GetText()
            Form1.TransactionsDataGridView.CurrentCell = Form1.TransactionsDataGridView.Item("Description", Form1.TransactionsDataGridView.CurrentCell.RowIndex)
        End If

        If cell = "budgetfield" Then
            Form1.Budget_transDataGridView.Item("BudgetTransValue", Form1.Budget_transDataGridView.CurrentCell.RowIndex).Value = Clipboard.GetText()
            Form1.Budget_transDataGridView.CurrentCell = Form1.Budget_transDataGridView.Item("BudgetTransDescription", Form1.Budget_transDataGridView.CurrentCell.RowIndex)
        End If

        If cell = "paymentcreditfield" Then
            Form1.SorderDataGridView.Item("PaymentDebit", Form1.SorderDataGridView.CurrentCell.RowIndex).Value = 0.0
            Form1.SorderDataGridView.Item("PaymentCredit", Form1.SorderDataGridView.CurrentCell.RowIndex).Value = Clipboard.GetText()
            Form1.SorderDataGridView.CurrentCell = Form1.SorderDataGridView.Item("PaymentBudgetDescription", Form1.SorderDataGridView.CurrentCell.RowIndex)
        End If

        If cell = "paymentdebitfield" Then
            Form1.SorderDataGridView.Item("PaymentCredit", Form1.SorderDataGridView.CurrentCell.RowIndex).Value = 0.0
            Form1.SorderDataGridView.Item("PaymentDebit", Form1.SorderDataGridView.CurrentCell.RowIndex).Value = Clipboard.GetText()
            Form1.SorderDataGridView.CurrentCell = Form1.SorderDataGridView.Item("PaymentBudgetDescription", Form1.SorderDataGridView.CurrentCell.RowIndex)
        End If

        ' A procID of 0 skips closing. CloseMainWindow only asks the window to close, and errors
        ' such as the process having already exited are swallowed.
        If Not procID = 0 Then
            Try
                ' Close the Calculator.
                SendThisProc = Process.GetProcessById(procID)
                SendThisProc.CloseMainWindow()
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commits any cell edit still open in the four grids to their data sources, so a following
    ''' save or rebalance sees it.
    ''' </summary>
    Sub EndEdit()
        Form1.Budget_transDataGridView.EndEdit()
        Form1.TransactionsDataGridView.EndEdit()
        Form1.SorderDataGridView.EndEdit()
        Form1.BudgetDataGridView.EndEdit()
    End Sub
    
    ''' <summary>
    ''' Works out a variable payment from interest on the linked account bondaccount and leaves it
    ''' in varamount. It looks up the account's interestpercent and takes the balance of that
    ''' account's newest transaction. Balance times rate / 100 gives the yearly interest, and
    ''' dividing by res (365 or 366, from getdaysinyear) gives interest per day. The number of days
    ''' multiplied in depends on bondfreq and on whether the start date's day of month is below 30.
    ''' Any failure sets dobondError and varamount to 0 after showing a message.
    ''' </summary>
    Sub dobond(ByVal bondaccount As String, ByVal bonddate As Date, ByVal bondfreq As String, ByVal bondstartdate As Date, ByVal payment_description As String)
        Dim Found_Account As DataRow
        Dim mydv1 As DataView
        Dim total_row As Integer
        Dim account_name As String
        Dim bondbalance As Object
        Dim bondpayment As Decimal
        Dim monthly_payment_amount As Decimal
        Dim bondfinancedthisdate As Date
        Dim bondyear As Integer
        Dim bondmonth As Integer
        Dim bondday As Integer
        Dim HowManyDaysInMonth As Integer
        Dim mybondsorderdataview As DataView

        Dim intloop As Integer

        ' An empty or Nothing account sets varamount to 0 without setting dobondError, so
        ' DoPayments posts a zero-amount row and keeps the order current.
        If IsDBNull(bondaccount) Or bondaccount = "" Then
            varamount = 0
            Exit Sub
        End If

        mydv1 = New DataView(Form1.Money_dataDataSet.Tables("account"))
        mydv1.Sort = "bankname"
        total_row = 0
        bondpayment = 0.0
        'get interest from bondaccount
        If mydv1.Count = 0 Then
        Else
            account_name = CStr(mydv1(0).Row("bankname"))
            Dim i As Integer = 0
            ' The first account whose bankname equals bondaccount wins, and the jump skips the
            ' rest of the search.
            For i = 0 To mydv1.Count - 1
                If bondaccount = mydv1(i).Row("bankname") Then
                    bondpercentrate = 0
                    bondpercentrate = mydv1(i).Row("interestpercent")
                    GoTo bondfound
                End If
            Next
            mydv1.Dispose()
        End If
        ' Reached only when no account row matched, which includes an empty account table.
        dobondError = True
        varamount = 0
        MsgBox("While updating a due Variable payment linked to account " & bondaccount & " No matching account name was found!" & vbNewLine & vbNewLine & _
        "Note, Variable Payment " & payment_description & " has been unchecked current to prevent further errors.", MsgBoxStyle.Information, "Due Payments error...")
        Exit Sub
bondfound:
        ' A zero rate counts as a failure, so DoPayments makes the order non-current and posts
        ' nothing for it.
        If bondpercentrate = 0 Then
            dobondError = True
            varamount = 0
            MsgBox("While updating a due Variable payment linked to account " & bondaccount & " NO interest percent value was set in linked account!" & vbNewLine & vbNewLine & _
            "Note, Variable Payment " & payment_description & " has been unchecked current to prevent further errors.", MsgBoxStyle.Information, "Due Payments error...")
            Exit Sub
        End If
        bondbalance = 0
        mybondsorderdataview = New DataView(Form1.Money_dataDataSet.Tables("transactions"))
        ' Sorting by account, then newest date and seq first, makes the first matching row the
        ' account's latest transaction. Its balance is the account's current balance as of the
        ' last dobal.
        mybondsorderdataview.Sort = "account, date desc, seq desc"
        total_row = 0
        bondpayment = 0.0
        If mybondsorderdataview.Count = 0 Then
        Else
            account_name = CStr(mybondsorderdataview(0).Row("account"))
            Dim i As Integer = 0
            For i = 0 To mybondsorderdataview.Count - 1
                If bondaccount = mybondsorderdataview(i).Row("account") Then
                    bondbalance = mybondsorderdataview(i).Row("balance")
                    Exit For
                End If
            Next
            mybondsorderdataview.Dispose()
        End If
        If bondbalance <= 0 Then 'if account not linked to sorder or account balance is <=0 dont update current or we we'll never see due payments again
            dobondError = True
            varamount = 0
            MsgBox("While updating a due Variable payment linked to account " & bondaccount & ", the linked account has either no transactions or a zero or negative balance!" _
            & vbNewLine & vbNewLine & "Note, Variable Payment " & payment_description & " has been unchecked current to prevent further warnings.", MsgBoxStyle.Information, "Due Payments Warning...")
            Exit Sub
        End If
        'update variable payment
        bondpayment = CDec(Format((bondbalance * bondpercentrate / 100), "currency"))
        ' bondpayment, set on the line above, is the yearly interest rounded to currency precision
        ' by formatting and converting back; a balance of 120000 at 6.5 gives 7800.
        ' GregorianCalendar supplies the month lengths below, including leap Februaries.
        Dim ipgc As New GregorianCalendar
        bondfinancedthisdate = bonddate
        bondyear = ipgc.GetYear(bondfinancedthisdate)
        bondmonth = ipgc.GetMonth(bondfinancedthisdate)
        ' The year and month come from the due date, but the day comes from the start date. An
        ' order started on the 30th or 31st therefore takes the day-30 branches every month, even
        ' when a short month puts the due date on an earlier day.
        bondday = ipgc.GetDayOfMonth(bondstartdate)
        ' Below day 30 the interest covers the months before the due month, so res is taken for
        ' the previous month; when the due month is January, that is December of the year before.
        If bondday < 30 Then 'This block of code looks at the transaction date and determines.....
            If bondmonth = 1 Then
                getdaysinyear(bondyear - 1, 12)
            Else
                getdaysinyear(bondyear, bondmonth - 1)
            End If
        Else
            ' From day 30 onward the due month itself is counted, so res is taken for the due
            ' month.
            getdaysinyear(bondyear, bondmonth)
        End If
        'getdaysinyear sets "res" to the amount of days between startdate and enddate (either previous year or current year)
        If bondfreq = "Monthly" Or bondfreq = "Monthly Next Working Day" Or bondfreq = "Monthly Previous Working Day" Or bondfreq = "Once" Then  ' budget per month
            ' Monthly frequencies and Once multiply the per-day interest by the days in one month.
            ' Example: a yearly figure of 7800 with res 365, due in March with start day 15, uses
            ' February of a non-leap year, 28 days, giving 7800 / 365 * 28 = 598.356, which
            ' DoPayments rounds to 598.36.
            If bondday < 30 Then
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * (ipgc.GetDaysInMonth(bondyear - 1, 12))
                Else
                    varamount = (bondpayment / res) * (ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                End If
            Else
                varamount = (bondpayment / res) * (ipgc.GetDaysInMonth(bondyear, bondmonth))
            End If
        End If
        ' Weekly, 2 Weekly and 4 Weekly use fixed day counts of 7, 14 and 28, whatever the months.
        If bondfreq = "Weekly" Then  '
            varamount = (bondpayment / res) * 7   '
        End If
        If bondfreq = "2 Weekly" Then  '
            varamount = (bondpayment / res) * 14   '
        End If
        If bondfreq = "4 Weekly" Then  '
            varamount = (bondpayment / res) * 28   '
        End If
        ' Two months: the two months before the due month, or from day 30 the due month and the
        ' one before it. The year wrap is written out case by case: due in January counts December
        ' and November of the year before, and due in February counts January and the previous
        ' December.
        If bondfreq = "2 Monthly" Then  ' budget per 2 months
            If bondday < 30 Then
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                End If
                If bondmonth = 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                End If
                If bondmonth > 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                End If
            Else
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                Else
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                End If
            End If
        End If
        ' Three months in the same pattern; for example, a start day below 30 and a due month of
        ' February counts January, then December and November of the year before.
        If bondfreq = "Quarterly" Then
            If bondday < 30 Then
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                End If
                If bondmonth = 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                End If
                If bondmonth = 3 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                End If
                If bondmonth > 3 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                End If
            Else
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                End If
                If bondmonth = 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                End If
                If bondmonth > 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                End If
            End If
        End If
        ' Six months in the same pattern, stepping back one month per term and into the previous
        ' year's December, November and so on when the due month is early in the year.
        If bondfreq = "Half Yearly" Then
            If bondday < 30 Then
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 9))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 8))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 7))
                End If
                If bondmonth = 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 9))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 8))
                End If
                If bondmonth = 3 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 9))
                End If
                If bondmonth = 4 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                End If
                If bondmonth = 5 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 4))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                End If
                If bondmonth = 6 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 4))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 5))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                End If
                If bondmonth > 6 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 4))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 5))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 6))
                End If
            Else
                ' From day 30 the six months end with the due month itself; for example, due in
                ' February counts February, January and September to December of the year before.
                If bondmonth = 1 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 9))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 8))
                End If
                If bondmonth = 2 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 9))
                End If
                If bondmonth = 3 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 10))
                End If
                If bondmonth = 4 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 11))
                End If
                If bondmonth = 5 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 4))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear - 1, 12))
                End If
                If bondmonth > 5 Then
                    varamount = (bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth)
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 1))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 2))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 3))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 4))
                    varamount = varamount + ((bondpayment / res) * ipgc.GetDaysInMonth(bondyear, bondmonth - 5))
                End If
            End If
        End If
        ' Yearly and 2 Yearly use the whole yearly interest, once or twice, with no day count.
        If bondfreq = "Yearly" Then
            varamount = bondpayment
        End If
        If bondfreq = "2 Yearly" Then
            varamount = bondpayment * 2
        End If
    End Sub

    ''' <summary>
    ''' Sets res to 366 or 365. Months 1 to 3 test the given year for a leap year, and months 4 to
    ''' 12 test the following year. Example: month 5 of year Y gives 366 only when Y + 1 is a leap
    ''' year. Every integer month falls into exactly one of the two tests, so res is never left at
    ''' 0.
    ''' </summary>
    Sub getdaysinyear(ByVal theyear As Integer, ByVal themonth As Integer)
        res = 0
        If themonth > 3 Then
            If Date.IsLeapYear(theyear + 1) Then
                res = 366
            Else
                res = 365
            End If
        End If
        If themonth < 4 Then
            If Date.IsLeapYear(theyear) Then
                res = 366
            Else
                res = 365
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the DateFormat setting to the four date columns of the transaction and payment
    ''' grids. Setting values other than "MMDDYYYY" and "DDMMYYYY" leave the current formats
    ''' unchanged.
    ''' </summary>
    Sub DoDateFormats()
        If My.Settings.DateFormat = "MMDDYYYY" Then
            Form1.TransactionsDataGridView.Columns("MyDate").DefaultCellStyle.Format = ("MM/dd/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsStartDate").DefaultCellStyle.Format = ("MM/dd/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsEndDate").DefaultCellStyle.Format = ("MM/dd/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsNextDate").DefaultCellStyle.Format = ("MM/dd/yyyy")
        End If
        If My.Settings.DateFormat = "DDMMYYYY" Then
            Form1.TransactionsDataGridView.Columns("MyDate").DefaultCellStyle.Format = ("dd/MM/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsStartDate").DefaultCellStyle.Format = ("dd/MM/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsEndDate").DefaultCellStyle.Format = ("dd/MM/yyyy")
            Form1.SorderDataGridView.Columns("PaymentsNextDate").DefaultCellStyle.Format = ("dd/MM/yyyy")
        End If
        ' Mono does not redraw a grid when a column's format changes.
        Form1.TransactionsDataGridView.Invalidate()
        Form1.SorderDataGridView.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs RijndaelSimple on a fixed string: it encrypts the string, decrypts the result with the
    ''' same parameters and writes all three stages to the console. Decrypt recovers the text only
    ''' when every parameter matches the ones passed to Encrypt.
    ''' </summary>
    Sub Main()
        Dim plainText = "Hello, World!" ' original plaintext
        Dim passPhrase As String = "Pas5pr@se"        ' can be any string
        Dim saltValue As String = "s@1tValue"        ' can be any string
        Dim hashAlgorithm As String = "SHA1"             ' can be "MD5"
        Dim passwordIterations As Integer = 2                  ' can be any number
        Dim initVector As String = "@1B2c3D4e5F6g7H8" ' must be 16 bytes
        ' keySize / 8 bytes are taken from the key derivation, so 256 gives a 32-byte key, 192
        ' gives 24 and 128 gives 16. The division yields a Double that is converted to Integer for
        ' GetBytes, which is exact for these three sizes.
        Dim keySize As Integer = 256                ' can be 192 or 128
        ' Show the original value.
        Console.WriteLine(String.Format("Plaintext : {0}", plainText))
        ' Encrypt the string.
        Dim cipherText As String = RijndaelSimple.Encrypt(plainText, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
        ' Show the encrypted value.
        Console.WriteLine(String.Format("Encrypted : {0}", cipherText))
        ' Decrypt the value.
        plainText = RijndaelSimple.Decrypt(cipherText, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
        ' Show results.
        Console.WriteLine(String.Format("Decrypted : {0}", plainText))
    End Sub

    ''' <summary>
    ''' Holds two shared functions that mirror each other: Encrypt turns UTF-8 text into Base64
    ''' ciphertext, and Decrypt reverses it. Both rebuild the key from the pass phrase, salt, hash
    ''' name and iteration count through PasswordDeriveBytes, and both use initVector as the CBC
    ''' initialisation vector, so all six settings must be identical on both sides.
    ''' </summary>
    Public Class RijndaelSimple
        ''' <summary>
        ''' initVector must give 16 ASCII bytes, the block size RijndaelManaged uses by default, or
        ''' CreateEncryptor throws. With the default PKCS7 padding, the ciphertext length is the
        ''' plaintext length rounded up to the next multiple of 16, plus a whole extra block when it
        ''' is already a multiple. For example, 13 UTF-8 bytes become 16 bytes, which Base64 writes
        ''' as 24 characters.
        ''' </summary>
        Public Shared Function Encrypt(ByVal plainText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
            ' Convert strings defining encryption key characteristics into byte arrays.
            Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
            ' ASCII encoding turns any non-ASCII character into '?', so two different salt or
            ' vector strings can produce the same bytes.
            Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
            ' Convert our plaintext into a byte array.
            Dim plainTextBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
            ' Firstly, we must create a password, from which the key will be derived.
            Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes,
            hashAlgorithm, passwordIterations)
            ' Use the password to generate pseudo-random bytes for the encryption key.
            Dim keyBytes As Byte() = password.GetBytes(keySize / 8)
            ' Create uninitialized Rijndael encryption object.
            Dim symmetricKey As New RijndaelManaged
            ' It is reasonable to set encryption mode to Cipher Block Chaining
            ' (CBC). Use default options for other symmetric key parameters.
            symmetricKey.Mode = CipherMode.CBC
            ' Generate encryptor from the existing key bytes and initialization
            ' vector. Key size will be defined based on the number of the key bytes.
            Dim encryptor As ICryptoTransform = symmetricKey.CreateEncryptor(keyBytes,
            initVectorBytes)
            ' Define memory stream which will be used to hold encrypted data.
            Dim memoryStream As New MemoryStream
            ' Define cryptographic stream (always use Write mode for encryption).
            Dim cryptoStream As New CryptoStream(memoryStream,
            encryptor, CryptoStreamMode.Write)
            ' Start encrypting.
            cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
            ' Finish encrypting.
            cryptoStream.FlushFinalBlock()
            ' Convert our encrypted data from a memory stream into a byte array.
            Dim cipherTextBytes As Byte() = memoryStream.ToArray
            ' Close both streams.
            memoryStream.Close()
            ' By this point FlushFinalBlock has written the padded last block and ToArray has
            ' copied the result, so closing the streams loses nothing.
            cryptoStream.Close()
            ' Convert encrypted data into a base64-encoded string.
            Dim cipherText As String = Convert.ToBase64String(cipherTextBytes)
            ' Return encrypted string.
            Encrypt = cipherText
        End Function

        ''' <summary>
        ''' Base64-decodes the text, derives the same key and runs a CBC decryptor over it. An
        ''' invalid Base64 string throws before the Try. A wrong key or vector usually makes the
        ''' padding check fail inside Read; the Catch then leaves with the function's default
        ''' result, Nothing, so callers receive Nothing instead of an exception.
        ''' </summary>
        Public Shared Function Decrypt(ByVal cipherText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
            ' Convert strings defining encryption key characteristics into byte arrays.
            Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
            Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
            ' Convert our ciphertext into a byte array.
            Dim cipherTextBytes As Byte() = Convert.FromBase64String(cipherText)
            ' First, we must create a password, from which the key will be 
            ' derived. This password will be generated from the specified 
            ' passphrase and salt value. The password will be created using
            ' the specified hash algorithm. Password creation can be done in
            ' several iterations.
            Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes,
            hashAlgorithm, passwordIterations)
            ' Use the password to generate pseudo-random bytes for the encryption
            ' key. Specify the size of the key in bytes (instead of bits).
            Dim keyBytes As Byte() = password.GetBytes(keySize / 8)
            ' Create uninitialized Rijndael encryption object.
            Dim symmetricKey As New RijndaelManaged
            ' It is reasonable to set encryption mode to Cipher Block Chaining
            ' (CBC). Use default options for other symmetric key parameters.
            symmetricKey.Mode = CipherMode.CBC
            ' Generate decryptor from the existing key bytes and initialization 
            ' vector. Key size will be defined based on the number of the key 
            ' bytes.
            Dim decryptor As ICryptoTransform = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)
            ' Define memory stream which will be used to hold encrypted data.
            Dim memoryStream As New MemoryStream(cipherTextBytes)
            ' Define cryptographic stream (always use Read mode for decryption).
            Dim cryptoStream As New CryptoStream(memoryStream,
            decryptor, CryptoStreamMode.Read)
            ' Since at this point we don't know what the size of decrypted data
            ' will be, allocate the buffer long enough to hold ciphertext;
            ' plaintext is never longer than ciphertext.
            Dim plainTextBytes As Byte() = New Byte(cipherTextBytes.Length) {}
            ' Start decrypting.
            Dim decryptedByteCount As Integer
            ' The buffer has cipherTextBytes.Length + 1 slots because VB bounds are inclusive; the
            ' count that Read returns says how many of them hold plaintext.
            Try
                decryptedByteCount = cryptoStream.Read(plainTextBytes, 0, plainTextBytes.Length)
            Catch
                Exit Function
            End Try
            ' Close both streams.
            memoryStream.Close()
            ' GetString below uses only decryptedByteCount bytes, so the unused tail of the buffer
            ' is ignored.
            cryptoStream.Close()
            ' Convert decrypted data into a string. 
            ' Let us assume that the original plaintext string was UTF8-encoded.
            Dim plainText As String = Encoding.UTF8.GetString(plainTextBytes,
            0, decryptedByteCount)
            ' Return decrypted string.
            Decrypt = plainText
        End Function
    End Class
End Module
