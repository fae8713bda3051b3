''' <summary>
''' Tests for the settings window: it stores the mascot position, applies the memo and taskbar
''' options and the memo interval, and writes the picture name to Icon.txt. One test also checks
''' that settings saved before they are ever set keep their values.
''' </summary>
Public Class SettingsTests
    <Fact>
    Sub Settings_EndStoresAndApplies_AndTheLocationIsKept()
        Fresh()
        My.Forms.FmMsct.Show()
        My.Forms.FmMsct.Location = New Point(123, 45)
        My.Forms.FmSet.Show()
        With My.Forms.FmSet
            ' The location is stored as strings, 123 and 45.
            .btnLocation.PerformClick()
            Assert.Equal({"123", "45"}, {My.Settings.SetLeft, My.Settings.SetTop})
            ' Unchecking SetCk2 should turn memos off, which hides the bubble and stops the memo
            ' timer. Checking SetCk3 should put the mascot in the taskbar.
            .SetCk2.Checked = False
            .SetCk3.Checked = True
            .btnOpend.PerformClick()
        End With
        Assert.False(My.Settings.SetMemoOn)
        Assert.False(My.Forms.FmMsct.txtShowMemo.Visible)
        Assert.False(My.Forms.FmYoteiW.TimerMemo.Enabled)
        Assert.True(My.Forms.FmMsct.ShowInTaskbar)
        With My.Forms.FmSet
            .Show()
            ' Reopening the window should show the stored off state.
            Assert.False(.SetCk2.Checked)
            .SetCk2.Checked = True
            .SetCk3.Checked = False
            ' 60 seconds should become a 60000 ms memo interval.
            .SetCmb1.SelectedItem = 60
            .btnOpend.PerformClick()
        End With
        Assert.True(My.Forms.FmMsct.txtShowMemo.Visible)
        Assert.True(My.Forms.FmYoteiW.TimerMemo.Enabled)
        Assert.Equal(60000, My.Forms.FmYoteiW.TimerMemo.Interval)
        Assert.False(My.Forms.FmMsct.ShowInTaskbar)
        ' A typed number of seconds is stored; an empty box or no whole second keeps it.
        For Each typed In {"25", "", "0"}
            My.Forms.FmSet.Show()
            My.Forms.FmSet.SetCmb1.Text = typed
            My.Forms.FmSet.btnOpend.PerformClick()
        Next
        ' Of "25", "" and "0", only 25 is kept: 25 × 1000 = 25000.
        Assert.Equal(25000, My.Forms.FmYoteiW.TimerMemo.Interval)
    End Sub

    <Fact>
    Sub Settings_SavedWithoutBeingSet_KeepTheirValues()
        ' Mono keeps user.config under XDG_DATA_HOME: a new one there is a first start.
        Dim old As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        ' A new empty folder means no user.config exists yet.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Try
            Dim s As New My.MySettings()
            Dim top As String = s.SetTop
            ' Saving values that were only read must write them back unchanged, which
            ' MySettings_SettingsSaving ensures.
            s.Save()
            Assert.Equal(top, New My.MySettings().SetTop)
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", old)
        End Try
    End Sub

    <Fact>
    Sub Picture_ChosenForTheNextStart_IsWrittenToIconTxt_AndReadBack()
        Dim dat = Fresh()
        Dim icon As String = Path.Combine(dat, "Icon.txt")
        ' A second bitmap gives the picture list two names to choose from.
        File.Copy(Path.Combine(dat, "mascot.bmp"), Path.Combine(dat, "other.bmp"))
        My.Forms.FmSet.Show()
        With My.Forms.FmSet
            Assert.Equal({"mascot.bmp", "other.bmp"}, .cmbSetPic.Items.Cast(Of String)().OrderBy(Function(n) n))
            ' SaveName should write the picked name to Icon.txt.
            .SaveName()
            Assert.Equal("mascot.bmp", File.ReadAllText(icon).Trim())
            .cmbSetPic.SelectedItem = "other.bmp"
            .SaveName()
            Assert.Equal("other.bmp", File.ReadAllText(icon).Trim())
        End With
        ' With two names and a blank trailing line, the blank line must not be taken as the name.
        File.WriteAllText(icon, "mascot.bmp" & vbLf & "other.bmp" & vbLf & vbLf)
        My.Forms.FmMsct.LoadName()
        Assert.Equal("other.bmp", My.Forms.FmMsct.MsctName)
    End Sub
End Class
