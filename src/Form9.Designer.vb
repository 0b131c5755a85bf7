<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblLebel1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblLebel2 = New System.Windows.Forms.Label
        Me.lblLebel3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblLebel4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.infomation
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'lblLebel1
        '
        Me.lblLebel1.AutoSize = True
        Me.lblLebel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblLebel1.Location = New System.Drawing.Point(68, 155)
        Me.lblLebel1.Name = "lblLebel1"
        Me.lblLebel1.Size = New System.Drawing.Size(406, 13)
        Me.lblLebel1.TabIndex = 10
        Me.lblLebel1.Text = "レベル１   1  1  1  6  7  7  8  8  9  9 10 10 10 10 10 10"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(68, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(406, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "空所の数  16 15 14 13 12 11 10  9  8  7  6  5  4  3  2  1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 223)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblLebel2
        '
        Me.lblLebel2.AutoSize = True
        Me.lblLebel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblLebel2.Location = New System.Drawing.Point(68, 168)
        Me.lblLebel2.Name = "lblLebel2"
        Me.lblLebel2.Size = New System.Drawing.Size(406, 13)
        Me.lblLebel2.TabIndex = 12
        Me.lblLebel2.Text = "レベル２   1  1  1  7  8  9  9  9  9 10 11 11 11 11 11 11"
        '
        'lblLebel3
        '
        Me.lblLebel3.AutoSize = True
        Me.lblLebel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblLebel3.Location = New System.Drawing.Point(68, 181)
        Me.lblLebel3.Name = "lblLebel3"
        Me.lblLebel3.Size = New System.Drawing.Size(406, 13)
        Me.lblLebel3.TabIndex = 13
        Me.lblLebel3.Text = "レベル３   1  1  1  9 10 11 11 11 12 12 12 12 12 12 12 12"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "盤面の空所の数と、先読みの深さの関係"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(422, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "空所が14以上では、意味がある結果を得るには時間がかかりすぎるので先読みをしませ" & _
            "ん"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(69, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(390, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "空所が多いと先読みに時間がかかるので、少なくなるほど深く読むようにしてあります"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(69, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "終盤ではほぼ完全に読み切ります"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(69, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(406, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "---------------------------------------------------------"
        '
        'lblLebel4
        '
        Me.lblLebel4.AutoSize = True
        Me.lblLebel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblLebel4.Location = New System.Drawing.Point(68, 194)
        Me.lblLebel4.Name = "lblLebel4"
        Me.lblLebel4.Size = New System.Drawing.Size(406, 13)
        Me.lblLebel4.TabIndex = 19
        Me.lblLebel4.Text = "レベル４   1  1  1  9 10 11 11 11 12 12 12 12 12 12 12 12"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(69, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(398, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "レベル４は、CPUパワーのあるマシンでないと思考時間が長くなりすぎるかもしれません"
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(515, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLebel4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblLebel3)
        Me.Controls.Add(Me.lblLebel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblLebel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form9"
        Me.Text = "4x4 TileGame"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblLebel1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblLebel2 As System.Windows.Forms.Label
    Friend WithEvents lblLebel3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblLebel4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
