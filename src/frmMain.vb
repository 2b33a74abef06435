Imports System.Text.RegularExpressions

''This form defines the display and controls for the model SudokuGrid found in SudokuGrid.vb.
Public Class frmMain
    ''Variables global to this form only (instantiated when the form loads).
    Dim txtSquare(9, 9) As TextBox  '' Array to hold textboxes displaying data from SudokuGrid.
    Dim grid As SudokuGrid          '' SudokuGrid object.
    ''' <summary>
    ''' These start at 0 and hold 1 to 9 once a square has been clicked.
    ''' </summary>
    Dim tempR As Integer = 0        '' Temporary variables to hold active grid locations.
    Dim tempC As Integer = 0
    Dim displayCandidates As Boolean = True     '' Tracks whether candidates should be displayed.
    ''' <summary>
    ''' 0 means no highlight, and 1 to 9 is the candidate to highlight. This matches the No Filter
    ''' item, which starts checked.
    ''' </summary>
    Dim filterCandidates As Integer = 0         '' Holds which (if any) candidate is being highlighted.

#Region "Form Events"
    ''On Form Load: draw 81 textboxes, attach the context menu and display the empty grid.
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        grid = New SudokuGrid() 'Instantiate the grid.

        ' Indexing is 1-based throughout, so the 0 row and column of txtSquare are never used.
        For i = 1 To 9  'Draw grid in terms of rows/columns.
            For j = 1 To 9
                txtSquare(i, j) = New TextBox() 'Instantiate new textbox.
                ' handleInput reads the row and column back out of this name. Trim is needed
                ' because Str puts a leading space before positive numbers.
                txtSquare(i, j).Name = Trim(Str(i)) & Trim(Str(j))  'Name is the row and column number.
                txtSquare(i, j).Text = ""       'Nothing in the text box yet.
                txtSquare(i, j).Multiline = True    'Allows multiple lines to be displayed.
                txtSquare(i, j).Size = New System.Drawing.Size(50, 50)     'Size is dimensions of one square.
                ' Squares are 50 px with a 55 px pitch, which leaves a 5 px gap. Column 9 starts
                ' at x = 10 + 8*55 = 450 and ends at 500. Row 9 ends at y = 550. The top at 60
                ' clears the menu and tool strip (24 + 25). The lines in frmMain_Paint depend on
                ' these numbers.
                txtSquare(i, j).Location = New System.Drawing.Point(10 + ((j - 1) * 55), 60 + ((i - 1) * 55))  'Move the textbox into the appropriate location on the form.
                ' Squares cannot be typed into, so all entry goes through the context menu.
                txtSquare(i, j).ReadOnly = True     'Disallow edits by the user.
                txtSquare(i, j).TextAlign = HorizontalAlignment.Center      'Configure the textboxes.
                txtSquare(i, j).TabStop = False
                txtSquare(i, j).Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
                txtSquare(i, j).Cursor = Cursors.Default
                txtSquare(i, j).ContextMenuStrip = mnuInput
                txtSquare(i, j).ContextMenu = Nothing   'Mono gives a TextBox a ContextMenu of its own, which would win over mnuInput.

                If (i + j) Mod 2 = 0 Then   'Color the box such that no two adjacent boxes have the same color.
                    txtSquare(i, j).BackColor = Color.LightBlue
                Else
                    txtSquare(i, j).BackColor = Color.White
                End If

                Me.Controls.Add(txtSquare(i, j))    'Add the textbox to the form.
                ' MouseDown comes before the context menu opens, so tempR and tempC are set before
                ' mnuInput_Opening reads them.
                AddHandler txtSquare(i, j).MouseDown, AddressOf Me.handleInput 'Track which square the context menu belongs to.
            Next
        Next

        updateDisplay() 'Refresh the display.
    End Sub

    ''Exit if the user hits the exit menu.
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    '' Respond to a paint event on the form.  Draws the lines to paritition the table into blocks.
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g = e.Graphics

        ' The lines run through the 5 px gaps between blocks. Column 3 ends at 170 and column 4
        ' starts at 175, so the line is at 172. Column 6 ends at 335 and column 7 starts at 340,
        ' so the line is at 337. The form draws behind the textboxes, so only the gaps show.
        g.DrawLine(Pens.Black, 172, 60, 172, 550)   'Draw two tall lines.
        g.DrawLine(Pens.Black, 337, 60, 337, 550)
        ' The same gap rule applies to rows: row 3 ends at 220 and row 4 starts at 225, giving
        ' 222. Row 6 ends at 385 and row 7 starts at 390, giving 387.
        g.DrawLine(Pens.Black, 10, 222, 500, 222)   'Draw two wide lines.
        g.DrawLine(Pens.Black, 10, 387, 500, 387)
    End Sub

    '' When a textbox has been clicked calculate which square it represents
    Private Sub handleInput(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim currTextBox As TextBox = sender 'Get which textbox was clicked.
        Dim currTextBoxName As String = currTextBox.Name
        ' The name holds the row digit followed by the column digit, so this split only works
        ' while both stay in 1 to 9. For example, "37" gives row 3 and column 7.
        tempR = Int(currTextBoxName.Substring(0, 1))        '' Calculate which row and column number it was from the name.
        tempC = Int(currTextBoxName.Substring(1))
    End Sub

    Private Sub mnuInput_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuInput.Opening
        Me.mnuInput.Items.Clear()           '' Clear the menu so we now have an empty slate to work with.

        If grid(tempR, tempC).Number = 0 Then   '' location currently empty
            For i = 1 To 9                      '' first consider all possibities (empty square)
                ' A flag of 0 means the candidate is still open, which matches the 1 written when
                ' eliminating.
                If grid(tempR, tempC)(i) = 0 Then   '' for a candidate that has not yet been eliminated
                    Me.mnuInput.Items.Add("Make " & Trim(Str(i)))   '' add this to the options list
                End If
            Next

            ' Eliminate items appear only while two or more candidates remain, so the menu can
            ' never remove the last candidate.
            If grid(tempR, tempC).NumCandidates() > 1 Then  '' if more than one candidate remains
                For i = 1 To 9
                    If grid(tempR, tempC)(i) = 0 Then
                        Me.mnuInput.Items.Add("Eliminate " & Trim(Str(i)))  '' add the options to eliminate candidates
                    End If
                Next
            End If
        Else        '' filled square considerations - the only option is to remove a number
            Me.mnuInput.Items.Add("Remove Number")
        End If

        ' An empty square with no candidates left would give an empty menu, so the menu is not
        ' shown at all.
        If grid(tempR, tempC).Number = 0 AndAlso grid(tempR, tempC).NumCandidates() = 0 Then    '' if no eliminations left
            e.Cancel = True                                                             '' then don't show the menu
        End If
    End Sub

    Private Sub mnuInput_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuInput.ItemClicked
        ' Items are told apart by their first letter. "Make" and "Remove Number" fall through here
        ' and "Eliminate" does not, so renaming the menu texts changes which branch runs.
        If Not e.ClickedItem.Text.StartsWith("E") Then  '' if menu item didn't start with an "E", user wants to fill a square
            ' Both Make and Remove Number reach this point, and the square's current value decides
            ' which one was offered.
            If grid(tempR, tempC).Number = 0 Then   '' if square empty
                ' "Make " is five characters long, so the digit is at index 5. For example, "Make
                ' 7" gives 7.
                Dim z As Integer = Int(e.ClickedItem.Text.Substring(5, 1))  '' get value of the candidate
                mnuInput.Close()                    '' close the menu (if we don't the user will have to
                '' click once to close it and then again to make a menu
                grid.EnterItem(tempR, tempC, z)     '' enter the value
            Else                                    '' removing number
                grid(tempR, tempC).Number = 0           '' change value to 0 (no selection)
                ' Recalculating also drops every manual elimination, as the Recalculate Candidates
                ' prompt warns.
                grid.RecalculateCandidates()        '' recalculate the eliminated candidates (can't trust the user to do so!)
            End If

            updateDisplay()                         '' update the form in response to changes just made

            If grid.HasEmptySquareWithNoCandidates() Then     '' check for inconsistency (we want the user to know they've made a mistake)
                MessageBox.Show("The puzzle cannot be solved from this position.  At least one number (maybe more) is in the wrong place.", "Sudoku: Inconsistent Puzzle", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

            If grid.GridComplete() = True Then      '' check for succes!
                MessageBox.Show("Puzzle Solved", "Sudoku", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        Else    '' a candidate is to be eliminated
            ' "Eliminate " is ten characters long, so the digit is at index 10. A flag of 1 marks
            ' the candidate as eliminated.
            Dim z As Integer = Int(e.ClickedItem.Text.Substring(10, 1))
            grid(tempR, tempC)(z) = 1
            updateDisplay()                         '' update the display for these eliminations
        End If

    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grid.ResetGrid()        '' resets grid to original empty state
        updateDisplay()         '' and updates form accordingly
    End Sub

    '' Open a grid file
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim fileD As New OpenFileDialog()

        fileD.Title = "Open A Sudoku Puzzle"        '' set up the dialog box
        fileD.Filter = "Sudoku Puzzle|*.sud"

        If fileD.ShowDialog() = Windows.Forms.DialogResult.OK Then  '' if the user clicks ok ...
            If checkFile(IO.File.ReadAllText(fileD.FileName)) = True Then '' if the file opens OK ...
                grid.ReadValues(IO.File.ReadAllText(fileD.FileName))   '' Open it
                If grid.IsConsistent() = False Then     '' if the file turns out to be inconsistent ...
                    MessageBox.Show("The file does not describe a consistent puzzle", "File Read Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    ' The grid is cleared so that no part of the rejected file stays loaded.
                    grid.ResetGrid()                    '' then reset the grid, the file is junk
                End If
            End If
        End If

        updateDisplay()
    End Sub

    '' function to check the file format by using a coarse regular expression
    '' first, checks its length (max of 81 characters)
    '' then reads the string checking each character is a number
    Private Function checkFile(ByVal fileString As String) As Boolean
        ' 81 is one character per square. Shorter files, including empty ones, pass this check.
        If fileString.Length > 81 Then
            MessageBox.Show("The file has too many characters.", "File Read Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Dim pattern As String = "\D"                'Set up a regular expression to check if any characters are non-digits
        Dim r As Regex = New Regex(pattern)

        ' A line break counts as a non-digit, so a file ending in a newline is rejected here.
        If r.IsMatch(fileString) Then   '' if there are then tell the user this is not a sudoku file
            MessageBox.Show("The file has characters other than numbers.", "File Read Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Return True
    End Function

    '' show the user the save folders, then write the grid out to a file
    Private Sub SaveGridAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveGridAsToolStripMenuItem.Click, SaveToolStripButton.Click
        Dim fileD As New SaveFileDialog()
        fileD.Title = "Save A Sudoku Puzzle"    '' set up the dialog box
        fileD.Filter = "Sudoku Puzzle|*.sud"

        If fileD.ShowDialog() = Windows.Forms.DialogResult.OK Then  '' if the user clicks ok
            IO.File.WriteAllText(fileD.FileName, grid.CreateFileString())   '' write the file
        End If
    End Sub

    '' display the about box
    Private Sub AboutThisProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutThisProgramToolStripMenuItem.Click
        Dim box As New AboutBox1()
        box.ShowDialog()
    End Sub

    '' show the user a print preview with which to print this grid
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized         '' setup the print preview prior to displaying
        PrintPreviewDialog1.ShowDialog()                                    '' show the print preview
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics      '' graphics object to draw on
        Dim r As Rectangle                  '' rectangle to draw the background colors on
        Dim r2 As RectangleF                '' rectanglef to write the text
        Dim controlFont1 As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)     '' for printing candidates
        Dim controlFont2 As New Font(FontFamily.GenericSansSerif, 26, FontStyle.Bold)       '' for printing numbers

        ' The printed pitch is 56 with the origin at 100. Column 3 ends at 262 and column 4 starts
        ' at 268, giving 265. Column 6 ends at 430 and column 7 starts at 436, giving 433. Column
        ' 9 ends at 598.
        g.DrawLine(Pens.Black, 265, 100, 265, 598)          '' draw the main lines of the table
        g.DrawLine(Pens.Black, 100, 265, 598, 265)
        g.DrawLine(Pens.Black, 100, 433, 598, 433)
        g.DrawLine(Pens.Black, 433, 100, 433, 598)

        For i = 1 To 9                                      '' draw through the table
            For j = 1 To 9
                r = New Rectangle(100 + ((j - 1) * 56), 100 + ((i - 1) * 56), 50, 50)      '' specify the current square
                ' The text area is inset 5 px on each side of the 50 px square.
                r2 = New RectangleF(105 + ((j - 1) * 56), 105 + ((i - 1) * 56), 40, 40)     '' and a rectanglef to write within it

                If ((i + j) Mod 2 = 0) Then
                    g.FillRectangle(Brushes.LightGray, r)   '' if i + j is even then make the square light gray
                Else
                    g.FillRectangle(Brushes.White, r)       '' otherwise leave it white
                End If

                g.DrawRectangle(Pens.LightGray, r)          '' draw a light gray outline on the rectangle for definition

                If grid(i, j).Number <> 0 Then                                  '' has a number been placed?
                    g.DrawString(grid(i, j).Number, controlFont2, Brushes.Black, r2)    '' yes, write this to the page
                Else
                    ' The printout shows candidates according to the same setting as the screen,
                    ' but it never shows the filter highlight.
                    If displayCandidates = True Then                                    '' no, so display all remaining candidates
                        g.DrawString(grid(i, j).DisplayCandidates(), controlFont1, Brushes.Black, r2)
                    End If
                End If
            Next
        Next

        controlFont1.Dispose()      '' release the page's fonts
        controlFont2.Dispose()
    End Sub

    '' capture the 'show/hide candidate' button
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The button text is the only record of the toggle, so it must change together with
        ' displayCandidates.
        If ToolStripButton1.Text = "Hide Candidates" Then       '' if the candidates are currently displayed
            ToolStripButton1.Text = "Show Candidates"           '' change the text in the menu so that the function is now 'show'
            displayCandidates = False                           '' set the display candidates boolean false
        Else
            ToolStripButton1.Text = "Hide Candidates"           '' change the text in the menu so that the function is now 'hide'
            displayCandidates = True                            '' and set the display candidates boolean  true
        End If

        updateDisplay()
    End Sub

    '' catch all filter requests, including filter none
    Private Sub NoFilterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoFilterToolStripMenuItem.Click, Filter9ToolStripMenuItem.Click, Filter8ToolStripMenuItem.Click, Filter7ToolStripMenuItem.Click, Filter6ToolStripMenuItem.Click, Filter5ToolStripMenuItem.Click, Filter4ToolStripMenuItem.Click, Filter3ToolStripMenuItem.Click, Filter2ToolStripMenuItem.Click, FilterCandidate1ToolStripMenuItem.Click
        Dim f As ToolStripMenuItem = sender         '' cast the sender as a toolstrip menu item
        Dim t As ToolStripMenuItem                  '' cast the second item as a toolstrip menu item

        ' Each dropdown item is cast to ToolStripMenuItem, so every entry in the filter dropdown
        ' must be a menu item.
        For Each t In Me.tsFilter.DropDownItems     '' for all submenu items within the 'filter' button ...
            t.Checked = False                       '' set them as unchecked, and thus not actively displayed
        Next

        ' The tags "0" to "9" map directly to filterCandidates, where 0 means no highlight.
        filterCandidates = Int(f.Tag)               '' set the candidate to be filtered and determine what filter is to be displayed
        f.Checked = True                            '' check the current menu item
        updateDisplay()                             '' and finally update the display
    End Sub

    '' reset the grid if requested by the user
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If MessageBox.Show("Do you want to reset this puzzle?", "Sudoku: Reset Grid", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then     '' confirm with the user they really want to do this
            grid.ResetGrid()        '' reset the grid
            updateDisplay()         '' update and display the changes to the user
        End If
    End Sub

    '' recalculate the candidates after user confirms
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If MessageBox.Show("All your eliminations will be reset if you choose to recalculate candidates.  Do you want to continue?", "Sudoku: Recalculate Candidates", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then     '' confirm with the user they really want to do this
            grid.RecalculateCandidates()        '' recalculateCandidates
            updateDisplay()         '' update and display the changes to the user
        End If
    End Sub

#End Region

#Region "Output Events"
    ''Update textboxes from the grid properties.  This will be used every time data from the 
    ''form is entered and we need to refresh the display.
    ''Textboxes are in array txtSquare(rows, cols) to enable easy identification of a particular square
    ''from the grid model.
    Sub updateDisplay()
        Static controlFont1 As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)     ''Some fonts to display the textboxes, made once and kept for every refresh.
        Static controlFont2 As New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold)

        For r = 1 To 9      ''Cycle through the grid rows.
            For c = 1 To 9  ''And its columns.
                ' The colour is reset on every refresh so that yellow from an earlier filter is
                ' cleared before the current filter is applied.
                If (r + c) Mod 2 = 0 Then           ''Color background as necessary
                    txtSquare(r, c).BackColor = Color.LightBlue
                Else
                    txtSquare(r, c).BackColor = Color.White
                End If

                If grid(r, c).Number = 0 Then           ''Location empty?
                    If displayCandidates = True Then    ''displayCandidates says whether we want to show candidates or not.
                        txtSquare(r, c).Font = controlFont1
                        txtSquare(r, c).Text = grid(r, c).DisplayCandidates     ''Empty - display what candidates remain.

                        ' A highlight is only applied while candidates are shown, so hiding
                        ' candidates also hides the filter.
                        If filterCandidates > 0 Then            '' filtering is switched on
                            If grid(r, c)(filterCandidates) = 0 Then    '' and the specific candidate
                                txtSquare(r, c).BackColor = Color.Yellow  '' has not been eliminated
                            End If                              '' color the background to highlight these locations
                        End If
                    Else
                        txtSquare(r, c).Text = ""       ''No candidates.
                    End If
                Else                                ''Location has a value filled in.
                    txtSquare(r, c).Font = controlFont2     ''Display larger font to denote a solution.
                    txtSquare(r, c).Text = Trim(Str(grid(r, c).Number))
                End If
            Next
        Next

    End Sub

#End Region

    Private Sub HelpOnThisProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpOnThisProgramToolStripMenuItem.Click
        Help.ShowHelp(Me, "Sudoku Help.chm")
    End Sub

    Private Sub HelpOnSolvingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpOnSolvingToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.multiwingspan.co.uk/doku.php")
    End Sub
End Class
