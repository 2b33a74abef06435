''' <summary>
''' Tests SudokuGrid with no form: g(r, c) gives a GridSquare, whose default property reads a
''' candidate flag, 1 for ruled out and 0 for open.
''' </summary>
Public Class SudokuGridTests
    <Fact>
    Sub EnterItemRulesTheValueOutOfRowColumnAndBoxOnly()
        Dim g As New SudokuGrid()
        g.EnterItem(5, 5, 7)
        Assert.Equal(7, g(5, 5).Number)
        Assert.Equal(1, g(5, 1)(7))
        Assert.Equal(1, g(1, 5)(7))
        ' (6, 4) shares only the centre box with (5, 5), and (1, 1) shares nothing with it, so (1,
        ' 1) keeps 7 open.
        Assert.Equal(1, g(6, 4)(7))
        Assert.Equal(0, g(1, 1)(7))
        Assert.Equal(0, g(5, 1)(6))
    End Sub

    <Fact>
    Sub RecalculateCandidatesFollowsThePlacedValues()
        Dim g As New SudokuGrid()
        g.EnterItem(1, 1, 5)
        g.EnterItem(9, 9, 4)
        g(1, 1).Number = 0
        g(2, 2)(3) = 1
        ' The number and the flag changed by hand leave stale flags, so recalculating rebuilds
        ' them from the values left, where only the 4 at (9, 9) rules anything out.
        g.RecalculateCandidates()
        Assert.Equal(0, g(1, 9)(5))
        Assert.Equal(1, g(1, 9)(4))
        Assert.Equal(0, g(2, 2)(3))
        Assert.Equal(9, g(1, 1).NumCandidates())
    End Sub

    <Fact>
    Sub ReadValuesAndCreateFileStringGiveBackTheSameDigits()
        Dim s As String = Solved.Substring(0, 40) & New String("0"c, 41)
        Dim g As New SudokuGrid()
        g.ReadValues(s)
        Assert.Equal(s, g.CreateFileString())
    End Sub

    <Fact>
    Sub IsConsistentFindsRepeatsAndSquaresWithNoCandidate()
        Dim g As New SudokuGrid()
        g.ReadValues("123456780" & New String("0"c, 72))
        Assert.True(g.IsConsistent())
        ' The two 1s sit at (1, 1) and (2, 1), in one column.
        g.ReadValues("1" & New String("0"c, 8) & "1" & New String("0"c, 71))
        Assert.False(g.IsConsistent())
        ' No value repeats here, but the 9 at (2, 9) leaves (1, 9) with no candidate.
        g.ReadValues("123456780" & "000000009" & New String("0"c, 63))
        Assert.False(g.IsConsistent())
    End Sub

    <Fact>
    Sub GridCompleteOnlyForASolvedGrid()
        Dim g As New SudokuGrid()
        g.ReadValues(Solved)
        Assert.True(g.GridComplete())
        g.ReadValues(Solved.Substring(0, 80) & "0")
        Assert.False(g.GridComplete())
        g.ReadValues(String.Concat(Enumerable.Repeat("123456789", 9)))
        Assert.False(g.GridComplete())
    End Sub
End Class
