' Shows the rows of the motd table one at a time and lets the user cycle through them in both
' directions. Load centres the form over Form1, fills the table and moves to the tip after the one
' recorded in My.Settings.LastTipNo. Closing writes the current position back, so each opening of
' the form moves one tip on.
Imports System.Data.SqlServerCe

Public Class TipDay

    Private Sub NextTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextTip.Click

        ' Wraps from the last row to the first; with 5 tips, position 4 plus 1 is not below 5, so
        ' it returns to position 0.
        If MotdBindingSource.Position + 1 < MotdBindingSource.Count Then
            MotdBindingSource.MoveNext()
        Else
            MotdBindingSource.MoveFirst()
        End If
    End Sub

    Private Sub PreviousTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousTip.Click

        If MotdBindingSource.Position - 1 < 0 Then
            MotdBindingSource.MoveLast()
        Else
            MotdBindingSource.MovePrevious()
        End If
    End Sub

    Private Sub TipDay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores a one-based number: the string form of the position is converted back to a number
        ' before 1 is added, so position 0 is saved as 1.
        My.Settings.LastTipNo = MotdBindingSource.Position.ToString + 1
        My.Settings.Save()
    End Sub

    Private Sub TipDay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Left = Form1.Left + Form1.Width / 2 - Me.Width / 2
        Me.Top = Form1.Top + Form1.Height / 2 - Me.Height / 2

        MotdTableAdapter.Connection.ConnectionString = myconnection
        MotdTableAdapter.Fill(Money_dataDataSet.motd)

        Dim tipnum As Integer
        My.Settings.LastTipNo = My.Settings.LastTipNo + 1

        ' With 10 tips, a saved 10 becomes 11 here, exceeds the count and resets to 1.
        If My.Settings.LastTipNo > MotdBindingSource.Count Or My.Settings.LastTipNo < 0 Then
            My.Settings.LastTipNo = 1
        End If

        ' Find searches the tipno column rather than using a row index, so the number is treated
        ' as a tip number here.
        tipnum = MotdBindingSource.Find("tipno", My.Settings.LastTipNo)
        MotdBindingSource.Position = tipnum

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MessageBox.Show("Oi Saucy... Keep your mits off!", "Dolly PFM", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
End Class
