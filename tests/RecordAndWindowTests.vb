Imports System.Windows.Forms

''' <summary>
''' Tests of the record file and the game's windows, run on the real default forms and shared module
''' state; Answering clicks through each modal window that opens while an action runs, so the
''' asserted lists are the windows seen, in order.
''' </summary>
Public Class RecordAndWindowTests

    <Fact>
    Public Sub SavedRecordReadsBackAsAGuestFile()
        ' initialize runs first, so the counters and entries set below are the only values this
        ' test puts into the saved record.
        initialize()
        game_count = 5 : win_count_human = 2 : win_count_comp = 3 : mem_count = 2
        mem_pattern(0) = &H1A2B3C : mem_inhibit(0) = &H4A21 : mem_winhit(0) = -7
        ' This key is a Long literal above Integer.MaxValue, so the round trip also covers keys
        ' outside the Integer range.
        mem_pattern(1) = &HA0000055L : mem_inhibit(1) = ALL_INHIBIT : mem_winhit(1) = 12
        save_mem_file()

        ' The file just written as the program's own record is read back through the guest loader,
        ' so both must use the same layout.
        load_guest_mem_file(mem_file_path)

        Assert.Equal(1, returnYesNo)
        Assert.Equal({5, 2, 3, 2}, {guest_game_count, guest_win_count_human, guest_win_count_comp, guest_mem_count})
        For i = 0 To 1
            Assert.Equal({mem_pattern(i), mem_inhibit(i), mem_winhit(i)}, {guest_mem_pattern(i), guest_mem_inhibit(i), guest_mem_winhit(i)})
        Next
    End Sub

    <Fact>
    Public Sub ADamagedRecordIsReportedAndCanBeWrittenAgain()
        ' The file has a header and counters, but the text "damaged" stands where the loader reads
        ' entries; one message box is expected, answered with its accept button.
        IO.File.WriteAllLines(IO.Path.Combine(GetAppPath(), FILENAME),
                              {"memory file for TLWIN4", "0", "1", "0", "0", "0", "0", "0", "True", "1", "False", "", "", "damaged", "end of list"})
        Assert.Equal({"MessageBoxForm"}, Answering(Function(f) f.AcceptButton, Sub() load_mem_file()))
        Assert.Equal(0, mem_count)
        ' The damaged file is then overwritten, so later tests that load the record find a
        ' readable one.
        save_mem_file()
    End Sub

    <Fact>
    Public Sub ResettingTheMatchRecordClearsEveryCounter()
        ' yes answers a Form4 question with Button1 and any other window with its accept button.
        Dim yes = Function(f As Form) If(TypeOf f Is Form4, DirectCast(f, Form4).Button1, f.AcceptButton)
        initialize()
        game_count = 9 : win_count_human = 4 : win_count_comp = 5 : renshou_count = -2
        win_count_auto1 = 3 : win_count_auto2 = 6
        Dim settings As New form3
        settings.Show()
        ' Reset asks before clearing; answered yes, all six counters must end at zero, including
        ' the negative renshou_count.
        Answering(yes, Sub() settings.btnReset.PerformClick())
        Assert.Equal({0, 0, 0, 0, 0, 0}, {game_count, win_count_human, win_count_comp, renshou_count, win_count_auto1, win_count_auto2})
    End Sub

    <Fact>
    Public Sub ReplayAfterAGameTheComputerStartedWaitsForTheHumansClick()
        ' OnMouseDown is protected, so it is fetched by reflection to send a click to PictureBox1
        ' without real mouse input.
        Dim onMouseDown = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The computer starts; the board is then set so that a white tile at (1,1) either wins or
        ' lets blue win at (1,2). The cursor stays on (1,1) while the replay is answered.
        For Each rows In {({"-WWW", "----", "----", "---B"}), ({"----", "B---", "B---", "B---"})}
            initialize()
            save_mem_file()
            Dim main = Form1
            ' During startup a Form5 is continued and a Form4 question is answered with Button2;
            ' any other window fails the cast, and Answering throws that exception here.
            Answering(Function(f) If(TypeOf f Is Form5, DirectCast(f, Form5).btnContinue, DirectCast(f, Form4).Button2), Sub() main.Show())
            NewPosition(rows)
            turn_count = 1
            ' The cursor is put on client point (100,100), the same point the mouse event carries,
            ' so code that reads Cursor.Position sees the same cell.
            Cursor.Position = main.PictureBox1.PointToScreen(New Drawing.Point(100, 100))
            Dim asked = Answering(Function(f) DirectCast(f, Form4).Button1,
                                  Sub() onMouseDown.Invoke(main.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0)}))
            ' Exactly one question, the replay, may open; afterwards the board is empty,
            ' turn_count is back at 0 and the message line says it is the human's turn.
            Assert.Single(asked)
            Assert.Equal("----/----/----/----", BoardText())
            Assert.Equal(0, turn_count)
            Assert.StartsWith("　　　　あなたの番です", main.lblMessage1.Text)
            main.btnEnd.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub LevelTableShowsLevelList()
        initialize()
        ' Changing one entry shows that the labels are built from level_list: the expected level-2
        ' row holds the 5 set here.
        level_list(2, 13) = 5
        Dim table As New Form9
        table.Show()
        Assert.Equal("レベル１   1  1  1  6  7  7  8  8  9 10 11 12 12 12 12 12", table.lblLebel1.Text)
        Assert.Equal("レベル２   1  1  1  5  8  8  9  9 10 11 12 12 12 12 12 12", table.lblLebel2.Text)
        table.Close()
    End Sub

    <Fact>
    Public Sub QuestionShowsTheCallersTextsBesideTheBoardAndReturnsTheButtonPicked()
        ' The board's cell area, converted to screen coordinates, must not overlap the question
        ' window.
        Dim cells = Form1.PictureBox1.RectangleToScreen(New Drawing.Rectangle(68, 68, 248, 248))
        ' For each focus value, that button must be the active control, and clicking it must set
        ' returnYesNo to the same number and dispose the window.
        For Each focus In {1, 2}
            yesNoDialogueText = "もう一度やりますか？" : yesNoButton1Text = "はい" : yesNoButton2Text = "終了"
            yesNoFocusButton = focus
            Dim question As New Form4
            question.Show()
            Dim picked = If(focus = 1, question.Button1, question.Button2)
            Assert.Equal({"もう一度やりますか？", "はい", "終了"}, {question.lblText.Text, question.Button1.Text, question.Button2.Text})
            Assert.Same(picked, question.ActiveControl)
            Assert.False(cells.IntersectsWith(question.Bounds))
            picked.PerformClick()
            Assert.Equal(focus, returnYesNo)
            Assert.True(question.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub QuittingFromForm8EndsTheStartBeforeTheFirstQuestion()
        Dim quit = Function(f As Form) As IButtonControl
                       If TypeOf f Is form8 Then Return DirectCast(f, form8).btnQuit
                       If TypeOf f Is Form5 Then Return DirectCast(f, Form5).btnErase
                       Return DirectCast(f, Form4).Button1
                   End Function

        ' The first start, with no record file.
        IO.File.Delete(IO.Path.Combine(GetAppPath(), FILENAME))
        Dim main = Form1
        ' With no record file, startup shows only form8, and quitting there disposes the main
        ' form.
        Assert.Equal({"form8"}, Answering(quit, Sub() main.Show()))
        Assert.True(main.IsDisposed)

        ' A later start whose record is erased.
        initialize()
        ' The fresh record means the next start finds a file: Form5 opens first, and erasing it
        ' and confirming leads to form8.
        save_mem_file()
        main = Form1
        Assert.Equal({"Form5", "データを消去していいですか？", "form8"}, Answering(quit, Sub() main.Show()))
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub MergingWarnsOnTheOwnRecordFileAndMergesAnother()
        Dim own = IO.Path.Combine(GetAppPath(), FILENAME)
        Dim other = IO.Path.Combine(GetAppPath(), "other.tl4")
        initialize()
        ' One known entry is saved and copied to a second file. mem_count is then cleared, so a
        ' successful merge shows as that entry coming back.
        mem_count = 1 : mem_pattern(0) = &H1234 : mem_inhibit(0) = &H8421
        save_mem_file()
        IO.File.Copy(own, other, True)
        mem_count = 0
        Dim dialogs = 0
        ' The dialogs count runs across both merges, so only the second file dialog, the one in
        ' the first merge, is cancelled.
        Dim answer = Function(f As Form) As IButtonControl
                         If TypeOf f Is Form4 Then Return DirectCast(f, Form4).Button1
                         If f.GetType().Name = "DialogForm" Then
                             dialogs += 1
                             If dialogs = 2 Then Return f.CancelButton
                         End If
                         Return f.AcceptButton
                     End Function

        ' The file dialog opens on the last merged file: first the program's own record.
        guest_mem_file = own
        Dim settings As New form3
        settings.Show()
        ' Choosing the program's own record brings a warning and then the file dialog again;
        ' cancelling it leaves the record unchanged.
        Assert.Equal({"DialogForm", "MessageBoxForm", "DialogForm"}, Answering(answer, Sub() settings.btnCombine.PerformClick()))
        Assert.Equal(0, mem_count)

        guest_mem_file = other
        settings = New form3
        settings.Show()
        ' Choosing the copy asks for confirmation; once it is accepted, the single saved entry is
        ' merged back in.
        Assert.Equal({"DialogForm", "ファイルの統合を実行しますか？", "MessageBoxForm"}, Answering(answer, Sub() settings.btnCombine.PerformClick()))
        Assert.Equal(1, mem_count)
        Assert.Equal(&H1234, mem_pattern(0))
    End Sub
End Class
