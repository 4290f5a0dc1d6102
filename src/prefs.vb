Imports System.Text.RegularExpressions
Public Class prefs
    ''' <summary>
    ''' Labels for the password strength meter. CalculateMeter picks one by index, from 0 to 6, so
    ''' the array must keep seven entries in order from weakest to strongest.
    ''' </summary>
    Dim StrengthWords() As String = {"Very Very Week", "Very Weak", "Weak", "Better", "Medium", "Strong", "Strongest"}
    ''' <summary>
    ''' Writes every My.Settings change made while the form was open, such as the default backup
    ''' path set in prefs_Load, so those changes survive a restart.
    ''' </summary>
    Private Sub prefs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub

    Private Sub prefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres this form over Form1. The "/" operator gives a Double, which is rounded when
        ' assigned to the Integer Left and Top properties.
        Me.Left = Form1.Left + ((Form1.Width / 2) - (Me.Width / 2))
        Me.Top = Form1.Top + ((Form1.Height / 2) - (Me.Height / 2))

        ' check what password status is.

        Form1.PasswordTableAdapter.Fill(Form1.Money_dataDataSet.password)
        Dim pRows As Integer
        ' Find returns the index of the first row whose passwordON is true, or -1 if there is
        ' none. Moving Position to that row makes the bindings below, and the later WriteValue
        ' calls, use that row.
        pRows = Form1.PasswordBindingSource.Find("passwordON", "true")
        If pRows > -1 Then
            Form1.PasswordBindingSource.Position = pRows
            strPassword = Form1.PasswordBindingSource(pRows).item("password").ToString
        End If

        ' The row takes the tick and the password only when Set accepts them (Button1_Click), so
        ' an entry that Set refuses is not saved with the rest at close.
        PasswordONCheckBox.DataBindings.Add("checked", Form1.PasswordBindingSource, "passwordON", False, DataSourceUpdateMode.Never)
        ' Because the binding mode is Never, typing in the box does not reach the row until
        ' Button1_Click calls WriteValue.
        TextBox1.DataBindings.Add("text", Form1.PasswordBindingSource, "password", False, DataSourceUpdateMode.Never)

        ' The password setup controls stay hidden until PasswordONCheckBox_Click shows them.
        Label4.Visible = False
        Label5.Visible = False
        TextBox1.Visible = False
        TextBox3.Visible = False
        Button1.Visible = False
        CheckBox5.Visible = False
        SmoothProgressBar1.Visible = False
        lblProgessbar.Visible = False

        ' An empty BackupPath falls back to the user's Personal folder. The fallback is also
        ' stored in settings, so Button2_Click and the next load see a real path.
        If My.Settings.BackupPath = "" Then
            TextBox2.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            My.Settings.BackupPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Else : TextBox2.Text = My.Settings.BackupPath
        End If

        ' Assigning Checked raises CheckedChanged only when the value actually changes. So the
        ' CheckBox2 and CheckBox4 handlers may run here and apply their effects to Form1.
        If My.Settings.AutoPayments = True Then CheckBox1.Checked = True
        If My.Settings.AutoPayments = False Then CheckBox1.Checked = False
        If My.Settings.AlternatingRows = True Then CheckBox2.Checked = True
        If My.Settings.AlternatingRows = False Then CheckBox2.Checked = False
        If My.Settings.TipOfTheDay = False Then CheckBox3.Checked = False
        If My.Settings.TipOfTheDay = True Then CheckBox3.Checked = True
        If My.Settings.WarnTBA = False Then CheckBox4.Checked = False
        If My.Settings.WarnTBA = True Then CheckBox4.Checked = True
        ComboBox1.Text = My.Settings.DateFormat
        Label43.Text = "Version: " + My.Application.Info.Version.ToString

    End Sub

    ''' <summary>
    ''' Preselects the saved path when there is one. Otherwise the dialog opens at the Personal
    ''' folder.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim FBD1 As New FolderBrowserDialog
        If My.Settings.BackupPath = "" Then
            FBD1.RootFolder = Environment.SpecialFolder.Personal
        Else
            FBD1.SelectedPath = My.Settings.BackupPath
        End If
        FBD1.Description = "Choose backup path"
        FBD1.ShowDialog()
        ' The ShowDialog result is ignored. If the user cancels with no path preselected,
        ' SelectedPath is empty and nothing is stored. If a path was preselected, cancelling keeps
        ' it, and the same path is saved again.
        If FBD1.SelectedPath = "" Then FBD1.Dispose() : Exit Sub
        TextBox2.Text = FBD1.SelectedPath
        My.Settings.BackupPath = FBD1.SelectedPath
        My.Settings.Save()
        FBD1.Dispose()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' The help file is expected in the application's base directory, opened at its preferences
    ''' topic.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'Open help file
        Help.ShowHelp(Me, System.AppDomain.CurrentDomain.BaseDirectory + "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/preferences.htm")

    End Sub

    ''' <summary>
    ''' Originalcolor is never assigned, so it holds the default Color. Unchecking therefore removes
    ''' the alternate row colour from both grids instead of restoring a stored value.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim Originalcolor As System.Drawing.Color
        If CheckBox2.Checked = True Then
            Form1.TransactionsDataGridView.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Bisque
            Form1.SorderDataGridView.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Bisque
        End If

        If CheckBox2.Checked = False Then
            Form1.TransactionsDataGridView.AlternatingRowsDefaultCellStyle.BackColor = Originalcolor
            Form1.SorderDataGridView.AlternatingRowsDefaultCellStyle.BackColor = Originalcolor
        End If

    End Sub

    ''' <summary>
    ''' The new format is stored and saved before DoDateFormats runs.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        My.Settings.DateFormat = ComboBox1.Text
        My.Settings.Save()
        DoDateFormats()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' Opening the link goes through the shell. Any failure, such as having no handler for the
        ' link, is swallowed so the form stays usable.
        Try

            System.Diagnostics.Process.Start("http://www.pfm-website.example/index.html")

        Catch
            'Try statement that doesn't work, so do nothing, stops error raised.
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try

            System.Diagnostics.Process.Start("mailto:author@mail.example")

        Catch
            'Try statement that doesn't work, so do nothing, stops error raised.
        End Try

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        ' Unchecking clears and hides Form1.Label7 straight away. Checking the box does not show
        ' the label again here.
        If CheckBox4.Checked = False Then
            Form1.Label7.Text = ""
            Form1.Label7.Visible = False
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Set password

        If TextBox1.Text = "" Then MsgBox("You have not entered a password.", MsgBoxStyle.Information, "Password NOT set...") : Exit Sub
        ' The checks run in order: empty, then fewer than 6 characters, then mismatch with the
        ' confirm box. Each one exits before anything is written, so a refused password never
        ' reaches the row.
        If TextBox1.Text.Length < 6 Then MsgBox("Password to short. (min 6 characters)", MsgBoxStyle.Information, "Password NOT set...") : Exit Sub
        If TextBox1.Text <> TextBox3.Text Then MsgBox("Passwords do not match!", MsgBoxStyle.Information, "Password NOT set...") : Exit Sub

        Me.Validate()
        ' WriteValue pushes the tick and the text into the row at the current Position. EndEdit
        ' then commits that row to the DataTable, and Update writes it to the database.
        PasswordONCheckBox.DataBindings("checked").WriteValue()
        TextBox1.DataBindings("text").WriteValue()

        Form1.PasswordBindingSource.EndEdit()
        Form1.PasswordTableAdapter.Update(Form1.Money_dataDataSet.password)

        MsgBox("Password saved!", MsgBoxStyle.Information, "Password set...")
        Label4.Visible = False
        Label5.Visible = False
        TextBox1.Visible = False
        TextBox3.Visible = False
        Button1.Visible = False
        CheckBox5.Visible = False
        SmoothProgressBar1.Visible = False
        lblProgessbar.Visible = False

    End Sub
    ''' <summary>
    ''' Clearing a saved password requires the login dialog first. If login sets pleaseExit, this
    ''' form closes and the password is left untouched.
    ''' </summary>
    Private Sub askforpassword()
        login.ShowDialog()
        login.Dispose() ' Mono fails to finalize a dialog left undisposed.
        If pleaseExit = True Then Me.Close() : Exit Sub
        ' dump password....

        Form1.PasswordBindingSource.Item(0).item("password") = ""
        Form1.PasswordBindingSource.Item(0).item("passwordON") = False
        TextBox1.Text = ""
        TextBox3.Text = ""
        PasswordONCheckBox.Checked = False
        Label4.Visible = False
        Label5.Visible = False
        TextBox1.Visible = False
        TextBox3.Visible = False
        Button1.Visible = False
        CheckBox5.Visible = False
        SmoothProgressBar1.Visible = False
        lblProgessbar.Visible = False

        Me.Validate()


        ' Commits and stores the cleared row, following the same order as Button1_Click.
        Form1.PasswordBindingSource.EndEdit()
        Form1.PasswordTableAdapter.Update(Form1.Money_dataDataSet.password)

        MsgBox("Password cleared!", MsgBoxStyle.Information, "Password...")

    End Sub
    Private Sub PasswordONCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordONCheckBox.Click
        ' When row 0 already has a password switched on, the click is undone by forcing the tick
        ' back on, and askforpassword decides whether to clear it. This reads row 0, so the
        ' password table needs at least one row.
        If Form1.PasswordBindingSource.Item(0).item("passwordON") = True Then
            PasswordONCheckBox.Checked = True
            askforpassword()
            Exit Sub
        End If
        If PasswordONCheckBox.Checked = False Then
            Label4.Visible = False
            Label5.Visible = False
            TextBox1.Visible = False
            TextBox3.Visible = False
            Button1.Visible = False
            CheckBox5.Visible = False
            SmoothProgressBar1.Visible = False
            lblProgessbar.Visible = False
        ElseIf PasswordONCheckBox.Checked = True Then
            Label4.Visible = True
            Label5.Visible = True
            TextBox1.Visible = True
            TextBox3.Visible = True
            Button1.Visible = True
            ' Set stays disabled until DoEnableSet finds the two boxes equal.
            Button1.Enabled = False
            CheckBox5.Visible = True
            SmoothProgressBar1.Visible = True
            lblProgessbar.Visible = True
            CalculateMeter()
        End If


    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        DoEnableSet()
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        DoEnableSet()
        CalculateMeter()

        ' strPassword follows the typed text on every key release, not only when Set succeeds.
        strPassword = TextBox1.Text

    End Sub
    ''' <summary>
    ''' Scores the text in TextBox1 as follows: one point per character, plus 2 when both lowercase
    ''' and uppercase letters appear, plus 2 for any digit, plus 2 for any character in the listed
    ''' class. For example, "Abc123" scores 6+2+2=10. 10/3.33 is about 3.003, which gives index 3,
    ''' "Better".
    ''' </summary>
    Sub CalculateMeter()
        Dim result As Integer
        Dim sPW As String
        Dim PercentValue As Integer


        sPW = TextBox1.Text

        result += sPW.Length 'length

        If Regex.IsMatch(sPW, "[a-z]") And Regex.IsMatch(sPW, "[A-Z]") Then 'mix case 
            result += 2
        End If

        If Regex.IsMatch(sPW, "\d+") Then 'numbers 
            result = result + 2
        End If

        If Regex.IsMatch(sPW, "[!,@,#,$,%,^,&,*,?,_,~,\-,/""]") Then 'special 
            result = result + 2
        End If
        ' The progress bar receives the raw score, not the index.
        SmoothProgressBar1.Value = result

        ' Converting the Double to Integer rounds to the nearest whole number, with ties going to
        ' the even one. A 20-character lowercase password scores 20, and 20/3.33 is about 6.006,
        ' so the index is 6.
        PercentValue = result / 3.33

        ' Clamps the index to the last entry of StrengthWords. For example, a score of 22 gives
        ' 6.6, which rounds to 7 and becomes 6 here.
        If PercentValue > 6 Then PercentValue = 6

        lblProgessbar.Text = StrengthWords(PercentValue)

    End Sub



    ''' <summary>
    ''' The same choice applies to both boxes, so the password and its confirmation are always shown
    ''' or masked together.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            TextBox1.UseSystemPasswordChar = False
            TextBox3.UseSystemPasswordChar = False

        Else
            TextBox1.UseSystemPasswordChar = True
            TextBox3.UseSystemPasswordChar = True

        End If
    End Sub

    ''' <summary>
    ''' Two empty boxes count as equal and enable Set, but Button1_Click still refuses an empty
    ''' password.
    ''' </summary>
    Private Sub DoEnableSet()
        If TextBox1.Text = TextBox3.Text Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then My.Settings.RedDebits = True
        If CheckBox8.Checked = False Then My.Settings.RedDebits = False

        ' Refreshing repaints the transactions grid so its rows are drawn again after RedDebits
        ' changes.
        Form1.TransactionsDataGridView.Refresh()

    End Sub

End Class
