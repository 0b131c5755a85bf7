' Runs the main window of a 4x4 tile game in which a human and the computer take turns placing
' tiles, with nearly all state kept in shared variables such as bd, mm_pos, nn_pos and the game
' counters. Loading sets up the drawing surface and the memory file, then new_game asks who
' starts. It then either waits for a click or drives the computer's first move by calling the
' mouse handler directly. The mouse handler places the human tile, checks for a win and then runs
' auto_comp for the reply within the same call. Each finished game updates the streak counter,
' saves memory and offers a replay with the starter swapped.
Option Explicit On

Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Finding a second process with the same name means the game is already running, so this
        ' copy warns and ends at once.
        Dim processName As String = System.Diagnostics.Process.GetCurrentProcess().ProcessName

        If System.Diagnostics.Process.GetProcessesByName(processName).Length > 1 Then 'これが基本['.ProcessNameで、自分の名前を取得する]
            MessageBox.Show("tlwin4 はすでに起動しています　", "4x4 TileGame", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        ' Drawing goes into a bitmap held by the picture box, so everything painted through g
        ' stays on screen across repaints.
        PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height) 'Bitmap 作成
        g = Graphics.FromImage(PictureBox1.Image) 'Bitmap から Graphics オブジェクト作成

        ' The form is shown before drawing and before the dialogs below, so the board is visible
        ' behind them while loading continues.
        Me.Show()
        draw_board_all()
        timeScale(0)
        lblThinking.Text = ""
        draw_message("", "")
        btnOption.Focus()

        Randomize() '乱数を初期化

        initialize()
        load_mem_file()
        ' Quitting from form8 has closed this form: nothing more is shown.
        If Me.IsDisposed Then Exit Sub

        ' TopMost is held only while Form2 is opened and placed, then cleared again.
        Me.TopMost = True

        If showLog = True Then
            Form2.Show()

            'ウィンドウをディスプレイの中に持ってくる処理start
            Dim dispH As Integer = Screen.GetWorkingArea(Me).Height
            Dim dispW As Integer = Screen.GetWorkingArea(Me).Width

            ' Form2 is placed against the right edge of this form. If that runs past the working
            ' area, Form2 is pulled back to the screen edge and this form is moved left beside it,
            ' stopping at 0. Example: a working width of 1920, this form at Left 1500 with Width
            ' 400, and a Form2 Width of 300 give Form2.Left 1620 and this form Left 1220.
            Form2.Left = Me.Left + Me.Width
            If Form2.Left + Form2.Width > dispW Then
                Form2.Left = dispW - Form2.Width
                Me.Left = Form2.Left - Me.Width
                If Me.Left < 0 Then
                    Me.Left = 0
                End If
            End If
            ' Form2 always takes the full working-area height from the top.
            Form2.Top = 0
            Form2.Height = dispH

            Form2.Show()
            Form2.RichTextBox1.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        End If

        Me.TopMost = False

        ' A game_count of zero selects the first-meeting greeting; it rises by one at each
        ' finished game.
        If game_count = 0 Then
            draw_message("　　　　　初めてです", "　　　よろしくお願いします")
        Else
            draw_message("　　　　始めましょう！", "")
        End If

        init_board()
        again_flag = 1
        Me.Show()
        draw_board_all()

        ' auto_flag is cleared before the first game, so the branch in auto_comp that needs
        ' auto_flag = 1 is not taken from here.
        auto_flag = 0
        new_game()

    End Sub

    Sub new_game()

        ' These shared texts set up the modal Form4, whose answer comes back in returnYesNo; 1
        ' means the first button.
        yesNoDialogueText = "あなたから始めますか？"
        yesNoButton1Text = "はい"
        yesNoButton2Text = "いいえ"
        yesNoFocusButton = 1

        Dim yesNoForm As New Form4()

        yesNoForm.ShowDialog()

        draw_message("", "")

        ' Both branches reset the same per-game counters and differ only in starter_flag and
        ' human_or_comp, which are 1 for the human and 2 for the computer.
        If returnYesNo = 1 Then

            starter_flag = 1
            human_or_comp = 1

            turn_count = 0
            hit_count = 0
            hum_hit_count = 0
            examine_flag = 0
            win_flag = 0
            added_ptn = 0
            changed_ptn = 0

            mm_pos = 0
            nn_pos = 0
            disp_board(0) '非表示にして
            draw_board()
            draw_message("　　　　あなたの番です", "")

        Else
            starter_flag = 2
            human_or_comp = 2

            turn_count = 0
            hit_count = 0
            hum_hit_count = 0
            examine_flag = 0
            win_flag = 0
            added_ptn = 0
            changed_ptn = 0

            mm_pos = 0
            nn_pos = 0
            disp_board(0) '全部消す
            draw_board()

            ' With the computer starting, the mouse handler is called with no sender or event
            ' data. Because turn_count is 0 and starter_flag is 2, it jumps straight to the
            ' computer's move without reading the mouse.
            PictureBox1_MouseDown(Nothing, Nothing)

        End If

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

