' The jobs whose handlers do not end the program, run on a frmMain of this process.
Public Class FormTests
    <Fact>
    Public Sub StartShowsInstallPathProfilesPathAndEachProfile()
        Dim dir As String = NewInstall()
        ' Show runs Load, so the form's fields already hold what Load found for this install; the
        ' profiles path is the install path with "players\profiles\" appended, written with
        ' backslashes.
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            Assert.Equal(dir & "/cod4/", f.txtInstallPath.Text)
            Assert.Equal(dir & "/cod4/players\profiles\", f.txtProfilesPath.Text)
            Assert.Equal("All Profiles", f.cboProfiles.Text)
            ' The items are sorted before comparing, so only which names are offered is checked,
            ' not their order.
            Assert.Equal({"Alice", "All Profiles", "Bob"}, f.cboProfiles.Items.Cast(Of String)().OrderBy(Function(s) s))
        End Using
        ' With the profiles folder gone, a fresh form still offers "All Profiles" and selects it.
        Directory.Delete(dir & "/cod4/players/profiles", True)
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            Assert.Equal({"All Profiles"}, f.cboProfiles.Items.Cast(Of String)())
            Assert.Equal("All Profiles", f.cboProfiles.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithEmptyInstallPathSaysNotInstalled()
        ' The answer is armed before Show because the message box comes up during Load, inside
        ' Show; afterwards the form is hidden and lists no profiles.
        AnswerNext(DialogResult.OK)
        Using f As Call_of_Duty_4_Backup.frmMain = Show("")
            Assert.EndsWith(": COD 4 is not installed on this machine.  Please re-install COD 4 and try again!", Seen.Last())
            Assert.Empty(f.cboProfiles.Items)
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BackupToShowsTheFolderChosenInTheDialog()
        Dim dir As String = NewInstall()
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            ChooseFolder(f, dir & "/backup")
            Assert.Equal(dir & "/backup", f.txtBackupto.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BackupWithNoFolderChosenCopiesNothing()
        Dim dir As String = NewInstall()
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            ' With no backup folder chosen, Backup only warns, and backup/ stays empty.
            AnswerNext(DialogResult.OK)
            f.btnBackup.PerformClick()
            Assert.EndsWith(": You must make sure all text boxes are filled in", Seen.Last())
            Assert.Empty(Directory.GetFileSystemEntries(dir & "/backup"))
        End Using
    End Sub

    <Fact>
    Public Sub RestoreCopiesTheBackupFolderOverTheProfiles()
        Dim dir As String = NewInstall()
        ' Carol exists only in the backup, so finding her in the profiles after the restore shows
        ' the copy ran, and Alice surviving shows that it adds to the profiles rather than
        ' replacing them.
        Directory.CreateDirectory(dir & "/backup/Carol")
        File.WriteAllText(dir & "/backup/Carol/mpdata", "Carol's stats")
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            ' The first restore has no backup folder and only warns.
            AnswerNext(DialogResult.OK)
            f.btnRestore.PerformClick()
            Assert.EndsWith(": You must provide a backup location in order to restore your files!", Seen.Last())

            ChooseFolder(f, dir & "/backup")
            f.btnRestore.PerformClick()
            Assert.Equal("Carol's stats", File.ReadAllText(dir & "/cod4/players/profiles/Carol/mpdata"))
            Assert.True(Directory.Exists(dir & "/cod4/players/profiles/Alice"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesAProfileOnYesOnlyAndRefusesAllProfiles()
        Dim dir As String = NewInstall()
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            f.cboProfiles.SelectedItem = "Alice"
            ' Answering No leaves Alice on disk and in the list.
            AnswerNext(DialogResult.No)
            f.btnDelete.PerformClick()
            Assert.StartsWith("Delete Profile: You are about to delete the profile: 'Alice'", Seen.Last())
            Assert.True(Directory.Exists(dir & "/cod4/players/profiles/Alice"))
            Assert.Contains("Alice", f.cboProfiles.Items.Cast(Of String)())

            ' Answering Yes removes both the folder and the item, and the selection falls back to
            ' "All Profiles".
            AnswerNext(DialogResult.Yes)
            f.btnDelete.PerformClick()
            Assert.False(Directory.Exists(dir & "/cod4/players/profiles/Alice"))
            Assert.DoesNotContain("Alice", f.cboProfiles.Items.Cast(Of String)())
            Assert.Equal("All Profiles", f.cboProfiles.Text)

            ' With "All Profiles" selected, one OK answers the refusal, and Bob is untouched.
            AnswerNext(DialogResult.OK)
            f.btnDelete.PerformClick()
            Assert.EndsWith(": Coming in later version. You many not delete 'All Profiles' in this version", Seen.Last())
            Assert.True(Directory.Exists(dir & "/cod4/players/profiles/Bob"))

            ' Empty text is refused the same way as "All Profiles".
            f.cboProfiles.Text = ""
            AnswerNext(DialogResult.OK)
            f.btnDelete.PerformClick()
            Assert.EndsWith(": Coming in later version. You many not delete 'All Profiles' in this version", Seen.Last())
            Assert.True(Directory.Exists(dir & "/cod4/players/profiles/Bob"))

            f.cboProfiles.Text = "Carol"
            ' Carol has no folder, so two answers are queued: Yes confirms, then OK closes the
            ' message naming her path; the list keeps its order of "All Profiles" then Bob.
            AnswerNext(DialogResult.Yes, DialogResult.OK)
            f.btnDelete.PerformClick()
            Assert.EndsWith("players/profiles/Carol'.", Seen.Last())
            Assert.Equal({"All Profiles", "Bob"}, f.cboProfiles.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub ProfilesLinkWaitsForExplorerOnTheProfilesFolder()
        Dim dir As String = NewInstall()
        ' An explorer.exe that notes its argument only after a second.
        File.WriteAllText(dir & "/explorer.exe", "#!/bin/sh" & vbLf & "sleep 1; echo ""$1"" > ""$0.txt""" & vbLf)
        Run("chmod", "+x '" & dir & "/explorer.exe'")
        ' This puts the stub first on PATH for the rest of this process.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Using f As Call_of_Duty_4_Backup.frmMain = Show(dir)
            ' OnClick is protected, so it is reached by reflection to raise the label's Click.
            f.lblProfiles.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lblProfiles, {EventArgs.Empty})
            Assert.Equal(dir & "/cod4/players/profiles/", File.ReadAllText(dir & "/explorer.exe.txt").TrimEnd())
        End Using
    End Sub
End Class
