''' <summary>
''' Tests the first start: the mascot should take its picture from Icon.txt and its position from
''' the settings, and the schedule window should open with its grid and memo list loaded.
''' </summary>
Public Class StartTests
    <Fact>
    Sub Start_ShowsThePictureOfIconTxt_AndJoinsTheScheduleWindow()
        Dim dat = Fresh("first note" & vbLf)
        ' Only the pixel at (0,0) is red, so a red transparency key shows that the key is taken
        ' from that corner.
        Using bmp As New Bitmap(40, 30)
            bmp.SetPixel(0, 0, Color.Red)
            bmp.Save(Path.Combine(dat, "red.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        File.WriteAllText(Path.Combine(dat, "Icon.txt"), "red.bmp" & vbLf)

        My.Forms.FmMsct.Show()

        With My.Forms.FmMsct
            Assert.Equal(40, .BackgroundImage.Width)
            Assert.Equal(Color.Red.ToArgb(), .TransparencyKey.ToArgb())
            Assert.Equal(CInt(My.Settings.SetLeft), .Left)
            Assert.Equal(CInt(My.Settings.SetTop), .Top)
        End With
        With My.Forms.FmYoteiW
            ' Showing the mascot should also show the schedule window, with its schedule panel up.
            Assert.True(.Visible)
            Assert.True(.pnlYotei.Visible)
            Assert.False(.gpMemo.Visible)
            ' 48 rows are 24 hours in 30-minute steps.
            Assert.Equal(48, .DgYoteiW.Rows.Count)
            Assert.Equal("first note", .listMemo.Items(0))
        End With
    End Sub
End Class