LOOP1:

        If turn_count = 0 And starter_flag = 2 Then 'コンピュータが先手だったら
            GoTo LOOP2
        End If

COMP_TURN:

        Dim m, n As Integer
        Dim buffer As Integer
        Dim keep_mm, keep_nn As Integer

        draw_message("　　　　あなたの番です", "")

        ' The cursor is read from Control.MousePosition rather than from e and is converted into
        ' the picture box's client coordinates.
        With PictureBox1.PointToClient(Control.MousePosition)
            m = .X
            n = .Y
        End With

        ' Each axis has four 57-pixel cells starting at 74, with 5-pixel gaps between them; x
        ' picks the column key_nn and y picks the row key_mm. Example: x 150 and y 100 give column
        ' 2 and row 1, while x 133 falls in a gap, leaves key_nn at 0 and the click is ignored.
        key_mm = 0
        key_nn = 0

        'MouseEventArgs の位置はクライアント(picture)の座標なので判定させるときは相対値のほうがいいのね
        If m >= 74 And m <= 130 Then key_nn = 1
        If m >= 136 And m <= 192 Then key_nn = 2
        If m >= 198 And m <= 254 Then key_nn = 3
        If m >= 260 And m <= 316 Then key_nn = 4

        If n >= 74 And n <= 130 Then key_mm = 1
        If n >= 136 And n <= 192 Then key_mm = 2
        If n >= 198 And n <= 254 Then key_mm = 3
        If n >= 260 And n <= 316 Then key_mm = 4

        ' A click outside the grid or on an occupied cell returns without a move.
        If key_mm <> 0 And key_nn <> 0 And bd(key_mm, key_nn, 0) = 0 Then 'マウスの場所が空白ならば

        Else
            Exit Sub
        End If

        mm_pos = key_mm
        nn_pos = key_nn

        keep_mm = mm_pos
        keep_nn = nn_pos

        ' super_human is called with row and column swapped in mm_pos and nn_pos. The kept copies
        ' restore the clicked cell afterwards, so anything super_human leaves in them is discarded
        ' before the tile is placed.
        buffer = mm_pos
        mm_pos = nn_pos
        nn_pos = buffer

        comp1_or_comp2 = 1
        super_human()

        mm_pos = keep_mm
        nn_pos = keep_nn

        blinkTile(mm_pos, nn_pos, 1)

        ' 1 marks a human tile in layer 0 of bd; remove_comp runs for the same cell before the
        ' turn is counted and the win is checked.
        bd(mm_pos, nn_pos, 0) = 1
        remove_comp(mm_pos, nn_pos, 0)
        turn_count = turn_count + 1

        draw_board()


        coloringNum = 7

        Call addLogData("")
        Call addLogData("■" & "HUMAN " & CStr(mm_pos) & " , " & CStr(nn_pos))

        disp_board(0)

        If judge_human(mm_pos, nn_pos, 0) <> 0 Then 'ファイブができたら

            draw_board()
            win_flag = 1
            game_count = game_count + 1
            manual_end_message()

            win_count_human = win_count_human + 1
            ' renshou_count is signed: a positive value counts human wins in a row and a negative
            ' one counts computer wins. A human win extends a positive run or restarts it at 1,
            ' and the old value is kept.
            If renshou_count >= 0 Then
                old_renshou_count = renshou_count
                renshou_count = renshou_count + 1
            Else
                old_renshou_count = renshou_count
                renshou_count = 1
            End If

            Dim strRenshou As String

            ' The case index is the run minus one, so a third straight human win (renshou_count 3)
            ' picks Case 2; runs of ten or more fall to Case Else, which prints the count.
            Select Case renshou_count - 1

                Case 0
                    strRenshou = ""
                Case 1
                    strRenshou = "　　　　　 連敗かあ"
                Case 2
                    strRenshou = "　　 ３連敗　勝てないなあ"
                Case 3
                    strRenshou = "　　　  ４連敗　あれぇ？"
                Case 4
                    strRenshou = "　　 ５連敗　全然勝てない"
                Case 5
                    strRenshou = "　　　　 ６連敗　うーん"
                Case 6
                    strRenshou = "　　７連敗　ええ！ どうして"
                Case 7
                    strRenshou = "　　　 ８連敗　ああ～～　"
                Case 8
                    strRenshou = " ９連敗　いやになってきたな…"
                Case Else
                    strRenshou = "    　" & CStr(renshou_count) & " 連敗　…………"
            End Select


            draw_message("　　　　あなたの勝ちです", strRenshou)

            Call blinkAll(1)

            coloringNum = 7
            Call addLogData("")
            Call addLogData("■" & "HUMAN <勝利>")

            save_mem_file()

            yesNoDialogueText = "あなたの勝ちです　もう一度やりますか？"
            yesNoButton1Text = "はい"
            yesNoButton2Text = "終了"
            yesNoFocusButton = 1

            Dim yesNoForm As New Form4()

            yesNoForm.ShowDialog()

            If returnYesNo = 1 Then
                ' The log text is cleared and a separator is written before the board and counters
                ' are reset for the next game.
                allLogData = ""

                Call addLogData("")
                Call addLogData("--------------------------------------")

                init_board()
                draw_board()

                disp_board(0) '全部消す

                turn_count = 0
                hit_count = 0
                hum_hit_count = 0
                examine_flag = 0
                win_flag = 0
                added_ptn = 0
                changed_ptn = 0
                mm_pos = 0
                nn_pos = 0

                ' Starters alternate on replay. If the computer started, the human starts next and
                ' the handler waits for the click. Otherwise control falls through to LOOP2 and the
                ' computer moves first.
                If starter_flag = 2 Then
                    starter_flag = 1
                    human_or_comp = 1
                    draw_message("　　　　あなたの番です", "")
                    Exit Sub
                End If

                starter_flag = 2
                human_or_comp = 2

            Else

                ' Choosing to quit saves memory and closes both this window and the log window.
                save_mem_file()
                Me.Close()
                Form2.Close()
                Exit Sub
            End If

        End If

