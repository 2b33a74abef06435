''' <summary>
''' Checks the main window's starting grid and its About and Help on This Program commands.
''' </summary>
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
        ' The About box is modal, so Dialogs closes it with OK, and its caption is the only one
        ' recorded.
        Using frm As frmMain = StartForm(), d As New Dialogs("OK")
            frm.AboutThisProgramToolStripMenuItem.PerformClick()
            Assert.Equal(1, d.Captions.Count)
            Assert.StartsWith("About ", d.Captions(0))
        End Using
    End Sub

    <Fact>
    Sub HelpOnThisProgramHandsTheHelpFileShippedBesideTheProgramToTheViewer()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "true")   '' Mono's viewer setting: a program that ends at once
        Using frm As frmMain = StartForm(), d As New Dialogs()
            frm.HelpOnThisProgramToolStripMenuItem.PerformClick()
            ' No caption means the command opened no message box.
            Assert.Empty(d.Captions)
        End Using
        ' The file is read as ASCII only to see that it starts with the ITSF signature of a
        ' compiled help file and names an index page.
        Dim chm As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sudoku Help.chm"), Text.Encoding.ASCII)
        Assert.StartsWith("ITSF", chm)
        Assert.Contains("/index.html", chm)
    End Sub
End Class
