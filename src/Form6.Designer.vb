<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 250)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "遊び方" & vbCrLf & vbCrLf & _
            "・あなたは白、わたし（コンピュータ）は青のタイルを使います。" & vbCrLf & _
            "・白は左右の辺を、青は上下の辺を、自分のタイルのつながりで結べば勝ちです。" & vbCrLf & _
            "　辺または角で接しているタイルはつながっています。" & vbCrLf & _
            "・あなたの番では、空いているマスをクリックしてタイルを置きます。" & vbCrLf & _
            "・置いたタイルから縦または横に並んだ相手のタイルが、自分の別のタイルか" & vbCrLf & _
            "　自分の辺との間に挟まれると、その相手のタイルは取り除かれます。" & vbCrLf & _
            "・わたしは負けた盤形を記録ファイル tlwin4.tl4（プログラムと同じ場所）に" & vbCrLf & _
            "　記録して、対戦するほど強くなります。" & vbCrLf & vbCrLf & _
            "設定" & vbCrLf & vbCrLf & _
            "・先読みの深さ：レベル１～４。高いほど深く読みますが、時間がかかります。" & vbCrLf & _
            "・思考記録の表示：わたしの考えを右のウィンドウに表示します。" & vbCrLf & _
            "・コンピュータ先手の第１手：最善手を打つか、常にランダムに打つかを選びます。" & vbCrLf & _
            "・対戦成績のリセット：対戦数と勝ち数を ０ に戻します。盤形の記録は残ります。" & vbCrLf & _
            "・記録ファイルの統合：他の記録ファイルの盤形を取り込みます。"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 272)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(515, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ヘルプ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
