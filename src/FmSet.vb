Imports System.IO

Public Class FmSet

    Private Sub FmSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定画面のタスクバー表示や前面表示等のデフォルト値はアプリケーションの設定ファイルより取得する。

        '現在のディレクトリを取得する
        Dim curDir As String
        ' The working directory is used rather than the executable's folder, so every dat path
        ' here depends on where the program was started from.
        curDir = My.Computer.FileSystem.CurrentDirectory

        'マスコットのリストボックスを設定する
        GetAllFiles(curDir & "\dat\")

        ''ファイルパスを保持
        cmbSetPic.SelectedItem = FmMsct.MsctName

        '秒数入力コンボボックスのセット。
        '10秒間隔でセットしておく。
        For i As Integer = 10 To 180 Step 10
            ' This adds 18 entries, 10, 20 and so on up to 180.
            SetCmb1.Items.Add(i)
        Next

        'コンボボックスに保存していた時間を選択
        SetCk1.Checked = My.Settings.SetZenmen
        SetCk2.Checked = My.Settings.SetMemoOn
        SetCk3.Checked = My.Settings.SetTask
        SetCmb1.SelectedItem = My.Settings.SetMemoTime
    End Sub

    Private Sub cmbSetPic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSetPic.SelectedIndexChanged
        Dim curDir As String
        curDir = My.Computer.FileSystem.CurrentDirectory

        ' The list holds bare file names, so the path is rebuilt from the same dat folder that
        ' GetAllFiles read.
        SetPicMsct.ImageLocation = curDir & "\dat\" & cmbSetPic.SelectedItem
    End Sub

    Private Sub GetAllFiles(ByVal sourDirectory As String)
        Dim str, str1 As String
        Dim strAry() As String
        ' Clearing first means a second load does not duplicate the entries.
        cmbSetPic.Items.Clear()
        Try
            'ファイル一覧の取得
            strAry = System.IO.Directory.GetFiles(sourDirectory, "*.bmp")
            'ディレクトリ末尾に「\」を付ける
            str1 = sourDirectory
            If str1.EndsWith("\") = False Then
                str1 = str1 & "\"
            End If
            'ファイルの名前をコンボボックスへ追加する
            For Each str In strAry
                'GUIイベントを実行
                Application.DoEvents()
                cmbSetPic.Items.Add(System.IO.Path.GetFileName(str))
            Next str
        Catch ex As Exception
            ' A missing dat folder ends up here, leaving the list empty.
            System.Windows.Forms.MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveName()
        '設定画面でマスコットを変更した場合の設定ファイル作成処理
        '選択が無い場合は終わる
        If cmbSetPic.SelectedItem = "" Then
            Exit Sub
        End If

        Dim curDir As String
        curDir = My.Computer.FileSystem.CurrentDirectory
        Dim fname As String = curDir & "\dat\" & "Icon.txt"                              'ファイルパス

        Try
            ' False overwrites the file, and the system's default ANSI code page is used as the
            ' encoding.
            Dim writer As StreamWriter = New StreamWriter(fname, False, System.Text.Encoding.Default)     ', ファイルパス, 上書き, shift_... )
            ' The file holds a single line with the picture's file name.
            writer.WriteLine(cmbSetPic.SelectedItem)
            writer.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpend.Click, btnLocation.Click, btnSetPic.Click

        ' One handler serves all three buttons and branches on which one raised the event.
        If sender Is btnOpend Then

            '設定を保存してフォームを閉じる
            My.Settings.SetZenmen = SetCk1.Checked
            My.Settings.SetMemoOn = SetCk2.Checked
            ' The box's text counts, a typed value as well as a listed one. Int drops any fraction
            ' before storing, so the setting is always whole seconds; text that gives no whole second
            ' keeps the old setting.
            If IsNumeric(SetCmb1.Text) AndAlso Int(SetCmb1.Text) > 0 Then My.Settings.SetMemoTime = CInt(Int(SetCmb1.Text)) '秒数は小数点以下変換しておく
            My.Settings.SetTask = SetCk3.Checked

            ' The mascot's current position is also saved as the start position.
            My.Settings.SetLeft = CStr(FmMsct.Left)
            My.Settings.SetTop = CStr(FmMsct.Top)
            'アプリケーション設定へ書き込み
            My.Settings.Save()

            '設定を反映する
            SetConfig()

        ElseIf sender Is btnLocation Then
            'マスコットの現在位置を求め起動位置として保存
            My.Settings.SetLeft = CStr(FmMsct.Left)
            My.Settings.SetTop = CStr(FmMsct.Top)
            ' Returning here keeps the form open, and My.Settings.Save is not called on this path.
            Exit Sub

        ElseIf sender Is btnSetPic Then

            MessageBox.Show("マスコットキャラの変更は次回起動時に反映されます。")

            'Icon.txtの書き込み
            SaveName()

        End If

        'フォームを閉じる
        Me.Close()

    End Sub

    Public Sub SetConfig()
        '設定画面の内容をフォームに反映するコードを作成する

        Dim MaxHeightPixel As Integer
        Dim MaxWidhtPixel As Integer
        'ご自分の仕事用デスクトップ上でのみ動かすのが無難です。
        'スクリーンの垂直方向の解像度（ピクセル）を取得
        MaxHeightPixel = Screen.PrimaryScreen.Bounds.Height
        'スクリーンの水平方向の解像度（ピクセル）を取得
        MaxWidhtPixel = Screen.PrimaryScreen.Bounds.Width

        'マスコットの表示設定
        FmMsct.ShowInTaskbar = My.Settings.SetTask                   'タスクバーに表示するか
        FmMsct.TopMost = My.Settings.SetZenmen                       '常に前面で表示するか

        '起動座標の設定
        FmMsct.Top = CInt(My.Settings.SetTop)
        FmMsct.Left = CInt(My.Settings.SetLeft)

        'メモの設定？はじめはメモが起動時に全部表示していたため、その設定が必要そうだったが？結局使うのかな？
        If My.Settings.SetMemoOn = True Then
            '時間の管理
            FmYoteiW.TimerMemo.Enabled = True
            ' Seconds become milliseconds; for example, 30 gives 30000.
            FmYoteiW.TimerMemo.Interval = My.Settings.SetMemoTime * 1000                '秒数の設定
            'コントロールの表示
            FmMsct.txtShowMemo.Visible = True
            FmMsct.btnMemoNext.Visible = True
            FmMsct.btnMemoRet.Visible = True
            FmMsct.btnMemoDm.Visible = True
        Else
            '時間の管理
            FmYoteiW.TimerMemo.Enabled = False
            'コントロールの表示
            FmMsct.txtShowMemo.Visible = False
            ' Turning memos off hides the same four controls that the other branch shows.
            FmMsct.btnMemoRet.Visible = False
            FmMsct.btnMemoNext.Visible = False
            FmMsct.btnMemoDm.Visible = False
        End If

    End Sub

End Class
