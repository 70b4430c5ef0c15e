Imports System.IO

' 005 FL_SentinelHaspCheck: the program run from its start, in a working folder with or without Test.txt.
Public Class SentinelHaspCheckTests

    ''' <summary>
    ''' Run starts the built program under mono in the given working folder, waits up to 30 seconds
    ''' and fails the test if it has not exited by then, so a hung program cannot block the suite;
    ''' the exit code is read only after exit.
    ''' </summary>
    Private Shared Function Run(ByVal folder As String, ByVal ParamArray args As String()) As Integer
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FL_SentinelHaspCheck.exe")
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args)) With {
            .WorkingDirectory = folder, .UseShellExecute = False}
        Using p As Process = Process.Start(info)
            Assert.True(p.WaitForExit(30000))
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' Single() throws unless exactly one file ending in SentinelHaspCK.txt exists, so a test must
    ''' delete the step file before a second run that writes another.
    ''' </summary>
    Private Shared Function StepFile(ByVal folder As String) As String
        Return File.ReadAllText(Directory.GetFiles(folder, "*SentinelHaspCK.txt").Single())
    End Function

    <Fact>
    Public Sub Key_check_without_key_ends_and_writes_its_steps()
        Dim folder As String = TestEnv.NewFolder()
        ' With no Test.txt in the working folder, the run still exits 0 but leaves the folder
        ' empty, so no step file is written.
        Assert.Equal(0, Run(folder, "FL_sHaspCK=PRJ1=1"))
        Assert.Empty(Directory.GetFiles(folder))
        ' An empty Test.txt is enough; its presence alone makes the next run write the step file.
        File.WriteAllText(Path.Combine(folder, "Test.txt"), "")
        Assert.Equal(0, Run(folder, "FL_sHaspCK=PRJ1=1"))
        Dim steps As String = StepFile(folder)
        ' The argument FL_sHaspCK=PRJ1=1 is split on "=" into the command, the ProNo and the
        ' Setfeature value, each logged by name.
        Assert.Contains("strCmd=FL_sHaspCK/ProNo=PRJ1/Setfeature=1", steps)
        ' With no key attached, the check logs its failure mark and never reaches the 起動 entry.
        Assert.Contains("SentinelHasp ×", steps)
        Assert.DoesNotContain("起動", steps)
    End Sub

    <Fact>
    Public Sub Other_command_or_none_ends()
        Dim folder As String = TestEnv.NewFolder()
        File.WriteAllText(Path.Combine(folder, "Test.txt"), "")
        ' Any command other than FL_sHaspCK logs only the command and ProNo, and no
        ' SentinelHaspチェック step.
        Assert.Equal(0, Run(folder, "OTHER=PRJ1=1"))
        Dim steps As String = StepFile(folder)
        Assert.Contains("strCmd=OTHER/ProNo=PRJ1", steps)
        Assert.DoesNotContain("SentinelHaspチェック", steps)
        ' The first step file is removed so that StepFile finds exactly one after the next run.
        File.Delete(Directory.GetFiles(folder, "*SentinelHaspCK.txt").Single())
        ' With no arguments, the whole step file is just the command count line, so nothing else
        ' is logged.
        Assert.Equal(0, Run(folder))
        Assert.Equal("コマンド数=1" & vbCrLf, StepFile(folder))
    End Sub
End Class
