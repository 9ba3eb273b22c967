' Runs the built program under Mono with an .apt file, as the file type's open command does.
Public Class TimerJobTests
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly Output As String = Path.Combine(Dir, "out.txt")

    ' Writes an executable shell script of the given lines.
    Friend Shared Function Script(ByVal Dir As String, ByVal Name As String, ByVal Body As String) As String
        Dim FileName As String = Path.Combine(Dir, Name & ".sh")
        File.WriteAllText(FileName, "#!/bin/sh" & vbLf & Body & vbLf)
        ' Waiting for chmod ensures the script is executable before any test starts it.
        Process.Start("chmod", "+x " & FileName).WaitForExit()
        Return FileName
    End Function

    Private Function Echo(ByVal Text As String) As String
        ' The script is named after its text. Echo("run") makes run.sh, which appends "run" to
        ' out.txt, so the line order shows the order of starts.
        Return Script(Dir, Text, "echo " & Text & " >> " & Output)
    End Function

    Private Function Apt(ByVal Name As String, ByVal ParamArray Fields() As String) As String
        Dim FileName As String = Path.Combine(Dir, Name)
        File.WriteAllText(FileName, Join(Fields, vbTab))
        Return FileName
    End Function

    ' The built program itself, not the copy that the test runner loads.
    Private Function Start(ByVal FileName As String) As Process
        ' CodeBase gives the built assembly's own path. It is quoted so a path with spaces stays
        ' one argument.
        Return Process.Start("mono", Chr(34) & New Uri(GetType(APT).Assembly.CodeBase).LocalPath & Chr(34) & " " & FileName)
    End Function

    ' Checks that the program ends by itself with exit code 0, and returns what the scripts wrote.
    Private Function Run(ByVal FileName As String) As String()
        Dim Prs As Process = Start(FileName)
        ' The 20-second limit fails the test if the program never ends by itself.
        Assert.True(Prs.WaitForExit(20000))
        Assert.Equal(0, Prs.ExitCode)
        ' No output file means no script ran, which is reported as an empty array.
        Return If(File.Exists(Output), File.ReadAllLines(Output), New String() {})
    End Function

    <Fact>
    Public Sub OnceRunsTheProgramAfterTheDelayAndEnds()
        Dim Clock As Stopwatch = Stopwatch.StartNew()
        Assert.Equal({"run"}, Run(Apt("once.apt", Echo("run"), "1", "0", "0", "0", "", "0", "")))
        ' A delay field of "1" must hold the start back for at least 1000 ms.
        Assert.True(Clock.ElapsedMilliseconds >= 1000)
    End Sub

    <Fact>
    Public Sub RepeatStartsTheProgramAgain()
        Dim Prs As Process = Start(Apt("repeat.apt", Echo("run"), "0.2", "0", "0", "1", "", "0", ""))
        ' In repeat mode with a 0.2 delay, the program must still be running after 3 seconds, and
        ' by then it should have started the script at least twice.
        Assert.False(Prs.WaitForExit(3000))
        Prs.Kill()
        Assert.True(File.ReadAllLines(Output).Length >= 2)
    End Sub

    <Fact>
    Public Sub StopTimerKillsTheProgramThenStartsTheFollowUp()
        Dim Program As String = Script(Dir, "long", "echo start >> " & Output & vbLf & "sleep 2" & vbLf & "echo late >> " & Output)
        ' The 0.5 stop value ends the 2-second script before it can write "late", and the
        ' follow-up then writes "next".
        Run(Apt("stop.apt", Program, "0.2", "0", "0.5", "2", Echo("next"), "1", ""))
        ' Waiting past the script's 2-second sleep shows that "late" never comes.
        Threading.Thread.Sleep(2500)
        Assert.Equal({"start", "next"}, File.ReadAllLines(Output))
    End Sub

    <Fact>
    Public Sub WaitForExitHoldsTheNextStepUntilTheProgramEnds()
        Dim Program As String = Script(Dir, "wait", "echo start >> " & Output & vbLf & "sleep 1" & vbLf & "echo end >> " & Output)
        ' Run returns once the program ends, but the follow-up script may not have written yet, so
        ' the sleep gives it time.
        Run(Apt("wait.apt", Program, "0.2", "1", "0", "2", Echo("next"), "1", ""))
        Threading.Thread.Sleep(1000)
        Assert.Equal({"start", "end", "next"}, File.ReadAllLines(Output))
    End Sub

    <Fact>
    Public Sub NextFileLoadsTheSecondAptAndRunsItsProgram()
        ' The upper-case .APT extension must still be accepted as the next file.
        Dim Second As String = Apt("second.APT", Echo("second"), "0.2", "0", "0", "0", "", "0", "")
        Assert.Equal({"first", "second"}, Run(Apt("first.apt", Echo("first"), "0.2", "0", "0", "3", "", "0", Second)))
    End Sub

    <Fact>
    Public Sub RefusedInputEndsWithNothingStarted()
        ' A .txt file must start nothing.
        Assert.Empty(Run(Apt("schedule.txt", Echo("run"), "0.2", "0", "0", "0", "", "0", "")))
        ' A program path that does not exist must also stop the follow-up, and the program must
        ' still exit with 0.
        Assert.Empty(Run(Apt("missing.apt", Path.Combine(Dir, "none.sh"), "0.2", "0", "0", "2", Echo("next"), "0", "")))
    End Sub
End Class
