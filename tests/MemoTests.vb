''' <summary>
''' Tests that step the mascot's memo bubble by button and by timer, and that add and delete memos
''' in the schedule window's memo list. They also check that memo.txt holds the result after each
''' change and after a new start.
''' </summary>
Public Class MemoTests
    <Fact>
    Sub Bubble_StepsOnBackAndRound_WithItsCount()
        ' The ";;" inside the second memo is expected to show as a line break in the bubble.
        Fresh("one" & vbLf & "two;;lines" & vbLf & "three" & vbLf)
        My.Forms.FmMsct.Show()
        With My.Forms.FmMsct
            Dim shown As New List(Of String)
            For i As Integer = 1 To 5
                .btnMemoNext.PerformClick()
                ' Carriage returns are dropped so the comparison depends only on line feeds.
                shown.Add(.txtShowMemo.Text.Replace(vbCr, ""))
            Next
            ' Five presses go one, two, three, then wrap back to one and two. Each shows its place
            ' as n/3.
            Assert.Equal({"one" & vbLf & "1/3", "two" & vbLf & "lines" & vbLf & "2/3", "three" & vbLf & "3/3",
                          "one" & vbLf & "1/3", "two" & vbLf & "lines" & vbLf & "2/3"}, shown)
            ' After the fifth press the bubble was on two (2/3), so one step back gives one (1/3).
            .btnMemoRet.PerformClick()
            Assert.Equal("one" & vbLf & "1/3", .txtShowMemo.Text.Replace(vbCr, ""))

            ' A 10 ms interval lets the memo timer advance the bubble within Pump's five seconds,
            ' from one to two.
            My.Forms.FmYoteiW.TimerMemo.Interval = 10
            My.Forms.FmYoteiW.TimerMemo.Enabled = True
            Assert.True(Pump(Function() .txtShowMemo.Text.EndsWith("2/3")))
        End With
    End Sub

    <Fact>
    Sub MemoList_AddsAndDeletes_AndComesBackAtTheNextStart()
        Dim dat = Fresh("keep" & vbLf)
        My.Forms.FmMsct.Show()
        ' This menu item should show the memo group and hide the schedule panel.
        My.Forms.FmMsct.menu2.PerformClick()
        With My.Forms.FmYoteiW
            Assert.True(.gpMemo.Visible)
            Assert.False(.pnlYotei.Visible)
            .txtMemo.Text = "a" & vbLf & "b"
            .btnMemoAdd.PerformClick()
            .btnMemoAdd.PerformClick()
            ' Adding the same two-line text twice should leave a single "a;;b" entry. Delete with
            ' nothing selected should remove nothing.
            .listMemo.SelectedIndex = -1
            .btnMemoDel.PerformClick()
            Assert.Equal({"keep", "a;;b"}, File.ReadAllLines(Path.Combine(dat, "memo.txt")))
            .listMemo.SelectedIndex = 0
            .btnMemoDel.PerformClick()
        End With
        ' Clearing the default instance makes My.Forms build a new form, which reads memo.txt
        ' again as at a new start.
        My.Forms.FmYoteiW = Nothing
        My.Forms.FmYoteiW.Show()
        Assert.Equal({"a;;b"}, My.Forms.FmYoteiW.listMemo.Items.Cast(Of String)())
    End Sub
End Class
