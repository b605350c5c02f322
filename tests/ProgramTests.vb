' The jobs that end the program, run on the built program as a child process on this display.
Public Class ProgramTests
    Implements IDisposable

    Private program, game As Process

    ' Ends the program and the game, should a test fail before they end.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each child As Process In {program, game}
            If child IsNot Nothing AndAlso Not child.HasExited Then child.Kill()
        Next
    End Sub

    ' Picks the home folder, backup/, in the folder dialog.
    Private Sub ChooseBackupFolder()
        Click("\.\.\.")
        Click("Browse For Folder", 100, 103)
        Click("OK")
    End Sub

    Private Sub AssertEnds()
        Assert.True(program.WaitForExit(20000), "the program did not end")
    End Sub

    <Fact>
    Public Sub StartEndsWhileTheGameRuns()
        Dim dir As String = NewInstall()
        game = Process.Start(New ProcessStartInfo("sh", "stubs/iw3mp.sh 60 '" & dir & "'") With {.UseShellExecute = False, .WorkingDirectory = Root})
        program = Start(dir)
        Click("COD4 is running")
        Click("OK")
        AssertEnds()
    End Sub

    <Fact>
    Public Sub BackupOfAllProfilesCopiesEachAndEnds()
        Dim dir As String = NewInstall()
        program = Start(dir)
        ChooseBackupFolder()
        Click("&Backup")
        Click("OK")
        AssertEnds()
        Assert.True(File.Exists(dir & "/backup/Alice/config_mp.cfg"))
        Assert.True(File.Exists(dir & "/backup/Bob/mpdata"))
    End Sub

    <Fact>
    Public Sub BackupOfOneProfileCopiesItIntoItsOwnFolder()
        Dim dir As String = NewInstall()
        program = Start(dir)
        ChooseBackupFolder()
        ' A profile that has no folder is refused, and the program stays for another.
        Click("All Profiles", 20, 8, "key ctrl+a type Carol")
        Click("&Backup")
        Click("OK")
        Click("All Profiles", 20, 8, "key ctrl+a type Bob")
        Click("&Backup")
        Click("OK")
        AssertEnds()
        Assert.True(File.Exists(dir & "/backup/Bob/mpdata"))
        Assert.False(Directory.Exists(dir & "/backup/Alice"))
        Assert.False(Directory.Exists(dir & "/backup/Carol"))
    End Sub

    <Fact>
    Public Sub ExitEnds()
        Dim dir As String = NewInstall()
        program = Start(dir)
        Click("E&xit")
        AssertEnds()
    End Sub
End Class
