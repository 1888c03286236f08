Imports System.IO

''' <summary>
''' Two actions: copy the database file out as a backup, or replace it with a chosen backup. Both
''' log failures and offer an error report.
''' </summary>
Public Class bacup_restore
    'Database data
    Dim fullfilename As String = Application.StartupPath & "/REMS.sdf"

    Dim db As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Using savefiledialogbackup As New SaveFileDialog '<-- Prompt User to select a folder and a file name
                Dim tosavebackupfilename As String = Path.GetFileName(fullfilename) '<-- get database file name
                savefiledialogbackup.FileName = tosavebackupfilename '<-- add the backup database file name 
                savefiledialogbackup.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop '<-- Directory to save file
                savefiledialogbackup.Title = "Select backup location" '<-- Form title
                savefiledialogbackup.Filter = "All files (*.*)|*.*" '<-- Use only desired file format

                If savefiledialogbackup.ShowDialog = Windows.Forms.DialogResult.OK Then '<-- Show dialog box
                    ' CopyFile without an overwrite flag throws if the target exists, so a file
                    ' the user chose to replace is removed first.
                    If IO.File.Exists(savefiledialogbackup.FileName) Then '<-- now check if the backup file we want to create exists?
                        IO.File.Delete(savefiledialogbackup.FileName) '<-- If yes, delete it
                    End If
                    My.Computer.FileSystem.CopyFile(fullfilename, savefiledialogbackup.FileName) '<--after above check copy the database file to the selected location
                    MessageBox.Show("DataBase backup successfully", "REMS DB", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show("Backup not successfull. Please try again later", "REMS DB", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If Not bwerror_backup_restore.IsBusy Then bwerror_backup_restore.RunWorkerAsync()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Restore replaces the database file in the startup folder with the file the user picks.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Using openfilediag As New OpenFileDialog()
                'Prompt user to browse for the backup because we want to restore it
                openfilediag.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop '<-- Directory to open file from
                openfilediag.Title = "Select a backup DB to restore" '<-- Form title
                ' The pattern *.sdf* also matches extensions that begin with .sdf.
                openfilediag.Filter = "Backup (*.sdf*)|*.sdf*" '<-- Use only desired file format
                If openfilediag.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim tostorebackupdata As String = openfilediag.FileName
                    'Copy the back up beside the database first, so that a failed copy leaves the database as it is
                    My.Computer.FileSystem.CopyFile(tostorebackupdata, fullfilename & ".restore", True)
                    'Check if current database exists, Delete it
                    If File.Exists(fullfilename) Then
                        File.Delete(fullfilename)
                    End If
                    'Now, put the copy in its place
                    My.Computer.FileSystem.MoveFile(fullfilename & ".restore", fullfilename)
                    MessageBox.Show("Database restored successfully", "REMS DB", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Restore not successfull. Please try again later", "REMS DB", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If Not bwerror_backup_restore.IsBusy Then bwerror_backup_restore.RunWorkerAsync()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a background thread so sending the report does not block the window; it must not
    ''' touch form controls.
    ''' </summary>
    Private Sub bwerror_backup_restore_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_backup_restore.DoWork
        RealEstate.sendErrorReport()
    End Sub
End Class
