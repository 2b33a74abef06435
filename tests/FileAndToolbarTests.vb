''' <summary>
''' Drives a shown frmMain through the File menu and toolbar, then checks the squares' text, colours
''' and captions. Dialogs replies are used in order, so each list must match the dialogs an action
''' opens. OpenGrid answers the file dialog itself and returns only the captions that come after it,
''' so an empty list means no message appeared.
''' </summary>
Public Class FileAndToolbarTests
    <Fact>
    Sub OpenLoadsAn81DigitFile()
        Using frm As frmMain = StartForm()
            ' Row 1 holds 1 to 8 and leaves (1, 9) empty, so only 9 stays open there, which is
            ' OnlyNine.
            Assert.Empty(OpenGrid(frm, "123456780" & New String("0"c, 72)))
            Assert.Equal("1", Square(frm, 1, 1).Text)
            Assert.Equal(OnlyNine, Square(frm, 1, 9).Text)
        End Using
    End Sub

    <Fact>
    Sub OpenRefusesLongOrNonDigitFilesAndClearsAnInconsistentOne()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            ' 82 characters is one too many, and an 81-character file ending in a line feed holds
            ' a non-digit; each is refused with one error box and leaves the earlier 5 in place.
            Assert.Equal({"File Read Error"}, OpenGrid(frm, New String("1"c, 82), "OK"))
            Assert.Equal({"File Read Error"}, OpenGrid(frm, "1" & New String("0"c, 79) & vbLf, "OK"))
            Assert.Equal("5", Square(frm, 1, 1).Text)
            ' This file has the right length and only digits, but 1 repeats in row 1; after the
            ' error box both squares show all candidates, so the grid was cleared.
            Assert.Equal({"File Read Error"}, OpenGrid(frm, "11" & New String("0"c, 79), "OK"))
            Assert.Equal(AllOpen, Square(frm, 1, 1).Text)
            Assert.Equal(AllOpen, Square(frm, 1, 2).Text)
        End Using
    End Sub

    <Fact>
    Sub SaveWritesThe81DigitsThatOpenReads()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "save-test.sud")
        IO.File.Delete(path)
        Using frm As frmMain = StartForm(), d As New Dialogs(path)
            Choose(frm, 1, 1, "Make 5")
            Choose(frm, 9, 9, "Make 3")
            frm.SaveToolStripButton.PerformClick()
        End Using
        ' Square (1, 1) is the first digit and (9, 9) the last, with 79 zeros between them and no
        ' line ending.
        Assert.Equal("5" & New String("0"c, 79) & "3", IO.File.ReadAllText(path))
    End Sub

    <Fact>
    Sub HideAndShowCandidates()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            frm.ToolStripButton1.PerformClick()
            Assert.Equal("", Square(frm, 1, 2).Text)
            Assert.Equal("5", Square(frm, 1, 1).Text)
            Assert.Equal("Show Candidates", frm.ToolStripButton1.Text)
            frm.ToolStripButton1.PerformClick()
            Assert.Equal(AllOpen, Square(frm, 4, 4).Text)
            Assert.Equal("Hide Candidates", frm.ToolStripButton1.Text)
        End Using
    End Sub

    <Fact>
    Sub RecalculateUndoesEliminationsAfterYesOnly()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            Choose(frm, 2, 2, "Eliminate 3")
            Using d As New Dialogs("No")
                frm.ToolStripButton2.PerformClick()
            End Using
            Assert.DoesNotContain("3", Square(frm, 2, 2).Text)
            Using d As New Dialogs("Yes")
                frm.ToolStripButton2.PerformClick()
                Assert.Equal({"Sudoku: Recalculate Candidates"}, d.Captions)
            End Using
            ' Yes brings 3 back, but 5 stays out because (2, 2) shares the top-left box with (1,
            ' 1).
            Assert.Equal("1 2 3" & vbCrLf & "4   6" & vbCrLf & "7 8 9", Square(frm, 2, 2).Text)
        End Using
    End Sub

    <Fact>
    Sub FilterHighlightsSquaresWhereTheCandidateIsOpen()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            ' (4, 4) shares no row, column or box with (1, 1), so 5 is open there; (1, 9) lost 5
            ' to the row, and (1, 1) holds it.
            frm.Filter5ToolStripMenuItem.PerformClick()
            Assert.Equal(Color.Yellow, Square(frm, 4, 4).BackColor)
            Assert.NotEqual(Color.Yellow, Square(frm, 1, 9).BackColor)
            Assert.NotEqual(Color.Yellow, Square(frm, 1, 1).BackColor)
            Assert.True(frm.Filter5ToolStripMenuItem.Checked)
            Assert.False(frm.NoFilterToolStripMenuItem.Checked)
            frm.NoFilterToolStripMenuItem.PerformClick()
            Assert.Equal(Color.LightBlue, Square(frm, 4, 4).BackColor)
            Assert.False(frm.Filter5ToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Sub ClearGridEmptiesTheGridAfterYesOnly()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            Using d As New Dialogs("No")
                frm.NewToolStripButton.PerformClick()
            End Using
            Assert.Equal("5", Square(frm, 1, 1).Text)
            Using d As New Dialogs("Yes")
                frm.NewToolStripButton.PerformClick()
                Assert.Equal({"Sudoku: Reset Grid"}, d.Captions)
            End Using
            Assert.Equal(AllOpen, Square(frm, 1, 1).Text)
            Assert.Equal(AllOpen, Square(frm, 1, 9).Text)
        End Using
    End Sub
End Class
