''' <summary>
''' Chooses the computer's move by trying each empty cell of board layer 0 as a 2 on a scratch copy
''' in layer 1. Each trial removes what that placement takes with remove_human and scores the result
''' with eval_comp, where a positive score is a win, a negative score a loss and zero undecided.
''' ittegachi and nitemake run this at depths 1 and 2 and reduce the scores to mm_pos/nn_pos or to
''' 0,0. full_search picks its depth from the number of empty cells, disables both forms while it
''' runs, and stops early on a win or when break_flag is set. Results go to the shared memory
''' tables, the log and inh_matrix, so bd layer 0 must hold the current position before any of these
''' is called.
''' </summary>
Module Module5_先読み処理

    ''' <summary>
    ''' Depth-1 search that keeps the top score and every cell tying it, but sets a move only when
    ''' that score is positive; otherwise mm_pos and nn_pos are 0.
    ''' </summary>
    Public Sub ittegachi()
        max_depth = 1
        best_count = 0
        ' Starting at -1000 lets the first score replace it; if no cell is empty it stays -1000
        ' and the result is 0,0.
        best_value = -1000
        Dim best_value1 As Integer

        For mm = 1 To BOARD_SIZE
            For nn = 1 To BOARD_SIZE
                If bd(mm, nn, 0) = 0 Then

                    ' Layer 1 is refilled from layer 0 on every trial, so one trial's placement
                    ' and removals never carry into the next.
                    For i = 1 To BOARD_SIZE
                        For j = 1 To BOARD_SIZE
                            bd(i, j, 1) = bd(i, j, 0)
                        Next j
                    Next i
                    bd(mm, nn, 1) = 2
                    remove_human(mm, nn, 1)     '発生によって取れる場所を除く

                    best_value1 = eval_comp(mm, nn, 1)

                    ' A strictly higher score restarts the tie list at index 0, and an equal score
                    ' appends to it. For example, scores 0, 3, 3 leave best_count at 2 with both
                    ' 3-cells stored.
                    If best_value1 > best_value Then
                        best_value = best_value1
                        best_count = 1
                        best_mm(0) = mm
                        best_nn(0) = nn
                    ElseIf best_value1 = best_value Then
                        best_mm(best_count) = mm
                        best_nn(best_count) = nn
                        best_count = best_count + 1
                    End If


                End If
            Next nn
        Next mm

        If best_value > 0 Then
            ' Takes the last tied cell, which is the latest one found in the row-by-row scan.
            mm_pos = best_mm(best_count - 1)
            nn_pos = best_nn(best_count - 1)
        Else
            mm_pos = 0
            nn_pos = 0
        End If
    End Sub
    '--------------------------------------------------------------------------------------------

    Public Sub nitemake()
        ' Depth-2 variant. When every empty cell loses, it still hands the choice to get_best_pos
        ' so the longest game is played; otherwise it moves only when a single cell has the top
        ' score.
        max_depth = 2
        best_count = 0
        best_value = -1000
        Dim best_value1 As Integer
        '何処においても負けの場合でも、少しでも長い手を打つ
        Dim notall0 As Integer = 1
        For mm = 1 To BOARD_SIZE
            For nn = 1 To BOARD_SIZE
                If bd(mm, nn, 0) = 0 Then

                    For i = 1 To BOARD_SIZE
                        For j = 1 To BOARD_SIZE
                            bd(i, j, 1) = bd(i, j, 0)
                        Next j
                    Next i
                    bd(mm, nn, 1) = 2
                    remove_human(mm, nn, 1)     '発生によって取れる場所を除く

                    best_value1 = eval_comp(mm, nn, 1)
                    If best_value1 >= 0 Then notall0 = 0
                    If best_value1 > best_value Then
                        best_value = best_value1
                        best_count = 1
                        best_mm(0) = mm
                        best_nn(0) = nn
                    ElseIf best_value1 = best_value Then
                        best_mm(best_count) = mm
                        best_nn(best_count) = nn
                        best_count = best_count + 1
                    End If
                End If

            Next nn
        Next mm
        '最大勝ち手がないとき
        If notall0 = 1 Then
            addLogData("")
            addLogData("どこに打っても負け")
            addLogData("少しでも先の長い手を打つ")
            get_best_pos()

            ' set_mem_winhit_xx runs only while win_flag is 0, and win_flag is then set to 1 so
            ' later calls skip it.
            If win_flag = 0 Then
                set_mem_winhit_xx()
                win_flag = 1
            End If
            self_examine()
        Else
            If best_count = 1 Then
                get_best_pos()
            Else
                ' Ties at the top score leave 0,0, so no move is chosen here.
                mm_pos = 0
                nn_pos = 0
            End If
        End If

    End Sub
    '----------------------------------------------------------------------------

    '全探索
    Public Sub full_search()

        ' Both forms stay disabled during the search, and each of the three exits below enables
        ' them again.
        Form1.Enabled = False
        Form2.Enabled = False

        count_space()

        ' The depth comes from a table indexed by zero_count as left by count_space, so fewer or
        ' more empty cells change the search depth.
        max_depth = max_depth_list(zero_count)
        addLogData("深さ " & max_depth)

        best_count = 0
        best_value = -1000

        Dim mdcount As Integer = 0
        Dim node_count As Integer = 0

        For mm = 1 To BOARD_SIZE
            For nn = 1 To BOARD_SIZE
                ' node_count runs from 1 to BOARD_SIZE squared to drive timeScale progress, and
                ' timeScale(0) follows the loop.
                node_count = node_count + 1
                timeScale(node_count)
                ' DoEvents lets queued UI events run before break_flag is tested, so a stop
                ' request can be seen between cells. Stopping leaves mm_pos and nn_pos untouched.
                Application.DoEvents()
                If break_flag <> 0 Then
                    coloringNum = 6
                    addLogData(" 中断")
                    coloringNum = 7
                    With Form1
                        .Enabled = True
                    End With

                    With Form2
                        .Enabled = True
                    End With

                    Return
                End If

                mdcount = mdcount + 1


                If bd(mm, nn, 0) = 0 Then
                    Dim best_value1 As Integer
                    ' rev_pattern is indexed (nn, mm), the reverse of bd. A cell flagged there
                    ' scores 0 without any evaluation.
                    If rev_pattern(nn, mm) = 1 Then
                        best_value1 = 0
                    Else
                        For i = 1 To BOARD_SIZE
                            For j = 1 To BOARD_SIZE
                                bd(i, j, 1) = bd(i, j, 0)
                            Next j
                        Next i
                        bd(mm, nn, 1) = 2
                        remove_human(mm, nn, 1)     '発生によって取れる場所を除く
                        best_value1 = eval_comp(mm, nn, 1)
                    End If
                    ' Each cell adds a mark to the log: x for a loss, ? for undecided, @ for a
                    ' flagged cell, ! for a win and - for an occupied cell.
                    If best_value1 < 0 Then addLogData(" x;")
                    If best_value1 = 0 And rev_pattern(nn, mm) = 0 Then addLogData(" ?;")
                    If best_value1 = 0 And rev_pattern(nn, mm) = 1 Then addLogData(" @;")
                    If best_value1 > 0 Then addLogData(" !;")
                    ' The first winning cell ends the search at once, so later cells are not
                    ' examined and the tie list is not used.
                    If best_value1 > 0 Then
                        mm_pos = mm
                        nn_pos = nn
                        Dim backup As Integer
                        backup = coloringNum
                        coloringNum = 6
                        addLogData(" 必勝手発見")
                        coloringNum = backup
                        If win_flag = 0 Then
                            set_mem_winhit()
                            win_flag = 1
                            ' The memory file is saved and write_request raised only when
                            ' auto_flag is 0.
                            If auto_flag = 0 Then
                                save_mem_file()
                                write_request = 1
                            End If
                        End If
                        With Form1
                            .Enabled = True
                        End With

                        With Form2
                            .Enabled = True
                        End With

                        Return  '必勝手が見つかった場合、終了 記録
                    ElseIf best_value1 < 0 Then
                        ' inh_matrix is 1 for losing or occupied cells and 0 for undecided ones.
                        inh_matrix(mm, nn) = 1
                    Else
                        inh_matrix(mm, nn) = 0

                    End If

                    If best_value1 > best_value Then
                        best_value = best_value1
                        best_count = 1
                        best_mm(0) = mm
                        best_nn(0) = nn
                    ElseIf best_value1 = best_value Then
                        best_mm(best_count) = mm
                        best_nn(best_count) = nn
                        best_count = best_count + 1
                    End If
                Else
                    If rev_pattern(nn, mm) = 1 Then MsgBox("xxx error?")
                    addLogData(" -;")
                    inh_matrix(mm, nn) = 1
                End If


            Next nn
        Next mm

        timeScale(0)
        With Form1
            .Enabled = True
        End With

        With Form2
            .Enabled = True
        End With

        get_best_pos()

        If best_value > 0 Then
            Dim backup As Integer
            backup = coloringNum
            coloringNum = 6
            addLogData(":必勝手発見")
            coloringNum = backup

            If win_flag = 0 Then
                set_mem_winhit()
                win_flag = 1
                If auto_flag = 0 Then
                    save_mem_file()    '記録
                    write_request = 1 '記録要求
                End If
            End If
        ElseIf best_value < 0 Then
            ' Reached when every empty cell scored negative, and also when no cell is empty, since
            ' best_value then stays -1000.
            Dim backup As Integer
            backup = coloringNum
            coloringNum = 6
            addLogData(" 必敗")
            coloringNum = backup

            If win_flag = 0 Then
                set_mem_winhit_xx()
                win_flag = 1
            End If
            self_examine()

        ElseIf best_value = 0 Then


            ' best_count of 1 means exactly one empty cell avoided a loss.
            If best_count = 1 Then
                addLogData("")
                addLogData("ここ以外では負け")
            End If
            get_inhibit()  '教える コンピュータは打たない
            ' mem_count counts the stored entries and mem_equal is the zero-based slot of the new
            ' one. With 4 entries, mem_count becomes 5, the slot is 4 and the log shows number 5.
            mem_count = mem_count + 1
            If mem_count > MAXDATA Then MsgBox("これ以上データを追加できません.再起動後、記録データの整理を行ってください")
            mem_equal = mem_count - 1
            mem_pattern(mem_equal) = pattern_num
            mem_inhibit(mem_equal) = inhibit_num
            mem_winhit(mem_equal) = 0

            added_ptn = added_ptn + 1
            add_hit_list()
            addLogData("")
            addLogData("新データ追加 ")
            ' Right pads the binary form of the inhibit value to 16 digits. For example, 5 becomes
            ' "101" and is shown as "0000000000000101", followed by the latest entry of
            ' hit_inh_pos.
            addLogData("新規番号= " & (mem_equal + 1).ToString & " " &
                       Right("0000000000000000" & Convert.ToString(mem_inhibit(mem_equal), 2), 16) & " " & hit_inh_pos(hit_count - 1))

        End If

    End Sub
    '-----------------------------------------------------------------------------
End Module
