''' <summary>
''' Dialog that loads the account table on opening, then on a button click runs DoPayments for the
''' chosen bank and the picked date and closes, with a picture box that opens a help topic.
''' </summary>
Public Class Form2
   
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before Fill so the fill runs against the myconnection database.
        AccountTableAdapter.Connection.ConnectionString = myconnection
        AccountTableAdapter.Fill(Me.Money_dataDataSet.account)

        Label1.Text = Format(Now, "Long Date")
        'center form on parent form
        Me.Left = Form1.Left + Form1.Width / 2 - Me.Width / 2
        ' Example: Form1 at Top 100 and Height 600 with this form 200 high gives Top 100 + 300 -
        ' 100 = 300.
        Me.Top = Form1.Top + Form1.Height / 2 - Me.Height / 2

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stops a second click from starting payments again while DoPayments runs.
        Button1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Only the date part is passed, so the picker's time of day is dropped.
        DoPayments(CStr(BanknameComboBox.Text), DateTimePicker1.Value.Date)
        Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Help.ShowHelp(Me, System.AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/action future payments.htm")
    End Sub
End Class
