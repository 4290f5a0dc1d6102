''' <summary>
''' Asks for the PFM password and compares it with strPassword. A match sets pleaseExit False and
''' closes; Cancel leaves pleaseExit True, and the callers then close.
''' </summary>
Public Class login

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pleaseExit = True
        TextBox1.Text = ""
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If TextBox1.Text = strPassword Then
            pleaseExit = False
            Me.Close()
        Else
            MessageBox.Show("Incorrect password, try again.", "PFM Login", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
