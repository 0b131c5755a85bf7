Public Class SearchTests

    <Fact>
    Public Sub ComputerWinsInOneOrStopsWhitesWinInOne()
        NewPosition("B---", "B---", "B---", "-W--")
        Form1.auto_comp(0)
        Assert.Equal((4, 1), (mm_pos, nn_pos))

        ' White wins next at (1,4), (2,4) or (3,4); only blue at (3,3) stops all three, by taking (2,3).
        NewPosition("--B-", "WWW-", "----", "----")
        Form1.auto_comp(0)
        Assert.Equal((3, 3), (mm_pos, nn_pos))
    End Sub

    <Fact>
    Public Sub AlwaysRandomOpensOnAnyCellWithoutSearching()
        Dim opened As New HashSet(Of (Integer, Integer))
        For i = 1 To 40
            NewPosition("----", "----", "----", "----")
            alwaysRandom = True
            Form1.auto_comp(0)
            opened.Add((mm_pos, nn_pos))
        Next
        Assert.Equal(0, mem_count)
        Assert.All(opened, Sub(cell) Assert.Equal({True, True}, {cell.Item1 >= 1 And cell.Item1 <= 4, cell.Item2 >= 1 And cell.Item2 <= 4}))
        Assert.True(opened.Count > 1)
    End Sub

    <Fact>
    Public Sub FullSearchLearnsAnUnknownShapeThatMemorySearchThenFinds()
        NewPosition("----", "W-B-", "----", "--W-")
        Form1.auto_comp(0)

        Assert.Equal(1, mem_count)
        Assert.Contains("新データ追加", Form2.RichTextBox1.Text)
        ' Stored with the columns mirrored: the filled cells (2,1) (2,3) (4,3) and the cells where
        ' blue loses within six plies, (1,2) (1,3) (1,4) (3,1) (4,1).
        Assert.Equal(&B1110010100010101, mem_inhibit(0))

        memory_search()
        Assert.Equal(0, mem_equal)
        Assert.Contains((mm_pos, nn_pos), {(1, 1), (2, 2), (2, 4), (3, 2), (3, 3), (3, 4), (4, 2), (4, 4)})

        ' Blue on all four corners gives a key above the Integer range; it is learned and reviewed.
        NewPosition("B--B", "-W-W", "-W--", "B--B")
        Form1.auto_comp(0)
        Assert.Equal(1, mem_count)
        Assert.Equal(pattern_num, mem_pattern(0))
        Assert.True(pattern_num > Integer.MaxValue)
        Dim learned = mem_inhibit(0)
        self_examine()
        Assert.NotEqual(learned, mem_inhibit(0))
    End Sub

    <Fact>
    Public Sub ReverseSearchMovesIntoAShapeThatSelfExamineFoundLost()
        ' The shape white faces after blue takes (1,1), with one free cell that self_examine blocks.
        NewPosition("W---", "----", "----", "----")
        regulation()
        mem_pattern(0) = pattern_num : mem_inhibit(0) = &HFFFE : mem_count = 1
        hit_count = 1 : hit_mem_num(0) = 0 : hit_inh_pos(0) = 16
        self_examine()

        NewPosition("----", "----", "----", "----")
        mem_count = 1
        reverse_search()
        Assert.Equal((1, 1), (mm_pos, nn_pos))
    End Sub
End Class
