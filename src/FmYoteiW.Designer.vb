<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmYoteiW
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.gpMemo = New System.Windows.Forms.GroupBox
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.btnMemoAdd = New System.Windows.Forms.Button
        Me.btnMemoDel = New System.Windows.Forms.Button
        Me.listMemo = New System.Windows.Forms.ListBox
        Me.pnlYotei = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.txtYoteiWtoday = New System.Windows.Forms.TextBox
        Me.btnYoteiWHen = New System.Windows.Forms.Button
        Me.btnYoteiWDel = New System.Windows.Forms.Button
        Me.spltYotei = New System.Windows.Forms.SplitContainer
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKinjitu = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEnchou = New System.Windows.Forms.TextBox
        Me.DgYoteiW = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DgMastar = New System.Windows.Forms.DataGridView
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMemo = New System.Windows.Forms.Timer(Me.components)
        Me.gpMemo.SuspendLayout()
        Me.pnlYotei.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.spltYotei.Panel1.SuspendLayout()
        Me.spltYotei.Panel2.SuspendLayout()
        Me.spltYotei.SuspendLayout()
        CType(Me.DgYoteiW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgMastar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpMemo
        '
        Me.gpMemo.Controls.Add(Me.txtMemo)
        Me.gpMemo.Controls.Add(Me.btnMemoAdd)
        Me.gpMemo.Controls.Add(Me.btnMemoDel)
        Me.gpMemo.Controls.Add(Me.listMemo)
        Me.gpMemo.Location = New System.Drawing.Point(0, 0)
        Me.gpMemo.Name = "gpMemo"
        Me.gpMemo.Size = New System.Drawing.Size(364, 212)
        Me.gpMemo.TabIndex = 1
        Me.gpMemo.TabStop = False
        Me.gpMemo.Text = "メモ"
        Me.gpMemo.Visible = False
        '
        'txtMemo
        '
        Me.txtMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemo.Location = New System.Drawing.Point(6, 18)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(268, 55)
        Me.txtMemo.TabIndex = 0
        '
        'btnMemoAdd
        '
        Me.btnMemoAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMemoAdd.Location = New System.Drawing.Point(280, 18)
        Me.btnMemoAdd.Name = "btnMemoAdd"
        Me.btnMemoAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnMemoAdd.TabIndex = 1
        Me.btnMemoAdd.Text = "追加"
        Me.btnMemoAdd.UseVisualStyleBackColor = True
        '
        'btnMemoDel
        '
        Me.btnMemoDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMemoDel.Location = New System.Drawing.Point(280, 50)
        Me.btnMemoDel.Name = "btnMemoDel"
        Me.btnMemoDel.Size = New System.Drawing.Size(75, 23)
        Me.btnMemoDel.TabIndex = 2
        Me.btnMemoDel.Text = "削除"
        Me.btnMemoDel.UseVisualStyleBackColor = True
        '
        'listMemo
        '
        Me.listMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listMemo.FormattingEnabled = True
        Me.listMemo.ItemHeight = 12
        Me.listMemo.Location = New System.Drawing.Point(6, 79)
        Me.listMemo.Name = "listMemo"
        Me.listMemo.Size = New System.Drawing.Size(349, 124)
        Me.listMemo.TabIndex = 3
        '
        'pnlYotei
        '
        Me.pnlYotei.Controls.Add(Me.SplitContainer1)
        Me.pnlYotei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlYotei.Location = New System.Drawing.Point(0, 0)
        Me.pnlYotei.Name = "pnlYotei"
        Me.pnlYotei.Size = New System.Drawing.Size(1000, 700)
        Me.pnlYotei.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtYoteiWtoday)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnYoteiWHen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnYoteiWDel)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.spltYotei)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 700)
        Me.SplitContainer1.SplitterDistance = 50
        Me.SplitContainer1.TabIndex = 0
        '
        'txtYoteiWtoday
        '
        Me.txtYoteiWtoday.Location = New System.Drawing.Point(3, 3)
        Me.txtYoteiWtoday.Multiline = True
        Me.txtYoteiWtoday.Name = "txtYoteiWtoday"
        Me.txtYoteiWtoday.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtYoteiWtoday.Size = New System.Drawing.Size(560, 44)
        Me.txtYoteiWtoday.TabIndex = 0
        '
        'btnYoteiWHen
        '
        Me.btnYoteiWHen.Location = New System.Drawing.Point(569, 3)
        Me.btnYoteiWHen.Name = "btnYoteiWHen"
        Me.btnYoteiWHen.Size = New System.Drawing.Size(75, 23)
        Me.btnYoteiWHen.TabIndex = 1
        Me.btnYoteiWHen.Text = "変更"
        Me.btnYoteiWHen.UseVisualStyleBackColor = True
        '
        'btnYoteiWDel
        '
        Me.btnYoteiWDel.Location = New System.Drawing.Point(650, 3)
        Me.btnYoteiWDel.Name = "btnYoteiWDel"
        Me.btnYoteiWDel.Size = New System.Drawing.Size(75, 23)
        Me.btnYoteiWDel.TabIndex = 2
        Me.btnYoteiWDel.Text = "削除"
        Me.btnYoteiWDel.UseVisualStyleBackColor = True
        '
        'spltYotei
        '
        Me.spltYotei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spltYotei.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spltYotei.Location = New System.Drawing.Point(0, 0)
        Me.spltYotei.Name = "spltYotei"
        '
        'spltYotei.Panel1
        '
        Me.spltYotei.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.spltYotei.Panel1.Controls.Add(Me.Label1)
        Me.spltYotei.Panel1.Controls.Add(Me.txtKinjitu)
        Me.spltYotei.Panel1.Controls.Add(Me.Label2)
        Me.spltYotei.Panel1.Controls.Add(Me.txtEnchou)
        '
        'spltYotei.Panel2
        '
        Me.spltYotei.Panel2.Controls.Add(Me.DgYoteiW)
        Me.spltYotei.Panel2.Controls.Add(Me.DgMastar)
        Me.spltYotei.Size = New System.Drawing.Size(1000, 646)
        Me.spltYotei.SplitterDistance = 230
        Me.spltYotei.TabIndex = 0
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(3, 3)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "予定一覧"
        '
        'txtKinjitu
        '
        Me.txtKinjitu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKinjitu.Location = New System.Drawing.Point(3, 190)
        Me.txtKinjitu.Multiline = True
        Me.txtKinjitu.Name = "txtKinjitu"
        Me.txtKinjitu.ReadOnly = True
        Me.txtKinjitu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKinjitu.Size = New System.Drawing.Size(222, 200)
        Me.txtKinjitu.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 398)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "延長中の予定"
        '
        'txtEnchou
        '
        Me.txtEnchou.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEnchou.Location = New System.Drawing.Point(3, 413)
        Me.txtEnchou.Multiline = True
        Me.txtEnchou.Name = "txtEnchou"
        Me.txtEnchou.ReadOnly = True
        Me.txtEnchou.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEnchou.Size = New System.Drawing.Size(222, 228)
        Me.txtEnchou.TabIndex = 4
        '
        'DgYoteiW
        '
        Me.DgYoteiW.AllowUserToAddRows = False
        Me.DgYoteiW.AllowUserToDeleteRows = False
        Me.DgYoteiW.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgYoteiW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgYoteiW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.DgYoteiW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgYoteiW.Location = New System.Drawing.Point(0, 0)
        Me.DgYoteiW.Name = "DgYoteiW"
        Me.DgYoteiW.ReadOnly = True
        Me.DgYoteiW.RowHeadersVisible = False
        Me.DgYoteiW.RowTemplate.Height = 21
        Me.DgYoteiW.Size = New System.Drawing.Size(766, 496)
        Me.DgYoteiW.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.FillWeight = 50.0!
        Me.Column1.HeaderText = "時刻"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.Name = "Column8"
        '
        'DgMastar
        '
        Me.DgMastar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgMastar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column10, Me.Column11})
        Me.DgMastar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DgMastar.Location = New System.Drawing.Point(0, 496)
        Me.DgMastar.Name = "DgMastar"
        Me.DgMastar.RowTemplate.Height = 21
        Me.DgMastar.Size = New System.Drawing.Size(766, 150)
        Me.DgMastar.TabIndex = 1
        '
        'Column9
        '
        Me.Column9.HeaderText = "設定日時"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 125
        '
        'Column10
        '
        Me.Column10.HeaderText = "通知日時"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 125
        '
        'Column11
        '
        Me.Column11.HeaderText = "内容"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 400
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'TimerMemo
        '
        Me.TimerMemo.Interval = 30000
        '
        'FmYoteiW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.pnlYotei)
        Me.Controls.Add(Me.gpMemo)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "FmYoteiW"
        Me.Text = "　　週間予定表"
        Me.gpMemo.ResumeLayout(False)
        Me.gpMemo.PerformLayout()
        Me.pnlYotei.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.spltYotei.Panel1.ResumeLayout(False)
        Me.spltYotei.Panel1.PerformLayout()
        Me.spltYotei.Panel2.ResumeLayout(False)
        Me.spltYotei.ResumeLayout(False)
        CType(Me.DgYoteiW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgMastar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpMemo As System.Windows.Forms.GroupBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnMemoAdd As System.Windows.Forms.Button
    Friend WithEvents btnMemoDel As System.Windows.Forms.Button
    Friend WithEvents listMemo As System.Windows.Forms.ListBox
    Friend WithEvents pnlYotei As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtYoteiWtoday As System.Windows.Forms.TextBox
    Friend WithEvents btnYoteiWHen As System.Windows.Forms.Button
    Friend WithEvents btnYoteiWDel As System.Windows.Forms.Button
    Friend WithEvents spltYotei As System.Windows.Forms.SplitContainer
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKinjitu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEnchou As System.Windows.Forms.TextBox
    Friend WithEvents DgYoteiW As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgMastar As System.Windows.Forms.DataGridView
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TimerMemo As System.Windows.Forms.Timer
End Class