LOOP2:

        ' The body normally runs once and ends with Exit Do after the computer's move. It repeats
        ' through Continue Do only when a replay after a computer win gives the computer the first
        ' move.
        Do


            draw_board()
            draw_message("　　　　わたしの番です", "")
            turn_count = turn_count + 1

            comp1_or_comp2 = 2
            ' auto_comp leaves its chosen cell in mm_pos and nn_pos, which are then used for the
            ' computer's tile.
            Call auto_comp(0)

            blinkTile(mm_pos, nn_pos, 2)

            bd(mm_pos, nn_pos, 0) = 2
            remove_human(mm_pos, nn_pos, 0)

            draw_board()

            'ログ 
            Call addLogData("")
            ' coloringNum is switched before each log line and set back to 7 afterwards, so later
            ' lines use 7 by default.
            coloringNum = 1
            Call addLogData("■" & ";")
            coloringNum = 5
            Call addLogData("COMP " & CStr(mm_pos) & " , " & CStr(nn_pos))
            coloringNum = 7

            disp_board(0)

            If judge_comp(mm_pos, nn_pos, 0) <> 0 Then 'ファイブができたら
                draw_board()
                win_flag = 2
                game_count = game_count + 1
                manual_end_message()
                win_count_comp = win_count_comp + 1

                ' A computer win extends a negative run or restarts it at -1, and
                ' old_renshou_count keeps the previous value.
                If renshou_count <= 0 Then
                    old_renshou_count = renshou_count
                    renshou_count = renshou_count - 1
                Else
                    old_renshou_count = renshou_count
                    renshou_count = -1
                End If

                Dim strRenshou As String

                ' Adding 9 maps one computer win (-1) to Case 8 and nine wins (-9) to Case 0; -10
                ' gives -1, which falls to Case Else and prints the positive count. Case 8 shows a
                ' message only when the human's previous run was three or more.
                Select Case renshou_count + 9

                    Case 8
                        If old_renshou_count >= 3 Then
                            strRenshou = "　　　　ふう、やっと勝てた"
                        Else
                            strRenshou = ""
                        End If
                    Case 7
                        strRenshou = "　　　　  連勝ですね"
                    Case 6
                        strRenshou = "　　　　　  ３連勝"
                    Case 5
                        strRenshou = " ４連勝 ちょっと強くなったかな"
                    Case 4
                        strRenshou = "　　　　　 ５連勝だ！"
                    Case 3
                        strRenshou = "　　　　　 ６連勝！！"
                    Case 2
                        strRenshou = " ７連勝　わたしすごいでしょう"
                    Case 1
                        strRenshou = "　　　 ８連勝　いいのかな"
                    Case 0
                        strRenshou = "　　 ９連勝　疲れてるの？"
                    Case Else
                        strRenshou = "　　　" & CStr(0 - renshou_count) & " 連勝　…………"
                End Select


                draw_message("　　　　わたしの勝ちです", strRenshou)

                Call blinkAll(2)

                coloringNum = 1
                Call addLogData("")
                Call addLogData("■" & ";")
                coloringNum = 5
                Call addLogData("COMP <勝利>")
                coloringNum = 7

                save_mem_file()

                yesNoDialogueText = "わたしの勝ちです　もう一度やりますか？"
                yesNoButton1Text = "はい"
                yesNoButton2Text = "終了"
                yesNoFocusButton = 1

                Dim form4_2 As New Form4()
                form4_2.ShowDialog()


                draw_message("", "") 'いちおうメッセージリセット。

                If returnYesNo = 1 Then

                    allLogData = ""

                    Call addLogData("")
                    Call addLogData("--------------------------------------")

                    init_board()
                    draw_board()

                    disp_board(0) '全部消す

                    turn_count = 0
                    hit_count = 0
                    hum_hit_count = 0
                    examine_flag = 0
                    win_flag = 0
                    added_ptn = 0
                    changed_ptn = 0
                    mm_pos = 0
                    nn_pos = 0

                    ' This is the same starter swap as after a human win, but a computer start
                    ' here continues the loop instead of falling through.
                    If starter_flag = 2 Then
                        starter_flag = 1
                        human_or_comp = 1
                        draw_message("　　　　あなたの番です", "")
                        Exit Sub
                    Else
                        starter_flag = 2
                        human_or_comp = 2
                        Continue Do
                    End If

                Else

                    save_mem_file()
                    Me.Close()
                    Form2.Close()
                    Exit Sub
                End If

            End If

            draw_board()
            draw_message("　　　　あなたの番です", "")
            ' human_or_comp flips after each computer move; the next human click enters the
            ' handler again from the top.
            If human_or_comp = 1 Then
                human_or_comp = 2
            Else
                human_or_comp = 1
            End If

            Exit Do

        Loop


    End Sub

    ''' <summary>
    ''' Tries each search routine in turn and stops at the first one that leaves both mm_pos and
    ''' nn_pos positive, jumping to the LOOP1 label at the end. break_flag is checked between stages
    ''' so that an interruption ends the search early. full_search runs last, and its result is used
    ''' without a check.
    ''' </summary>
    Public Sub auto_comp(Optional ByVal depth As Integer = 0)

        coloringNum = 5

        count_space()

        ' When count_space reports zero_count equal to SIZE_SIZE and alwaysRandom is on, a random
        ' move is made and every search is skipped.
        If zero_count = SIZE_SIZE And alwaysRandom = True Then
            Call get_random_pos()
            Call addLogData("[設定] により、ランダムに打つ")
            Exit Sub
        End If

        If auto_flag = 1 And win_flag = 1 Then 'コンピュータが負けの時 
            Call addLogData("")
            If win_flag = 0 Then
                Call set_mem_winhit_xx()
                win_flag = 1
            End If
            self_examine()
            Exit Sub
        End If

        If break_flag Then
            coloringNum = 6
            Call addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If

        Call addLogData("")
        Call addLogData(">１手勝ち;")
        Call ittegachi()

        If mm_pos > 0 And nn_pos > 0 Then GoTo LOOP1

        If break_flag Then
            coloringNum = 6
            Call addLogData(" 中断;")
            coloringNum = 7
            Exit Sub
        End If

        Call addLogData(" >逆探索;")
        count_space()
        ' reverse_search is skipped under the same zero_count condition as the random move.
        If zero_count = SIZE_SIZE Then
        Else
            Call reverse_search()
            If mm_pos > 0 And nn_pos > 0 Then GoTo LOOP1
        End If


        If break_flag Then
            coloringNum = 6
            Call addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If

        Call addLogData(" >２手負け;")
        Call nitemake()
        If mm_pos > 0 And nn_pos > 0 Then GoTo LOOP1

        If break_flag Then
            coloringNum = 6
            Call addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If

        Call addLogData(" >記録探索")
        Call memory_search()
        If mm_pos > 0 And nn_pos > 0 Then GoTo LOOP1

        If break_flag Then
            coloringNum = 6
            Call addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If

        Call addLogData(">先読み ;")
        ' full_search runs on the UI thread, so Update repaints the label at once; without it the
        ' text would not appear until the handler returned.
        lblThinking.Text = "考えています……"
        lblThinking.Update()
        Call full_search()
        Call timeScale(0)
        lblThinking.Text = ""

        If break_flag Then
            Exit Sub
        End If

LOOP1:

    End Sub

    ''' <summary>
    ''' Writes to the log the per-game counters added_ptn and changed_ptn, which are reset at each
    ''' new game, and the running total mem_count.
    ''' </summary>
    Public Sub manual_end_message()

        Call addLogData("")
        Call addLogData("新たに " & CStr(added_ptn) & " 個の盤形を追加しました")
        Call addLogData(CStr(changed_ptn) & " 個の盤形の禁止点を追加しました")
        Call addLogData("現在 " & CStr(mem_count) & " 個の盤形を記録しています")

    End Sub

    Public Sub memory_message()

    End Sub

    Private Sub btnOption_Click(sender As Object, e As EventArgs) Handles btnOption.Click
        ' The options dialog is modal, so the board takes no clicks until it closes.
        Dim Optionform As New form3()

        Optionform.ShowDialog()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        ' Closes the log window along with this form.
        Me.Close()
        Form2.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Help is shown modeless, so play can go on while it is open.
        Form6.Show()
    End Sub

End Class
