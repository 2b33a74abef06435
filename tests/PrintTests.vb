Imports System.Drawing.Printing

Public Class PrintTests
    '' Dark pixels in the text area of square (r, c) as PrintDocument1_PrintPage places it.
    Function Ink(ByVal page As Bitmap, ByVal r As Integer, ByVal c As Integer) As Integer
        Dim n As Integer = 0
        ' Each square is 56 pixels wide starting at 105, and the loops cover its first 40 by 40;
        ' for (9, 9) that is 553 to 592 on both axes, inside the 700-pixel page.
        For x As Integer = 105 + (c - 1) * 56 To 144 + (c - 1) * 56
            For y As Integer = 105 + (r - 1) * 56 To 144 + (r - 1) * 56
                If page.GetPixel(x, y).GetBrightness() < 0.5 Then n += 1
            Next
        Next
        Return n
    End Function

    Function PrintPage(ByVal frm As frmMain) As Bitmap
        Dim page As New Bitmap(700, 700)
        Using g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            Dim bounds As New Rectangle(0, 0, 700, 700)
            ' Raising OnPrintPage runs the print handler on this bitmap's Graphics, with the whole
            ' bitmap as both margin and page bounds.
            Raise(frm.PrintDocument1, "OnPrintPage", New PrintPageEventArgs(g, bounds, bounds, Nothing))
        End Using
        Return page
    End Function

    <Fact>
    Sub PrintPageDrawsNumbersAndTheCandidatesWhileShown()
        Using frm As frmMain = StartForm()
            Choose(frm, 1, 1, "Make 5")
            Dim page As Bitmap = PrintPage(frm)
            ' The placed 5 must leave more dark pixels than the candidate digits of empty (9, 9),
            ' and those must leave some.
            Assert.True(Ink(page, 1, 1) > Ink(page, 9, 9))
            Assert.True(Ink(page, 9, 9) > 0)
            frm.ToolStripButton1.PerformClick()
            page = PrintPage(frm)
            Assert.Equal(0, Ink(page, 9, 9))
            Assert.True(Ink(page, 1, 1) > 0)
        End Using
    End Sub
End Class
