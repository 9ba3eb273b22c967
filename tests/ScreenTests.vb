Imports Microsoft.Win32

' Runs the settings screen, MainRu's file rules and the tray menu in the test's own process.
Public Class ScreenTests
    ''' <summary>
    ''' Each test gets its own fresh temporary folder, so files from other tests cannot leak into
    ''' its results.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName

    <Fact>
    Public Sub SaveWritesTheEightFieldsThatLoadFileReadsBack()
        Dim FileName As String = Path.Combine(Dir, "設定.apt")
        Using Setting As New FormSetting
            ' Showing the form runs its Load handler first, so the list positions set below are
            ' not reset to 0 afterwards.
            Setting.Show()
            Setting.TextBox1.Text = "C:\プログラム\起動.exe"
            Setting.TextBox2.Text = "2.5"
            Setting.ComboBox1.SelectedIndex = 2
            Setting.TextBox3.Text = "30"
            Setting.ComboBox2.SelectedIndex = 3
            Setting.TextBox4.Text = "後続.exe"
            Setting.CheckBox1.Checked = True
            Setting.TextBox5.Text = "次.apt"
            Setting.TextBox6.Text = FileName
            Setting.Button1.PerformClick()
        End Using
        ' Clearing Status first proves that LoadFile filled it, rather than the values Button1
        ' left behind.
        Status = Nothing
        LoadFile(FileName)
        Assert.Equal({"C:\プログラム\起動.exe", "2.5", "2", "30", "3", "後続.exe", "1", "次.apt"}, Status)
    End Sub

    <Fact>
    Public Sub AssociateButtonPointsTheAptTypeAtTheProgram()
        Using Setting As New FormSetting
            Setting.Show()
            Setting.Button2.PerformClick()
        End Using
        ' The default value of the .apt key names the file type, and that type's open command must
        ' be the quoted program path followed by %1.
        Dim Name As String = Registry.ClassesRoot.OpenSubKey(".apt").GetValue("")
        Assert.Equal(Chr(34) & Application.ExecutablePath & Chr(34) & " %1", Registry.ClassesRoot.OpenSubKey(Name & "\shell\open\command").GetValue(""))
    End Sub

    <Fact>
    Public Sub LoadFileKeepsEightFields()
        Dim FileName As String = Path.Combine(Dir, "a.apt")
        ' Ten tab-separated fields go in, and only the first eight are kept.
        File.WriteAllText(FileName, Join({"a", "b", "c", "d", "e", "f", "g", "h", "i", "j"}, vbTab))
        LoadFile(FileName)
        Assert.Equal({"a", "b", "c", "d", "e", "f", "g", "h"}, Status)
        File.WriteAllText(FileName, Join({"a", "b", "c"}, vbTab))
        LoadFile(FileName)
        ' With only three fields, the array still has eight slots, and the missing ones stay
        ' Nothing.
        Assert.Equal({"a", "b", "c", Nothing, Nothing, Nothing, Nothing, Nothing}, Status)
    End Sub

    <Fact>
    Public Sub TrayMenuEndEndsTheTimerBeforeTheProgramStarts()
        Dim Output As String = Path.Combine(Dir, "out.txt")
        ' The "30" delay keeps the script from starting during the test, so output appearing would
        ' mean the timer outlived the window.
        Status = {TimerJobTests.Script(Dir, "run", "echo run >> " & Output), "30", "0", "0", "0", "", "0", ""}
        Dim Ind As New APT
        ' BeginInvoke queues the click until after Shown, so the dialog's message loop is already
        ' running when the menu closes it.
        AddHandler Ind.Shown, Sub() Ind.BeginInvoke(New MethodInvoker(AddressOf Ind.終了ToolStripMenuItem.PerformClick))
        Ind.ShowDialog()
        Assert.True(Ind.IsDisposed)
        Assert.False(File.Exists(Output))
    End Sub
End Class
