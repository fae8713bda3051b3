''' <summary>
''' Tests for the weekly schedule grid DgYoteiW and its backing table DgMastar. They cover showing
''' stored appointments, entering, changing, deleting, saving and reloading them, the two text
''' lists, and the reminder window. Most tests open the week of 2099/01/15, where column c is day
''' 14+c and row r is r×30 minutes.
''' </summary>
Public Class ScheduleTests
    ''' <summary>
    ''' One yotei.txt line holds set time, notify time and text. VB strings have no escapes, so "\n"
    ''' here is a literal backslash and n.
    ''' </summary>
    Private Const Meet As String = "2099/01/17 09:30\n2099/01/17 09:30\nmeet"
    ''' <summary>
    ''' Cell text entered through AddWeekYotei is expected to end with this newline.
    ''' </summary>
    Private ReadOnly NL As String = Environment.NewLine

    ''' <summary>The schedule window, started on the week of 2099/01/15 (a Thursday).</summary>
    Private Function Week(Optional yotei As String = "") As FmYoteiW
        ' Fresh writes the given yotei.txt before the form loads and reads it.
        Fresh(yotei:=yotei)
        My.Forms.FmYoteiW.Show()
        My.Forms.FmYoteiW.MonthCalendar1.SetDate(#1/15/2099#)
        Return My.Forms.FmYoteiW
    End Function

    <Fact>
    Sub WeekView_FromThePickedDate_ShowsStoredAppointmentsInTheirCells()
        ' The 30th is outside the week of 15–21, so "later" must not appear in the grid.
        Fresh(yotei:=Meet & vbLf & "2099/01/30 10:00\n2099/01/30 10:00\nlater" & vbLf)
        My.Forms.FmMsct.Show()
        My.Forms.FmMsct.menu1.PerformClick()
        With My.Forms.FmYoteiW
            Assert.True(.pnlYotei.Visible)
            .MonthCalendar1.SetDate(#1/15/2099#)
            ' Headers read day and weekday: column 1 is the 15th (Thursday), column 7 the 21st
            ' (Wednesday).
            Assert.Equal("15日(木)", .DgYoteiW.Columns(1).HeaderText)
            Assert.Equal("21日(水)", .DgYoteiW.Columns(7).HeaderText)
            Assert.Equal("meet", .DgYoteiW(3, 19).Value)
            ' Only one non-time cell should be filled, which proves the 30th was left out.
            Assert.Equal(1, (From r As DataGridViewRow In .DgYoteiW.Rows, c As DataGridViewCell In r.Cells
                             Where c.ColumnIndex > 0 AndAlso CStr(c.Value) <> "").Count())
        End With
    End Sub

    <Fact>
    Sub Enter_WritesEachSelectedDayCell_UnderItsKey_AndOverwritesAnExistingKey()
        With Week()
            ' The current cell (3,19) and the selected (4,20), the 18th at 10:00, should each get
            ' a row. The selected cell (0,21) lies in the time column and should be skipped.
            .DgYoteiW.CurrentCell = .DgYoteiW(3, 19)
            .DgYoteiW(4, 20).Selected = True
            .DgYoteiW(0, 21).Selected = True
            .aYoteiW.AddWeekYotei("meet", True)
            .DgYoteiW.ClearSelection()
            .DgYoteiW.CurrentCell = .DgYoteiW(3, 19)
            ' A second entry at the same slot keeps one row for that key, whose text now holds
            ' both lines.
            .aYoteiW.AddWeekYotei("more", True)
            ' Row 42 × 30 minutes = 21:00 in the time column.
            Assert.Equal("21:00", .DgYoteiW(0, 42).Value)
            Assert.Equal({"2099/01/17 09:30|2099/01/17 09:30|meet" & NL & "more" & NL,
                          "2099/01/18 10:00|2099/01/18 10:00|meet" & NL}, RowsOf(.DgMastar))
        End With
    End Sub

    <Fact>
    Sub Change_ReplacesTheClickedCell_AndIsOffForSeveralCells()
        With Week(Meet & vbLf)
            .DgYoteiW.CurrentCell = .DgYoteiW(3, 19)
            ' Clicking the grid should copy the current cell's text into the edit box.
            Raise(.DgYoteiW, "OnClick", EventArgs.Empty)
            Assert.Equal("meet", .txtYoteiWtoday.Text)
            .txtYoteiWtoday.Text = "moved"
            ' The change button rewrites the cell and saves at once, so yotei.txt already holds
            ' the new text.
            .btnYoteiWHen.PerformClick()
            Assert.Equal("moved", .DgYoteiW(3, 19).Value)
            Assert.Equal({"2099/01/17 09:30\n2099/01/17 09:30\nmoved"}, File.ReadAllLines("dat/yotei.txt"))
            .DgYoteiW(4, 19).Selected = True
            Raise(.DgYoteiW, "OnClick", EventArgs.Empty)
            ' With two cells selected, the change button should be disabled.
            Assert.False(.btnYoteiWHen.Enabled)
        End With
    End Sub

    <Fact>
    Sub Delete_ClearsTheSelectedCells_AndRemovesTheirRows()
        With Week(Meet & vbLf & "2099/01/18 09:30\n2099/01/18 09:30\nstay" & vbLf)
            .DgYoteiW.CurrentCell = .DgYoteiW(3, 19)
            ' What DelYotei does after its Yes/No box is answered Yes.
            .DgYoteiW(3, 19).Value = ""
            .aYoteiW.WriteYotei(False)
            Assert.Equal({"2099/01/18 09:30|2099/01/18 09:30|stay"}, RowsOf(.DgMastar))
        End With
    End Sub

    <Fact>
    Sub Keep_SavedAppointmentsComeBack_MultiLineOnesWhole()
        With Week()
            .DgYoteiW.CurrentCell = .DgYoteiW(3, 19)
            .aYoteiW.AddWeekYotei("a" & vbLf & "b", True)
            .DgYoteiW.CurrentCell = .DgYoteiW(5, 2)
            .aYoteiW.AddWeekYotei("c", True)
            .aYoteiW.SaveYotei()
        End With
        ' Two appointments give two lines, so the inner line break of "a" & vbLf & "b" is encoded,
        ' not written raw.
        Assert.Equal(2, File.ReadAllLines("dat/yotei.txt").Length)
        ' A second Week call reloads from the saved text, as at a new start.
        With Week(File.ReadAllText("dat/yotei.txt"))
            Assert.Equal({"2099/01/17 09:30|2099/01/17 09:30|a" & vbCrLf & "b" & vbCrLf,
                          "2099/01/19 01:00|2099/01/19 01:00|c" & vbCrLf}, RowsOf(.DgMastar))
            ' Column 5, row 2 is the 19th at 01:00.
            Assert.Equal("c" & vbCrLf, .DgYoteiW(5, 2).Value)
        End With
    End Sub

    <Fact>
    Sub Lists_ShowAllAppointments_AndThePostponedOnes()
        With Week(Meet & vbLf & "2099/01/18 10:00\n2099/01/18 12:00\nlate" & vbLf)
            ' txtKinjitu should list every appointment under its set time.
            Assert.Contains("設定時刻：2099/01/17 09:30", .txtKinjitu.Text)
            Assert.Contains("meet", .txtKinjitu.Text)
            Assert.Contains("設定時刻：2099/01/18 10:00", .txtKinjitu.Text)
            ' txtEnchou should list only "late", whose notify time (12:00) differs from its set
            ' time (10:00).
            Assert.DoesNotContain("meet", .txtEnchou.Text)
            Assert.Contains("通知時刻：2099/01/18 12:00", .txtEnchou.Text)
            Assert.Contains("late", .txtEnchou.Text)
        End With
    End Sub

    <Fact>
    Sub Reminders_ListOverdueOnce_RemoveApproved_PostponeTheRest()
        Dim w = Week("2020/01/01 09:00\n2020/01/01 09:00\ndone" & vbLf &
                     "2020/01/01 09:00\n2020/01/01 09:00\ndone too" & vbLf &
                     "2020/01/02 09:00\n2020/01/02 09:00\nhalf" & vbLf &
                     "2020/01/03 09:00\n2020/01/03 09:00\ntwo" & vbLf &
                     "2020/01/04 09:00\n2099/01/01 00:00\nquiet" & vbLf)
        w.Timer1.Interval = 10
        ' With a 10 ms tick the overdue 2020 entries should open the reminder window. "quiet" is
        ' not due until 2099.
        Assert.True(Pump(Function() My.Forms.FmKeikoku.Visible))
        ' Timer1_Tick turns itself off once the reminder window shows.
        Assert.False(w.Timer1.Enabled)
        ' A repeated check must not add rows. The two entries sharing 2020/01/01 09:00 show as the
        ' single row "done".
        w.aYoteiW.CheckYotei()
        Dim before As Date = Now
        With My.Forms.FmKeikoku
            Assert.Equal({"done", "half", "two"}, From r As DataGridViewRow In .DgKeikoku.Rows Select CStr(r.Cells(2).Value))
            .DgKeikoku.CurrentCell = .DgKeikoku(2, 0)
            Raise(.DgKeikoku, "OnClick", EventArgs.Empty)
            Assert.Contains("done", .txtTuuti.Text)
            ' Column 3 approves row 0 ("done"). Column 4 set to "2" on row 2 ("two") postpones it
            ' by 2 hours.
            .DgKeikoku(3, 0).Value = True
            .DgKeikoku(4, 2).Value = "2"
            ' 確認 should hide the window, empty its grid and turn the schedule timer back on.
            .btnKakunin.PerformClick()
            Assert.False(.Visible)
            Assert.Equal(0, .DgKeikoku.Rows.Count)
        End With
        Assert.True(w.Timer1.Enabled)
        ' Approving "done" also removes "done too", which shares its key.
        Assert.Equal({"half", "two", "quiet"}, From r In RowsOf(w.DgMastar) Select r.Split("|"c)(2))
        ' "half" had no value in column 4 and is postponed by 30 minutes. The range runs from
        ' before+29 to Now+30 to allow for elapsed time.
        Assert.InRange(CDate(w.DgMastar(1, 0).Value), before.AddMinutes(29), Now.AddMinutes(30))
        Assert.InRange(CDate(w.DgMastar(1, 1).Value), before.AddMinutes(119), Now.AddMinutes(120))
        Assert.Equal(3, File.ReadAllLines("dat/yotei.txt").Length)
    End Sub
End Class
