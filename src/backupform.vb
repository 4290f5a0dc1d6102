Imports System.IO

''' <summary>
''' Saves the database, then copies money_data2.sdf into the backup folder under a .sdf name with
''' the date and time, which backup's Restore and Delete buttons offer. Says where it saved or
''' what failed.
''' </summary>
Public Class backupform

    Private Sub backupform_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Try
            DoSave()
            Dim backupFile As String = Path.Combine(My.Settings.BackupPath, "PFM_Backup_" & Format(Now(), "yyyy_MM_dd_HH_mm_ss") & "_money_data2.sdf")
            My.Computer.FileSystem.CopyFile(AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf", backupFile, True)
            Label1.Text = "PFM database backed up to:" & vbCrLf & vbCrLf & backupFile
        Catch ex As Exception
            Label1.Text = "A problem has occured backing up PFM's database!" & vbCrLf & vbCrLf & ex.Message
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
