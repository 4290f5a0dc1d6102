''' <summary>
''' A dialog that moves or copies the transaction selected in Form1's transaction grid to another
''' account. On load it copies the selected grid row into two sets of controls: one set only
''' displays the source, and the other holds the editable values for the new row. Button2 checks the
''' input, adds a new transactions row numbered with MyTransactionNextSeq, and adds a linked
''' budget_trans row when a budget is chosen. For a move it then deletes the source row and its
''' budget_trans rows by the old seq, and in both cases it calls dobal before closing. Button1 swaps
''' the amount between the credit and debit fields.
''' </summary>
Public Class movecopy

    ''' <summary>
    ''' Centres the dialog over Form1 and loads the budget and account tables so the combo boxes
    ''' have data.
    ''' </summary>
    Private Sub movecopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' set location of form to mid screen
        Me.Left = Form1.Left + Form1.Width / 2 - Me.Width / 2
        Me.Top = Form1.Top + Form1.Height / 2 - Me.Height / 2

        ' fill with default data
        Me.AccountTableAdapter.Connection.ConnectionString = myconnection
        Me.BudgetTableAdapter.Connection.ConnectionString = myconnection
        Me.BudgetTableAdapter.Fill(Me.Money_dataDataSet.budget)
        Me.AccountTableAdapter.Fill(Me.Money_dataDataSet.account)

        Me.Label9.Text = TheDate

        Me.TextBox1.Text = Form1.ComboBox1.Text

        ' Every value is read from the row of the grid's current cell, so a cell must be selected
        ' when the dialog opens.
        Me.TextBox2.Text = Form1.TransactionsDataGridView.Item("MyDate", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value
        Me.TextBox3.Text = Format(Form1.TransactionsDataGridView.Item("Credit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value, "currency")
        Me.TextBox4.Text = Format(Form1.TransactionsDataGridView.Item("Debit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value, "currency")
        Me.TextBox5.Text = Form1.TransactionsDataGridView.Item("Description", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value
        Me.CheckBox1.Checked = Form1.TransactionsDataGridView.Item("Checked", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value

        ' These fields start as a copy of the source, and Button2 builds the new row only from
        ' them.
        Me.DateTimePicker1.Value = Form1.TransactionsDataGridView.Item("MyDate", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value
        Me.TextBox6.Text = Format(Form1.TransactionsDataGridView.Item("Credit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value, "currency")
        Me.TextBox7.Text = Format(Form1.TransactionsDataGridView.Item("Debit", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value, "currency")
        Me.TextBox8.Text = Form1.TransactionsDataGridView.Item("Description", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value
        Me.CheckBox2.Checked = Form1.TransactionsDataGridView.Item("Checked", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value


        ' Only the first budget line of the source is carried over, and an error reading it is
        ' ignored.
        If Form1.Budget_transDataGridView.Rows.Count > 0 Then

            Try
                Me.ComboBox2.Text = Form1.Budget_transDataGridView.Item("BudgetTransDescription", 0).Value
            Catch

            End Try

        Else

            Me.ComboBox2.Text = ""

        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' If credit is positive it moves to debit, otherwise debit moves to credit. For example,
        ' credit £12.50 and debit £0.00 become credit £0.00 and debit £12.50.
        If Me.TextBox6.Text > 0 Then
            Me.TextBox7.Text = Me.TextBox6.Text
            Me.TextBox6.Text = Format(0.0, "currency")
        Else
            Me.TextBox6.Text = Me.TextBox7.Text
            Me.TextBox7.Text = Format(0.0, "currency")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim amount As String
        Dim debit As String

        Dim transession As Integer

        If IsDBNull(ComboBox1.Text) Or ComboBox1.Text = "" Then

            MessageBox.Show("You must select an account to move/copy this transaction too.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ComboBox1.Focus()
            Exit Sub

        End If

        ' Blank, bare "£" or zero entries are set to "0.00" so the numeric tests and row fields
        ' below get a number.
        If IsDBNull(Me.TextBox6.Text) Or Me.TextBox6.Text = "0" Or Me.TextBox6.Text = "£" Or Me.TextBox6.Text = "£0" Or Me.TextBox6.Text = " " Or Me.TextBox6.Text = "" Then
            Me.TextBox6.Text = "0.00"
        End If

        If IsDBNull(Me.TextBox7.Text) Or Me.TextBox7.Text = "0" Or Me.TextBox7.Text = "£" Or Me.TextBox7.Text = "£0" Or Me.TextBox7.Text = " " Or Me.TextBox7.Text = "" Then
            Me.TextBox7.Text = "0.00"
        End If

        ' A transaction may carry a value on only one side, so having both credit and debit above
        ' zero is rejected.
        If Me.TextBox6.Text > 0 Then

            If Me.TextBox7.Text > 0 Then

                MessageBox.Show("You must not have values in both CREDIT and DEBIT fields.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.TextBox6.Focus()
                Exit Sub

            End If

        End If

        ' The source seq is kept so a move can later find and delete the original and its budget
        ' lines.
        transession = Form1.TransactionsDataGridView.Item("Seq", Form1.TransactionsDataGridView.CurrentCell.RowIndex).Value

        ' trim leading pound symbol for convertion to decimal
        amount = Me.TextBox6.Text
        debit = Me.TextBox7.Text

        ' A leading pound sign is stripped, so "£12.50" is stored as "12.50".
        If Microsoft.VisualBasic.Left(amount, 1) = "£" Then amount = Mid(amount, 2)
        If Microsoft.VisualBasic.Left(debit, 1) = "£" Then debit = Mid(debit, 2)

        ' Called before MyTransactionNextSeq is read for the new row's seq and its budget link.
        Call GetNextTransactionSeq()

        Dim newTransRow As DataRow = Form1.Money_dataDataSet.Tables("transactions").NewRow()

        newTransRow("date") = Me.DateTimePicker1.Value
        newTransRow("account") = Me.ComboBox1.Text
        newTransRow("credit") = amount
        newTransRow("debit") = debit

        If Me.RadioButton1.Checked = True Then

            If My.Settings.movecopysufix = True Then

                ' The source account name from TextBox1 is appended and the whole text is cut to
                ' 75 characters, so a long description can lose part of the suffix.
                newTransRow("description") = Microsoft.VisualBasic.Left(Me.TextBox8.Text & " (moved from " & Me.TextBox1.Text & ")", 75)

            Else

                newTransRow("description") = Microsoft.VisualBasic.Left(Me.TextBox8.Text, 75)

            End If

        End If

        If Me.RadioButton2.Checked = True Then

            If My.Settings.movecopysufix = True Then

                newTransRow("description") = Microsoft.VisualBasic.Left(Me.TextBox8.Text & " (copied from " & Me.TextBox1.Text & ")", 75)

            Else

                newTransRow("description") = Microsoft.VisualBasic.Left(Me.TextBox8.Text, 75)

            End If

        End If

        ' The new row's balance starts at zero, and dobal is called once the rows are changed.
        newTransRow("balance") = 0.0
        newTransRow("checked") = Me.CheckBox2.Checked
        newTransRow("seq") = MyTransactionNextSeq

        Form1.Money_dataDataSet.Tables("transactions").Rows.Add(newTransRow)

        ' add budget_trans
        If IsDBNull(Me.ComboBox2.Text) Or Me.ComboBox2.Text = "" Then

        Else

            ' add in budget trans
            Dim newbudgettransRow As DataRow = Form1.Money_dataDataSet.Tables("budget_trans").NewRow()

            ' Links the budget line to the new transaction by its seq.
            newbudgettransRow("link_trans_seq") = MyTransactionNextSeq
            ' dont need Transbudget_descPagecode as it will be set when we reload the budget_trans DB.
            newbudgettransRow("budget_desc") = Me.ComboBox2.Text
            If Me.TextBox6.Text > 0 Then newbudgettransRow("value") = amount
            If Me.TextBox7.Text > 0 Then newbudgettransRow("value") = debit

            Form1.Money_dataDataSet.Tables("budget_trans").Rows.Add(newbudgettransRow)

        End If

        ' Only for a move: the original transaction is deleted, along with every budget_trans row
        ' whose link_trans_seq equals the old seq.
        If Me.RadioButton1.Checked = True Then

            Dim TransactionsRow As money_dataDataSet.transactionsRow
            TransactionsRow = Form1.Money_dataDataSet.transactions.FindByseq(transession)
            TransactionsRow.Delete()

            Dim view As DataView
            view = New DataView(Form1.Money_dataDataSet.budget_trans)
            view.RowFilter = "link_trans_seq = " & transession

            For Each rows As DataRowView In view
                rows.Delete()
            Next


        End If

        ' Runs after all adds and deletes so it sees the final rows.
        Call dobal("move copy transaction")

        Me.Close()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Opens the Move Copy Transaction topic of the help file in the application's folder.
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/Move Copy Transaction.htm")

    End Sub
End Class
