''' <summary>
''' Criteria of the report chosen in Form1's ComboBox2 (ReportNameSelected): the accounts, the date
''' range (the lower and upper bounds unless a date is ticked), and checked/current and
''' unchecked/non-current. Report hands them to DoReport, which closes this form.
''' </summary>
Public Class Report_Criteria

    Private Sub Report_Criteria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = Form1.Left + Form1.Width / 2 - Me.Width / 2
        Me.Top = Form1.Top + Form1.Height / 2 - Me.Height / 2
        Me.Text = "Report Criteria - " & ReportNameSelected
        CheckedListBox1.Items.Clear()
        Dim accounts As New DataView(Form1.Money_dataDataSet.account)
        accounts.Sort = "bankname"
        For Each account As DataRowView In accounts
            CheckedListBox1.Items.Add(account("bankname"), account("bankname") = Form1.ComboBox1.Text)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then
            MessageBox.Show("Select at least one account.", "Report criteria...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ReDim SelectAccountArray(CheckedListBox1.CheckedItems.Count - 1)
        CheckedListBox1.CheckedItems.CopyTo(SelectAccountArray, 0)
        reportcriteriaStartdate = If(DateTimePicker1.Checked, DateTimePicker1.Value.Date, #1/1/1753#)
        reportcriteriaEnddate = If(DateTimePicker2.Checked, DateTimePicker2.Value.Date, #12/31/9998#)
        reportcriteriaCheckorCurrent = CheckBox1.Checked
        reportcriteriaChecked = CheckBox2.Checked
        DoReport(ReportNameSelected, SelectAccountArray, reportcriteriaCheckorCurrent, reportcriteriaChecked, reportcriteriaStartdate, reportcriteriaEnddate)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
