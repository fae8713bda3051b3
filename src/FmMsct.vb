''' <summary>
''' Shows a borderless, always-on-top mascot window whose picture comes from the dat folder, with
''' the picture's top-left pixel color made transparent so only the figure shows. On load it reads
''' the picture name from Icon.txt, applies the settings form, sizes the window around the picture
''' and a memo text box, then opens the weekly schedule form. Dragging with the left button keeps
''' the window centered under the cursor. The context menu switches the schedule form between week
''' view and memo-only view, opens settings, or closes the forms. The memo buttons show memos held
''' by the schedule form in the text box.
''' </summary>
Public Class FmMsct
    '保存先となる"dat"フォルダが入るディレクトリのURLを記録
    Public crntDir As String = My.Computer.FileSystem.CurrentDirectory
    ''' <summary>
    ''' Working area of the primary screen, used to center the memo-only view.
    ''' </summary>
    Public Rect As Rectangle = Screen.PrimaryScreen.WorkingArea
    ' The shipped picture stands until LoadName reads a name from Icon.txt, so a missing or empty
    ' Icon.txt still starts.
    Public MsctName As String = "mascot.bmp"

    Private Sub FmMsct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'LoadName(ファイル言い変えるなら参照)
        LoadName()

        'Setの設定を反映する
        FmSet.SetConfig()

        Me.SuspendLayout()

        FormBorderStyle = FormBorderStyle.None

        'フォームの大きさを設定する
        Me.Size = New Size(250, 150)

        '透過する色を決定（左上の画素の色を透過色とする）
        Dim bmp As New Bitmap(IO.Path.Combine(crntDir, "dat", MsctName))
        ' The corner pixel decides the see-through color, so any part of the figure with exactly
        ' that color also disappears.
        Dim colorT As Color = bmp.GetPixel(0, 0)

        'フォームを透かして背面にある物体を透過する
        '画像を透過色で消す
        bmp.MakeTransparent(colorT)
        Me.BackgroundImageLayout = ImageLayout.Center
        Me.BackgroundImage = bmp
        ' Example: with a 100 px picture and a 150 px text box, the width is 500, so the centered
        ' picture spans 200 to 300.
        Me.Width = (bmp.Width + txtShowMemo.Width) * 2
        ' Continuing the example, Left = 250 - 150 - 50 = 50, so the text box ends at 200, just
        ' left of the picture.
        Me.txtShowMemo.Left = (Me.Width / 2) - txtShowMemo.Width - bmp.Width / 2
        Me.btnMemoRet.Left = Me.txtShowMemo.Left + 120
        Me.btnMemoNext.Left = Me.btnMemoRet.Left + Me.btnMemoRet.Width
        ' BackColor matches TransparencyKey so the empty form area around the picture is
        ' see-through as well.
        Me.BackColor = colorT
        Me.TransparencyKey = colorT
        '常に最前面へ
        Me.TopMost = True

        '右クリックメニュー設定
        Me.ContextMenuStrip = ContextMenuStrip1
        'Memoボタンの色設定
        txtShowMemo.BackColor = Color.Snow
        btnMemoNext.BackColor = Color.Snow
        btnMemoRet.BackColor = Color.Snow
        btnMemoDm.Focus()

        '予定表の表示（週間表示）
        FmYoteiW.Show()
        Me.ResumeLayout(False)
    End Sub
#Region "フォーム移動"
    '■□■□ フォーム移動 ■□■□
    Private Sub FmMsct_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Screen coordinates. Each move with the left button held puts the form's center on the
        ' cursor. At (600, 400) with a 500x150 form, Top becomes 325 and Left becomes 350.
        Dim x1 As Integer = Cursor.Position.X
        Dim y1 As Integer = Cursor.Position.Y
        '左クリックが押されていたら、フォーム移動
        If e.Button = MouseButtons.Left Then

            Me.Top = y1 - (Me.Height / 2)
            Me.Left = x1 - (Me.Width / 2)
        End If
    End Sub
