''' <summary>
''' A settings dialog that copies the shared settings showLog, searchDepth and alwaysRandom into its
''' radio buttons on load, and writes them back when OK is pressed. On OK it also shows or hides the
''' log window Form2 and passes the chosen depth to set_max_depth_list. Two other handlers merge
''' another .tl4 record file into the shared mem_ arrays or zero the game counters. Each asks for
''' confirmation through Form4, which reports the answer in the shared returnYesNo, then logs the
''' action, calls save_mem_file and redraws the message. Most handlers close the form when done;
''' Button1_Click leaves it open.
''' </summary>
Public Class form3
    ' 設定画面
    Private Sub form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The dialog opens at Form1's top-left corner.
        Me.Left = Form1.Left
        Me.Top = Form1.Top

        If showLog = True Then
            rbnShowLogYes.Checked = True
            rbnShowLogNo.Checked = False
        Else
            rbnShowLogYes.Checked = False
            rbnShowLogNo.Checked = True
        End If

        rbnLevel3.Checked = False
        rbnLevel1.Checked = False
        rbnLevel2.Checked = False

        ' Only searchDepth values 1 to 4 select a depth button; rbnLevel4 is not cleared above, so
        ' it keeps its own state unless searchDepth is 4.
        If searchDepth = 1 Then rbnLevel1.Checked = True
        If searchDepth = 2 Then rbnLevel2.Checked = True
        If searchDepth = 3 Then rbnLevel3.Checked = True
        If searchDepth = 4 Then rbnLevel4.Checked = True

        rbnAlwaysRandomTrue.Checked = False
        rbnAlwaysRandomFalse.Checked = False
        If alwaysRandom = True Then
            rbnAlwaysRandomTrue.Checked = True
        Else
            rbnAlwaysRandomFalse.Checked = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim lblMessage1text As String, lblMessage2text As String

        Dim swidth As Integer, sheight As Integer
        If rbnShowLogYes.Checked = True Then
            showLog = True
            sheight = Screen.GetWorkingArea(Me).Height
            swidth = Screen.GetWorkingArea(Me).Width

            ' Form2 is docked to the right of Form1. If it would run past the working area, it is
            ' pinned to the right edge and Form1 moves left beside it. Example: width 1920, Form1
            ' at 1200 and 600 wide, Form2 400 wide gives Form2 at 1520 and Form1 at 920.
            Form2.Left = Form1.Left + Form1.Width
            If Form2.Left + Form2.Width > swidth Then
                Form2.Left = swidth - Form2.Width           ' 右に伸ばせない場合
                Form1.Left = Form2.Left - Form1.Width       ' 左に寄せる
                If Form1.Left < 0 Then Form1.Left = 0       ' それでも左にひっかかる場合は、しょうがなので左にぴったり
            End If

            ' The log window spans the full working-area height from the top.
            Form2.Top = 0
            Form2.Height = sheight
            Form2.Show()
            Form2.RichTextBox1.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        Else
            showLog = False
            Form2.Hide()
        End If

        ' If no depth button is checked, searchDepth keeps its previous value.
        If rbnLevel1.Checked = True Then searchDepth = 1
        If rbnLevel2.Checked = True Then searchDepth = 2
        If rbnLevel3.Checked = True Then searchDepth = 3
        If rbnLevel4.Checked = True Then searchDepth = 4
        set_max_depth_list(searchDepth)


        ' The current message texts are read back and redrawn unchanged.
        lblMessage1text = Form1.lblMessage1.Text
        lblMessage2text = Form1.lblMessage2.Text

        draw_message(lblMessage1text, lblMessage2text)

        If rbnAlwaysRandomTrue.Checked = True Then
            alwaysRandom = True
        Else
            alwaysRandom = False
        End If

        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form9.StartPosition = FormStartPosition.CenterScreen
        Form9.Show()
    End Sub

    Private Sub btnCombine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCombine.Click
        Dim ofd As New OpenFileDialog()
        Dim s As Form4
        Dim i As Integer, j As Integer, found As Boolean, inc As Integer, old_k As Integer
        Dim AppPath As String, added_count As Integer, new_mem_count As Integer

        AppPath = GetAppPath()
        ' The trailing backslash lets AppPath & FILENAME form a full path.
        If Microsoft.VisualBasic.Right(AppPath, 1) <> "\" Then
            AppPath = AppPath & "\"
        End If

        ' The loop repeats until the user cancels or picks a file other than the program's own
        ' tlwin4.tl4; GetFullPath brings both paths to the same separators before they are compared.
        Do While True
            ' The dialog reopens at the last merged file if there is one, otherwise in the program
            ' folder.
            If guest_mem_file = "" Then
                ofd.FileName = ""
                ofd.InitialDirectory = AppPath
            Else
                ofd.FileName = IO.Path.GetFileName(guest_mem_file)
                ofd.InitialDirectory = IO.Path.GetDirectoryName(guest_mem_file)
            End If
            ofd.Filter = "TL4ファイル(*.tl4)|*.tl4"
            ofd.FilterIndex = 1
            ofd.Title = "統合する記録ファイルを選択してください"
            ofd.RestoreDirectory = True
            '存在しないファイルの名前が指定されたとき警告を表示する
            'デフォルトはTrue
            ofd.CheckFileExists = True
            '存在しないパスが指定されたとき警告を表示する
            'デフォルトはTrue
            ofd.CheckPathExists = True

            'ダイアログを表示する
            If ofd.ShowDialog() <> DialogResult.OK Then
                ' Cancelling the file dialog closes the whole settings form.
                Me.Close()
                Exit Sub
            End If

            If IO.Path.GetFullPath(ofd.FileName) = IO.Path.GetFullPath(AppPath & FILENAME) Then
                MessageBox.Show(AppPath & "tlwin4.tl4 は自分自身の記録ファイルです", "4x4 TileGame", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Else
                Exit Do
            End If
        Loop

        ' ファイルの読み込み
        guest_mem_file = ofd.FileName
        load_guest_mem_file(ofd.FileName)

        ' 問うまでもないが一応。。
        If returnYesNo = 2 Then
            Me.Close()
            Exit Sub
        End If

        yesNoDialogueText = "ファイルの統合を実行しますか？"
        yesNoButton1Text = "はい"
        yesNoButton2Text = "いいえ"
        yesNoFocusButton = 2

        s = New Form4
        s.ShowDialog()

        If returnYesNo = 2 Then
            Me.Close()
            Exit Sub
        End If


        ' added_count counts existing patterns whose inhibit bits gained something; new patterns
        ' are counted separately by inc.
        added_count = 0
        ' new_mem_count is the running entry count, and new patterns go at index new_mem_count - 1.
        ' The mem_ arrays must have room for mem_count + guest_mem_count entries.
        new_mem_count = mem_count

        If guest_mem_count > 0 Then
            '        最初は親機側で調べる
            For i = 0 To guest_mem_count - 1
                found = False
                '        あれば統合と表示,なければ追加
                For j = 0 To mem_count - 1
                    If guest_mem_pattern(i) = mem_pattern(j) Then
                        found = True
                        ' 禁止点を統合
                        If mem_inhibit(j) <> guest_mem_inhibit(i) Then
                            old_k = mem_inhibit(j)
                            mem_inhibit(j) = mem_inhibit(j) Or guest_mem_inhibit(i)
                            If old_k <> mem_inhibit(j) Then added_count = added_count + 1
                        End If
                        Exit For
                    End If
                Next j
                If found = False Then
                    new_mem_count = new_mem_count + 1
                    ' New patterns copy pattern, inhibit and winhit; matched ones merge only
                    ' inhibit.
                    mem_pattern(new_mem_count - 1) = guest_mem_pattern(i)
                    mem_inhibit(new_mem_count - 1) = guest_mem_inhibit(i)
                    mem_winhit(new_mem_count - 1) = guest_mem_winhit(i)
                End If
            Next i
        End If

        ' Example: mem_count 100 with 3 appended gives new_mem_count 103 and inc 3.
        inc = new_mem_count - mem_count
        mem_count = new_mem_count

        ' coloringNum is set to 6 for the two log lines and then back to 7.
        coloringNum = 6
        addLogData("")
        addLogData("記録ファイルを統合")
        coloringNum = 7

        ' Writes the merged arrays to the program's own record file.
        save_mem_file()

        draw_message("　　　　あなたの番です", "")

        MessageBox.Show("  記録ファイルを統合しました" & vbCrLf & vbCrLf & "  " & added_count.ToString & " の盤形の禁止点を追加し、新たに " & inc.ToString & " の盤形を追加しました", "4x4 TileGame", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Zeros all the win, game and streak counters after confirmation and saves them with the
    ''' record file.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim s As Form4

        yesNoDialogueText = "対戦成績をリセットしますか？"
        yesNoButton1Text = "はい"
        yesNoButton2Text = "いいえ"
        yesNoFocusButton = 2

        s = New Form4
        s.ShowDialog()

        ' 問うまでもないが一応。。
        If returnYesNo = 2 Then
            Me.Close()
            Exit Sub
        End If

        game_count = 0
        win_count_human = 0
        win_count_comp = 0
        renshou_count = 0
        win_count_auto1 = 0
        win_count_auto2 = 0

        coloringNum = 6
        addLogData("")
        addLogData("対戦成績をリセット")
        coloringNum = 7

        save_mem_file()

        draw_message("　　　　あなたの番です", "")

        MessageBox.Show("  対戦成績をリセットしました", "4x4 TileGame", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class
