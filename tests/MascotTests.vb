''' <summary>
''' Tests that drive the mascot window through its protected event methods and menu, then check
''' where it sits, which windows stay open, and what is saved to dat/yotei.txt. Each test first
''' calls Fresh, so the forms and data files start new.
''' </summary>
Public Class MascotTests
    <Fact>
    Sub Mascot_FollowsTheCursor_OnlyWhileTheLeftButtonIsDown()
        Fresh()
        My.Forms.FmMsct.Show()
        With My.Forms.FmMsct
            Cursor.Position = New Point(400, 300)
            Dim before As Point = .Location
            ' A move with no button held must leave the window where it was.
            Raise(My.Forms.FmMsct, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
            Assert.Equal(before, .Location)
            Raise(My.Forms.FmMsct, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
            ' With the left button held, the window's centre should land on the cursor at 400,300.
            ' One pixel is allowed either way because Width / 2 can fall on a half.
            Assert.InRange(.Left + .Width / 2, 399, 401)
            Assert.InRange(.Top + .Height / 2, 299, 301)
        End With
    End Sub

    <Fact>
    Sub End_ClosesEveryWindow_AndKeepsTheAppointments()
        Fresh()
        Dim msct As FmMsct = My.Forms.FmMsct
        msct.Show()
        Dim yoteiW As FmYoteiW = My.Forms.FmYoteiW
        ' 2099/01/15 is a Thursday, so column 1 is the 15th and column 3 is the 17th. At 30
        ' minutes a row, row 19 is 09:30.
        yoteiW.MonthCalendar1.SetDate(#1/15/2099#)
        yoteiW.DgYoteiW.CurrentCell = yoteiW.DgYoteiW(3, 19)
        yoteiW.aYoteiW.AddWeekYotei("meet", True)
        ' The title-bar close only hides this form, so it must stay undisposed.
        yoteiW.Close()
        Assert.False(yoteiW.IsDisposed)
        Assert.False(yoteiW.Visible)
        ' The end menu is expected to dispose every window and hide the tray icon.
        msct.menuEnd.PerformClick()
        Assert.True(yoteiW.IsDisposed)
        Assert.True(msct.IsDisposed)
        Assert.False(msct.NotifyIcon1.Visible)
        ' The three fields are joined by the literal two characters \n. The trailing ";;" stands
        ' for the line break the grid cell ends with.
        Assert.Equal({"2099/01/17 09:30\n2099/01/17 09:30\nmeet;;"}, File.ReadAllLines("dat/yotei.txt"))
    End Sub
End Class
