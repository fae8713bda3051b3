Public Class FmYoteiW
    'メモと週間予定表の処理クラス
    Public aMemo As New Memo
    Public aYoteiW As New YoteiWeek

    Private Sub FmYoteiW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '週表・予定表DB・通知表・カレンダーを予定表クラスへ渡す
        aYoteiW.EvDgKeikoku = FmKeikoku.DgKeikoku
        aYoteiW.EvDgAll = DgMastar
        aYoteiW.EvDgWeek = DgYoteiW
        aYoteiW.EvClnder = MonthCalendar1
        aYoteiW.StartDay = MonthCalendar1.SelectionStart

        aYoteiW.LinedTime()
        aYoteiW.LinedDay()
        aYoteiW.NoSort()
        aYoteiW.OnSort()
        aYoteiW.LoadYotei()
        aYoteiW.ReadYotei()
        aYoteiW.LoadKinjitu(txtKinjitu)
        aYoteiW.LoadEnchou(txtEnchou)

        'メモの追加・削除ボタンを渡してメモを読み込む
        aMemo.AddButton = btnMemoAdd
        aMemo.DelButton = btnMemoDel
        aMemo.Load(listMemo)

        '通知の確認を始める
        Timer1.Enabled = True
    End Sub

    Private Sub btnYoteiW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYoteiWHen.Click, btnYoteiWDel.Click
        If sender Is btnYoteiWHen Then
            '選択中のセルの予定を書き換える
            aYoteiW.AddWeekYotei(txtYoteiWtoday.Text, False)
        ElseIf sender Is btnYoteiWDel Then
            aYoteiW.DelYotei()
        End If
        aYoteiW.SaveYotei()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Mono does not repaint the day headers that aYoteiW renames for the picked date.
        DgYoteiW.Invalidate()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        aYoteiW.CheckYotei()
        ' The check stays off while the 通知 window is up; its 確認 button turns it on again.
        If FmKeikoku.Visible Then
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub TimerMemo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMemo.Tick
        '次のメモをマスコットに表示する
        aMemo.ListtoText(listMemo, FmMsct.txtShowMemo)
    End Sub

    Private Sub FmYoteiW_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '予定をファイルへ保存する
        aYoteiW.SaveYotei()
        ' The title bar only hides this form, as its timers run the reminders and the memo bubble;
        ' 終了 makes it invisible before closing it, and then it closes.
        If e.CloseReason = CloseReason.UserClosing AndAlso Me.Visible Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
