' Saves the game's learned record to a text file beside the executable, reads it back, and logs a
' summary each way. save_mem_file writes a fixed header (identifier, seven counters, three
' settings, two blank lines), then one line per remembered board, then a closing marker.
' load_mem_file and load_guest_mem_file read that layout in the same order, so all three must
' change together. The main loader fills the mem_ arrays and settings, while the guest loader
' fills only the guest_ arrays and reports its result in returnYesNo.
Imports System.IO

Module Module4_ファイル操作
    ''' <summary>
    ''' Callers add a backslash only when the result lacks one, because a drive root already ends
    ''' with one.
    ''' </summary>
    Function GetAppPath() As String
        Dim fi As FileInfo = New FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Return fi.DirectoryName
    End Function
    Public Sub save_mem_file()
        Dim i As Integer
        Dim path As String = GetAppPath()
        If Right(path, 1) <> "\" Then
            path = path + "\"
        End If
        '
        mem_file_path = path + FILENAME
        ' False overwrites any existing record, and Default encoding matches what both loaders
        ' read with.
        Dim fileWrite As New StreamWriter(mem_file_path, False, System.Text.Encoding.Default)
        coloringNum = 6
        addLogData("")
        addLogData("データ書き込み中")
        ' writing_flag stays 1 while the file is being written and goes back to 0 only after
        ' Close.
        writing_flag = 1
        '
        fileWrite.WriteLine(ID_STRING)
        fileWrite.WriteLine(game_count)
        fileWrite.WriteLine(mem_count)
        fileWrite.WriteLine(win_count_human)
        fileWrite.WriteLine(win_count_comp)
        fileWrite.WriteLine(renshou_count)
        fileWrite.WriteLine(win_count_auto1)
        fileWrite.WriteLine(win_count_auto2)
        fileWrite.WriteLine(showLog)
        fileWrite.WriteLine(searchDepth)
        fileWrite.WriteLine(alwaysRandom)
        ' These two blank lines end the header, and both loaders read past them without checking
        ' them.
        fileWrite.WriteLine("")
        fileWrite.WriteLine("")
        '
        coloringNum = 7
        addLogData("　経験したゲーム数 " + (game_count.ToString))
        addLogData("　人の勝ち数 " + win_count_human.ToString)
        addLogData("　コンピュータの勝ち数 " + win_count_comp.ToString)
        addLogData("　読みの深さ " + searchDepth.ToString)
        addLogData("　記録されている盤形の数 " + mem_count.ToString + ";")
        If mem_count > 0 Then
            Dim str1 As String
            Dim str2 As String
            For i = 0 To mem_count - 1
                str1 = Hex(mem_pattern(i))
                ' Hex of a negative value gives eight digits, and when the top four are FFFF only
                ' the low four are kept, so -2 gives FFFFFFFE and is written as FFFE.
                If Len(str1) = 8 And Left(str1, 4) = "FFFF" Then str1 = Right(str1, 4)
                str2 = Hex(mem_inhibit(i))
                If Len(str2) = 8 And Left(str2, 4) = "FFFF" Then str2 = Right(str2, 4)
                ' Str puts a leading space before a non-negative number, so pattern 1A2B, inhibit
                ' 3 and winhit 5 give "1A2B 3  5". The loaders split at the first two spaces, and
                ' Val ignores the extra one.
                fileWrite.WriteLine(str1 + " " + str2 + " " + Str(mem_winhit(i)))
            Next
        End If
        ' The loaders never read this marker; they stop after mem_count entries.
        fileWrite.WriteLine("end of list")
        fileWrite.Close()
        addLogData("")
        writing_flag = 0
    End Sub
    Public Sub load_mem_file()
        Dim str1 As String
        Dim i As Integer
        '
        Dim path As String = GetAppPath()
        If Right(path, 1) <> "\" Then
            path = path + "\"
        End If
        '
        mem_file_path = path + FILENAME
        ' With no record file, an answer of 2 in the dialog closes Form1, and initialize runs in
        ' either case.
        If Dir(mem_file_path) = "" Then
            draw_message("", "")
            Dim form8 As New form8
            form8.ShowDialog()
            If returnYesNo = 2 Then
                Form1.Close()
            End If
            initialize()
        Else
            Dim fileRead As StreamReader = Nothing
            Try
                fileRead = New StreamReader(mem_file_path, System.Text.Encoding.Default)

                'データ部を読み込み
                str1 = fileRead.ReadLine().ToString
                ' On a wrong identifier the state is reinitialized and no backup is made.
                If str1 <> ID_STRING Then
                    fileRead.Close()
                    System.Windows.Forms.MessageBox.Show("4x4 TileGame の記録ファイルではありません。設定を初期化します", "TileGame", _
                    System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    initialize()
                    Exit Sub
                End If
                game_count = Val(fileRead.ReadLine().ToString)
                mem_count = Val(fileRead.ReadLine().ToString)
                win_count_human = Val(fileRead.ReadLine().ToString)
                win_count_comp = Val(fileRead.ReadLine().ToString)
                renshou_count = Val(fileRead.ReadLine().ToString)
                win_count_auto1 = Val(fileRead.ReadLine().ToString)
                win_count_auto2 = Val(fileRead.ReadLine().ToString)
                str1 = fileRead.ReadLine().ToString
                ' Either 1 or a case-insensitive true loads as True, so both numeric and Boolean
                ' text are accepted.
                If Trim(str1) = "1" Or Trim(str1.ToLower) = "true" Then
                    showLog = True
                Else
                    showLog = False
                End If
                searchDepth = Val(fileRead.ReadLine().ToString)
                ' Depths outside 1 to 4 fall back to 1, so 0 or 5 become 1 while 3 stays 3.
                If searchDepth <= 0 Or searchDepth >= 5 Then
                    searchDepth = 1
                End If
                'デフォルトの読みレベル配列
                set_max_depth_list(searchDepth)
                '
                str1 = fileRead.ReadLine().ToString
                ' This is the reverse of the showLog rule: only a blank line or false gives False,
                ' and any other text, including 0, gives True.
                If Trim(str1) = "" Or Trim(str1.ToLower) = "false" Then
                    alwaysRandom = False
                Else
                    alwaysRandom = True
                End If
                '
                str1 = fileRead.ReadLine().ToString
                str1 = fileRead.ReadLine().ToString
                If mem_count > 0 Then
                    For i = 0 To mem_count - 1
                        str1 = fileRead.ReadLine().ToString
                        ' A line with no space makes Left get a length of -1, which throws and
                        ' reaches the Catch.
                        Dim space1 As Integer = InStr(str1, " ")
                        Dim space2 As Integer = InStr(space1 + 1, str1, " ")
                        mem_pattern(i) = CLng("&h" + Left(str1, space1 - 1))
                        ' The middle slice keeps its trailing space, which Val ignores.
                        mem_inhibit(i) = Val("&h" + Mid(str1, space1 + 1, space2 - space1))
                        mem_winhit(i) = Val(Mid(str1, space2 + 1))
                    Next
                End If
                coloringNum = 6
                addLogData("データ読み込み中")
                coloringNum = 7
                addLogData("　経験したゲーム数 " + (game_count.ToString))
                addLogData("　人の勝ち数 " + win_count_human.ToString)
                addLogData("　コンピュータの勝ち数 " + win_count_comp.ToString)
                addLogData("　読みの深さ " + searchDepth.ToString)
                addLogData("　記録されている盤形の数 " + mem_count.ToString)
                set_max_depth_list(searchDepth)
                fileRead.Close()
                '
                'データのバックアップ
                '
                System.IO.File.Copy(mem_file_path, path + BACKUPNAME, True)
                coloringNum = 6
                addLogData("")
                addLogData("データのバックアップファイルを保存")
                coloringNum = 7
                addLogData("(tlwin4_backup.tl4)")
                draw_board_all()
                draw_message("", "")
            Catch
                If fileRead IsNot Nothing Then fileRead.Close()
                System.Windows.Forms.MessageBox.Show("記録ファイルに異常があります。設定を初期化します", "TileGame", _
                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                initialize()
                Exit Sub
            End Try
            '
            Dim form5 As New Form5
            form5.ShowDialog()
            If returnYesNo = 1 Then
                yesNoDialogueText = "データを消去していいですか？"
                yesNoButton1Text = "はい"
                yesNoButton2Text = "いいえ"
                yesNoFocusButton = 2
                Dim form4 As New Form4
                form4.ShowDialog()
                If returnYesNo = 1 Then
                    initialize()
                    draw_message("", "")
                    Dim form8 As New form8
                    form8.ShowDialog()
                    If returnYesNo = 2 Then
                        Form1.Close()
                    End If
                Else
                End If
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads another record file into the guest_ variables only, leaving the main record, settings
    ''' and backup as they were. The parameter hides the module-level mem_file_path, so the main
    ''' path is not changed. returnYesNo ends as 1 on success and as 2 on a missing file, a wrong
    ''' identifier or a read error.
    ''' </summary>
    Public Sub load_guest_mem_file(ByVal mem_file_path As String)
        Dim i As Integer
        If Dir(mem_file_path) = "" Then
            System.Windows.Forms.MessageBox.Show("4x4 TileGame の記録ファイルではありません", "4x4 TileGame", _
                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            returnYesNo = 2
        Else
            Dim fileRead As StreamReader = Nothing
            Try
                Dim str1 As String
                fileRead = New StreamReader(mem_file_path, System.Text.Encoding.Default)

                'データ部を読み込み
                str1 = fileRead.ReadLine().ToString
                If str1 <> ID_STRING Then
                    fileRead.Close()
                    System.Windows.Forms.MessageBox.Show("4x4 TileGame の記録ファイルではありません", "4x4 TileGame", _
                    System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    returnYesNo = 2
                    Exit Sub
                End If
                guest_game_count = Val(fileRead.ReadLine().ToString)
                guest_mem_count = Val(fileRead.ReadLine().ToString)
                guest_win_count_human = Val(fileRead.ReadLine().ToString)
                guest_win_count_comp = Val(fileRead.ReadLine().ToString)
                guest_renshou_count = Val(fileRead.ReadLine().ToString)
                guest_win_count_auto1 = Val(fileRead.ReadLine().ToString)
                guest_win_count_auto2 = Val(fileRead.ReadLine().ToString)
                ' The next five lines (showLog, searchDepth, alwaysRandom and the two blanks) are
                ' read and thrown away, so the guest's settings never replace the current ones.
                str1 = fileRead.ReadLine().ToString
                str1 = fileRead.ReadLine().ToString
                str1 = fileRead.ReadLine().ToString
                str1 = fileRead.ReadLine().ToString
                str1 = fileRead.ReadLine().ToString
                '
                If guest_mem_count > 0 Then
                    For i = 0 To guest_mem_count - 1
                        str1 = fileRead.ReadLine().ToString
                        Dim space1 As Integer = InStr(str1, " ")
                        Dim space2 As Integer = InStr(space1 + 1, str1, " ")
                        ' Entries are parsed exactly as in load_mem_file, and a malformed line
                        ' throws into the Catch, which sets returnYesNo to 2.
                        guest_mem_pattern(i) = CLng("&h" + Left(str1, space1 - 1))
                        guest_mem_inhibit(i) = Val("&h" + Mid(str1, space1 + 1, space2 - space1))
                        guest_mem_winhit(i) = Val(Mid(str1, space2 + 1))
                    Next
                End If
                ' Success is reported only after all guest_mem_count entries were read without an
                ' exception.
                returnYesNo = 1
                fileRead.Close()
            Catch
                If fileRead IsNot Nothing Then fileRead.Close()
                System.Windows.Forms.MessageBox.Show("記録ファイルに異常があります", "4x4 TileGame", _
                    System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                returnYesNo = 2
                Exit Sub
            End Try
        End If
    End Sub
End Module
