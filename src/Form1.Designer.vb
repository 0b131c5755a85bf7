<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblHumanWin = New System.Windows.Forms.Label()
        Me.lblCompWin = New System.Windows.Forms.Label()
        Me.lblMessage1 = New System.Windows.Forms.Label()
        Me.lblMemoryCount = New System.Windows.Forms.Label()
        Me.btnOption = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.lblMessage2 = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblSearchDepth = New System.Windows.Forms.Label()
        Me.lblThinking = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlTimeScal = New System.Windows.Forms.Panel()
        Me.picX16 = New System.Windows.Forms.PictureBox()
        Me.picX15 = New System.Windows.Forms.PictureBox()
        Me.picX14 = New System.Windows.Forms.PictureBox()
        Me.picX13 = New System.Windows.Forms.PictureBox()
        Me.picX12 = New System.Windows.Forms.PictureBox()
        Me.picX11 = New System.Windows.Forms.PictureBox()
        Me.picX10 = New System.Windows.Forms.PictureBox()
        Me.picX08 = New System.Windows.Forms.PictureBox()
        Me.picX09 = New System.Windows.Forms.PictureBox()
        Me.picX07 = New System.Windows.Forms.PictureBox()
        Me.picX06 = New System.Windows.Forms.PictureBox()
        Me.picX05 = New System.Windows.Forms.PictureBox()
        Me.picX04 = New System.Windows.Forms.PictureBox()
        Me.picX03 = New System.Windows.Forms.PictureBox()
        Me.picX02 = New System.Windows.Forms.PictureBox()
        Me.picX01 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimeScal.SuspendLayout()
        CType(Me.picX16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources._4x4board
        Me.PictureBox1.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(585, 386)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblHumanWin
        '
        Me.lblHumanWin.AutoSize = True
        Me.lblHumanWin.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblHumanWin.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHumanWin.ForeColor = System.Drawing.Color.DimGray
        Me.lblHumanWin.Location = New System.Drawing.Point(446, 94)
        Me.lblHumanWin.Name = "lblHumanWin"
        Me.lblHumanWin.Size = New System.Drawing.Size(48, 16)
        Me.lblHumanWin.TabIndex = 17
        Me.lblHumanWin.Text = "あなた"
        '
        'lblCompWin
        '
        Me.lblCompWin.AutoSize = True
        Me.lblCompWin.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblCompWin.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompWin.ForeColor = System.Drawing.Color.DimGray
        Me.lblCompWin.Location = New System.Drawing.Point(446, 126)
        Me.lblCompWin.Name = "lblCompWin"
        Me.lblCompWin.Size = New System.Drawing.Size(47, 16)
        Me.lblCompWin.TabIndex = 18
        Me.lblCompWin.Text = "わたし"
        '
        'lblMessage1
        '
        Me.lblMessage1.AutoSize = True
        Me.lblMessage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblMessage1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage1.ForeColor = System.Drawing.Color.DimGray
        Me.lblMessage1.Location = New System.Drawing.Point(382, 186)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(48, 16)
        Me.lblMessage1.TabIndex = 19
        Me.lblMessage1.Text = "あなた"
        '
        'lblMemoryCount
        '
        Me.lblMemoryCount.AutoSize = True
        Me.lblMemoryCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblMemoryCount.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemoryCount.ForeColor = System.Drawing.Color.Gray
        Me.lblMemoryCount.Location = New System.Drawing.Point(420, 327)
        Me.lblMemoryCount.Name = "lblMemoryCount"
        Me.lblMemoryCount.Size = New System.Drawing.Size(37, 15)
        Me.lblMemoryCount.TabIndex = 20
        Me.lblMemoryCount.Text = "盤形"
        '
        'btnOption
        '
        Me.btnOption.Location = New System.Drawing.Point(320, 322)
        Me.btnOption.Name = "btnOption"
        Me.btnOption.Size = New System.Drawing.Size(58, 58)
        Me.btnOption.TabIndex = 21
        Me.btnOption.Text = "設定"
        Me.btnOption.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Location = New System.Drawing.Point(8, 9)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(58, 58)
        Me.btnEnd.TabIndex = 23
        Me.btnEnd.Text = "中断"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lblMessage2
        '
        Me.lblMessage2.AutoSize = True
        Me.lblMessage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblMessage2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.DimGray
        Me.lblMessage2.Location = New System.Drawing.Point(382, 213)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(47, 16)
        Me.lblMessage2.TabIndex = 24
        Me.lblMessage2.Text = "わたし"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(8, 322)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(58, 58)
        Me.btnHelp.TabIndex = 25
        Me.btnHelp.Text = "ヘルプ"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'lblSearchDepth
        '
        Me.lblSearchDepth.AutoSize = True
        Me.lblSearchDepth.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblSearchDepth.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSearchDepth.ForeColor = System.Drawing.Color.Gray
        Me.lblSearchDepth.Location = New System.Drawing.Point(400, 345)
        Me.lblSearchDepth.Name = "lblSearchDepth"
        Me.lblSearchDepth.Size = New System.Drawing.Size(42, 15)
        Me.lblSearchDepth.TabIndex = 26
        Me.lblSearchDepth.Text = "レベル"
        '
        'lblThinking
        '
        Me.lblThinking.AutoSize = True
        Me.lblThinking.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblThinking.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThinking.ForeColor = System.Drawing.Color.DimGray
        Me.lblThinking.Location = New System.Drawing.Point(420, 256)
        Me.lblThinking.Name = "lblThinking"
        Me.lblThinking.Size = New System.Drawing.Size(105, 16)
        Me.lblThinking.TabIndex = 28
        Me.lblThinking.Text = "考えています…"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(507, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "ver2.00"
        '
        'pnlTimeScal
        '
        Me.pnlTimeScal.Controls.Add(Me.picX16)
        Me.pnlTimeScal.Controls.Add(Me.picX15)
        Me.pnlTimeScal.Controls.Add(Me.picX14)
        Me.pnlTimeScal.Controls.Add(Me.picX13)
        Me.pnlTimeScal.Controls.Add(Me.picX12)
        Me.pnlTimeScal.Controls.Add(Me.picX11)
        Me.pnlTimeScal.Controls.Add(Me.picX10)
        Me.pnlTimeScal.Controls.Add(Me.picX08)
        Me.pnlTimeScal.Controls.Add(Me.picX09)
        Me.pnlTimeScal.Controls.Add(Me.picX07)
        Me.pnlTimeScal.Controls.Add(Me.picX06)
        Me.pnlTimeScal.Controls.Add(Me.picX05)
        Me.pnlTimeScal.Controls.Add(Me.picX04)
        Me.pnlTimeScal.Controls.Add(Me.picX03)
        Me.pnlTimeScal.Controls.Add(Me.picX02)
        Me.pnlTimeScal.Controls.Add(Me.picX01)
        Me.pnlTimeScal.Location = New System.Drawing.Point(400, 284)
        Me.pnlTimeScal.Name = "pnlTimeScal"
        Me.pnlTimeScal.Size = New System.Drawing.Size(159, 9)
        Me.pnlTimeScal.TabIndex = 31
        '
        'picX16
        '
        Me.picX16.BackColor = System.Drawing.Color.Blue
        Me.picX16.Location = New System.Drawing.Point(150, 0)
        Me.picX16.Name = "picX16"
        Me.picX16.Size = New System.Drawing.Size(9, 9)
        Me.picX16.TabIndex = 45
        Me.picX16.TabStop = False
        '
        'picX15
        '
        Me.picX15.BackColor = System.Drawing.Color.Blue
        Me.picX15.Location = New System.Drawing.Point(140, 0)
        Me.picX15.Name = "picX15"
        Me.picX15.Size = New System.Drawing.Size(9, 9)
        Me.picX15.TabIndex = 44
        Me.picX15.TabStop = False
        '
        'picX14
        '
        Me.picX14.BackColor = System.Drawing.Color.Blue
        Me.picX14.Location = New System.Drawing.Point(130, 0)
        Me.picX14.Name = "picX14"
        Me.picX14.Size = New System.Drawing.Size(9, 9)
        Me.picX14.TabIndex = 43
        Me.picX14.TabStop = False
        '
        'picX13
        '
        Me.picX13.BackColor = System.Drawing.Color.Blue
        Me.picX13.Location = New System.Drawing.Point(120, 0)
        Me.picX13.Name = "picX13"
        Me.picX13.Size = New System.Drawing.Size(9, 9)
        Me.picX13.TabIndex = 42
        Me.picX13.TabStop = False
        '
        'picX12
        '
        Me.picX12.BackColor = System.Drawing.Color.Blue
        Me.picX12.Location = New System.Drawing.Point(110, 0)
        Me.picX12.Name = "picX12"
        Me.picX12.Size = New System.Drawing.Size(9, 9)
        Me.picX12.TabIndex = 41
        Me.picX12.TabStop = False
        '
        'picX11
        '
        Me.picX11.BackColor = System.Drawing.Color.Blue
        Me.picX11.Location = New System.Drawing.Point(100, 0)
        Me.picX11.Name = "picX11"
        Me.picX11.Size = New System.Drawing.Size(9, 9)
        Me.picX11.TabIndex = 40
        Me.picX11.TabStop = False
        '
        'picX10
        '
        Me.picX10.BackColor = System.Drawing.Color.Blue
        Me.picX10.Location = New System.Drawing.Point(90, 0)
        Me.picX10.Name = "picX10"
        Me.picX10.Size = New System.Drawing.Size(9, 9)
        Me.picX10.TabIndex = 39
        Me.picX10.TabStop = False
        '
        'picX08
        '
        Me.picX08.BackColor = System.Drawing.Color.Blue
        Me.picX08.Location = New System.Drawing.Point(70, 0)
        Me.picX08.Name = "picX08"
        Me.picX08.Size = New System.Drawing.Size(9, 9)
        Me.picX08.TabIndex = 32
        Me.picX08.TabStop = False
        '
        'picX09
        '
        Me.picX09.BackColor = System.Drawing.Color.Blue
        Me.picX09.Location = New System.Drawing.Point(80, 0)
        Me.picX09.Name = "picX09"
        Me.picX09.Size = New System.Drawing.Size(9, 9)
        Me.picX09.TabIndex = 38
        Me.picX09.TabStop = False
        '
        'picX07
        '
        Me.picX07.BackColor = System.Drawing.Color.Blue
        Me.picX07.Location = New System.Drawing.Point(60, 0)
        Me.picX07.Name = "picX07"
        Me.picX07.Size = New System.Drawing.Size(9, 9)
        Me.picX07.TabIndex = 37
        Me.picX07.TabStop = False
        '
        'picX06
        '
        Me.picX06.BackColor = System.Drawing.Color.Blue
        Me.picX06.Location = New System.Drawing.Point(50, 0)
        Me.picX06.Name = "picX06"
        Me.picX06.Size = New System.Drawing.Size(9, 9)
        Me.picX06.TabIndex = 36
        Me.picX06.TabStop = False
        '
        'picX05
        '
        Me.picX05.BackColor = System.Drawing.Color.Blue
        Me.picX05.Location = New System.Drawing.Point(40, 0)
        Me.picX05.Name = "picX05"
        Me.picX05.Size = New System.Drawing.Size(9, 9)
        Me.picX05.TabIndex = 35
        Me.picX05.TabStop = False
        '
        'picX04
        '
        Me.picX04.BackColor = System.Drawing.Color.Blue
        Me.picX04.Location = New System.Drawing.Point(30, 0)
        Me.picX04.Name = "picX04"
        Me.picX04.Size = New System.Drawing.Size(9, 9)
        Me.picX04.TabIndex = 34
        Me.picX04.TabStop = False
        '
        'picX03
        '
        Me.picX03.BackColor = System.Drawing.Color.Blue
        Me.picX03.Location = New System.Drawing.Point(20, 0)
        Me.picX03.Name = "picX03"
        Me.picX03.Size = New System.Drawing.Size(9, 9)
        Me.picX03.TabIndex = 33
        Me.picX03.TabStop = False
        '
        'picX02
        '
        Me.picX02.BackColor = System.Drawing.Color.Blue
        Me.picX02.Location = New System.Drawing.Point(10, 0)
        Me.picX02.Name = "picX02"
        Me.picX02.Size = New System.Drawing.Size(9, 9)
        Me.picX02.TabIndex = 32
        Me.picX02.TabStop = False
        '
        'picX01
        '
        Me.picX01.BackColor = System.Drawing.Color.Blue
        Me.picX01.Location = New System.Drawing.Point(0, 0)
        Me.picX01.Name = "picX01"
        Me.picX01.Size = New System.Drawing.Size(9, 9)
        Me.picX01.TabIndex = 0
        Me.picX01.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(585, 387)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlTimeScal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblThinking)
        Me.Controls.Add(Me.lblSearchDepth)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnOption)
        Me.Controls.Add(Me.lblMemoryCount)
        Me.Controls.Add(Me.lblMessage1)
        Me.Controls.Add(Me.lblCompWin)
        Me.Controls.Add(Me.lblHumanWin)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " 4x4 TileGame"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimeScal.ResumeLayout(False)
        CType(Me.picX16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHumanWin As System.Windows.Forms.Label
    Friend WithEvents lblCompWin As System.Windows.Forms.Label
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblMemoryCount As System.Windows.Forms.Label
    Friend WithEvents btnOption As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblSearchDepth As System.Windows.Forms.Label
    Friend WithEvents lblThinking As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlTimeScal As System.Windows.Forms.Panel
    Friend WithEvents picX01 As System.Windows.Forms.PictureBox
    Friend WithEvents picX16 As System.Windows.Forms.PictureBox
    Friend WithEvents picX15 As System.Windows.Forms.PictureBox
    Friend WithEvents picX14 As System.Windows.Forms.PictureBox
    Friend WithEvents picX13 As System.Windows.Forms.PictureBox
    Friend WithEvents picX12 As System.Windows.Forms.PictureBox
    Friend WithEvents picX11 As System.Windows.Forms.PictureBox
    Friend WithEvents picX10 As System.Windows.Forms.PictureBox
    Friend WithEvents picX08 As System.Windows.Forms.PictureBox
    Friend WithEvents picX09 As System.Windows.Forms.PictureBox
    Friend WithEvents picX07 As System.Windows.Forms.PictureBox
    Friend WithEvents picX06 As System.Windows.Forms.PictureBox
    Friend WithEvents picX05 As System.Windows.Forms.PictureBox
    Friend WithEvents picX04 As System.Windows.Forms.PictureBox
    Friend WithEvents picX03 As System.Windows.Forms.PictureBox
    Friend WithEvents picX02 As System.Windows.Forms.PictureBox

End Class
