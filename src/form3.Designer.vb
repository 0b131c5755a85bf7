<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form3))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnShowLogNo = New System.Windows.Forms.RadioButton
        Me.rbnShowLogYes = New System.Windows.Forms.RadioButton
        Me.btnOk = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnLevel4 = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.rbnLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnLevel3 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnCombine = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbnAlwaysRandomTrue = New System.Windows.Forms.RadioButton
        Me.rbnAlwaysRandomFalse = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnShowLogNo)
        Me.GroupBox1.Controls.Add(Me.rbnShowLogYes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 46)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "思考記録の表示"
        '
        'rbnShowLogNo
        '
        Me.rbnShowLogNo.AutoSize = True
        Me.rbnShowLogNo.Location = New System.Drawing.Point(163, 18)
        Me.rbnShowLogNo.Name = "rbnShowLogNo"
        Me.rbnShowLogNo.Size = New System.Drawing.Size(76, 16)
        Me.rbnShowLogNo.TabIndex = 1
        Me.rbnShowLogNo.TabStop = True
        Me.rbnShowLogNo.Text = "表示しない"
        Me.rbnShowLogNo.UseVisualStyleBackColor = True
        '
        'rbnShowLogYes
        '
        Me.rbnShowLogYes.AutoSize = True
        Me.rbnShowLogYes.Location = New System.Drawing.Point(19, 18)
        Me.rbnShowLogYes.Name = "rbnShowLogYes"
        Me.rbnShowLogYes.Size = New System.Drawing.Size(66, 16)
        Me.rbnShowLogYes.TabIndex = 0
        Me.rbnShowLogYes.TabStop = True
        Me.rbnShowLogYes.Text = "表示する"
        Me.rbnShowLogYes.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(260, 370)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 22)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "閉じる"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnLevel4)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.rbnLevel2)
        Me.GroupBox2.Controls.Add(Me.rbnLevel1)
        Me.GroupBox2.Controls.Add(Me.rbnLevel3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 68)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "先読みの深さ"
        '
        'rbnLevel4
        '
        Me.rbnLevel4.AutoSize = True
        Me.rbnLevel4.Location = New System.Drawing.Point(233, 18)
        Me.rbnLevel4.Name = "rbnLevel4"
        Me.rbnLevel4.Size = New System.Drawing.Size(60, 16)
        Me.rbnLevel4.TabIndex = 5
        Me.rbnLevel4.TabStop = True
        Me.rbnLevel4.Text = "レベル４"
        Me.rbnLevel4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(153, 42)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 20)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "レベルと先読みの深さについて"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rbnLevel2
        '
        Me.rbnLevel2.AutoSize = True
        Me.rbnLevel2.Location = New System.Drawing.Point(91, 18)
        Me.rbnLevel2.Name = "rbnLevel2"
        Me.rbnLevel2.Size = New System.Drawing.Size(60, 16)
        Me.rbnLevel2.TabIndex = 2
        Me.rbnLevel2.TabStop = True
        Me.rbnLevel2.Text = "レベル２"
        Me.rbnLevel2.UseVisualStyleBackColor = True
        '
        'rbnLevel1
        '
        Me.rbnLevel1.AutoSize = True
        Me.rbnLevel1.Location = New System.Drawing.Point(19, 18)
        Me.rbnLevel1.Name = "rbnLevel1"
        Me.rbnLevel1.Size = New System.Drawing.Size(60, 16)
        Me.rbnLevel1.TabIndex = 1
        Me.rbnLevel1.TabStop = True
        Me.rbnLevel1.Text = "レベル１"
        Me.rbnLevel1.UseVisualStyleBackColor = True
        '
        'rbnLevel3
        '
        Me.rbnLevel3.AutoSize = True
        Me.rbnLevel3.Location = New System.Drawing.Point(163, 18)
        Me.rbnLevel3.Name = "rbnLevel3"
        Me.rbnLevel3.Size = New System.Drawing.Size(60, 16)
        Me.rbnLevel3.TabIndex = 0
        Me.rbnLevel3.TabStop = True
        Me.rbnLevel3.Text = "レベル３"
        Me.rbnLevel3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnCombine)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 287)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(323, 77)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "記録ファイルの統合"
        '
        'btnCombine
        '
        Me.btnCombine.Location = New System.Drawing.Point(190, 52)
        Me.btnCombine.Name = "btnCombine"
        Me.btnCombine.Size = New System.Drawing.Size(117, 20)
        Me.btnCombine.TabIndex = 3
        Me.btnCombine.Text = "記録ファイルを指定"
        Me.btnCombine.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "統合後は、もとに戻すことはできません"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "他の記録ファイルを取り込んで強化することができます"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnReset)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 200)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(323, 77)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "対戦成績のリセット"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(190, 52)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(117, 20)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "リセットする"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(237, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "これまでの学習結果（盤形データ）は維持されます"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "対戦数、双方の勝ち数を ０ に戻します"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbnAlwaysRandomTrue)
        Me.GroupBox5.Controls.Add(Me.rbnAlwaysRandomFalse)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(323, 46)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "コンピュータ先手の第１手"
        '
        'rbnAlwaysRandomTrue
        '
        Me.rbnAlwaysRandomTrue.AutoSize = True
        Me.rbnAlwaysRandomTrue.Location = New System.Drawing.Point(163, 18)
        Me.rbnAlwaysRandomTrue.Name = "rbnAlwaysRandomTrue"
        Me.rbnAlwaysRandomTrue.Size = New System.Drawing.Size(110, 16)
        Me.rbnAlwaysRandomTrue.TabIndex = 1
        Me.rbnAlwaysRandomTrue.TabStop = True
        Me.rbnAlwaysRandomTrue.Text = "常にランダムに打つ"
        Me.rbnAlwaysRandomTrue.UseVisualStyleBackColor = True
        '
        'rbnAlwaysRandomFalse
        '
        Me.rbnAlwaysRandomFalse.AutoSize = True
        Me.rbnAlwaysRandomFalse.Location = New System.Drawing.Point(19, 18)
        Me.rbnAlwaysRandomFalse.Name = "rbnAlwaysRandomFalse"
        Me.rbnAlwaysRandomFalse.Size = New System.Drawing.Size(89, 16)
        Me.rbnAlwaysRandomFalse.TabIndex = 0
        Me.rbnAlwaysRandomFalse.TabStop = True
        Me.rbnAlwaysRandomFalse.Text = "最善手を打つ"
        Me.rbnAlwaysRandomFalse.UseVisualStyleBackColor = True
        '
        'form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(345, 403)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(351, 431)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(351, 431)
        Me.Name = "form3"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnShowLogNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbnShowLogYes As System.Windows.Forms.RadioButton
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnLevel2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLevel1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLevel3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCombine As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbnLevel4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnAlwaysRandomTrue As System.Windows.Forms.RadioButton
    Friend WithEvents rbnAlwaysRandomFalse As System.Windows.Forms.RadioButton
End Class
