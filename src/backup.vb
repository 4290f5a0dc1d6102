''' <summary>
''' Dialog for restoring and deleting PFM database copies. A restore overwrites the live
''' money_data2.sdf in the application folder with a chosen .sdf file, then reloads Form1's dataset
''' from it: the password table first, so a password-protected file is checked through the login
''' dialog before the other tables are loaded. Automatic payments are switched off before any file
''' is chosen, and the user may switch them back on only after a restore succeeds.
''' My.Settings.BackupPath is filled on load and is the starting folder for both file pickers.
''' </summary>
Public Class backup

    ''' <summary>
    ''' Closes this form first, then shows backupform modally; ShowDialog blocks until backupform is
    ''' dismissed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        backupform.ShowDialog()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim strExt As String
        Dim answer
        answer = MessageBox.Show("If the database you are restoring was saved with a password then you will be asked for it during the restore. If you are unable to remember that password you will be unable to open PFM in the future." & vbNewLine & "If this happens then you will need to manually copy a PFM database backup that either does not have a password or has one that you know, to the current live database file." & vbNewLine & "The PFM live database file is called 'money_data2.sdf' and is installed by default to 'C:\Program Files (x86)\PFM'." & vbNewLine & vbNewLine & "This action will overwrite the current PFM database, so ensure you make a backup prior to restoring if you want to look at the current data in the future." & vbNewLine & vbNewLine & "Continue with Restore?", "Restore confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If answer = DialogResult.No Then
            Exit Sub
        End If
            ' Disabled and saved before the file is picked, so cancelling, a wrong extension or a
            ' failed copy all leave automatic payments off.
            My.Settings.AutoPayments = False
            My.Settings.Save()

            Dim FileDialog1 As New OpenFileDialog()
            ' An empty BackupPath falls back to My Documents; otherwise the saved backup folder is
            ' where the picker opens.
            If My.Settings.BackupPath = "" Then FileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments Else FileDialog1.InitialDirectory = My.Settings.BackupPath

            FileDialog1.Filter = "PFM database (*.sdf)|*.sdf"
            FileDialog1.FilterIndex = 1
            FileDialog1.Title = "Choose PFM database to restore"
            FileDialog1.FileName = ""
            FileDialog1.Multiselect = False
            ' The dialog result is not read; FileName was cleared to "" above, so it stays empty
            ' when the user cancels.
            FileDialog1.ShowDialog()

            If FileDialog1.FileName = "" Then
                Exit Sub
            End If

            ' Lower-casing makes the check case-insensitive, e.g. "Old.SDF" gives ".sdf" and
            ' passes.
            strExt = LCase(System.IO.Path.GetExtension(FileDialog1.FileName))
            If strExt <> ".sdf" Then
            MsgBox("Wrong database type, current versions of PFM's database has the extension '.sdf'", vbInformation, "Incorrect database format...")
                Exit Sub
            End If
            Dim SearchIndex As Integer
            Try
                ' Overwrite is True, so the live file is replaced outright; any copy or fill error
                ' below jumps to the Catch.
                My.Computer.FileSystem.CopyFile(FileDialog1.FileName, AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf", True)
                ' The password table is reloaded from the restored file first, so the password
                ' checked is the restored file's own; Find returns -1 when no row has passwordON
                ' set to true.
                Form1.PasswordTableAdapter.Fill(Form1.Money_dataDataSet.password)
                SearchIndex = Form1.PasswordBindingSource.Find("passwordON", "true")
                If SearchIndex > -1 Then
                    Form1.PasswordBindingSource.Position = SearchIndex
                    ' Stores the restored password in strPassword before the login dialog is
                    ' shown.
                    strPassword = Form1.PasswordBindingSource.Item(SearchIndex).item("password").ToString()
                    login.ShowDialog()
                    login.Dispose() ' Mono fails to finalize a dialog left undisposed.
                    ' When pleaseExit is set after login, the restore stops here with the other
                    ' tables not reloaded and automatic payments still off.
                    If pleaseExit Then
                   Me.Close()
                    Exit Sub
                End If
                Else
                End If
                ' The remaining tables are refilled from the newly copied file so Form1 shows the
                ' restored data.
                Form1.AccountTableAdapter.Fill(Form1.Money_dataDataSet.account)
                Form1.TransactionsTableAdapter.Fill(Form1.Money_dataDataSet.transactions)
                Form1.SorderTableAdapter.Fill(Form1.Money_dataDataSet.sorder)
                Form1.BudgetTableAdapter.Fill(Form1.Money_dataDataSet.budget)
                Form1.Budget_transTableAdapter.Fill(Form1.Money_dataDataSet.budget_trans)
                Form1.AccounttypeTableAdapter.Fill(Form1.Money_dataDataSet.accounttype)
                ' SearchIndex becomes the index of the first account flagged default, or -1 when
                ' none is.
                SearchIndex = Form1.AccountBindingSource.Find("default", "true")
                Form1.AccountBindingSource.Position = SearchIndex
                FileDialog1.Dispose()
                Me.Close()
                Dim result
                ' Reached only after every fill succeeded; answering Yes restores and saves the
                ' setting.
                result = MessageBox.Show("As a precaution the option in preferences, 'Automatically Action Payments' has been disabled" & vbNewLine & "to prevent multiple payments from being actioned." & vbNewLine & vbNewLine & "Do you want to enable this option again now?", "Restore successful", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then
                    My.Settings.AutoPayments = True
                    My.Settings.Save()
                End If
            Catch ex As Exception
            ' Shows the exception text for any failure in the copy, the fills or the login step.
            MessageBox.Show("A problem has occured restoring PFM's database!" & vbNewLine & vbNewLine & ex.Message, "Db Error...", MessageBoxButtons.OK)
                FileDialog1.Dispose()
            End Try

    End Sub

    ''' <summary>
    ''' Deletes one chosen .sdf copy, refusing the live file in the application folder.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim FileDialog1 As New OpenFileDialog()
        If My.Settings.BackupPath = "" Then FileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments Else FileDialog1.InitialDirectory = My.Settings.BackupPath

        FileDialog1.Filter = "PFM database (*.sdf)|*.sdf"
        FileDialog1.FilterIndex = 1
        FileDialog1.Title = "Choose copy of PFM database to delete"
        FileDialog1.FileName = ""
        FileDialog1.Multiselect = False
        FileDialog1.ShowDialog()
        ' Cancelling leaves FileName empty, since it was cleared before the dialog was shown.
        If FileDialog1.FileName = "" Then
            Exit Sub
        End If
        ' Only the live file in the application folder is protected. The two full paths are
        ' compared ignoring case, as Windows names files.
        If String.Compare(System.IO.Path.GetFullPath(FileDialog1.FileName), AppDomain.CurrentDomain.BaseDirectory + "money_data2.sdf", True) = 0 Then
        MessageBox.Show("You must not delete PFM's database, only copies!", "Database Delete canceled...", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            ' Deletes the chosen path directly; any failure, such as a locked file, is reported by
            ' the Catch.
            My.Computer.FileSystem.DeleteFile(FileDialog1.FileName)
        MessageBox.Show("PFM Delete successful.", "Delete successful", MessageBoxButtons.OK)
        Catch ex As Exception
        MessageBox.Show("A problem has occured deleting the PFM database copy!" & vbNewLine & vbNewLine & ex.Message, "Db Error...", MessageBoxButtons.OK)
            FileDialog1.Dispose()
        End Try
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the Backup topic of the compiled help file shipped in the application folder.
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory + "PFM_Help.chm", HelpNavigator.Topic, "PFM_Help.chm::/Backup.htm")
    End Sub
    ''' <summary>
    ''' An empty BackupPath is set to the Personal folder and saved at once, then the form is placed
    ''' 20 pixels right of and below Form1.
    ''' </summary>
    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.BackupPath = "" Then
            My.Settings.BackupPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            My.Settings.Save()
        End If
        Me.Left = Form1.Left + 20
        Me.Top = Form1.Top + 20
    End Sub
End Class
