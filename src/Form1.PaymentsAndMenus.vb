' Event handlers on the main form for the transactions grid, the standing-order payments grid (the
' "sorder" table) and the menu and toolbar commands. Most handlers first call EndEdit() so that
' pending grid edits are committed before they navigate, open another form or run a shared routine
' such as dobal, DoPayments or DoSave. A new payment row is added to sorder, each edited cell is
' checked in CellValidating, and the whole row is checked again in CellValueChanged. The
' form-level importing flag turns both payment checks off. DateChanged and InDeleteProcess decide
' whether RowValidated recalculates balances.
Imports System.Data.SqlServerCe 'add sqlserverce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.Security.AccessControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves to the first transaction row whose Checked box is ticked. If no row is ticked, the
    ''' position stays as it was.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        EndEdit()

        If TransactionsBindingSource.Count = 0 Then
            Exit Sub
        End If
        Dim x As Integer
        ' Grid row index x is used directly as the binding position, so this relies on the grid
        ' listing rows in the binding source's order.
        For x = 0 To TransactionsDataGridView.Rows.Count - 1 'find first ticked delete
            If TransactionsDataGridView.Item("Checked", x).Value = True Then
                TransactionsBindingSource.Position = x 'set grid and data position too

                Exit Sub
            End If
        Next


    End Sub

    ''' <summary>
    ''' Selects the newest transaction of the current account dated on or before the picked date.
    ''' The sorted view is walked and i counts that account's rows up to and including the first
    ''' match. Example: rows dated 10, 5 and 1 March with 6 March picked gives i = 2, so grid row 1
    ''' is selected. If no row is early enough, i ends at the account's row count, which selects its
    ''' oldest row.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        EndEdit()

        If TransactionsBindingSource.Count = 0 Then
            Exit Sub
        End If

        Dim counter As Integer, i As Integer
        i = 0

        Dim MyView As DataView

        MyView = Money_dataDataSet.Tables("transactions").DefaultView
        ' Sorting newest first inside each account makes the first row dated on or before the
        ' picked date the one wanted. It also makes i line up with a grid that shows this account
        ' in the same order.
        MyView.Sort = "account, [date] DESC, seq DESC"

        For counter = 0 To MyView.Count - 1
            If MyView.Item(counter).Row.Item("account") = ComboBox1.Text Then
                i = i + 1
                If MyView.Item(counter).Row.Item("date") <= DateTimePicker1.Value Then
                    Exit For
                End If
            End If
        Next

        TransactionsDataGridView.CurrentCell = TransactionsDataGridView.Item("MyDate", i - 1) ' Set the DataGridView CurrentCell.


    End Sub

    ''' <summary>
    ''' Adds a standing-order row for the selected account, with zero amounts, a monthly frequency,
    ''' and today as both start and next date, then moves the grid to it.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        EndEdit()

        ' add new payment
        Dim newrow As DataRow = Money_dataDataSet.Tables("sorder").NewRow

        newrow("soaccount") = ComboBox1.Text
        newrow("socurrent") = True
        ' The amounts are given as text and converted by the DataRow to each column's type.
        newrow("soamountcredit") = "0.00"
        newrow("soamountdebit") = "0.00"
        newrow("sofrequency") = "Monthly"
        newrow("sostartdate") = Today
        newrow("sonextdate") = Today
        newrow("sodescription") = "New Payment"

        Money_dataDataSet.Tables("sorder").Rows.Add(newrow)

        Try
            ' soindex is read after Rows.Add, so this relies on the table filling it in when the
            ' row is added. If Find throws, the error is ignored and the row is kept at the old
            ' grid position.
            Dim ixmlrow As Integer = SorderBindingSource.Find("soindex", newrow.Item("soindex"))
            SorderBindingSource.Position = ixmlrow
        Catch ex As Exception
        End Try

        SorderDataGridView.Focus()
    End Sub


    ''' <summary>
    ''' Setting e.Cancel keeps the user in the cell until the value passes. Each check is picked by
    ''' column name.
    ''' </summary>
    Private Sub SorderDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles SorderDataGridView.CellValidating
        If importing Then Exit Sub


        If SorderDataGridView.Columns(e.ColumnIndex).Name = "PaymentCredit" Then  'credit value entered -> A monetary credit to the account
            ' Only entries that parse as numbers reach the negative check.
            If (Not IsDBNull(e.FormattedValue)) And (Not e.FormattedValue.ToString() = "") And Decimal.TryParse(e.FormattedValue.ToString(), Nothing) Then
                ' The TryParse guard means only numeric text reaches this late-bound comparison.
                ' Because And does not short-circuit, every part of the condition is always
                ' evaluated.
                If e.FormattedValue < 0 Then
                    MessageBox.Show("Payment Credit cannnot be negative!", "Payment Credit cell validation error...", MessageBoxButtons.OK)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Debits are entered as positive numbers, as the message says, so a negative entry is
        ' rejected in the same way as for credits.
        If SorderDataGridView.Columns(e.ColumnIndex).Name = "PaymentDebit" Then  'debit value entered -> A monetary debit from the account
            If (Not IsDBNull(e.FormattedValue)) And (Not e.FormattedValue.ToString() = "") And Decimal.TryParse(e.FormattedValue.ToString(), Nothing) Then
                If e.FormattedValue < 0 Then
                    MessageBox.Show("Payment Debit cannnot be negative!" & vbCrLf & vbCrLf & _
                                    "Values entered in Debit fields are treated as negatives automatically.", "Payment Debit cell validation error...", MessageBoxButtons.OK)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' A description over 50 characters only sets the cell's error icon and is not cancelled,
        ' so the value is still committed. A later valid entry clears the icon, and an empty entry
        ' leaves it as it was.
        If SorderDataGridView.Columns(e.ColumnIndex).Name = "PaymentDescription" Then 'check description exists
            If (Not IsDBNull(e.FormattedValue)) And (Not e.FormattedValue.ToString() = "") Then
                If CStr(e.FormattedValue).Length > 50 Then
                    SorderDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "The payment description is too long."
                Else
                    SorderDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
                End If

            End If
        End If

        ' Finds the chosen linked account by bankname. The row is confirmed only if that account
        ' has a non-zero interest rate; otherwise the edit is cancelled. A name with no matching
        ' account passes without any message.
        If SorderDataGridView.Columns(e.ColumnIndex).Name = "bondacc" Then 'only one combo box field so 
            If (Not IsDBNull(e.FormattedValue)) And (Not e.FormattedValue.ToString() = "") Then
                Dim MyView As DataView
                MyView = New DataView(Money_dataDataSet.account)
                MyView.Sort = "bankname"
                Dim i As Integer = 0
                Dim g As Decimal = 0

                If MyView.Count = 0 Then Exit Sub
                Dim l As String
                l = MyView.Item(0).Row.Item("bankname")

                For i = 0 To MyView.Count() - 1

                    If e.FormattedValue = MyView.Item(i).Row.Item("bankname") Then
                        ' AndAlso keeps a DBNull rate from reaching the comparison with 0.
                        If Not IsDBNull(MyView.Item(i).Row.Item("interestpercent")) AndAlso Not MyView.Item(i).Row.Item("interestpercent") = 0 Then
                            MessageBox.Show("You have selected a linked payment account to:" & vbCrLf & _
                                            vbCrLf & MyView.Item(i).Row.Item("bankname") & vbCrLf & vbCrLf & _
                                            "which has an interest rate of " & MyView.Item(i).Row.Item("interestpercent") & " %", "Linked Account confirmation...")
                        Else
                            MessageBox.Show("You have selected a linked payment account to:" & vbCrLf & _
                                           vbCrLf & MyView.Item(i).Row.Item("bankname") & vbCrLf & vbCrLf & _
                                           "however the account has no interest rate set. Cancel new payment and amend Linked account first!" & vbCrLf & vbCrLf & _
                                           "Note: To cancel adding a new payment press ESC.", "Linked Account Error..")
                            e.Cancel = True
                            ' The view is disposed here as well because this path leaves before
                            ' the Dispose after the loop.
                            MyView.Dispose()
                            Exit Sub
                        End If
                        Exit For
                    End If

                Next
                MyView.Dispose()
            End If
        End If

        ' A linked account also needs a non-zero debit or credit. The amounts are read from the
        ' current cell's row, not from e.RowIndex. This check still runs when the account name
        ' matched nothing above.
        If SorderDataGridView.Columns(e.ColumnIndex).Name = "bondacc" Then 'only one combo box field so 
            If (Not IsDBNull(e.FormattedValue)) And (Not e.FormattedValue.ToString() = "") Then
                If SorderDataGridView.Item("PaymentDebit", SorderDataGridView.CurrentCell.RowIndex).Value = 0 Then
                    If SorderDataGridView.Item("PaymentCredit", SorderDataGridView.CurrentCell.RowIndex).Value = 0 Then
                        MessageBox.Show("You must have a value in either the payment DEBIT or CREDIT fields if using the linked interest account feature!" & vbCrLf & vbCrLf & _
                                        "Note: To clear the linked account field right click on it while the field has the focus. To cancel adding a new payment press ESC.", "Error..")
                        e.Cancel = True

                    Else

                    End If
                Else

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after a cell value is committed, for data rows only, since row index -1 is the header.
    ''' A missing description moves the user back to that cell and stops.
    ''' </summary>
    Private Sub SorderDataGridView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SorderDataGridView.CellValueChanged
        If importing Then Exit Sub

        If e.RowIndex <> -1 Then
            If IsDBNull(SorderDataGridView.Item("PaymentDescription", SorderDataGridView.CurrentCell.RowIndex).Value) Then
                MessageBox.Show("You must have a Payment Description!", "Error..", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                SorderDataGridView.CurrentCell = SorderDataGridView.Item("PaymentDescription", SorderDataGridView.CurrentCell.RowIndex)
                Exit Sub
            End If

            ' A row may not have both a debit and a credit. Example: debit 10 and credit 5 are
            ' both reset to 0. Those resets fire this handler again, but by then the debit is 0,
            ' so it does not repeat.
            If SorderDataGridView.Item("PaymentDebit", SorderDataGridView.CurrentCell.RowIndex).Value > 0.0 Then
                If SorderDataGridView.Item("PaymentCredit", SorderDataGridView.CurrentCell.RowIndex).Value > 0.0 Then
                    MessageBox.Show("You must not have a value in both the DEBIT and CREDIT fields!", "Error..")
                    SorderDataGridView.Item("PaymentCredit", SorderDataGridView.CurrentCell.RowIndex).Value = 0.0
                    SorderDataGridView.Item("PaymentDebit", SorderDataGridView.CurrentCell.RowIndex).Value = 0.0
                Else

                End If
            Else

            End If
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        EndEdit()
        Dim i As Integer
        ' Moves to the account row whose default column matches "true".
        i = AccountBindingSource.Find("default", "true")
        AccountBindingSource.Position = i 'set grid to correct rowline too
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        EndEdit()
        Form2.Show()
    End Sub

    ''' <summary>
    ''' When the box is ticked, the default flag is cleared on every account whose bankname differs
    ''' from the selected one, so only that account (or accounts with the same name) keep it.
    ''' Unticking changes nothing here.
    ''' </summary>
    Private Sub DefaultCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultCheckBox.Click
        Dim counter As Integer

        If DefaultCheckBox.Checked Then
            For counter = 0 To Money_dataDataSet.Tables("account").Rows.Count - 1
                If Not (ComboBox1.Text = Money_dataDataSet.Tables("account").Rows(counter).Item("bankname")) Then
                    Money_dataDataSet.Tables("account").Rows(counter).Item("default") = False
                End If
            Next
        End If
    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        EndEdit()
        undotransactions.Show()
    End Sub

    ''' <summary>
    ''' Re-enables ToolStripButton1 every time. Balances are recalculated once per date change,
    ''' never while a delete is in progress, and DateChanged is then reset so later row validations
    ''' skip the work.
    ''' </summary>
    Private Sub TransactionsDataGridView_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransactionsDataGridView.RowValidated
        ToolStripButton1.Enabled = True

        If InDeleteProcess Then
            Exit Sub
        End If

        If DateChanged = True Then
            dobal("TransactionsDataGridView_RowValidated")
            DateChanged = False
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        EndEdit()
        movecopy.Show()
    End Sub

    Private Sub ActionFuturePaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionFuturePaymentsToolStripMenuItem.Click
        EndEdit()
        Form2.Show()
    End Sub

    Private Sub UndeleteTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles UndeleteTransactionsToolStripMenuItem.Click, UndeleteTransactionsToolStripMenuItem1.Click
        EndEdit()
        undotransactions.Show()
    End Sub

    Private Sub PeriodEndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodEndToolStripMenuItem.Click
        EndEdit()
        periodend.Show()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem.Click
        EndEdit()
        prefs.Show()
    End Sub

    ''' <summary>
    ''' Also handles clicks on Label4. Showing the calendar hides and clears Label7 and switches to
    ''' the first tab.
    ''' </summary>
    Private Sub CalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarToolStripMenuItem.Click, Label4.Click
        EndEdit()

        If MonthCalendar1.Visible = True Then
            MonthCalendar1.Visible = False
            CalendarToolStripMenuItem.Checked = False
        Else
            Label7.Text = ""
            Label7.Visible = False
            MonthCalendar1.Visible = True
            CalendarToolStripMenuItem.Checked = True
            TabControl1.SelectedIndex = 0
        End If

    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatorToolStripMenuItem.Click
        EndEdit()
        Try
            ' Starts the calculator, then looks for its window by class and title to bring it to
            ' the front. Only exceptions from this block lead to the message.
            procID = Shell("calc.exe", vbNormalFocus)
            calculatorHandle = FindWindow("SciCalc", "Calculator")
            SetForegroundWindow(calculatorHandle)
        Catch
            MsgBox("Could not locate the Microsoft Calculator!", MsgBoxStyle.Information, "Missing windows calculator...")
        End Try
    End Sub

    Private Sub BackupPFMDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupPFMDataToolStripMenuItem.Click
        EndEdit()
        backup.Show()
    End Sub

    Private Sub ReCalcAllBalancesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReCalcAllBalancesToolStripMenuItem.Click
        EndEdit()
        dobal("ReCalcAllBalancesToolStripMenuItem_Click")
    End Sub

    Private Sub CheckForDuePayemtsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckForDuePayemtsToolStripMenuItem.Click
        EndEdit()
        ' MessageBox returns a DialogResult, and DialogResult.Cancel has the same value as
        ' vbCancel, so the comparison below detects the Cancel button.
        Dim response As Object = MessageBox.Show("This option manually checks for any due payments based on the computers current date for all accounts." & vbCrLf & _
                    "If the option 'Automatically action Payments' is seleted in preferences, then this action takes place when PFM loads automatically." & vbCrLf & vbCrLf & _
                    "Do you wish to action due payments now?", _
                    "Action Due Payments...", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

        If response = vbCancel Then Exit Sub 'cancel clicked

        ' Due payments are checked against today's date. Nothing is passed as the first argument.
        DoPayments(Nothing, Today)
    End Sub

    Private Sub SaveAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles SaveAllToolStripMenuItem.Click
        EndEdit()
        Dim response As Object = MessageBox.Show("Saving All will save all modified data but will prevent you from using the un-delete function to restore any deleted transactions." & vbCrLf & _
                "Save All is actioned by default when you close PFM." & vbCrLf & vbCrLf & _
           "Do you wish to save now?", _
           "Saving All...", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

        If response = vbCancel Then Exit Sub 'cancel clicked

        ' Runs only after the user confirms, because saving stops deleted transactions from being
        ' restored.
        DoSave()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' An empty selection or the "Select Report" placeholder is rejected. Otherwise the name is
        ' stored in ReportNameSelected before the criteria form is shown.
        If ComboBox2.SelectedItem = Nothing Or ComboBox2.SelectedItem = "" Or ComboBox2.SelectedItem = "Select Report" Then
            MessageBox.Show("You did not select a report.", "Report selection error", MessageBoxButtons.OK)
        Else
            ReportNameSelected = ComboBox2.SelectedItem
            Report_Criteria.Show()
        End If
    End Sub

    'budget search grid
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click 'select none
        ' Clears the tick box on every budget grid row.
        Dim i As Integer
        For i = 0 To BudgetDataGridView.RowCount - 1
            BudgetDataGridView.Item("DataGridViewCheckBoxColumn1", i).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Ticks the box on every budget grid row.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click 'select all
        Dim i As Integer
        For i = 0 To BudgetDataGridView.RowCount - 1
            BudgetDataGridView.Item("DataGridViewCheckBoxColumn1", i).Value = True
        Next
    End Sub

End Class
