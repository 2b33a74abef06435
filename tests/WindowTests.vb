Public Class WindowTests
    <Fact>
    Sub StartShowsAllCandidatesInEverySquare()
        Using frm As frmMain = StartForm()
            For r As Integer = 1 To 9
                For c As Integer = 1 To 9
                    Assert.Equal(AllOpen, Square(frm, r, c).Text)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Sub AboutOpensTheAboutBoxAndOKClosesIt()
        Using frm As frmMain = StartForm(), d As New Dialogs("OK")
            frm.AboutThisProgramToolStripMenuItem.PerformClick()
            Assert.Equal(1, d.Captions.Count)
            Assert.StartsWith("About ", d.Captions(0))
        End Using
    End Sub
End Class
