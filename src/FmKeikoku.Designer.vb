<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmKeikoku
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
        Me.pnlKeikoku = New System.Windows.Forms.Panel
        Me.btnKakunin = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTuuti = New System.Windows.Forms.TextBox
        Me.DgKeikoku = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.pnlKeikoku.SuspendLayout()
        CType(Me.DgKeikoku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlKeikoku
        '
        Me.pnlKeikoku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKeikoku.Controls.Add(Me.btnKakunin)
        Me.pnlKeikoku.Controls.Add(Me.TextBox2)
        Me.pnlKeikoku.Controls.Add(Me.Label3)
        Me.pnlKeikoku.Controls.Add(Me.txtTuuti)
        Me.pnlKeikoku.Controls.Add(Me.DgKeikoku)
        Me.pnlKeikoku.Location = New System.Drawing.Point(0, 0)
        Me.pnlKeikoku.Name = "pnlKeikoku"
        Me.pnlKeikoku.Size = New System.Drawing.Size(514, 288)
        Me.pnlKeikoku.TabIndex = 10
        '
        'btnKakunin
        '
        Me.btnKakunin.Location = New System.Drawing.Point(416, 255)
        Me.btnKakunin.Name = "btnKakunin"
        Me.btnKakunin.Size = New System.Drawing.Size(80, 26)
        Me.btnKakunin.TabIndex = 4
        Me.btnKakunin.Text = "確認"
        Me.btnKakunin.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(251, 181)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(252, 93)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Text = "「承認」のチェックを入れて確認ボタンを押すと、データは削除されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックを入れない場合は、通知時刻が現在時刻より延長" & _
            "されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "延長する時間は[延長時間]で設定できます。設定しない場合は、0.5（" & _
            "30分）が延長時間となります。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "予定の詳細"
        '
        'txtTuuti
        '
        Me.txtTuuti.Location = New System.Drawing.Point(4, 181)
        Me.txtTuuti.Multiline = True
        Me.txtTuuti.Name = "txtTuuti"
        Me.txtTuuti.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtTuuti.Size = New System.Drawing.Size(234, 99)
        Me.txtTuuti.TabIndex = 1
        '
        'DgKeikoku
        '
        Me.DgKeikoku.AllowUserToAddRows = False
        Me.DgKeikoku.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgKeikoku.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.DgKeikoku.Location = New System.Drawing.Point(-1, -1)
        Me.DgKeikoku.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DgKeikoku.MultiSelect = False
        Me.DgKeikoku.Name = "DgKeikoku"
        Me.DgKeikoku.RowTemplate.Height = 21
        Me.DgKeikoku.Size = New System.Drawing.Size(509, 161)
        Me.DgKeikoku.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "日時"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "通知日時"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 125
        '
        'Column3
        '
        Me.Column3.HeaderText = "内容"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.HeaderText = "承認"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "延長時間"
        Me.Column5.Items.AddRange(New Object() {"0.5", "1", "2", "3", "4", "5", "6", "12", "24"})
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column5.Width = 80
        '
        'FmKeikoku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlKeikoku)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmKeikoku"
        Me.Text = "通知"
        Me.pnlKeikoku.ResumeLayout(False)
        Me.pnlKeikoku.PerformLayout()
        CType(Me.DgKeikoku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlKeikoku As System.Windows.Forms.Panel
    Friend WithEvents btnKakunin As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTuuti As System.Windows.Forms.TextBox
    Friend WithEvents DgKeikoku As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
