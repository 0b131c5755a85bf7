''' <summary>
''' Plays a 4-by-4 placement game from a learned memory of board shapes. Each shape is stored as the
''' smallest base-4 number among the board and its three mirror images, together with a 16-bit mask
''' of forbidden cells and a signed record of the last move that won or lost. regulation must run
''' before any lookup: it sets pattern_num and ptn_type, and ptn_type then drives get_inhibit,
''' get_ok_pos, add_hit_list and add_inhibit_point when they map cells between the real board and
''' the stored orientation. memory_search picks a move from the unblocked cells and records each
''' hit, while reverse_search and super_human look up the colour-swapped, transposed board. When the
''' side to move has no unblocked cell, self_examine blocks the losing moves, spreads them over
''' mirror symmetries and back through earlier moves whose shapes become fully blocked, then saves
''' the memory.
''' </summary>
Module Module6_記憶処理

    ''' <summary>
    ''' Scans memory linearly for the canonical shape; an unknown shape returns with mm_pos and
    ''' nn_pos at 0 as a no-move result. A known shape loads its mask into inhibit_num. If every
    ''' cell is blocked, get_random_pos is called, the win/loss lists are written once through
    ''' set_mem_winhit_xx and self_examine runs; otherwise get_ok_pos chooses a cell and
    ''' add_hit_list remembers the shape and cell for later learning.
    ''' </summary>
    Public Sub memory_search() '記憶装置検索
        ' pattern_num and ptn_type set here are used both for the search and for the coordinate
        ' flips in get_ok_pos and add_hit_list.
        regulation()
        If mem_count <> 0 Then
            For i = 0 To mem_count - 1
                If pattern_num = mem_pattern(i) Then
                    mem_equal = i
                    GoTo 1
                End If
            Next
        End If
        addLogData("知らない盤形")
        mm_pos = 0
        nn_pos = 0
        Exit Sub
1:
        inhibit_num = mem_inhibit(mem_equal)

        ' Prefixing sixteen zeros and keeping the right sixteen characters pads the mask to 16
        ' binary digits; a negative mask such as -1 prints 32 ones and is cut to its low 16.
        addLogData("既知番号= " & (mem_equal + 1).ToString & " " & Right("0000000000000000" & Convert.ToString(mem_inhibit(mem_equal), 2), 16) & " " & mem_winhit(mem_equal))
        get_ok_count()
        ' ok_count of zero means every cell of the stored shape is blocked, so the side to move
        ' has lost.
        If ok_count = 0 Then '空所なし
            coloringNum = 6
            addLogData("すべて禁止状態－必敗")
            If auto_flag = 0 Or comp1_or_comp2 = 2 Then
                coloringNum = 5
            Else
                coloringNum = 7
            End If
            addLogData("空所にランダムに打つ")
            get_random_pos() 'ランダムに打って負け。
            ' win_flag keeps set_mem_winhit_xx from running again while it stays 1.
            If win_flag = 0 Then
                set_mem_winhit_xx()
                win_flag = 1
            End If
            self_examine()
            Exit Sub
        End If

        ' Order matters: get_ok_pos leaves mm_pos/nn_pos in real board coordinates, and
        ' add_hit_list converts them back to the stored orientation before recording.
        get_ok_pos() '非禁止点から手を選択
        add_hit_list() '同じ盤形の場所
    End Sub


    ''' <summary>
    ''' Looks for a move that leaves the other side in a remembered shape whose mask is fully
    ''' blocked. Each empty cell of the colour-swapped transposed board is tried, canonicalised and
    ''' looked up; rev_pattern marks cells whose result is known. A hit returns that cell on the
    ''' real board, no hit returns 0,0, and bd is restored either way.
    ''' </summary>
    Public Sub reverse_search() '記憶装置検索
        '反対向きの盤に変換して検索
        Dim i As Integer
        Dim j As Integer
        Dim a(BOARD_SIZE, BOARD_SIZE) As Integer
        Dim b(BOARD_SIZE, BOARD_SIZE) As Integer
        If mem_count = 0 Then
            mm_pos = 0
            nn_pos = 0
            Exit Sub
        End If


        ' Saves the board to a so it can be put back at the end whichever way the search ends.
        For j = 1 To BOARD_SIZE
            For i = 1 To BOARD_SIZE
                a(j, i) = bd(j, i, 0)
            Next i
        Next j

        ' b is a transposed copy with colours 1 and 2 exchanged, so memory can be queried as if
        ' the colours were reversed.
        For j = 1 To BOARD_SIZE
            For i = 1 To BOARD_SIZE
                If a(i, j) = 1 Then b(j, i) = 2
                If a(i, j) = 2 Then b(j, i) = 1
                If a(i, j) = 0 Then b(j, i) = 0
            Next i
        Next j

        For m = 1 To BOARD_SIZE
            For n = 1 To BOARD_SIZE
                rev_pattern(m, n) = 0
                ' bd is reset from b for every candidate cell because the placement and
                ' remove_comp below change it.
                For j = 1 To BOARD_SIZE
                    For i = 1 To BOARD_SIZE
                        bd(j, i, 0) = b(j, i)
                    Next i
                Next j
                mm_pos = m
                nn_pos = n
                ' Only empty cells are tried; each gets a stone 1, then the resulting shape is
                ' canonicalised by regulation and looked up.
                If bd(m, n, 0) = 0 Then
                    bd(mm_pos, nn_pos, 0) = 1
                    remove_comp(mm_pos, nn_pos, 0) '必敗点に置いた。
                    regulation() '自分が打てる盤形に変換
                    For i = 0 To mem_count - 1
                        If pattern_num = mem_pattern(i) Then
                            rev_pattern(m, n) = 1
                            ' All 16 bits set (-1 as read from the file, 65535 as self_examine
                            ' builds it) is the all-blocked mask for the side to move. Leaving
                            ' the opponent in this shape means the opponent must lose.
                            If (mem_inhibit(i) And &HFFFF) = &HFFFF Then '必勝の形
                                Dim tmp As Integer
                                ' The candidate came from the transposed board, so swapping row
                                ' and column gives the cell on the real board.
                                tmp = mm_pos '反対向きに変換したので、縦横反転
                                mm_pos = nn_pos
                                nn_pos = tmp
                                addLogData(":")
                                coloringNum = 6
                                addLogData("必勝の盤形発見 番号= " & (i + 1).ToString) '必勝の形へ行く。WIN_FLAGは立てない。
                                If auto_flag = 0 Or comp1_or_comp2 = 1 Then
                                    coloringNum = 7
                                Else
                                    coloringNum = 5
                                End If
                                GoTo 1
                            End If
                        End If
                    Next i
                End If
            Next n
        Next m
        ' No candidate reaches a fully blocked shape, so no move is returned.
        mm_pos = 0
        nn_pos = 0
1:
        '盤を戻す
        For j = 1 To BOARD_SIZE
            ' Both exits arrive here, restoring bd from the copy in a.
            For i = 1 To BOARD_SIZE
                bd(j, i, 0) = a(j, i)
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Appends mem_equal and the chosen cell to the hit list, converting mm_pos/nn_pos from the
    ''' real board to the stored orientation; each mirror is its own inverse, so the same flips as
    ''' in get_ok_pos serve. Cells are numbered 1 to 16 row by row, e.g. mm_pos 2, nn_pos 3 with
    ''' ptn_type 1 gives b = 2 and cell 4*1+2 = 6.
    ''' </summary>
    Public Sub add_hit_list()
        Dim a As Integer
        Dim b As Integer

        'hitしたパターンの番号と禁止点を記録
        a = mm_pos
        b = nn_pos
        hit_mem_num(hit_count) = mem_equal
        If ptn_type = 1 Then
            b = 4 - b + 1
        ElseIf ptn_type = 2 Then
            a = 4 - a + 1
        ElseIf ptn_type = 3 Then
            a = 4 - a + 1
            b = 4 - b + 1
        Else
        End If

        hit_inh_pos(hit_count) = 4 * (a - 1) + b

        hit_count = hit_count + 1

    End Sub

    ''' <summary>
    ''' Writes outcomes into mem_winhit: positive cell numbers for the winning side's moves, negated
    ''' ones for the losing side's. With comp1_or_comp2 = 1, hit_* count as wins and tmp_hit_* as
    ''' losses (only when tmp_hit_count exceeds 1); otherwise hit_* are wins and hum_hit_* losses. A
    ''' memory index listed more than once keeps the last value written.
    ''' </summary>
    Public Sub set_mem_winhit() '勝っていたらメモリに勝ちを記録、負けていたら負けを記録
        If comp1_or_comp2 = 1 Then '自分が最初
            If hit_count > 0 Then
                coloringNum = 7
                addLogData("")
                addLogData("勝った手順を記録")
                For i = 0 To hit_count - 1
                    mem_winhit(hit_mem_num(i)) = hit_inh_pos(i)

                    addLogData("  番号= " & (hit_mem_num(i) + 1).ToString & vbTab & hit_inh_pos(i).ToString)
                Next
            End If
            If tmp_hit_count > 1 Then
                coloringNum = 5
                addLogData("負けた手順を記録")
                For i = 0 To tmp_hit_count - 1
                    mem_winhit(tmp_hit_mem_num(i)) = -tmp_hit_inh_pos(i)
                    addLogData("  番号= " & (tmp_hit_mem_num(i) + 1).ToString & vbTab & (-(tmp_hit_inh_pos(i).ToString)))
                Next
            End If
            coloringNum = 7
        Else '相手が最初
            If hit_count > 0 Then
                coloringNum = 5
                addLogData("")
                addLogData("勝った手順を記録")
                For i = 0 To hit_count - 1
                    mem_winhit(hit_mem_num(i)) = hit_inh_pos(i)

                    addLogData("  番号= " & (hit_mem_num(i) + 1).ToString & vbTab & hit_inh_pos(i).ToString)
                Next
            End If
            If hum_hit_count > 0 Then
                coloringNum = 7
                addLogData("負けた手順を記録")
                For i = 0 To hum_hit_count - 1
                    mem_winhit(hum_hit_mem_num(i)) = -hum_hit_inh_pos(i)
                    addLogData("  番号= " & (hum_hit_mem_num(i) + 1).ToString & vbTab & (-hum_hit_inh_pos(i)).ToString)
                Next
            End If
            coloringNum = 5
        End If

    End Sub


    ''' <summary>
    ''' Counterpart of set_mem_winhit for the case where memory_search found no unblocked cell: the
    ''' tmp_hit_* or hum_hit_* list is recorded as wins and hit_* as losses, the latter with
    ''' comp1_or_comp2 = 1 only when hit_count exceeds 1.
    ''' </summary>
    Public Sub set_mem_winhit_xx() '勝っていたらメモリに勝ちを記録、負けていたら負けを記録
        If comp1_or_comp2 = 1 Then '自分が最初
            If tmp_hit_count > 0 Then
                coloringNum = 5
                addLogData("")
                addLogData("勝った手順を記録")
                For i = 0 To tmp_hit_count - 1
                    mem_winhit(tmp_hit_mem_num(i)) = tmp_hit_inh_pos(i)
                    addLogData("  番号= " & (tmp_hit_mem_num(i) + 1).ToString & vbTab & tmp_hit_inh_pos(i).ToString)
                Next
            End If
            If hit_count > 1 Then
                coloringNum = 7
                addLogData("負けた手順を記録")
                For i = 0 To hit_count - 1
                    mem_winhit(hit_mem_num(i)) = -hit_inh_pos(i)
                    addLogData("  番号= " & (hit_mem_num(i) + 1).ToString & vbTab & (-hit_inh_pos(i)).ToString)
                Next
            End If
        Else '相手が最初
            If hum_hit_count > 0 Then
                coloringNum = 7
                addLogData("")
                addLogData("勝った手順を記録")
                For i = 0 To hum_hit_count - 1
                    mem_winhit(hum_hit_mem_num(i)) = hum_hit_inh_pos(i)
                    addLogData("  番号= " & (hum_hit_mem_num(i) + 1).ToString & vbTab & hum_hit_inh_pos(i))
                Next
            End If
            If hit_count > 0 Then
                coloringNum = 5
                addLogData("負けた手順を記録")
                For i = 0 To hit_count - 1
                    mem_winhit(hit_mem_num(i)) = -hit_inh_pos(i)
                    addLogData("  番号= " & (hit_mem_num(i) + 1).ToString & vbTab & (-hit_inh_pos(i)).ToString)
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Learns from a loss by blocking the last recorded move in its stored shape, plus its mirror
    ''' images when the shape is mirror-symmetric. If that fills the mask, the shape is lost for
    ''' whoever reaches it, so the loop backs up to the previous hit and blocks that move too,
    ''' stopping when a mask is not full or the hits run out. examine_flag stops a second pass, and
    ''' the memory is saved.
    ''' </summary>
    Public Sub self_examine()
        Dim a As Integer
        Dim b As Long
        Dim c As Integer
        Dim e As Integer
        Dim f As Integer
        Dim i As Integer
        Dim j As Integer
        Dim s As String
        Dim x(BOARD_SIZE, BOARD_SIZE) As Integer '既知の形
        Dim norm(4) As Integer
        Dim rev(4) As Integer
        Dim old_inhibit As Integer
        If examine_flag = 1 Then
            addLogData("反省済み")
            Exit Sub
        End If
        If hit_count < 1 Then Exit Sub
        Dim temp_coloringNum = coloringNum
        coloringNum = 6
        addLogData("反省")
        coloringNum = temp_coloringNum

        'hitしたパターンの禁止点を追加して、ポインタを１減らす
        Do
            ' c is the newest remaining hit; hit_count drops at the end of each pass, so the loop
            ' walks the hits backwards.
            c = hit_mem_num(hit_count - 1)
            addLogData("　元 番号= " & (c + 1).ToString() & " " & Right("0000000000000000" & Convert.ToString(mem_inhibit(c), 2), 16))
            '対称性を考慮してさらに禁止点を増やす
            '2011/9/20最新の4行に変更
            b = mem_pattern(c)
            For a = 0 To 3
                norm(a) = 0
                rev(a) = 0
            Next
            ' Unpacking takes the lowest base-4 digit first, so x holds the stored shape rotated
            ' 180 degrees; the mirror tests below give the same answer for a rotated shape.
            For i = 1 To BOARD_SIZE
                For j = 1 To BOARD_SIZE
                    a = b Mod 4
                    b = b \ 4
                    x(i, j) = a
                Next j
            Next i

            ' Splits the 1-16 cell number into row and column: cell 6 gives row 2, column 2.
            norm(0) = Int((hit_inh_pos(hit_count - 1) - 1) / 4) + 1
            rev(0) = (hit_inh_pos(hit_count - 1) - 1) Mod 4 + 1


            ' e becomes 1 only if every row reads the same from both ends; then the
            ' column-mirrored cell is added, e.g. cell 6 also blocks row 2, column 3 (cell 7).
            e = 0
            For i = 1 To BOARD_SIZE
                For j = 1 To Int(BOARD_SIZE / 2) '16除算
                    If x(i, j) <> x(i, 4 - j + 1) Then GoTo 2
                Next
            Next
            e = 1
            norm(1) = norm(0)
            rev(1) = 4 - rev(0) + 1
2:
            ' f becomes 1 only for a shape symmetric top to bottom; cell 6 then also blocks row 3,
            ' column 2 (cell 10).
            f = 0
            For j = 1 To BOARD_SIZE
                For i = 1 To Int(BOARD_SIZE / 2) '16除算
                    If x(i, j) <> x(4 - i + 1, j) Then GoTo 3
                Next
            Next
            f = 1
            norm(2) = 4 - norm(0) + 1
            rev(2) = rev(0)
3:
            ' With both symmetries the 180-degree image is blocked as well: cell 6 adds row 3,
            ' column 3 (cell 11).
            If e = 1 And f = 1 Then
                norm(3) = 4 - norm(0) + 1
                rev(3) = 4 - rev(0) + 1
            End If
            s = ""
            old_inhibit = 0
            ' Slots left at 0 give (0-1)*4+0 = -4 and are skipped; OR-ing a bit twice changes
            ' nothing, and old_inhibit only stops the same number being logged twice in a row.
            For i = 0 To 3
                Dim inh_pos As Integer '禁止点の位置
                inh_pos = (norm(i) - 1) * 4 + rev(i)
                If inh_pos > 0 Then
                    If inh_pos <> old_inhibit Then
                        s = s & inh_pos.ToString & " "
                        old_inhibit = inh_pos
                    End If
                    mem_inhibit(c) = mem_inhibit(c) Or (2 ^ (SIZE_SIZE - inh_pos))
                End If
            Next
            addLogData("　追加禁止点 " & s)
            addLogData("　新 番号= " & (c + 1).ToString() & " " & Right("0000000000000000" & Convert.ToString(mem_inhibit(c), 2), 16)) 'データが変わったので
            hit_count = hit_count - 1
            changed_ptn = changed_ptn + 1
            ' Hex of a negative Integer has eight digits starting FFFF; trimming keeps the low 16
            ' bits, so both -1 and 65535 compare equal to "FFFF".
            Dim hh As String = Hex(mem_inhibit(c))

            If Len(hh) = 8 And Left(hh, 4) = "FFFF" Then hh = Right(hh, 4)

            ' A mask not fully blocked ends the backtracking; a full mask means the shape is lost,
            ' so the previous hit is blamed next.
            If hh <> "FFFF" Or hit_count <= 0 Then
                Exit Do
            End If
            coloringNum = 6
            addLogData("この盤形は必敗　一つ手前の手を反省")
            coloringNum = temp_coloringNum

        Loop '1つ手前の番号を取得

        ' Set so that later calls return at once without examining again.
        examine_flag = 1
        ' In auto play, comp1_or_comp2 = 1 credits a win to the auto2 counters, otherwise to
        ' auto1.
        If auto_flag = 1 Then
            If comp1_or_comp2 = 1 Then
                win_count_auto2 = win_count_auto2 + 1
                this_game_win_count_auto2 = this_game_win_count_auto2 + 1
            Else
                win_count_auto1 = win_count_auto1 + 1
                this_game_win_count_auto1 = this_game_win_count_auto1 + 1
            End If
        End If
        ' Both modes save the memory file; only manual play also sets write_request.
        If auto_flag = 0 Then
            save_mem_file()
            write_request = 1
        Else
            save_mem_file()
        End If

    End Sub

    ''' <summary>
    ''' Chooses a cell in the stored orientation from the free cells listed by get_ok_count and from
    ''' mem_winhit, then flips it back to the real board with ptn_type. A positive record, or any
    ''' nonzero one when auto_type and tmp_auto_type are both 1, is replayed if its cell is not
    ''' blocked; a negative record is avoided when another free cell exists; no record gives a
    ''' random free cell.
    ''' </summary>
    Public Sub get_ok_pos() '非禁止点から手を選択
        Dim x As Integer
        Dim y As Integer
        Dim a As Integer
        Dim c As Integer
        ' a is a signed cell number: positive for a move that won, negative for one that lost, 0
        ' for no record.
        a = mem_winhit(mem_equal)

        '前回勝った/負けた手を打つ場合と、前回勝ち/負け情報がない場合は対称性を無視。
        '前回勝った/負けていたのに、盤形が同じでないため、反対称性変換により同じでない＝＞全く同じ盤形の可能性も考慮してランダム

        If a > 0 Or (a <> 0 And auto_type = 1 And tmp_auto_type = 1) Then '前回勝っていたら

            ' abs(a) selects bit 2^(SIZE_SIZE - abs(a)), the same numbering get_ok_count uses.
            Dim bit = 2 ^ (SIZE_SIZE - Math.Abs(a))
            If (inhibit_num And bit) = 0 Then '前回と同じ手が禁止点でなければ、その手にする。
                ' e.g. a = 7 gives row 2, column 3.
                mm_pos = Int((Math.Abs(a) - 1) / 4) + 1
                nn_pos = (Math.Abs(a) - 1) Mod 4 + 1
                If a < 0 Then
                    addLogData("前回負けた手を打つ " & (4 * (mm_pos - 1) + nn_pos))
                Else
                    addLogData("前回勝った手を打つ " & (4 * (mm_pos - 1) + nn_pos))
                End If

            Else  '前回と同じ手が禁止点なら、ランダムに選択
                '対称性を無視
                x = Int(Rnd() * ok_count) '非禁止点から一つ選択
                ' Rnd() is below 1, so x falls in 0 to ok_count - 1.
                mm_pos = ok_mm(x)
                nn_pos = ok_nn(x)
                If a < 0 Then
                    addLogData("前回負けた手は禁止済み。非禁止点にランダムに打つ " & (4 * (mm_pos - 1) + nn_pos))
                Else
                    addLogData("前回勝った手は禁止済み。非禁止点にランダムに打つ " & (4 * (mm_pos - 1) + nn_pos))
                End If

            End If
        Else '記録がないなら
            If a < 0 Then '前回負けていた

                ' e.g. a = -7 gives x = 2, y = 3, the lost cell to avoid.
                x = Int((Math.Abs(a) - 1) / 4) + 1
                y = (Math.Abs(a) - 1) Mod 4 + 1
                If ok_count > 1 Then '負けた手以外の空所が複数あるなら
                    ' With more than one free cell at least one differs from the lost cell, so
                    ' this retry loop ends.
                    Do
                        'ランダムに選択
                        c = Int(Rnd() * ok_count)
                        mm_pos = ok_mm(c)
                        nn_pos = ok_nn(c)
                    Loop Until mm_pos <> x Or nn_pos <> y
                    addLogData("前回負けた手以外を打つ " & (4 * (mm_pos - 1) + nn_pos))
                Else '負けた手以外の空所がないなら
                    ' Reached from memory_search, ok_count is 1 here, so the only free cell is
                    ' taken whether or not it is the lost one.
                    c = Int(Rnd() * ok_count) '非禁止点から一つ選択
                    mm_pos = ok_mm(c)
                    nn_pos = ok_nn(c)
                    If mm_pos = x And nn_pos = y Then
                        addLogData("前回負けた手だが、他はすべて禁止状態 " & (4 * (mm_pos - 1) + nn_pos))
                    Else '負けた手以外の空所がないなら
                        addLogData("ここ以外はすべて禁止状態 " & (4 * (mm_pos - 1) + nn_pos))
                    End If

                End If

            Else  '記録がない場合

                x = Int(Rnd() * ok_count)
                mm_pos = ok_mm(x)
                nn_pos = ok_nn(x)
                addLogData("勝敗情報なし。非禁止点にランダムに打つ " & (4 * (mm_pos - 1) + nn_pos))
            End If
        End If

        ' Mirrors are self-inverse, so the same ptn_type flip converts stored coordinates to the
        ' real board.
        If ptn_type = 1 Then
            nn_pos = 4 - nn_pos + 1
        ElseIf ptn_type = 2 Then
            mm_pos = 4 - mm_pos + 1
        ElseIf ptn_type = 3 Then
            mm_pos = 4 - mm_pos + 1
            nn_pos = 4 - nn_pos + 1
        Else
        End If
    End Sub


    ''' <summary>
    ''' Lists the row and column of every cell whose bit is clear in inhibit_num; cell i uses bit
    ''' 2^(SIZE_SIZE - i), so cell 1 is the highest bit. With only that top bit set, cell 1 is
    ''' skipped and cell 2 is listed first as row 1, column 2.
    ''' </summary>
    Public Sub get_ok_count() '空所数、空所位置取得
        ok_count = 0
        For i = 1 To SIZE_SIZE
            If (inhibit_num And 2 ^ (SIZE_SIZE - i)) = 0 Then
                ok_mm(ok_count) = Int((i - 1) / 4) + 1
                ok_nn(ok_count) = (i - 1) Mod 4 + 1
                ok_count = ok_count + 1
            End If
        Next
    End Sub


    ''' <summary>
    ''' Packs inh_matrix into inhibit_num, reading cells in the same order regulation used for
    ''' ptn_type, so bit 15 belongs to the first cell of the stored orientation and the mask lines
    ''' up with memory. Entries are added, so the result is a bit mask only when each is 0 or 1; an
    ''' unknown ptn_type leaves 0.
    ''' </summary>
    Public Sub get_inhibit()
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        inhibit_num = 0
        Select Case ptn_type
            Case 0
                n = 15
                For i = 1 To BOARD_SIZE
                    For j = 1 To BOARD_SIZE
                        inhibit_num = inhibit_num + inh_matrix(i, j) * 2 ^ n
                        n = n - 1
                    Next
                Next
            Case 1
                n = 15
                For i = 1 To BOARD_SIZE
                    For j = BOARD_SIZE To 1 Step -1
                        inhibit_num = inhibit_num + inh_matrix(i, j) * 2 ^ n
                        n = n - 1
                    Next
                Next

            Case 2
                n = 15
                For i = BOARD_SIZE To 1 Step -1
                    For j = 1 To BOARD_SIZE
                        inhibit_num = inhibit_num + inh_matrix(i, j) * 2 ^ n
                        n = n - 1
                    Next
                Next

            Case 3

                n = 15
                For i = BOARD_SIZE To 1 Step -1
                    For j = BOARD_SIZE To 1 Step -1
                        inhibit_num = inhibit_num + inh_matrix(i, j) * 2 ^ n
                        n = n - 1
                    Next
                Next

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Converts mm_pos/nn_pos from the real board to the stored orientation and sets that cell's
    ''' bit in inhibit_num, leaving mm_pos and nn_pos holding the converted values. Example:
    ''' ptn_type 2, mm_pos 1, nn_pos 4 becomes mm_pos 4, cell 16.
    ''' </summary>
    Public Sub add_inhibit_point() '新たな禁止点を追加

        Select Case ptn_type
            Case 1
                nn_pos = 4 - nn_pos + 1
            Case 2
                mm_pos = 4 - mm_pos + 1
            Case 3
                mm_pos = 4 - mm_pos + 1
                nn_pos = 4 - nn_pos + 1
            Case Else
        End Select
        Dim n As Integer
        n = 4 * (mm_pos - 1) + nn_pos
        inhibit_num = inhibit_num Or (2 ^ (SIZE_SIZE - n))
    End Sub


    ''' <summary>
    ''' Encodes the board four ways (as is, columns reversed, rows reversed, both reversed) as
    ''' base-4 numbers, the first cell read weighted 4^15, and keeps the smallest in pattern_num
    ''' with its index in ptn_type. Strict &lt; keeps the lowest index on ties, so an empty board
    ''' gives ptn_type 0. Long is needed because 2 times 4^15 alone is 2147483648, beyond Integer.
    ''' </summary>
    Public Sub regulation() '対称な4つの盤形の番号から最小のものを選ぶ
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim ptn(3) As Long

        ptn(0) = 0
        n = 15
        For i = 1 To BOARD_SIZE
            For j = 1 To BOARD_SIZE
                ptn(0) = ptn(0) + bd(i, j, 0) * 4 ^ n
                n = n - 1
            Next
        Next

        ptn(1) = 0
        n = 15
        For i = 1 To BOARD_SIZE
            For j = BOARD_SIZE To 1 Step -1
                ptn(1) = ptn(1) + bd(i, j, 0) * 4 ^ n
                n = n - 1
            Next
        Next

        ptn(2) = 0
        n = 15
        For i = BOARD_SIZE To 1 Step -1
            For j = 1 To BOARD_SIZE
                ptn(2) = ptn(2) + bd(i, j, 0) * 4 ^ n
                n = n - 1
            Next
        Next

        ptn(3) = 0
        n = 15
        For i = BOARD_SIZE To 1 Step -1
            For j = BOARD_SIZE To 1 Step -1
                ptn(3) = ptn(3) + bd(i, j, 0) * 4 ^ n
                n = n - 1
            Next
        Next

        ptn_type = 0
        For n = 1 To 3
            If ptn(n) < ptn(ptn_type) Then ptn_type = n
        Next
        pattern_num = ptn(ptn_type)
    End Sub


    ''' <summary>
    ''' Runs the memory lookup from the other colour's side: bd is temporarily replaced by its
    ''' colour-swapped transpose, and hum_hit_* is swapped into hit_* (hit_* parked in tmp_hit_*) so
    ''' that add_hit_list inside super_comp appends to it. Afterwards mm_pos/nn_pos are transposed
    ''' back, the board restored and the grown list returned to hum_hit_*.
    ''' </summary>
    Sub super_human()
        Dim m As Integer
        Dim n As Integer
        Dim i As Integer
        Dim j As Integer
        Dim x As Integer
        Dim y(BOARD_SIZE, BOARD_SIZE) As Integer
        If examine_flag = 1 Then
            Exit Sub
        End If

        For n = 1 To BOARD_SIZE
            For m = 1 To BOARD_SIZE
                y(n, m) = bd(n, m, 0)
            Next m
        Next n

        For n = 1 To BOARD_SIZE '白と黒を入れ換えた形にする。
            For m = 1 To BOARD_SIZE
                x = y(n, m)
                j = 0
                If x = 1 Then j = 2
                If x = 2 Then j = 1
                bd(m, n, 0) = j
            Next m
        Next n

        ' Copies entries 0 to 100 of each list, so these arrays must have at least 101 entries.
        For i = 0 To 100 '    rev_patternとの干渉を避けるためデータの入れ換え
            tmp_hit_mem_num(i) = hit_mem_num(i)
            hit_mem_num(i) = hum_hit_mem_num(i)
            tmp_hit_inh_pos(i) = hit_inh_pos(i)
            hit_inh_pos(i) = hum_hit_inh_pos(i)
        Next i
        tmp_hit_count = hit_count
        hit_count = hum_hit_count

        super_comp(0)
        If break_flag Then Exit Sub

        ' Transposing is its own inverse, so swapping row and column maps the position back to the
        ' real board.
        j = mm_pos
        mm_pos = nn_pos
        nn_pos = j
        For n = 1 To BOARD_SIZE '  盤を元に戻す
            For m = 1 To BOARD_SIZE
                bd(n, m, 0) = y(n, m)
            Next m
        Next n

        For i = 0 To 100 ' データの入れ換えを戻す
            hum_hit_mem_num(i) = hit_mem_num(i)
            hit_mem_num(i) = tmp_hit_mem_num(i)
            hum_hit_inh_pos(i) = hit_inh_pos(i)
            hit_inh_pos(i) = tmp_hit_inh_pos(i)
        Next i
        hum_hit_count = hit_count
        hit_count = tmp_hit_count

    End Sub

    ''' <summary>
    ''' Marks every occupied cell as blocked in inh_matrix and runs super_memory_search; break_flag
    ''' is checked before and after, so an interruption is logged and the call returns.
    ''' </summary>
    Public Sub super_comp(ByVal depth As Integer)

        Dim i As Integer
        Dim j As Integer

        If break_flag Then
            coloringNum = 6
            addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If
        For i = 1 To BOARD_SIZE
            For j = 1 To BOARD_SIZE
                If bd(i, j, 0) <> 0 Then '黒or白があれば禁止点になる
                    inh_matrix(i, j) = 1
                Else
                    inh_matrix(i, j) = 0
                End If
            Next j
        Next i
        super_memory_search()

        If break_flag Then
            coloringNum = 6
            addLogData(" 中断")
            coloringNum = 7
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Like the start of memory_search but without choosing a move: an unknown shape returns
    ''' without touching mm_pos/nn_pos, a known one loads its mask and appends the current
    ''' mm_pos/nn_pos to the hit list. The log reads hit_inh_pos(hit_count - 1), which holds the new
    ''' entry because add_hit_list has already run.
    ''' </summary>
    Public Sub super_memory_search() '記憶装置検索
        Dim a As Integer
        regulation()
        If mem_count = 0 Then Exit Sub
        For a = 0 To mem_count - 1
            If pattern_num = mem_pattern(a) Then
                mem_equal = a
                GoTo 1
            End If
        Next a
        Exit Sub

1:
        inhibit_num = mem_inhibit(mem_equal)

        add_hit_list() '同じ盤形の場所
        addLogData("既知番号= " & (mem_equal + 1).ToString & " " & Right("0000000000000000" & Convert.ToString(mem_inhibit(mem_equal), 2), 16) & " " & hit_inh_pos(hit_count - 1))

    End Sub
End Module
