''' <summary>
''' Holds the game's shared constants and module-wide state, plus the routines that reset them. The
''' board bd is addressed by column, row and turn slice. initialize clears counters and flags, fills
''' the four rows of level_list, copies the row chosen by searchDepth into max_depth_list through
''' set_max_depth_list, and then zeroes every board slice with init_board. The copy must follow the
''' table fill, and Form9 shows level_list, so initialize has to run before either value is read.
''' </summary>
Friend Module Module1_変数設定_初期化

    Public Const BOARD_SIZE As Integer = 4              '盤面サイズ４ｘ４
    ''' <summary>
    ''' Equals BOARD_SIZE squared (4 × 4 = 16). It is the upper bound of the second index of
    ''' level_list and of max_depth_list, which the shown loops walk from 16 down to 1.
    ''' </summary>
    Public Const SIZE_SIZE As Integer = 16              '盤面サイズの合計
    ''' <summary>
    ''' VB array bounds are inclusive, so arrays sized with SIZE_PLUS run from 0 to 5. bd keeps the
    ''' 1..4 playing cells plus index 0 and index 5 on each axis.
    ''' </summary>
    Public Const SIZE_PLUS As Integer = 5               '５は判定用に右と下１列ｚ余計に取得するサイズ
    Public Const ALL_INHIBIT As Integer = -1            '全ての石を置く場所がない
    Public Const FILENAME As String = "tlwin4.tl4"      'メモリーファイルのファイル名
    Public Const POWERUPNAME As String = "powerup.tl4"  'パワーアップのファイル名
    Public Const BACKUPNAME As String = "tlwin4_backup.tl4"    'メモリーファイルのバックアップのファイル名
    Public Const ID_STRING As String = "memory file for TLWIN4"    'メモリーファイルID

    Public Const TILE_SIZE As Integer = 56              'タイルのサイズ
    Public Const TILE_STEP As Integer = 62              'タイル間のサイズ
    Public Const LEFT_MERGIN As Integer = 12            '左マージン
    Public Const TOP_MERGIN As Integer = 12             '上マージン
    Public Const DEPTH_LIMIT As Integer = 100           '探索深度の限界

    ''' <summary>
    ''' The mem_* and guest_mem_* arrays each have MAXDATA + 1 slots (indices 0 to 100000).
    ''' </summary>
    Public Const MAXDATA As Integer = 100000

    ''' <summary>
    ''' The third index of bd runs from 0 to MAX_TURN, so there are 101 board slices.
    ''' </summary>
    Public Const MAX_TURN As Integer = 100              'ターンの最大値
    Public Const MAX_AUTO_GAME_COUNT As Integer = 100

    Public screenSizeX As Integer
    Public screenSizeY As Integer

    ''' <summary>
    ''' Indices run 0 to BOARD_SIZE (0 to 4) in both dimensions.
    ''' </summary>
    Public rev_pattern(BOARD_SIZE, BOARD_SIZE) As Integer
    ''' <summary>
    ''' The third index picks a slice. clear_board touches only slice 0, while init_board zeroes all
    ''' of them.
    ''' </summary>
    Public bd(SIZE_PLUS, SIZE_PLUS, MAX_TURN) As Short  '盤面
    Public key_mm As Integer        'マウスのｘ座標
    Public key_nn As Integer        'マウスのｙ座標
    Public human_or_comp As Integer '先手、後手
    Public win_flag As Integer
    Public chgmm(SIZE_SIZE) As Integer    '空欄のｘ座標
    Public chgnn(SIZE_SIZE) As Integer    '空欄のｙ座標
    Public starter_flag As Integer
    Public again_flag As Integer         '一手戻すフラグ
    Public mm_pos As Integer        '石を置くｘ座標
    Public nn_pos As Integer        '石を置くｙ座標
    Public turn_count As Integer    'ターン数
    Public game_count As Integer
    Public message_size As Integer = 100 'メッセージバッファのサイズ
    ''' <summary>
    ''' It has no As clause, so it is declared as Object.
    ''' </summary>
    Public chg_counter         '遷移回数
    Public max_depth_list(SIZE_SIZE) As Integer '探索深度の限界
    Public judge1 As Integer        '過去のデータ検索用フラグ(1または0)
    Public judge9 As Integer        '右下対象なデータ検索用フラグ（対象だったら9）
    Public buffer As String         'イベントのデータ保存
    Public mem_file_path As String  'メモリーファイルのパス
    Public guest_file_path As String  '一般用メモリーファイルのパス
    Public backup_file_path As String  'メモリーファイルのバックアップのパス
    Public max_depth As Integer     '探索最大深度（２が最大）

    Public hum_mm_pos As Integer
    Public hum_nn_pos As Integer
    Public zero_count As Integer   '0の個数
    Public pattern_num As Long    '今見ているパターンナンバー
    Public mem_equal As Integer    'パターンは一致しているのか？
    Public mem_count As Integer    'メモリーファイルの登録数
    Public ptn_type As Integer     'どのパターンで勝ったか
    Public ok_mm(SIZE_SIZE) As Integer   'OKなｘのパターン
    Public ok_nn(SIZE_SIZE) As Integer   'OKなｙのパターン
    Public inhibit_num As Integer  '拡張４ｘ４のどこに石を置ける？
    Public inh_count As Integer    '何か所置けるか？
    Public ok_count As Integer     '置けると判定された数
    Public best_mm(SIZE_SIZE) As Integer 'より良いｘパターンたち
    Public best_nn(SIZE_SIZE) As Integer 'より良いｙパターンたち
    Public best_value As Integer   '今までで最善の数
    Public best_count As Integer   'より良い手の数
    Public examine_flag As Integer '調べたか
    Public inh_matrix(BOARD_SIZE, BOARD_SIZE) As Integer
    Public mem_pattern(MAXDATA) As Long
    Public mem_inhibit(MAXDATA) As Integer
    Public mem_winhit(MAXDATA) As Integer
    Public guest_mem_pattern(MAXDATA) As Long
    Public guest_mem_inhibit(MAXDATA) As Integer
    Public guest_mem_winhit(MAXDATA) As Integer
    Public guest_game_count As Integer    '一般用の対戦数
    Public guest_mem_file As String       '一般用のメモリーファイル
    Public guest_mem_count As Integer
    Public guest_win_count_human As Integer    'プレーヤーの勝った数（一般用）
    Public guest_win_count_comp As Integer     'コンピューターの勝った数（一般用）
    Public guest_renshou_count As Integer      '何連勝か？（一般用）
    Public guest_win_count_auto1 As Integer
    Public guest_win_count_auto2 As Integer
    Public added_ptn As Integer        '一般用のメモリーファイルの追加パターン
    Public changed_ptn As Integer      '一般用のメモリーファイルの変更パターン
    Public dummy As Integer            'dummy
    Public hit_count As Integer        'ヒットした数（メモリーファイル）
    ''' <summary>
    ''' This array and the other hit arrays below have 101 slots, indices 0 to 100.
    ''' </summary>
    Public hit_mem_num(100) As Integer   'ヒットしたメモリーファイルのナンバー
    Public hit_inh_pos(100) As Integer   'ヒットした石を置ける場所
    Public hum_hit_count As Integer    'ヒットした数（メモリーファイル）
    Public hum_hit_mem_num(100) As Integer   'ヒットしたメモリーファイルのナンバー
    Public hum_hit_inh_pos(100) As Integer   'ヒットした石を置ける場所
    Public tmp_hit_count As Integer    'ヒットした数（メモリーファイル）
    Public tmp_hit_mem_num(100) As Integer   'ヒットしたメモリーファイルのナンバー
    Public tmp_hit_inh_pos(100) As Integer   'ヒットした石を置ける場所

    ''' <summary>
    ''' Three entries, indices 0 to 2. Entries 1 and 2 hold the same character.
    ''' </summary>
    Public mark() As String = {"・", "■", "■"}
    Public comp1_or_comp2 As Integer           '相手がコンピュータ１号か２号か
    Public win_count_human As Integer        ' 人間側を勝たせた数
    Public win_count_comp As Integer         ' コンピュータ側を勝たせた数
    Public win_count_auto1 As Integer        ' 自動対戦で１号を勝たせた数
    Public win_count_auto2 As Integer        ' 自動対戦で２号を勝たせた数
    Public renshou_count As Integer          'コンピュータ側が人間側にかつ連勝数
    Public old_renshou_count As Integer      '直前の人間側にかつ連勝数
    Public auto_flag As Integer        '自動対戦中か？
    Public message1 As String          '先手後手メッセージ
    Public message2 As String          '探索深度メッセージ
    Public message3 As String          '人間側メッセージ
    Public message4 As String          '人間側メッセージ（少ないほど'とする
    Public disp_mode As Integer        '表示モード
    Public hdc As Integer              '戻るフラグ（前の手のフラグで０or１）
    Public writing_flag As Integer     '書込み中
    Public reading_flag As Integer     '読込み中

    ''' <summary>
    ''' initialize resets logData but not allLogData, so allLogData keeps its contents across calls.
    ''' </summary>
    Public allLogData As String = "" '全てのログのデータ
    Public logData As String 'このゲームでのログのデータ
    Public showLog As Boolean
    Public select_job_mode As Integer  '戻る、作戦出力、おまかせable
    Public yesNoDialogueText As String
    Public yesNoButton1Text As String = "はい"
    Public yesNoButton2Text As String = "いいえ"
    Public returnYesNo As Integer
    Public yesNoFocusButton As Integer = 1
    Public searchDepth As Integer
    Public break_flag As Integer
    Public auto_type As Integer        '自動対戦のタイプ（人間ー人間と人間ーコンピュータが呪文）
    Public tmp_auto_type As Integer
    Public auto_game_count As Integer  '自動対戦の回数
    '前半と後半で勝った回数数える
    Public this_game_win_count_auto1 As Integer        ' 自動対戦で１号を勝たせた数
    Public this_game_win_count_auto2 As Integer        ' 自動対戦で２号を勝たせた数

    Public write_request As Integer    '次回の書き込み要求
    Public hBtn As Integer             'グラフィックハンドル
    Public point_shift As Integer

    Public g As Graphics
    Public alwaysRandom As Boolean = False
    Public helpName As String
    Public coloringNum As Integer
    ''' <summary>
    ''' レベルの初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Public level_list(4, SIZE_SIZE) As Integer
    '思考ルーチンレベル設定（一行４項目）
    Public Sub initialize()
        ' Resets the game and win counters, the flags and logData. It does not reset the guest_*
        ' counters, the mem arrays or the guest_mem arrays; only mem_count is zeroed.
        alwaysRandom = False
        logData = ""
        game_count = 0
        mem_count = 0
        win_count_human = 0
        win_count_comp = 0
        renshou_count = 0
        win_count_auto1 = 0
        win_count_auto2 = 0
        showLog = True
        break_flag = 0
        ' With 1 here, the later set_max_depth_list call copies row 1 of level_list.
        searchDepth = 1

        ' Each row is filled from index 16 down to 1. In every row, indices 14 to 16 hold 1 and
        ' the values rise as the index falls, up to a cap of 12. Higher rows reach 12 at a higher
        ' index: row 1 at index 5, row 2 at 6, row 3 at 8 and row 4 at 9. Index 0 of each row
        ' stays 0.
        level_list(1, 16) = 1
        level_list(1, 15) = 1
        level_list(1, 14) = 1
        level_list(1, 13) = 6
        level_list(1, 12) = 7
        level_list(1, 11) = 7
        level_list(1, 10) = 8
        level_list(1, 9) = 8    'メインパワーアップ（８）
        level_list(1, 8) = 9
        level_list(1, 7) = 10
        level_list(1, 6) = 11
        level_list(1, 5) = 12
        level_list(1, 4) = 12
        level_list(1, 3) = 12
        level_list(1, 2) = 12
        level_list(1, 1) = 12

        ' Row 2 is row 1 raised by one from index 13 down to index 7. From index 6 down it is 12.
        level_list(2, 16) = 1
        level_list(2, 15) = 1
        level_list(2, 14) = 1
        level_list(2, 13) = 7
        level_list(2, 12) = 8
        level_list(2, 11) = 8
        level_list(2, 10) = 9
        level_list(2, 9) = 9
        level_list(2, 8) = 10
        level_list(2, 7) = 11
        level_list(2, 6) = 12
        level_list(2, 5) = 12
        level_list(2, 4) = 12
        level_list(2, 3) = 12
        level_list(2, 2) = 12
        level_list(2, 1) = 12

        ' Row 3 climbs one per index from 7 at index 13 to 12 at index 8.
        level_list(3, 16) = 1
        level_list(3, 15) = 1
        level_list(3, 14) = 1
        level_list(3, 13) = 7
        level_list(3, 12) = 8
        level_list(3, 11) = 9
        level_list(3, 10) = 10
        level_list(3, 9) = 11
        level_list(3, 8) = 12
        level_list(3, 7) = 12
        level_list(3, 6) = 12
        level_list(3, 5) = 12
        level_list(3, 4) = 12
        level_list(3, 3) = 12
        level_list(3, 2) = 12
        level_list(3, 1) = 12

        ' Row 4 climbs one per index from 8 at index 13 to 12 at index 9.
        level_list(4, 16) = 1
        level_list(4, 15) = 1
        level_list(4, 14) = 1
        level_list(4, 13) = 8
        level_list(4, 12) = 9
        level_list(4, 11) = 10
        level_list(4, 10) = 11
        level_list(4, 9) = 12
        level_list(4, 8) = 12
        level_list(4, 7) = 12
        level_list(4, 6) = 12
        level_list(4, 5) = 12
        level_list(4, 4) = 12
        level_list(4, 3) = 12
        level_list(4, 2) = 12
        level_list(4, 1) = 12

        ' This must come after the table is filled, or max_depth_list would receive zeros.
        Call set_max_depth_list(searchDepth)

        ' Clears every board slice, not just slice 0, so no positions from an earlier game remain.
        Call init_board()

    End Sub
    ''' <summary>
    ''' Zeroes the whole bd array, including the border cells and all turn slices: 6 × 6 × 101 =
    ''' 3636 entries.
    ''' </summary>
    Public Sub init_board()
        Dim mm As Integer
        Dim nn As Integer
        Dim i As Integer

        For mm = 0 To SIZE_PLUS
            For nn = 0 To SIZE_PLUS
                For i = 0 To MAX_TURN
                    bd(mm, nn, i) = 0
                Next i
            Next nn
        Next mm
    End Sub
    ''' <summary>
    ''' Clears only the 4 × 4 playing cells of slice 0. Border cells at index 0 and 5 and all other
    ''' turn slices keep their values.
    ''' </summary>
    Public Sub clear_board()
        Dim mm As Integer
        Dim nn As Integer

        For mm = 1 To BOARD_SIZE
            For nn = 1 To BOARD_SIZE
                bd(mm, nn, 0) = 0
            Next nn
        Next mm
    End Sub
    ''' <summary>
    ''' The parameter hides the module field of the same name, so the field itself is not changed
    ''' here. The value picks which level_list row is copied into max_depth_list for indices 16 to
    ''' 1. For example, 3 gives max_depth_list(9) = 11 and max_depth_list(8) = 12. A value outside 1
    ''' to 4 matches no Case, so max_depth_list is left as it was. Index 0 is never written.
    ''' </summary>
    Public Sub set_max_depth_list(ByVal searchDepth As Integer)
        Dim i As Integer

        Select Case searchDepth
            Case 1
                For i = SIZE_SIZE To 1 Step -1
                    max_depth_list(i) = level_list(1, i)
                Next i
            Case 2
                For i = SIZE_SIZE To 1 Step -1
                    max_depth_list(i) = level_list(2, i)
                Next i
            Case 3
                For i = SIZE_SIZE To 1 Step -1
                    max_depth_list(i) = level_list(3, i)
                Next i
            Case 4
                For i = SIZE_SIZE To 1 Step -1
                    max_depth_list(i) = level_list(4, i)
                Next i
        End Select

    End Sub

End Module
