Option Strict On
Public Class undotransactions

    Private Sub undotransactions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Position form
        Me.Left = CInt(Form1.Left + Form1.Width / 2 - (Me.Width / 2))
        Me.Top = CInt(Form1.Top + Form1.Height / 2 - (Me.Height / 2))

        ' -----------------------------
        ' Bind and modify DataGridView
        ' -----------------------------

        'Bind dataview and filter on deleted rows
        Dim dvTrans As New DataView(Form1.Money_dataDataSet.transactions)
        ' Only rows deleted since the last AcceptChanges carry this state, so the grid lists
        ' exactly the deletions that can still be rolled back.
        dvTrans.RowStateFilter = DataViewRowState.Deleted

        'Define formats and alignments for numeric columns
        Dim FldFmt As New DataGridViewCellStyle
        With FldFmt
            .Format = "C2"
            .NullValue = "£0.00"
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .ForeColor = Color.Black
        End With
        Dim FldFmt_red As New DataGridViewCellStyle
        With FldFmt_red
            .Format = "C2"
            .NullValue = "£0.00"
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .ForeColor = Color.Red
        End With

        With Me.DataGridView1
            ' Mono reads a column's DataPropertyName only when the grid is bound, so it is set before;
            ' the grid then makes no column of its own for the description.
            .Columns("trans_description").DataPropertyName = "description"
            'Bind data
            .DataSource = dvTrans
            .RowHeadersWidth = 25
            .ColumnHeadersVisible = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .AllowUserToAddRows = False

            'Set to display grid lines in gray and remove grid border
            .GridColor = Color.Gray
            .BorderStyle = BorderStyle.None

            .BackgroundColor = Color.White 'Makes sure form remains white when columns are autosized
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single

            'Modify datagrid-view columns
            .Columns("credit").DefaultCellStyle = FldFmt
            .Columns("debit").DefaultCellStyle = FldFmt_red

            'Set column visbility
            .Columns("seq").Visible = False
            .Columns("checked").Visible = False
            .Columns("balance").Visible = False
            .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

            .Columns("account").HeaderText = "Account"
            .Columns("date").HeaderText = "Date"
            .Columns("credit").HeaderText = "Credit"
            .Columns("debit").HeaderText = "Debit"
            .Columns("account").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("date").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("credit").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("debit").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("trans_description").SortMode = DataGridViewColumnSortMode.Automatic

            'Force display of some columns in the same order they appear in the transaction screen
            .Columns("account").DisplayIndex = 0
            .Columns("date").DisplayIndex = 1
            .Columns("credit").DisplayIndex = 2
            .Columns("debit").DisplayIndex = 3
            .Columns("trans_description").DisplayIndex = 4

            .MultiSelect = True

            .Dock = DockStyle.Fill
            .AutoSize = True
        End With

        'Position focus on first cell
        If dvTrans.Count > 0 Then
            ToolStripLabel1.Text = ""
            ' Setting CurrentCell needs at least one row, hence the count check.
            DataGridView1.CurrentCell = DataGridView1.Item("account", 0)
        Else
            ToolStripLabel1.Text = "No Un-Deletable Transactions available"
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Stop form's delete event firing
        InDeleteProcess = True

        'Undelete all transactions
        Dim DT As DataTable = Form1.Money_dataDataSet.Tables("transactions")
        Dim row As DataRow
        ' Select returns a fixed array, so rows can change state while the loop runs over it.
        For Each row In DT.Select(Nothing, Nothing, DataViewRowState.Deleted)
            ' RejectChanges rolls the row back to its values at the last AcceptChanges, so any
            ' edits made before the delete are lost as well.
            row.RejectChanges()
        Next

        'Undelete all budget_trans
        Dim DT2 As DataTable = Form1.Money_dataDataSet.Tables("budget_trans")
        Dim row2 As DataRow
        For Each row2 In DT2.Select(Nothing, Nothing, DataViewRowState.Deleted)
            row2.RejectChanges()
        Next

        'Adjust balances
        dobal("undelete all")

        'Reset deleted flag
        InDeleteProcess = False
        highestdeletedseq = 0
        Me.Close()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'Get number of trans  selected
        Dim NoOfTransSelected As Integer = DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Selected)

        If NoOfTransSelected > 0 Then 'At least one is selected so undelete it/them'

            'Stop form's delete event firing
            InDeleteProcess = True

            'Store all seq number of selected rows in an array
            Dim sel_seq(NoOfTransSelected - 1) As Integer
            Dim idx As Integer
            For idx = 0 To NoOfTransSelected - 1
                ' The seq column is hidden but still holds its value, so it can be read here.
                sel_seq(idx) = CInt(DataGridView1.SelectedRows.Item(idx).Cells("seq").Value)
            Next

            'Process each delete transaction
            Dim ix As Integer
            For ix = 0 To sel_seq.GetUpperBound(0)

                'Undelete transactions
                Dim DT As DataTable = Form1.Money_dataDataSet.Tables("transactions")
                Dim row As DataRow
                For Each row In DT.Select("seq = " & sel_seq(ix), Nothing, DataViewRowState.Deleted)
                    row.RejectChanges()
                Next

                'Undelete any budget_trans
                Dim DT2 As DataTable = Form1.Money_dataDataSet.Tables("budget_trans")
                Dim row2 As DataRow
                ' Budget entries linked to this transaction are restored with it. If none are
                ' deleted, nothing happens.
                For Each row2 In DT2.Select("link_trans_seq = " & sel_seq(ix), Nothing, DataViewRowState.Deleted)
                    row2.RejectChanges()
                Next
            Next

        Else
            MessageBox.Show("No transactions selected for UnDelete!", "Nothing Selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Leaves before dobal and before the flag reset. The flag is not set on this path.
            Exit Sub
        End If

        'Adjust opening balance and  then all transaction as required
        dobal("undelete selected")

        'Reset deleted flag
        InDeleteProcess = False

        'If no deleted transaction rows remaning, then close box
        If DataGridView1.Rows.Count = 0 Then Me.Close()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The help file is taken from the program's own folder.
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/transaction UN-delete.htm")
    End Sub
End Class
