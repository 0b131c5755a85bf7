Public Class RulesTests

    Private Function AfterMove(rows As String(), mm As Integer, nn As Integer, tile As Short) As String
        NewPosition(rows)
        bd(mm, nn, 0) = tile
        If tile = 1 Then remove_comp(mm, nn, 0) Else remove_human(mm, nn, 0)
        Return BoardText()
    End Function

    <Fact>
    Public Sub CaptureTakesRowsShutByTheMoversTileOrOwnEdgeOnly()
        ' White: a row ending at a white tile, at white's right edge, at blue's top edge, at an empty cell.
        Assert.Equal("----/W-W-/----/----", AfterMove({"----", "WB--", "----", "----"}, 2, 3, 1))
        Assert.Equal("----/----/--W-/----", AfterMove({"----", "----", "---B", "----"}, 3, 3, 1))
        Assert.Equal("--B-/--W-/----/----", AfterMove({"--B-", "----", "----", "----"}, 2, 3, 1))
        Assert.Equal("----/-BW-/----/----", AfterMove({"----", "-B--", "----", "----"}, 2, 3, 1))
        ' Blue: a row of two ending at a blue tile, at blue's bottom edge, at white's right edge, at an empty cell.
        Assert.Equal("-B--/----/----/-B--", AfterMove({"-B--", "-W--", "-W--", "----"}, 4, 2, 2))
        Assert.Equal("----/----/-B--/----", AfterMove({"----", "----", "----", "-W--"}, 3, 2, 2))
        Assert.Equal("----/--BW/----/----", AfterMove({"----", "---W", "----", "----"}, 2, 3, 2))
        Assert.Equal("----/-WB-/----/----", AfterMove({"----", "-W--", "----", "----"}, 2, 3, 2))
    End Sub

    <Fact>
    Public Sub WinNeedsTheMoversGroupOnBothOwnEdges()
        NewPosition("----", "WWWW", "----", "----")
        Assert.NotEqual(0, judge_human(2, 4, 0))
        NewPosition("W---", "-W--", "--W-", "---W")
        Assert.NotEqual(0, judge_human(4, 4, 0))
        NewPosition("WWW-", "----", "----", "----")
        Assert.Equal(0, judge_human(1, 3, 0))
        NewPosition("-B--", "-B--", "-B--", "--B-")
        Assert.NotEqual(0, judge_comp(4, 3, 0))
        NewPosition("----", "BBBB", "----", "----")
        Assert.Equal(0, judge_comp(2, 4, 0))
    End Sub
End Class
