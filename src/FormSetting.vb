''' <summary>
''' Gathers eight settings from the form's controls into the shared Status array in a fixed order,
''' then has SaveFile write them to the path typed in TextBox6, where LoadFile reads them back by
''' position. Status must be filled before SaveFile is called. The second button only hands off to
''' ExtSet.
''' </summary>
Public Class FormSetting
#Region "イベントハンドラー"
    ''' <summary>
    ''' FormSetting_Load()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>起動時に選択肢の初期値をセット</remarks>
    Private Sub FormSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting both lists at their first item keeps SelectedIndex from being -1, so a save
        ' without a choice still writes "0".
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Button1_Click()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>設定を保存先のファイルに書き込む</remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Indexes 0 to 7 make eight fields, and any earlier contents are dropped. LoadFile reads
        ' them back by these positions.
        ReDim Status(7)
        Status(0) = TextBox1.Text
        Status(1) = TextBox2.Text
        ' The list position is stored rather than its text, so the third item is saved as "2".
        Status(2) = CStr(ComboBox1.SelectedIndex)
        Status(3) = TextBox3.Text
        Status(4) = CStr(ComboBox2.SelectedIndex)
        Status(5) = TextBox4.Text
        Status(6) = IIf(CheckBox1.Checked, "1", "0")
        Status(7) = TextBox5.Text
        SaveFile(TextBox6.Text)
    End Sub
    ''' <summary>
    ''' Button2_Click()
    ''' </summary>
    ''' <param name="sender">イベントの発生したオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>.apt ファイルを関連付ける</remarks>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExtSet()
    End Sub
#End Region
End Class
