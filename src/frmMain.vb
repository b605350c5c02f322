' Backs up, restores and deletes the game's player profile folders, working from the install path
' found in the registry when the form loads. Loading refuses to continue while a process named
' iw3mp is running, then fills the profile list with "All Profiles" followed by one entry per
' profile folder. Backup and restore both use the shared SaveFileto destination, which the folder
' browser sets or resets to its default. Every path is built by concatenation, so InstallPath is
' expected to end with a backslash.
Imports Microsoft.Win32
Imports System.IO
Imports System.Diagnostics

Public Class frmMain

    ''' <summary>
    ''' Set once in frmMain_Load; every handler appends "players\profiles\" directly to it, so a
    ''' value without a trailing backslash would produce a wrong path.
    ''' </summary>
    Dim InstallPath As String
    ''' <summary>
    ''' Shared by backup and restore. The folder browser replaces it, and a cancelled or empty
    ''' choice puts this default back.
    ''' </summary>
    Dim SaveFileto As String = "C:\TEMP\Call of Duty Backup\"
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' Runs only when a backup location has been typed or chosen. "All Profiles" copies the
        ' whole profiles folder, overwriting files of the same name.
        If cboProfiles.Text = "All Profiles" And Not txtBackupto.Text = "" Then

            Try
                My.Computer.FileSystem.CopyDirectory(InstallPath & "players\profiles\", SaveFileto, True)
            Catch ex As ArgumentException
                MsgBox("You must provide a backup location in order to backup your files!")
                txtBackupto.Focus()
                Exit Sub
            Catch ex As DirectoryNotFoundException
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' The program ends after a successful backup, so only one backup can be made per run.
            MsgBox("Your backup is complete! Exiting...")
            End

            'We are backing up individual profiles
        ElseIf (Not cboProfiles.Text = "All Profiles") And (Not txtBackupto.Text = "") Then
            Try
                ' Copies one profile into a subfolder of the same name. For example, profile "Bob"
                ' and SaveFileto "D:\Saves" give "D:\Saves\\Bob\"; Windows treats the doubled
                ' separator as a single one.
                My.Computer.FileSystem.CopyDirectory(InstallPath & "players\profiles\" & cboProfiles.Text & "\", SaveFileto & "\" & cboProfiles.Text & "\", True)
            Catch ex As ArgumentException
                MsgBox("You must provide a backup location in order to backup your files!")
                txtBackupto.Focus()
                Exit Sub
            Catch ex As DirectoryNotFoundException
                MsgBox(ex.Message)
                Exit Sub
            End Try

            MsgBox("Your backup is complete! Exiting...")
            End

        Else
            MsgBox("You must make sure all text boxes are filled in")
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Process.GetProcessesByName("iw3mp").Length = 0 Then
            ' If the key exists but has no such value, the default path is used. If the key is
            ' missing, GetValue returns Nothing, which VB compares as equal to "", so the else
            ' branch is taken.
            InstallPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Activision\Call of Duty 4\", "InstallPath", "C:\Program Files\Activision\Call of Duty 4 - Modern Warfare\")
            If InstallPath <> "" Then
                txtInstallPath.Text = InstallPath
                txtProfilesPath.Text = InstallPath & "players\profiles\"
                ' Added first so that index 0 is always "All Profiles"; the Load and Delete
                ' handlers both select index 0 and rely on this.
                cboProfiles.Items.Add("All Profiles")

                Dim di As New System.IO.DirectoryInfo(txtProfilesPath.Text)
                ' A missing profiles folder gives an empty array, which leaves only "All Profiles"
                ' in the list.
                Dim profileFolders As System.IO.DirectoryInfo() = If(di.Exists, di.GetDirectories(), New System.IO.DirectoryInfo() {})
                Dim profileFolder As System.IO.DirectoryInfo

                For Each profileFolder In profileFolders
                    ' Each item is the folder's name. Backup and delete append that text to the
                    ' profiles path.
                    cboProfiles.Items.Add(profileFolder.Name)
                Next

                cboProfiles.SelectedIndex = 0

            Else
                MsgBox("COD 4 is not installed on this machine.  Please re-install COD 4 and try again!")
                Me.Close()
            End If
        Else
            ' With no buttons given, MsgBox shows only OK, and its OK result has the same value as
            ' DialogResult.OK.
            Dim Answer As DialogResult = MsgBox("You must close COD4 before running this utility", , "COD4 is running")
            If Answer = DialogResult.OK Then
                Me.Dispose()
                End
            End If
        End If
    End Sub

    Private Sub btnBackupto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackupto.Click
        FolderBrowserDialog1.ShowDialog()

        ' The dialog's result is ignored; only SelectedPath decides whether the default location
        ' is restored.
        If Not FolderBrowserDialog1.SelectedPath = "" Then
            SaveFileto = FolderBrowserDialog1.SelectedPath
            txtBackupto.Text = FolderBrowserDialog1.SelectedPath
        Else
            SaveFileto = "C:\TEMP\Call of Duty Backup\"
            txtBackupto.Text = SaveFileto
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Dispose alone would not stop the program; End ends the whole process.
        Me.Dispose()
        End
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        'on restore, we are restoring ALL profiles
        Try
            ' Restores everything under SaveFileto into the profiles folder and overwrites
            ' existing files. Only a missing directory is caught here.
            My.Computer.FileSystem.CopyDirectory(SaveFileto, InstallPath & "players\profiles\", True)
        Catch ex As DirectoryNotFoundException
            MsgBox("You must provide a backup location in order to restore your files!")
            txtBackupto.Focus()
        End Try

    End Sub

    Private Sub lblBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBug.Click
        System.Diagnostics.Process.Start("mailto:elvavan@yahoo.com?subject=Call of Duty 4 Backup Suggestion/Bug")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim DeleteProfile As DialogResult

        ' An empty name would be the whole profiles folder, so it is refused like "All Profiles".
        If cboProfiles.Text = "All Profiles" Or cboProfiles.Text = "" Then
            MsgBox("Coming in later version. You many not delete 'All Profiles' in this version")
        Else
            ' A Yes answer from MsgBox has the same value as DialogResult.Yes, so the comparison
            ' works.
            DeleteProfile = MsgBox("You are about to delete the profile: '" & cboProfiles.Text & "'" & vbNewLine & "Are you sure you want to delete this profile?", MsgBoxStyle.YesNo, "Delete Profile")
            If DeleteProfile = DialogResult.Yes Then
                Try
                    ' Deletes the profile folder and everything inside it. The name comes from the
                    ' combo box text, which must match an existing folder.
                    Directory.Delete(txtProfilesPath.Text & cboProfiles.Text, True)
                Catch ex As DirectoryNotFoundException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' The item is removed only after the delete succeeds, and the selection then goes
                ' back to "All Profiles".
                cboProfiles.Items.Remove(cboProfiles.SelectedItem)
                cboProfiles.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub lblProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProfiles.Click
        Dim explorer As Process = System.Diagnostics.Process.Start("explorer.exe", Path.GetFullPath(txtProfilesPath.Text))
        ' Blocks the form until that explorer process exits.
        explorer.WaitForExit()
        explorer.Dispose()
    End Sub
End Class
