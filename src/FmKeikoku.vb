''' <summary>
''' A topmost dialog whose confirm button hands FmYoteiW's grids and calendar to the shared aYoteiW
''' object, runs that object's schedule calls in a fixed order, then clears its notice text, hides
''' itself and turns FmYoteiW's timer back on.
''' </summary>
Public Class FmKeikoku

    Private Sub FmKeikoku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

    Private Sub btnKakunin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKakunin.Click


        FmYoteiW.aYoteiW.EvDgKeikoku = DgKeikoku
        FmYoteiW.aYoteiW.EvDgAll = FmYoteiW.DgMastar
        FmYoteiW.aYoteiW.EvDgWeek = FmYoteiW.DgYoteiW
        FmYoteiW.aYoteiW.EvClnder = FmYoteiW.MonthCalendar1
        ' This has to follow the line above, because StartDay is read from EvClnder's selection
        ' start.
        FmYoteiW.aYoteiW.StartDay = FmYoteiW.aYoteiW.EvClnder.SelectionStart

        FmYoteiW.aYoteiW.SyouninYotei()
        FmYoteiW.aYoteiW.SaveYotei()
        FmYoteiW.aYoteiW.LinedDay()
        FmYoteiW.aYoteiW.ReadYotei()
        FmYoteiW.aYoteiW.keikokuCLS()

        FmYoteiW.aYoteiW.LoadKinjitu(FmYoteiW.txtKinjitu)
        FmYoteiW.aYoteiW.LoadEnchou(FmYoteiW.txtEnchou)

        txtTuuti.Text = ""
        ' The form is hidden rather than closed, so its instance stays available for later use.
        Me.Hide()
        FmYoteiW.Timer1.Enabled = True

    End Sub
End Class
