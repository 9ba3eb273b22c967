' Entry point for an application timer. With no arguments it shows the settings form; given an
' existing .apt file it loads that file into the shared Status array and shows APT as a dialog,
' but only if the path in Status(0) exists. Status is stored as tab-separated text in code page
' 50220. ExtSet registers .apt so that opening such a file runs this executable with the file's
' path.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Module MainRu
    Public Status() As String

    <STAThread()> _
    Sub main(ByVal cmd() As String)
        Try
            If cmd.Length = 0 Then
                Dim Setting As New FormSetting
                Setting.ShowDialog()
                Exit Sub
            End If
            ' The shell splits an unquoted path that contains spaces, so the arguments are
            ' rejoined with spaces to rebuild it.
            Dim FileName As String = Join(cmd, " ")
            If Not File.Exists(FileName) Then Application.Exit() : Exit Sub
            ' Uppercasing makes the check case-insensitive; for example "x.Apt" becomes ".APT".
            Dim FileExtention As String = StrConv(Path.GetExtension(FileName), VbStrConv.Uppercase)
            If FileExtention <> ".APT" Then Application.Exit() : Exit Sub
            LoadFile(FileName)
            If Not File.Exists(Status(0)) Then Application.Exit() : Exit Sub
            Dim Ind As New APT
            Ind.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub
    Public Sub SaveFile(ByVal FileName As String)
        Try
            Dim Jis As Encoding = Encoding.GetEncoding(50220)
            ' Joined with tabs to match the split in LoadFile, so each entry keeps its index on
            ' reload.
            Dim Data As String = Join(Status, vbTab)
            Dim b() As Byte = Jis.GetBytes(Data)
            File.WriteAllBytes(FileName, b)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Sub LoadFile(ByVal FileName As String)
        Try
            Dim Jis As Encoding = Encoding.GetEncoding(50220)
            Dim b() As Byte = File.ReadAllBytes(FileName)
            Dim Data As String = Jis.GetString(b)
            Status = Data.Split(CChar(vbTab))
            ' Forces exactly eight entries: missing fields become Nothing and extra ones are
            ' dropped, so indexes 0 to 7 are valid.
            ReDim Preserve Status(7)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Sub ExtSet()
        Try
            Dim Ext As String = ".apt"
            ' The path is quoted so spaces survive, and %1 receives the path of the opened file.
            Dim Command As String = Chr(34) & Application.ExecutablePath & Chr(34) & " %1"
            Dim Name As String = Application.ProductName
            Dim Des As String = "Application Timer"
            Dim Category As RegistryKey = Registry.ClassesRoot.CreateSubKey(Ext)
            Category.SetValue("", Name)
            Category.Close()
            Category = Registry.ClassesRoot.CreateSubKey(Name)
            Category.SetValue("", Des)
            Category.Close()
            Category = Registry.ClassesRoot.CreateSubKey(Name & "\shell\open\command")
            Category.SetValue("", Command)
            Category.Close()
            Dim Icon As RegistryKey = Registry.ClassesRoot.CreateSubKey(Name & "\DefaultIcon")
            Icon.SetValue("", Application.StartupPath & "\Icon1.ico")
            Icon.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Module
