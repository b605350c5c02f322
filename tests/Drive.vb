' Gives each test its own install and backup folder, and drives the program: in this process,
' answering its modal forms with a timer, or as a child process clicked with xdotool.
Module Drive
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../"))
    ' The caption and text of each message box answered in this process.
    Public ReadOnly Seen As New List(Of String)

    Sub New()
        ' This process reads and writes a registry of its own, never the machine's.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "registry"))
    End Sub

    ' A temp folder holding cod4/ with the profiles Alice and Bob and registry/ pointing at it
    ' (the install stand-in), and an empty backup/.
    Function NewInstall() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(dir & "/backup")
        Run("sh", "stubs/cod4-install.sh '" & dir & "/cod4'", dir & "/registry")
        Return dir
    End Function

    ' A frmMain of this process on the install, shown so that its Load runs.
    Function Show(dir As String) As Call_of_Duty_4_Backup.frmMain
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Activision\Call of Duty 4\", "InstallPath", If(dir = "", "", dir & "/cod4/"))
        Dim f As New Call_of_Duty_4_Backup.frmMain()
        f.Show()
        Return f
    End Function

    ' Answers the next modal forms of this process with results, one each.
    Sub AnswerNext(ParamArray results As DialogResult())
        Dim t As New Timer With {.Interval = 100}
        Dim answered As New List(Of Form)
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms
                                   If o.Modal AndAlso Not answered.Contains(o) Then
                                       answered.Add(o)
                                       If answered.Count = results.Length Then t.Dispose()
                                       Dim text As FieldInfo = o.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If text IsNot Nothing Then Seen.Add(o.Text & ": " & CStr(text.GetValue(o)))
                                       o.DialogResult = results(answered.Count - 1)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ' Opens the folder dialog with "..." and takes folder in it with OK.
    Sub ChooseFolder(f As Call_of_Duty_4_Backup.frmMain, folder As String)
        f.FolderBrowserDialog1.SelectedPath = folder
        AnswerNext(DialogResult.OK)
        f.btnBackupto.PerformClick()
    End Sub

    ' Starts the built program on the install as a person would: stubs/ on PATH, and backup/ as
    ' the home folder, which the folder dialog offers as "Personal".
    Function Start(dir As String) As Process
        Dim p As New ProcessStartInfo("mono", "CallofDuty4Backup.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        p.EnvironmentVariables("MONO_REGISTRY_PATH") = dir & "/registry"
        p.EnvironmentVariables("MONO_IOMAP") = "all"
        p.EnvironmentVariables("HOME") = dir & "/backup"
        p.EnvironmentVariables("PATH") = Root & "stubs:" & Environment.GetEnvironmentVariable("PATH")
        Return Process.Start(p)
    End Function

    ' Waits for the window named name and clicks it at (x, y), then runs the xdotool commands then.
    Sub Click(name As String, Optional x As Integer = 5, Optional y As Integer = 5, Optional thenDo As String = "")
        Run("xdotool", "search --sync --onlyvisible --name '^" & name & "$' mousemove --window %1 " & x & " " & y & " click 1 sleep 0.3 " & thenDo)
    End Sub

    Sub Run(file As String, args As String, Optional registry As String = Nothing)
        Dim p As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .WorkingDirectory = Root, .RedirectStandardOutput = True}
        If registry IsNot Nothing Then p.EnvironmentVariables("MONO_REGISTRY_PATH") = registry
        Using child As Process = Process.Start(p)
            If Not child.WaitForExit(20000) Then child.Kill() : Assert.Fail(file & " " & args & " did not end")
            Assert.Equal(0, child.ExitCode)
        End Using
    End Sub
End Module
