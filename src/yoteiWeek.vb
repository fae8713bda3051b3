' Drives a weekly appointment view. A 48-row, 7-day grid (DgWeek) mirrors a master table (DgAll)
' whose rows hold a key time, a notification time and the content. A warning grid (Dgkeikoku)
' lists appointments whose notification time has passed. The host assigns the grids and the
' MonthCalendar through the Ev properties; choosing a date sets StartDay, relabels the day columns
' and copies the matching DgAll rows in. Edits in DgWeek go through WriteYotei, which updates
' DgAll by key, sorts it and refreshes two summary text boxes. SaveYotei and LoadYotei persist
' DgAll, and CheckYotei followed by SyouninYotei flags due items and then either removes them or
' moves their notification time later.
Imports System
Imports System.Windows.Forms
Public Class YoteiWeek '週表示カレンダー
    ''' <summary>
    ''' First day of the displayed week: column 1 of DgWeek shows this day and column 7 the sixth
    ''' day after it.
    ''' </summary>
    Dim mStartDay As Date = Date.Today
    ''' <summary>
    ''' These are WithEvents fields, so assigning them through the Ev properties below is what
    ''' attaches this class's Handles procedures to the controls.
    ''' </summary>
    Private WithEvents DgWeek As DataGridView
    Private WithEvents DgAll As DataGridView
    Private WithEvents Dgkeikoku As DataGridView
    Private WithEvents MthClnder As MonthCalendar
    Sub New()
    End Sub
    Public Property EvDgKeikoku() As DataGridView
        Get
            Return Dgkeikoku
        End Get
        Set(ByVal value As DataGridView)
            Dgkeikoku = value
        End Set
    End Property
    Public Property EvDgWeek() As DataGridView
        Get
            Return DgWeek
        End Get
        Set(ByVal value As DataGridView)
            DgWeek = value
        End Set
    End Property
    Public Property EvDgAll() As DataGridView
        Get
            Return DgAll
        End Get
        Set(ByVal value As DataGridView)
            DgAll = value
        End Set
    End Property
    Public Property EvClnder() As MonthCalendar
        Get
            Return MthClnder
        End Get
        Set(ByVal value As MonthCalendar)
            MthClnder = value
        End Set
    End Property
    Public Property StartDay() As Date
        Get
            Return mStartDay
        End Get
        Set(ByVal value As Date)
            mStartDay = value
        End Set
    End Property
    ''' <summary>
    ''' Fills column 0 with 48 rows from 00:00 to 23:30 in 30-minute steps, so row k stands for k ×
    ''' 30 minutes after midnight, the mapping WriteYotei uses. Each call appends another 48 rows.
    ''' </summary>
    Public Sub LinedTime() '初期時刻
        Dim sjikan As String = "00:00:00"
        Dim timetoday As DateTime = Date.Today '今日
        For index = 0 To 47 '時間列
            EvDgWeek.Rows.Add(timetoday.ToString("HH:mm"))
            timetoday = timetoday.AddMinutes(30)
        Next
    End Sub
    Public Sub LinedDay() '初期日，曜日
        Dim dtToday As Date = StartDay
        Dim YoubiString As String()
        YoubiString = New String() {"(日)", "(月)", "(火)", "(水)", "(木)", "(金)", "(土)"}
        For index = 0 To 6 '必要数分だけ行う
            dtToday = StartDay.AddDays(index)
            ' DayOfWeek counts from Sunday as 0, in the same order as YoubiString, so a Wednesday
            ' picks the fourth entry.
            Dim youbi As DayOfWeek = dtToday.DayOfWeek
            EvDgWeek.Columns(index + 1).HeaderText = dtToday.ToString("dd日") & YoubiString(youbi) '曜日列追加
        Next
        ' Every day cell is blanked so the previous week's text does not stay; ReadYotei refills
        ' the cells for the new week.
        For i As Integer = 0 To DgWeek.Rows.Count - 1
            For j As Integer = 1 To DgWeek.Columns.Count - 1
                DgWeek.Rows(i).Cells(j).Value = "" '初期がっめクリア
            Next
        Next
    End Sub
    ''' <summary>
    ''' Row position in DgWeek encodes the time of day, so header clicks must not reorder it.
    ''' </summary>
    Public Sub NoSort()  '列種類設定
        Dim Column As DataGridViewColumn
        For Each Column In DgWeek.Columns
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' User sorting is allowed on DgAll; WriteYotei sorts it by column 0 again after every change.
    ''' </summary>
    Public Sub OnSort() '絶対日付にソートを許可
        Dim Column As DataGridViewColumn
        For Each Column In DgAll.Columns
            Column.SortMode = DataGridViewColumnSortMode.Automatic
        Next
    End Sub
    Public Sub AddWeekYotei(yotei As String, append As Boolean) '追加予定の記入
        ' The week start comes from the calendar selection, which SelectDay also copies into
        ' StartDay, so the dates checked here match the ones WriteYotei computes.
        Dim day As Date = MthClnder.SelectionStart
        ' Every selected day cell is checked, and each is compared with midnight today, so today
        ' is accepted.
        For Each sCell As DataGridViewCell In DgWeek.SelectedCells
            If sCell.ColumnIndex <> 0 AndAlso day.AddDays(sCell.ColumnIndex - 1) < System.DateTime.Today Then
                MessageBox.Show("今日以降の日付を指定してください。")
                Exit Sub
            End If
        Next
        Dim cCell As DataGridViewCell
        For Each cCell In DgWeek.SelectedCells '同じ値をセルに書く（選択時）
            If cCell.ColumnIndex <> 0 Then
                ' With append True the text and a line break follow any existing text, so one slot
                ' can hold several entries; with append False the text replaces it.
                If append = True Then
                    cCell.Value &= yotei & Environment.NewLine
                End If
                If append = False Then
                    cCell.Value = yotei
                End If
            End If
        Next
        ' DgAll is updated only after the week cells are written, for the same selected cells.
        WriteYotei(True) '予定の書き込み
    End Sub
    Public Sub InputYotei() '週表の複数予定記入や追加及び確認
        ' Column 0 holds the time labels, so a current cell there is rejected before any input is
        ' asked for.
        If DgWeek.CurrentCell.ColumnIndex = 0 Then
            MessageBox.Show("セルの選択範囲に誤りがあります。")
            Exit Sub
        End If
        Dim ipTest As String
        ipTest = InputBox("予定を入力してください！", "予定の入力", "", 200, 200)
        ' In Visual Basic a comparison with Nothing also matches the empty string, so both
        ' cancelling the box and confirming it empty end here.
        If ipTest = Nothing Then
            Exit Sub
        End If
        AddWeekYotei(ipTest, True) '複数予定の記入
    End Sub
    Public Sub DelYotei() '週表の複数予定の削除
        ' Blanking the cells and then calling WriteYotei(False) also removes the DgAll row of each
        ' selected slot, not just its text in the week view.
        If MessageBox.Show("予定を削除してもいいですか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim cCell As DataGridViewCell
            For Each cCell In DgWeek.SelectedCells
                If cCell.ColumnIndex <> 0 Then
                    cCell.Value = ""
                End If
            Next
            WriteYotei(False) '予定の書き込み
        End If
    End Sub
    Public Sub SelectDay(sender As Object, e As DateRangeEventArgs) Handles MthClnder.DateChanged, MthClnder.DateSelected '日付が選ばれたとき
        StartDay = MthClnder.SelectionStart
        LinedDay() '列見出し（曜日）
        ReadYotei() '週表に表示
    End Sub
    Private Sub SelectYotei(sender As Object, e As EventArgs) Handles DgWeek.Click '予定が選ばれたとき
        ' With several cells selected no single text can be shown, so the edit button stays
        ' disabled until one cell is chosen again.
        If DgWeek.GetCellCount(DataGridViewElementStates.Selected) > 1 Then
            FmYoteiW.txtYoteiWtoday.Text = "複数セルを選択中"
            FmYoteiW.btnYoteiWHen.Enabled = False
        Else
            If DgWeek.CurrentCell.ColumnIndex <> 0 Then
                FmYoteiW.txtYoteiWtoday.Text = DgWeek.CurrentCell.Value
            End If
            FmYoteiW.btnYoteiWHen.Enabled = True
        End If
    End Sub
    Private Sub SelectKakunin(sender As Object, e As EventArgs) Handles Dgkeikoku.Click '今日の予定にがるソルが選ばれたとき
        ' Column 3 is read as the done flag and column 4 as the delay. A row marked done gets a
        ' read-only delay cell, because SyouninYotei ignores the delay for such rows.
        Dim k As Integer = Dgkeikoku.CurrentCell.RowIndex
        FmKeikoku.txtTuuti.Text = "設定時刻：" & Dgkeikoku.Rows(k).Cells(0).Value & vbNewLine & "通知時刻：" & Dgkeikoku.Rows(k).Cells(1).Value & vbNewLine & "内容" & vbNewLine & Dgkeikoku.Rows(k).Cells(2).Value
        If Dgkeikoku.Rows(k).Cells(3).Value = True Then
            Dgkeikoku.Rows(k).Cells(4).ReadOnly = True
        Else
            Dgkeikoku.Rows(k).Cells(4).ReadOnly = False
        End If
    End Sub
    Private Sub btn_InputYotei(sender As Object, e As EventArgs) Handles DgWeek.DoubleClick '予定の入力DBクリック
        InputYotei()
    End Sub
    Public Sub WriteYotei(ByVal add As Boolean) '予定の書き込み
        Dim tTime As DateTime = System.DateTime.Today '書き込み用今日の時刻
        Dim tDay As DateTime
        Dim idTime As DateTime = tTime '初期値
        Dim str As String = "" '初期値
        Dim cCell As DataGridViewCell
        For Each cCell In DgWeek.SelectedCells '同一値を複数（選択）セルに記入
            Dim k As Integer = 0 '初期値
            ' Column c gives StartDay plus c − 1 days and row r gives r × 30 minutes after
            ' midnight; row 19 in column 3 maps to 09:30, two days after StartDay.
            tDay = StartDay.AddDays(cCell.ColumnIndex - 1) '日付算出（該当日付セル位置）
            idTime = tTime.AddMinutes(cCell.RowIndex * 30) '時刻算出（該当時刻行位置）
            ' The key takes the form "yyyy/MM/dd HH:mm".
            str = tDay.ToString("yyyy/MM/dd") & idTime.ToString(" HH:mm") '書き込み用日付＆時刻
            ' With add True, only a non-empty day cell is written. With add False, a day cell
            ' removes the DgAll row that has its key. An empty cell with add True is left alone.
            If cCell.ColumnIndex <> 0 AndAlso (cCell.Value <> "" And add) Then
                ' A row with the same key gets its content replaced and its notification time set
                ' back to the key, undoing any delay from SyouninYotei; if no key matched by the
                ' last pass, a new row with the key is added.
                For j As Integer = 0 To DgAll.Rows.Count - 1
                    If DgAll.Rows(j).Cells(0).Value = str Then
                        DgAll.Rows(j).Cells(0).Value = str
                        DgAll.Rows(j).Cells(1).Value = str
                        DgAll.Rows(j).Cells(2).Value = cCell.Value
                        Exit For
                    Else
                        If j = DgAll.Rows.Count - 1 Then
                            EvDgAll.Rows.Add(str) '日付と時刻を書き込む
                            DgAll.Rows(j).Cells(1).Value = str
                            DgAll.Rows(j).Cells(2).Value = cCell.Value
                        End If
                    End If
                Next
            ElseIf cCell.ColumnIndex <> 0 AndAlso add = False Then
                ' Only the first row carrying the key is removed.
                For j As Integer = 0 To DgAll.Rows.Count - 1
                    If DgAll.Rows(j).Cells(0).Value = str Then
                        DgAll.Rows.RemoveAt(j)
                        Exit For
                    End If
                Next
            End If
        Next
        ' Keys are fixed-width "yyyy/MM/dd HH:mm" text, so sorting column 0 as text also sorts by
        ' time. The early exit in ReadYotei depends on this order.
        DgAll.Sort(DgAll.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        LoadKinjitu(FmYoteiW.txtKinjitu) '今日の予定一覧に書き込み
        LoadEnchou(FmYoteiW.txtEnchou) '遅延中の予定一覧に書き込み
    End Sub
    ''' <summary>
    ''' Overwrites dat\yotei.txt under the current directory, one line per DgAll row. The loop stops
    ''' one row before the end, so the last grid row is never written.
    ''' </summary>
    Public Sub SaveYotei() 'yoteiファイルへ書き込み
        Dim dir As String
        dir = My.Computer.FileSystem.CurrentDirectory '書き込みディレクトリ
        Dim fName As String
        fName = dir & "\dat\yotei.txt" 'ファイル名指定
        Dim sw As IO.StreamWriter = Nothing
        Try
            sw = New IO.StreamWriter(fName, False, System.Text.Encoding.Default)
            Dim str, richstr As String
            For i As Integer = 0 To DgAll.Rows.Count - 2
                str = DgAll.Rows(i).Cells(2).Value
                richstr = str.Replace(ChrW(13) & ChrW(10), ";;").Replace(ChrW(10), ";;")
                ' Fields are joined by the two literal characters "\n", not by a line break. Line
                ' breaks inside the content, CR LF or LF alone, become ";;", so each appointment
                ' takes one file line.
                sw.WriteLine(DgAll.Rows(i).Cells(0).Value & "\n" & DgAll.Rows(i).Cells(1).Value & "\n" & richstr)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー2")
        Finally
            ' Closing in Finally flushes what was already written even when a later row raises an
            ' error.
            If sw IsNot Nothing Then sw.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rows from the file are appended without clearing DgAll, so calling this on a filled table
    ''' adds duplicate keys.
    ''' </summary>
    Public Sub LoadYotei() ' yoteiファイルを予定表へ読み出し
        Dim dir As String
        dir = My.Computer.FileSystem.CurrentDirectory 'ディレクトリ名
        Dim fName As String
        fName = dir & "\dat\yotei.txt" 'ファイル名指定
        Dim sr As IO.StreamReader = Nothing
        Try
            Dim line As String
            Dim strArr() As String
            sr = New IO.StreamReader(fName, System.Text.Encoding.Default)
            While True
                line = sr.ReadLine() '行読み込み
                If line Is Nothing Then
                    Exit While
                End If
                ' Splitting on the literal two characters that SaveYotei writes gives key,
                ' notification time and content. A line with fewer than three fields raises an
                ' error that ends the load and keeps the rows already read.
                strArr = Split(line, "\n") '行を項目ごとに配列に入れる
                Dim richStr As String
                richStr = strArr(2)
                ' Turns the ";;" markers written by SaveYotei back into line breaks.
                strArr(2) = richStr.Replace(";;", vbNewLine)
                EvDgAll.Rows.Add(strArr(0), strArr(1), strArr(2)) '予定DBへ文字列の受け渡し
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー1")
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try
    End Sub
    Public Sub ReadYotei() '予定表DBから週表へ書き込み
        For i As Integer = 0 To DgAll.Rows.Count - 1
            Dim tDay As Date = DgAll.Rows(i).Cells(0).Value
            ' The key is split into a date-only value and a time-only value, compared separately
            ' with the week days and with the time labels in column 0.
            Dim topDay As Date = CDate(tDay.ToString("yyyy/MM/dd"))
            Dim botDay As Date = CDate(tDay.ToString("HH:mm"))
            For j As Integer = 0 To 6
                ' Because DgAll is sorted ascending, the first row dated after the week ends the
                ' whole copy; rows dated before the week match no column.
                If topDay > StartDay.AddDays(6) Then
                    Exit Sub
                End If
                If topDay = StartDay.AddDays(j) Then
                    For k As Integer = 0 To DgWeek.Rows.Count - 1
                        If botDay = DgWeek.Rows(k).Cells(0).Value Then
                            DgWeek.Rows(k).Cells(j + 1).Value = DgAll.Rows(i).Cells(2).Value
                        End If
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Lists every DgAll row, not one day's rows, as its key time and content, and stops at the
    ''' first row whose key is empty or Nothing. An empty table shows a notice instead.
    ''' </summary>
    Public Sub LoadKinjitu(ByVal txtBox As TextBox) ' 今日の予定
        txtBox.Text = "" '表示クリア
        If DgAll.Rows.Count = 0 Then
            txtBox.Text = "予定は一件もありません。"
        End If
        For index As Integer = 0 To DgAll.Rows.Count - 1
            If DgAll.Rows(index).Cells(0).Value = "" Then
                Exit Sub
            End If
            txtBox.Text &= "設定時刻：" & DgAll.Rows(index).Cells(0).Value & vbNewLine & DgAll.Rows(index).Cells(2).Value & vbNewLine & vbNewLine
        Next
    End Sub
    ''' <summary>
    ''' Lists only the rows whose notification time differs from the key: those that SyouninYotei
    ''' moved later and WriteYotei has not yet reset.
    ''' </summary>
    Public Sub LoadEnchou(ByVal txtBox As TextBox) '予定表・所定時刻と通知時刻の差異を確認
        txtBox.Text = ""
        If DgAll.Rows.Count = 0 Then
            txtBox.Text = "予定は一件もありません。"
        End If
        For index As Integer = 0 To DgAll.Rows.Count - 1
            If DgAll.Rows(index).Cells(0).Value = "" Then
                Exit Sub
            End If
            If DgAll.Rows(index).Cells(0).Value <> DgAll.Rows(index).Cells(1).Value Then
                txtBox.Text &=
                 "設定時刻：" & DgAll.Rows(index).Cells(0).Value & vbNewLine &
                 "通知時刻：" & DgAll.Rows(index).Cells(1).Value & vbNewLine &
                 DgAll.Rows(index).Cells(2).Value & vbNewLine & vbNewLine
            End If
        Next
    End Sub
    ''' <summary>
    ''' Row 0 is removed as many times as there were rows, because the loop bound is read once at
    ''' the start; this empties the warning grid.
    ''' </summary>
    Public Sub keikokuCLS()
        If Dgkeikoku.Rows.Count > 0 Then
            For i As Integer = 0 To Dgkeikoku.Rows.Count - 1
                Dgkeikoku.Rows.RemoveAt(0)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds to the warning grid each DgAll row whose notification time is before now and whose key
    ''' is not listed yet. It then opens FmKeikoku if the grid has any rows, including rows from
    ''' earlier calls.
    ''' </summary>
    Public Sub CheckYotei()
        Dim nowTime As DateTime = System.DateTime.Now
        For index As Integer = 0 To DgAll.Rows.Count - 1
            If DgAll.Rows(index).Cells(0).Value = "" Then
                Exit For
            End If
            Dim tTime As Date = DgAll.Rows(index).Cells(1).Value
            ' Both times pass through "yyyy/MM/dd HH:mm" text, which drops seconds before the
            ' comparison with now.
            Dim dTime As Date = tTime.ToString("yyyy/MM/dd HH:mm")
            Dim pTime As Date = Date.Parse(DgAll.Rows(index).Cells(0).Value).ToString("yyyy/MM/dd HH:mm")
            If dTime < nowTime Then
                Dim t As Boolean = False
                For j As Integer = 0 To Dgkeikoku.Rows.Count - 1
                    ' Matching on the key keeps repeated checks from listing the same appointment
                    ' twice.
                    If Dgkeikoku.Rows(j).Cells(0).Value = DgAll.Rows(index).Cells(0).Value Then
                        t = True
                        Exit For
                    End If
                Next
                If t = False Then
                    EvDgKeikoku.Rows.Add(pTime, tTime, DgAll.Rows(index).Cells(2).Value)
                End If
            End If
        Next
        If EvDgKeikoku.Rows.Count > 0 Then
            FmKeikoku.Show()
        End If
    End Sub
    ''' <summary>
    ''' Applies the choices made in the warning grid to DgAll. A row marked done deletes every DgAll
    ''' row with its key; any other row moves that row's notification time to now plus its delay.
    ''' Dgkeikoku itself is left unchanged.
    ''' </summary>
    Public Sub SyouninYotei()
        If Dgkeikoku.Rows.Count > 0 Then
            For i As Integer = 0 To Dgkeikoku.Rows.Count - 1
                If Dgkeikoku.Rows(i).Cells(3).Value = True Then '完了時
                    ' Counting down keeps the remaining indices valid while rows are removed.
                    For j As Integer = DgAll.Rows.Count - 1 To 0 Step -1
                        If Dgkeikoku.Rows(i).Cells(0).Value = DgAll.Rows(j).Cells(0).Value Then
                            DgAll.Rows.RemoveAt(j)
                        End If
                    Next
                Else '次回予定有り及び次回時刻を延長(分)に記入
                    For y As Integer = DgAll.Rows.Count - 1 To 0 Step -1
                        If Dgkeikoku.Rows(i).Cells(0).Value = DgAll.Rows(y).Cells(0).Value Then
                            Dim nE As DateTime = System.DateTime.Now '現在時刻
                            Dim kN As Integer = 0 '初期化
                            ' An empty delay defaults to 0.5 and is written back into the cell.
                            If Dgkeikoku.Rows(i).Cells(4).Value = Nothing Then
                                Dgkeikoku.Rows(i).Cells(4).Value = 0.5
                            End If
                            ' The delay is read as hours and converted to minutes by Int, which
                            ' rounds down: 0.5 gives 30, 1.25 gives 75, and 0.01 gives 0, so the
                            ' notification time becomes now.
                            kN = Int(Single.Parse(Dgkeikoku.Rows(i).Cells(4).Value) * 60) '単精度変換幅分をセット
                            nE = nE.AddMinutes(kN) '予定時刻に単精度変換幅を延長（整数化）
                            ' Only the notification time changes and the key stays, so LoadEnchou
                            ' shows the row as delayed and CheckYotei lists it again once the new
                            ' time passes.
                            DgAll.Rows(y).Cells(1).Value = nE.ToString("yyyy/MM/dd HH:mm")
                        End If
                    Next
                End If
            Next
        End If
    End Sub
End Class