#End Region
#Region "メニュー"
    '■□■□メニュー処理■□■□
    Private Sub menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu1.Click, menu2.Click, menuEnd.Click, menu3.Click
        '【すべてのメニューをリセットする】
        FmYoteiW.ControlBox = False
        FmYoteiW.MaximizeBox = False
        FmYoteiW.MinimizeBox = False
        FmYoteiW.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        'メモ帳の表示だけ消す
        '予定表を一周間表示する
        If sender Is menu1 Then
            FmYoteiW.gpMemo.Visible = False
            FmYoteiW.pnlYotei.Visible = True
            FmYoteiW.WindowState = FormWindowState.Normal
            ' Sized from the full screen bounds, not the working area, minus 10 px.
            FmYoteiW.Width = Screen.PrimaryScreen.Bounds.Width - 10
            FmYoteiW.Height = Screen.PrimaryScreen.Bounds.Height - 10
            FmYoteiW.Location = New Point(0, 0)
            FmYoteiW.Text = "　　週間予定表"
            FmYoteiW.DgYoteiW.Focus()
            FmYoteiW.Show()
            FmYoteiW.SplitContainer1.SplitterDistance = 50
            FmYoteiW.spltYotei.SplitterDistance = 230
            FmYoteiW.ControlBox = True
            FmYoteiW.MaximizeBox = True
            FmYoteiW.MinimizeBox = True
            'メモ帳だけ表示する
        ElseIf sender Is menu2 Then
            FmYoteiW.WindowState = FormWindowState.Normal
            FmYoteiW.gpMemo.Location = New Point(0, 0)
            ' Example: a 1920x1040 working area places the memo window at (760, 320).
            FmYoteiW.Location = New Point((Rect.Width / 2) - 200, (Rect.Height / 2) - 200)
            FmYoteiW.pnlYotei.Visible = False
            FmYoteiW.gpMemo.Visible = True
            FmYoteiW.Size = New Size(380, 250)
            FmYoteiW.gpMemo.Dock = DockStyle.Fill
            FmYoteiW.Text = "　　メモ管理"
            FmYoteiW.Show()
            'Setの設定を実行する
        ElseIf sender Is menu3 Then
            FmSet.Show()
            FmSet.TopMost = True
        ElseIf sender Is menuEnd Then
            ' The other forms are hidden and closed, and the tray icon is hidden, before this form
            ' closes.
            FmKeikoku.Visible = False
            FmYoteiW.Visible = False
            FmYoteiW.Close()
            FmKeikoku.Close()
            NotifyIcon1.Visible = False
            Me.Close()
        End If
    End Sub
#End Region
#Region "メモリマス"
    Private Sub btnMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoNext.Click, btnMemoRet.Click
        ' Next changes nothing before ListtoText. Ret lowers MemoNo by 2 first, so the buttons
        ' differ only in the MemoNo that ListtoText sees.
        If sender Is btnMemoNext Then
        ElseIf sender Is btnMemoRet Then
            FmYoteiW.aMemo.MemoNo = FmYoteiW.aMemo.MemoNo - 2
        End If
        FmYoteiW.aMemo.ListtoText(FmYoteiW.listMemo, txtShowMemo)
        btnMemoDm.Focus()
    End Sub
#End Region
#Region "読み込み"
    '■□■□ 読込 ■□■□
    Public Sub LoadName()
        'Configファイルの読込
        'まずテキストファイルからパスを読み込む
        Dim crntDir As String = My.Computer.FileSystem.CurrentDirectory
        ' This local shadows the crntDir field and reads the current directory again.
        Dim ConfigFile As String = crntDir + "\dat\Icon.txt" '相対パス
        Try
            Dim objReader As New System.IO.StreamReader(ConfigFile, _
                                System.Text.Encoding.Default)
            Dim textLine As String
            ' Every nonempty line overwrites MsctName, so the last one wins. Lines "a.bmp", "",
            ' "b.bmp" give b.bmp.
            Do
                textLine = objReader.ReadLine()
                If textLine Is Nothing Then Exit Do
                If textLine = "" Then
                Else
                    'FmMsctIconファイル名にする
                    MsctName = textLine
                End If
            Loop
            objReader.Close()
        Catch ex As System.Exception
            ' On any failure, such as a missing Icon.txt, the error text is shown and MsctName
            ' keeps its earlier value.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Activate()
        Dim msgStr As String = "表示位置を画面左上に強制移動しますか？"
        If MessageBox.Show(msgStr, _
           "アイコンが隠れてませんか？", _
           MessageBoxButtons.YesNo _
          ) = DialogResult.Yes Then

            ' (0, 0) is the top-left corner of the primary screen.
            Me.Location = New Point(0, 0)
        End If
    End Sub
End Class
