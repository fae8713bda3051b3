<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmSet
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
        Me.gpOption = New System.Windows.Forms.GroupBox
        Me.btnSetPic = New System.Windows.Forms.Button
        Me.cmbSetPic = New System.Windows.Forms.ComboBox
        Me.SetPicMsct = New System.Windows.Forms.PictureBox
        Me.btnLocation = New System.Windows.Forms.Button
        Me.btnOpend = New System.Windows.Forms.Button
        Me.SetCk3 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SetCmb1 = New System.Windows.Forms.ComboBox
        Me.SetCk2 = New System.Windows.Forms.CheckBox
        Me.SetCk1 = New System.Windows.Forms.CheckBox
        Me.gpOption.SuspendLayout()
        CType(Me.SetPicMsct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpOption
        '
        Me.gpOption.Controls.Add(Me.btnSetPic)
        Me.gpOption.Controls.Add(Me.cmbSetPic)
        Me.gpOption.Controls.Add(Me.SetPicMsct)
        Me.gpOption.Controls.Add(Me.btnLocation)
        Me.gpOption.Controls.Add(Me.btnOpend)
        Me.gpOption.Controls.Add(Me.SetCk3)
        Me.gpOption.Controls.Add(Me.Label4)
        Me.gpOption.Controls.Add(Me.Label3)
        Me.gpOption.Controls.Add(Me.SetCmb1)
        Me.gpOption.Controls.Add(Me.SetCk2)
        Me.gpOption.Controls.Add(Me.SetCk1)
        Me.gpOption.Location = New System.Drawing.Point(2, 2)
        Me.gpOption.Name = "gpOption"
        Me.gpOption.Size = New System.Drawing.Size(483, 195)
        Me.gpOption.TabIndex = 7
        Me.gpOption.TabStop = False
        '
        'btnSetPic
        '
        Me.btnSetPic.Location = New System.Drawing.Point(284, 161)
        Me.btnSetPic.Name = "btnSetPic"
        Me.btnSetPic.Size = New System.Drawing.Size(194, 23)
        Me.btnSetPic.TabIndex = 12
        Me.btnSetPic.Text = "次回起動時にこの絵を使用"
        Me.btnSetPic.UseVisualStyleBackColor = True
        '
        'cmbSetPic
        '
        Me.cmbSetPic.FormattingEnabled = True
        Me.cmbSetPic.Location = New System.Drawing.Point(282, 139)
        Me.cmbSetPic.Name = "cmbSetPic"
        Me.cmbSetPic.Size = New System.Drawing.Size(196, 20)
        Me.cmbSetPic.TabIndex = 11
        '
        'SetPicMsct
        '
        Me.SetPicMsct.BackColor = System.Drawing.Color.White
        Me.SetPicMsct.Location = New System.Drawing.Point(282, 17)
        Me.SetPicMsct.Name = "SetPicMsct"
        Me.SetPicMsct.Size = New System.Drawing.Size(196, 116)
        Me.SetPicMsct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SetPicMsct.TabIndex = 10
        Me.SetPicMsct.TabStop = False
        '
        'btnLocation
        '
        Me.btnLocation.Location = New System.Drawing.Point(6, 112)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Size = New System.Drawing.Size(152, 23)
        Me.btnLocation.TabIndex = 9
        Me.btnLocation.Text = "起動時の座標を保存"
        Me.btnLocation.UseVisualStyleBackColor = True
        '
        'btnOpend
        '
        Me.btnOpend.Location = New System.Drawing.Point(159, 161)
        Me.btnOpend.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnOpend.Name = "btnOpend"
        Me.btnOpend.Size = New System.Drawing.Size(58, 23)
        Me.btnOpend.TabIndex = 6
        Me.btnOpend.Text = "終了"
        Me.btnOpend.UseVisualStyleBackColor = True
        '
        'SetCk3
        '
        Me.SetCk3.AutoSize = True
        Me.SetCk3.Location = New System.Drawing.Point(6, 89)
        Me.SetCk3.Name = "SetCk3"
        Me.SetCk3.Size = New System.Drawing.Size(113, 16)
        Me.SetCk3.TabIndex = 5
        Me.SetCk3.Text = "タスクバーへの表示"
        Me.SetCk3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(217, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "秒"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "メモの表示切替え時間"
        '
        'SetCmb1
        '
        Me.SetCmb1.FormattingEnabled = True
        Me.SetCmb1.Location = New System.Drawing.Point(159, 62)
        Me.SetCmb1.Name = "SetCmb1"
        Me.SetCmb1.Size = New System.Drawing.Size(51, 20)
        Me.SetCmb1.TabIndex = 2
        '
        'SetCk2
        '
        Me.SetCk2.AutoSize = True
        Me.SetCk2.Location = New System.Drawing.Point(6, 45)
        Me.SetCk2.Name = "SetCk2"
        Me.SetCk2.Size = New System.Drawing.Size(103, 16)
        Me.SetCk2.TabIndex = 1
        Me.SetCk2.Text = "メモの表示を行う"
        Me.SetCk2.UseVisualStyleBackColor = True
        '
        'SetCk1
        '
        Me.SetCk1.AutoSize = True
        Me.SetCk1.Location = New System.Drawing.Point(6, 22)
        Me.SetCk1.Name = "SetCk1"
        Me.SetCk1.Size = New System.Drawing.Size(143, 16)
        Me.SetCk1.TabIndex = 0
        Me.SetCk1.Text = "マスコットを常に前面表示"
        Me.SetCk1.UseVisualStyleBackColor = True
        '
        'FmSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 203)
        Me.ControlBox = False
        Me.Controls.Add(Me.gpOption)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmSet"
        Me.Text = "設定"
        Me.gpOption.ResumeLayout(False)
        Me.gpOption.PerformLayout()
        CType(Me.SetPicMsct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpOption As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetPic As System.Windows.Forms.Button
    Friend WithEvents cmbSetPic As System.Windows.Forms.ComboBox
    Friend WithEvents SetPicMsct As System.Windows.Forms.PictureBox
    Friend WithEvents btnLocation As System.Windows.Forms.Button
    Friend WithEvents btnOpend As System.Windows.Forms.Button
    Friend WithEvents SetCk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SetCmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents SetCk2 As System.Windows.Forms.CheckBox
    Friend WithEvents SetCk1 As System.Windows.Forms.CheckBox
End Class
