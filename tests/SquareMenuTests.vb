''' <summary>
''' Tests each square's right-click menu through RightClick and Choose. The effects of Make,
''' Eliminate and Remove Number are read back from the squares' text, and the tests also check the
''' menu entries offered and the messages a choice brings.
''' </summary>
Public Class SquareMenuTests
    <Fact>
    Sub MakeShowsTheNumberAndRulesItOutOfRowColumnAndBox()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            Assert.Equal("5", Square(frm, 1, 1).Text)
            ' (1, 9) shares only row 1 with (1, 1), so just its 5 turns into a gap.
            Assert.Equal("1 2 3" & vbCrLf & "4   6" & vbCrLf & "7 8 9", Square(frm, 1, 9).Text)
            Assert.DoesNotContain("5", Square(frm, 9, 1).Text)
            Assert.DoesNotContain("5", Square(frm, 3, 3).Text)
            Assert.Equal(AllOpen, Square(frm, 4, 4).Text)
        End Using
    End Sub

    <Fact>
    Sub EliminateRemovesACandidateAndNeverTheLastOne()
        Using frm As frmMain = StartForm()
            For k As Integer = 1 To 8
                Choose(frm, 2, 2, "Eliminate " & k)
            Next
            Assert.Equal(OnlyNine, Square(frm, 2, 2).Text)
            ' With only 9 left open the menu offers Make 9 alone, so the last candidate cannot be
            ' eliminated.
            Assert.Equal({"Make 9"}, RightClick(frm, 2, 2))
            Assert.Equal(AllOpen, Square(frm, 2, 3).Text)
        End Using
    End Sub

    <Fact>
    Sub RemoveNumberEmptiesTheSquareAndRecalculates()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            Assert.Equal({"Remove Number"}, RightClick(frm, 1, 1))
            Choose(frm, 1, 1, "Remove Number")
            Assert.Equal(AllOpen, Square(frm, 1, 1).Text)
            Assert.Equal(AllOpen, Square(frm, 1, 9).Text)
        End Using
    End Sub

    <Fact>
    Sub MakingTheLastSquareSaysPuzzleSolved()
        Using frm As frmMain = StartForm()
            ' This is Solved with its last digit, 8, replaced by 0, so Make 8 completes it.
            Assert.Empty(OpenGrid(frm, Solved.Substring(0, 80) & "0"))
            Using d As New Dialogs("OK")
                Choose(frm, 9, 9, "Make 8")
                Assert.Equal({"Sudoku"}, d.Captions)
            End Using
        End Using
    End Sub

    <Fact>
    Sub LeavingASquareWithNoCandidateWarnsAndShowsNoMenuThere()
        Using frm As frmMain = StartForm()
            Assert.Empty(OpenGrid(frm, "123456780" & New String("0"c, 72)))
            Using d As New Dialogs("OK")
                ' A 9 in column 9 takes the last open candidate of (1, 9); afterwards
                ' right-clicking that square leaves the menu hidden.
                Choose(frm, 2, 9, "Make 9")
                Assert.Equal({"Sudoku: Inconsistent Puzzle"}, d.Captions)
            End Using
            RightClick(frm, 1, 9)
            Assert.False(frm.mnuInput.Visible)
        End Using
    End Sub
End Class
