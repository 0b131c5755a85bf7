Module Module2_判定処理

    ''' <summary>
    ''' Counts the empty cells of layer 0 into zero_count and lists them, from index 0, in chgmm and
    ''' chgnn.
    ''' </summary>
    Public Sub count_space() '空所の数と位置
        zero_count = 0
        For mm = 1 To BOARD_SIZE
            For nn = 1 To BOARD_SIZE
                If bd(mm, nn, 0) = 0 Then
                    chgmm(zero_count) = mm
                    chgnn(zero_count) = nn
                    zero_count = zero_count + 1
                End If
            Next nn
        Next mm
    End Sub

    ''' <summary>
    ''' Picks one of the empty cells that the caller's count_space listed.
    ''' </summary>
    Public Sub get_random_pos() '空所にランダムに打つ
        Dim x As Integer
        x = Int(Rnd() * zero_count)
        mm_pos = chgmm(x)
        nn_pos = chgnn(x)
    End Sub

    Public Sub get_best_pos() '同点の最善手からランダムに選ぶ
        Dim x As Integer
        x = Int(Rnd() * best_count)
        mm_pos = best_mm(x)
        nn_pos = best_nn(x)
    End Sub

    ''' <summary>
    ''' A white tile was put at (mm, nn): removes each straight row of blue tiles next to it that
    ''' ends at another white tile or at white's own left or right edge.
    ''' </summary>
    Public Sub remove_comp(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer)
        remove_tiles(mm, nn, depth, 1)
    End Sub

    ''' <summary>
    ''' A blue tile was put at (mm, nn): the same, with blue's top and bottom edges.
    ''' </summary>
    Public Sub remove_human(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer)
        remove_tiles(mm, nn, depth, 2)
    End Sub

    Private Sub remove_tiles(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer, ByVal tile As Integer)
        Dim dm() As Integer = {-1, 1, 0, 0}
        Dim dn() As Integer = {0, 0, -1, 1}
        Dim d, k, m, n As Integer
        For d = 0 To 3
            ' The ring around the board always holds 0, so the walk stops there at the latest.
            k = 1
            Do While bd(mm + k * dm(d), nn + k * dn(d), depth) = 3 - tile
                k = k + 1
            Loop
            m = mm + k * dm(d)
            n = nn + k * dn(d)
            ' White owns columns 0 and 5, blue rows 0 and 5.
            If k > 1 And (bd(m, n, depth) = tile Or (tile = 1 And (n = 0 Or n = SIZE_PLUS)) _
                          Or (tile = 2 And (m = 0 Or m = SIZE_PLUS))) Then
                For k = k - 1 To 1 Step -1
                    bd(mm + k * dm(d), nn + k * dn(d), depth) = 0 '挟んだ石を取る
                Next k
            End If
        Next d
    End Sub

    ''' <summary>
    ''' Non-zero when the white group that holds (mm, nn) has a tile in column 1 and one in column 4.
    ''' Tiles touching by a side or a corner are one group.
    ''' </summary>
    Public Function judge_human(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer) As Integer
        Return judge_group(mm, nn, depth, 1)
    End Function

    ''' <summary>
    ''' Non-zero when the blue group that holds (mm, nn) has a tile in row 1 and one in row 4.
    ''' </summary>
    Public Function judge_comp(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer) As Integer
        Return judge_group(mm, nn, depth, 2)
    End Function

    Private Function judge_group(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer, ByVal tile As Integer) As Integer
        Dim seen(SIZE_PLUS, SIZE_PLUS) As Boolean
        Dim first_edge As Boolean = False
        Dim last_edge As Boolean = False
        mark_group(mm, nn, depth, tile, seen)
        For k = 1 To BOARD_SIZE
            If tile = 1 Then
                If seen(k, 1) Then first_edge = True
                If seen(k, BOARD_SIZE) Then last_edge = True
            Else
                If seen(1, k) Then first_edge = True
                If seen(BOARD_SIZE, k) Then last_edge = True
            End If
        Next k
        If first_edge And last_edge Then Return 1
        Return 0
    End Function

    Private Sub mark_group(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer, ByVal tile As Integer, ByVal seen(,) As Boolean)
        seen(mm, nn) = True
        For m = mm - 1 To mm + 1
            For n = nn - 1 To nn + 1
                If bd(m, n, depth) = tile And Not seen(m, n) Then mark_group(m, n, depth, tile, seen)
            Next n
        Next m
    End Sub

    ''' <summary>
    ''' A blue tile has just been put at (mm, nn) on layer depth and its captures made. More than 0
    ''' when blue wins by force within max_depth, less than 0 when white does, else 0. A win on layer
    ''' d is worth DEPTH_LIMIT - d, so a nearer win and a farther loss score higher. alpha and beta
    ''' only cut the search; left out, the exact value is returned.
    ''' </summary>
    Public Function eval_comp(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer,
                              Optional ByVal alpha As Integer = -DEPTH_LIMIT, Optional ByVal beta As Integer = DEPTH_LIMIT) As Integer
        Return eval_tile(mm, nn, depth, 2, alpha, beta)
    End Function

    Private Function eval_tile(ByVal mm As Integer, ByVal nn As Integer, ByVal depth As Integer, ByVal tile As Integer,
                               ByVal alpha As Integer, ByVal beta As Integer) As Integer
        Dim value As Integer
        Dim best As Integer = 0
        Dim found As Boolean = False

        If tile = 2 Then
            If judge_comp(mm, nn, depth) <> 0 Then Return DEPTH_LIMIT - depth
        ElseIf judge_human(mm, nn, depth) <> 0 Then
            Return -(DEPTH_LIMIT - depth)
        End If
        If depth >= max_depth Then Return 0

        ' The other side replies on the next layer: white takes the lowest value, blue the highest.
        For m = 1 To BOARD_SIZE
            For n = 1 To BOARD_SIZE
                If bd(m, n, depth) = 0 Then
                    For i = 1 To BOARD_SIZE
                        For j = 1 To BOARD_SIZE
                            bd(i, j, depth + 1) = bd(i, j, depth)
                        Next j
                    Next i
                    bd(m, n, depth + 1) = 3 - tile
                    If tile = 2 Then
                        remove_comp(m, n, depth + 1)
                    Else
                        remove_human(m, n, depth + 1)
                    End If
                    value = eval_tile(m, n, depth + 1, 3 - tile, alpha, beta)

                    If tile = 2 Then
                        If Not found Or value < best Then best = value
                        If best < beta Then beta = best
                    Else
                        If Not found Or value > best Then best = value
                        If best > alpha Then alpha = best
                    End If
                    found = True
                    If alpha >= beta Then Return best
                End If
            Next n
        Next m
        Return best '空所なしは0
    End Function

End Module
