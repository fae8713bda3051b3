<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmMsct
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FmMsct))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu2 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu3 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.txtShowMemo = New System.Windows.Forms.TextBox
        Me.btnMemoNext = New System.Windows.Forms.Button
        Me.btnMemoRet = New System.Windows.Forms.Button
        Me.btnMemoDm = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu1, Me.menu2, Me.menu3, Me.menuEnd})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 92)
        '
        'menu1
        '
        Me.menu1.Name = "menu1"
        Me.menu1.Size = New System.Drawing.Size(136, 22)
        Me.menu1.Text = "予定表"
        '
        'menu2
        '
        Me.menu2.Name = "menu2"
        Me.menu2.Size = New System.Drawing.Size(136, 22)
        Me.menu2.Text = "メモの管理"
        '
        'menu3
        '
        Me.menu3.Name = "menu3"
        Me.menu3.Size = New System.Drawing.Size(136, 22)
        Me.menu3.Text = "設定"
        '
        'menuEnd
        '
        Me.menuEnd.Name = "menuEnd"
        Me.menuEnd.Size = New System.Drawing.Size(136, 22)
        Me.menuEnd.Text = "終了"
        '
        'txtShowMemo
        '
        Me.txtShowMemo.BackColor = System.Drawing.Color.White
        Me.txtShowMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowMemo.Enabled = False
        Me.txtShowMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShowMemo.Location = New System.Drawing.Point(103, 49)
        Me.txtShowMemo.Multiline = True
        Me.txtShowMemo.Name = "txtShowMemo"
        Me.txtShowMemo.ReadOnly = True
        Me.txtShowMemo.Size = New System.Drawing.Size(180, 73)
        Me.txtShowMemo.TabIndex = 1
        Me.txtShowMemo.Text = "こんにちは。今日もお仕事がんばりましょう。"
        Me.txtShowMemo.Visible = False
        '
        'btnMemoNext
        '
        Me.btnMemoNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMemoNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMemoNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMemoNext.Location = New System.Drawing.Point(130, 102)
        Me.btnMemoNext.Name = "btnMemoNext"
        Me.btnMemoNext.Size = New System.Drawing.Size(29, 20)
        Me.btnMemoNext.TabIndex = 2
        Me.btnMemoNext.Text = ">"
        Me.btnMemoNext.UseVisualStyleBackColor = False
        '
        'btnMemoRet
        '
        Me.btnMemoRet.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMemoRet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMemoRet.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMemoRet.Location = New System.Drawing.Point(103, 102)
        Me.btnMemoRet.Name = "btnMemoRet"
        Me.btnMemoRet.Size = New System.Drawing.Size(29, 20)
        Me.btnMemoRet.TabIndex = 3
        Me.btnMemoRet.Text = "<"
        Me.btnMemoRet.UseVisualStyleBackColor = False
        '
        'btnMemoDm
        '
        Me.btnMemoDm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMemoDm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMemoDm.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMemoDm.Location = New System.Drawing.Point(130, 115)
        Me.btnMemoDm.Name = "btnMemoDm"
        Me.btnMemoDm.Size = New System.Drawing.Size(1, 1)
        Me.btnMemoDm.TabIndex = 4
        Me.btnMemoDm.Text = ">"
        Me.btnMemoDm.UseVisualStyleBackColor = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "メモリマス"
        Me.NotifyIcon1.Visible = True
        '
        'FmMsct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 123)
        Me.Controls.Add(Me.btnMemoNext)
        Me.Controls.Add(Me.btnMemoDm)
        Me.Controls.Add(Me.btnMemoRet)
        Me.Controls.Add(Me.txtShowMemo)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FmMsct"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtShowMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnMemoNext As System.Windows.Forms.Button
    Friend WithEvents btnMemoRet As System.Windows.Forms.Button
    Friend WithEvents btnMemoDm As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
