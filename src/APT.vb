' Runs a configured program from a tray icon, using settings read from the Status array. When the
' form loads, Timer1 is armed for Status(1) seconds. On that tick the program Status(0) is
' started. Depending on Status(2), the code then waits for the program to exit or to go idle. Next
' it either arms Timer2 for Status(3) seconds or goes straight to Step3. Step3 can kill the
' program, and then repeats, starts a follow-up program, chains to another .apt file, or closes.
Imports System.IO
Public Class APT
    ''' <summary>
    ''' Holds the most recently started process; Timer1_Tick disposes it before replacing it, and
    ''' Step3 checks it before killing.
    ''' </summary>
    Private Prs As Process
#Region "イベントハンドラー"
    ''' <summary>
    ''' 終了ToolStripMenuItem_Click()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>終了処理</remarks>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' APT_Load()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>起動時にタイマーセット</remarks>
    Private Sub APT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With Timer1
                ' Status(1) is in seconds, so "5" gives 5000 ms; any failure here, such as an
                ' unreadable setting, is caught and goes to Step3.
                .Interval = Val(Status(1)) * 1000
                .Enabled = True
            End With
            NotifyIcon1.Text = Path.GetFileNameWithoutExtension(Status(0))
        Catch ex As Exception
            Step3()
        End Try
    End Sub
    ''' <summary>
    ''' Timer1_Tick()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>タイマー発生時のシーケンス処理</remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Timer1 is disabled first so it does not fire again while this sequence runs;
            ' WaitForExit and WaitForInputIdle block the UI thread.
            Timer1.Enabled = False
            If Prs IsNot Nothing Then Prs.Dispose() : Prs = Nothing
            Prs = System.Diagnostics.Process.Start(Status(0))
            With NotifyIcon1
                ' "1" waits for the process to exit, "2" waits for input idle, and any other value
                ' continues at once.
                Select Case Status(2)
                    Case "1"
                        .BalloonTipText = "終了待ち"
                        .ShowBalloonTip(100)
                        Prs.WaitForExit()
                    Case "2"
                        .BalloonTipText = "アイドリング待ち"
                        .ShowBalloonTip(100)
                        Prs.WaitForInputIdle()
                End Select
                ' A nonzero Status(3) delays Step3, so "10" arms Timer2 for 10000 ms; zero or
                ' non-numeric text runs Step3 immediately.
                If Val(Status(3)) <> 0 Then
                    .BalloonTipText = "停止タイマ動作"
                    .ShowBalloonTip(100)
                    With Timer2
                        .Interval = Val(Status(3)) * 1000
                        .Enabled = True
                    End With
                Else
                    Step3()
                End If
            End With
        Catch ex As Exception
            ' Failures such as a missing file in Process.Start, or WaitForInputIdle on a process
            ' without a window, still reach Step3.
            Step3()
        End Try
    End Sub
    ''' <summary>
    ''' Timer2_Tick()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>タイマー発生時のシーケンス処理</remarks>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            ' Disabling Timer2 makes it a one-shot delay.
            Timer2.Enabled = False
            Step3()
        Catch ex As Exception
            Step3()
        End Try
    End Sub
    ''' <summary>
    ''' Step3()
    ''' </summary>
    ''' <remarks>Step3処理</remarks>
    Private Sub Step3()
        Try
            With NotifyIcon1
                ' Skips Kill when no program was started or it has already exited, so the next step
                ' runs.
                If Status(6) = "1" AndAlso Prs IsNot Nothing AndAlso Not Prs.HasExited Then Prs.Kill()
                ' Status(4) picks the next action: "1" repeats, "2" launches Status(5) and closes,
                ' "3" chains to the file Status(7), and anything else closes.
                Select Case Status(4)
                    Case "1"
                        .BalloonTipText = "リピートします。"
                        .ShowBalloonTip(100)
                        ' The repeat reuses the interval Timer1 already has.
                        Timer1.Enabled = True
                    Case "2"
                        Prs = System.Diagnostics.Process.Start(Status(5))
                        Me.Dispose()
                    Case "3"
                        .BalloonTipText = "リピートします。"
                        .ShowBalloonTip(100)
                        ' The extension is uppercased so ".apt" also passes; a wrong extension or
                        ' a missing file exits the whole application.
                        If StrConv(Path.GetExtension(Status(7)), VbStrConv.Uppercase) <> ".APT" Then Application.Exit() : Exit Sub
                        If Not (File.Exists(Status(7))) Then Application.Exit() : Exit Sub
                        ' The file is loaded before the interval is set, so Timer1 uses Status(1)
                        ' as it stands after loading.
                        LoadFile(Status(7))
                        With Timer1
                            .Interval = Val(Status(1)) * 1000
                            .Enabled = True
                        End With
                    Case Else : Me.Dispose()
                End Select
            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
