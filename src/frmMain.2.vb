''' <summary>
''' Backs up and restores a player profile folder by copying it between an install location read
''' from the registry and a backup folder. The load handler sets InstallPath, and both copy handlers
''' append "players\profiles\" to it. SaveFileto starts as a fixed default path and is replaced only
''' by the folder-picker handler. Backup copies from the install folder to the backup folder, then
''' ends the program on success. Restore copies the other way and leaves the form open. Both copies
''' overwrite existing files.
''' </summary>
Public Class frmMain

    Dim InstallPath As String
    Dim SaveFileto As String = "C:\TEMP\Call of Duty Backup\"

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Try
            ' Overwrite is True, so a repeated backup replaces older copies; an ArgumentException
            ' from the path arguments is reported as a missing backup location.
            My.Computer.FileSystem.CopyDirectory(InstallPath + "players\profiles\", SaveFileto, True)
        Catch ex As ArgumentException
            MsgBox("You must provide a backup location in order to backup your files!")
            txtBackupto.Focus()
            Exit Sub
        Catch ex As IO.DirectoryNotFoundException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' End stops the process at once without any further event handlers running.
        MsgBox("Your backup is complete! Exiting...")
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InstallPath = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Activision\Call of Duty 4\", "InstallPath", "C:\Program Files\Activision\Call of Duty 4 - Modern Warfare\")
        ' A value missing under an existing key yields the supplied default path; a missing key
        ' yields Nothing, which VB compares as equal to "".
        If InstallPath <> "" Then
            txtInstallPath.Text = InstallPath
            txtProfilesPath.Text = InstallPath + "Profiles\"
        Else
            MsgBox("COD 4 is not installed on this machine.  Please re-install COD 4 and try again!")
        End If
    End Sub

    Private Sub btnBackupto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackupto.Click


        FolderBrowserDialog1.ShowDialog()
        ' The dialog result is not checked, so only an empty SelectedPath falls back to the
        ' default folder.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            SaveFileto = FolderBrowserDialog1.SelectedPath
            txtBackupto.Text = FolderBrowserDialog1.SelectedPath
        Else
            SaveFileto = "C:\TEMP\Call of Duty Backup\"
            txtBackupto.Text = SaveFileto
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
        Dispose()
    End Sub


    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Try
            ' Only a missing directory is caught here, and its message always points the user back
            ' to the backup location box.
            My.Computer.FileSystem.CopyDirectory(SaveFileto, InstallPath + "players\profiles\", True)
        Catch ex As IO.DirectoryNotFoundException
            MsgBox("You must provide a backup location in order to restore your files!")
            txtBackupto.Focus()
        End Try
    End Sub

    Private Sub lblBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBug.Click
        System.Diagnostics.Process.Start("mailto:elvavan@yahoo.com?subject=Call of Duty 4 Backup Suggestion/Bug")
    End Sub
End Class
