''' <summary>
''' Confirms and runs period end for the bank account picked in the combo box. Loading points the
''' account adapter at the shared connection string, fills the account table sorted by bank name,
''' shows today's date and centres the form over Form1. Clicking OK calls DoPeriodEnd with the combo
''' box text, then closes the form.
''' </summary>
Public Class periodend

    Private Sub periodend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccountTableAdapter.Connection.ConnectionString = myconnection
        Me.AccountTableAdapter.Fill(Me.Money_dataDataSet.account)
        Me.AccountBindingSource.Sort = "bankname"
        Me.Label1.Text = Format(Now(), "Long Date")
        ' Centres horizontally on Form1: with Form1 Left 100 and Width 800 and this form 400 wide,
        ' Left becomes 100 + 400 - 200 = 300.
        Me.Left = Form1.Left + (Form1.Width / 2) - (Me.Width / 2)
        Me.Top = Form1.Top + (Form1.Height / 2) - (Me.Height / 2)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim response As MsgBoxResult = MessageBox.Show("Are you sure tou want to action Period End?" & vbCrLf & _
        "Have you remembered to run 'Budget Forecaster' first?" & vbCrLf & vbCrLf & _
        "Continue with Period End?", "Warning..", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        If response = MsgBoxResult.Cancel Then

            Exit Sub
        Else

            ' Disabling the button stops a second run from being started while DoPeriodEnd is
            ' still working.
            Me.Button1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            DoPeriodEnd(BanknameComboBox.Text)
            Me.Cursor = Cursors.Default
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Help.ShowHelp(Me, System.AppDomain.CurrentDomain.BaseDirectory & "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/Period End.htm")

    End Sub
End Class
