<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveGridAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpOnThisProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutThisProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInput = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NoFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterCandidate1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpOnSolvingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(512, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveGridAsToolStripMenuItem, Me.ToolStripSeparator2, Me.PrintToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.OpenToolStripMenuItem.Text = "&Open Grid"
        '
        'SaveGridAsToolStripMenuItem
        '
        Me.SaveGridAsToolStripMenuItem.Name = "SaveGridAsToolStripMenuItem"
        Me.SaveGridAsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.SaveGridAsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveGridAsToolStripMenuItem.Text = "Save Grid &As"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(168, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(168, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpOnThisProgramToolStripMenuItem, Me.HelpOnSolvingToolStripMenuItem, Me.AboutThisProgramToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpOnThisProgramToolStripMenuItem
        '
        Me.HelpOnThisProgramToolStripMenuItem.Name = "HelpOnThisProgramToolStripMenuItem"
        Me.HelpOnThisProgramToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpOnThisProgramToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.HelpOnThisProgramToolStripMenuItem.Text = "&Help On This Program"
        '
        'AboutThisProgramToolStripMenuItem
        '
        Me.AboutThisProgramToolStripMenuItem.Name = "AboutThisProgramToolStripMenuItem"
        Me.AboutThisProgramToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.AboutThisProgramToolStripMenuItem.Text = "&About This Program"
        '
        'mnuInput
        '
        Me.mnuInput.Name = "mnuInput"
        Me.mnuInput.Size = New System.Drawing.Size(61, 4)
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.ToolStripSeparator6, Me.ToolStripButton1, Me.ToolStripSeparator5, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.tsFilter, Me.toolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(512, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&New"
        Me.NewToolStripButton.ToolTipText = "Clear Grid"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripButton1.Text = "Hide Candidates"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripButton2.Text = "Recalculate Candidates"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsFilter
        '
        Me.tsFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsFilter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoFilterToolStripMenuItem, Me.FilterCandidate1ToolStripMenuItem, Me.Filter2ToolStripMenuItem, Me.Filter3ToolStripMenuItem, Me.Filter4ToolStripMenuItem, Me.Filter5ToolStripMenuItem, Me.Filter6ToolStripMenuItem, Me.Filter7ToolStripMenuItem, Me.Filter8ToolStripMenuItem, Me.Filter9ToolStripMenuItem})
        Me.tsFilter.Image = CType(resources.GetObject("tsFilter.Image"), System.Drawing.Image)
        Me.tsFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFilter.Name = "tsFilter"
        Me.tsFilter.Size = New System.Drawing.Size(46, 22)
        Me.tsFilter.Text = "Filter"
        Me.tsFilter.ToolTipText = "Highlighting Specific Candidates"
        '
        'NoFilterToolStripMenuItem
        '
        Me.NoFilterToolStripMenuItem.Checked = True
        Me.NoFilterToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NoFilterToolStripMenuItem.Name = "NoFilterToolStripMenuItem"
        Me.NoFilterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.NoFilterToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NoFilterToolStripMenuItem.Tag = "0"
        Me.NoFilterToolStripMenuItem.Text = "No Filter"
        '
        'FilterCandidate1ToolStripMenuItem
        '
        Me.FilterCandidate1ToolStripMenuItem.Name = "FilterCandidate1ToolStripMenuItem"
        Me.FilterCandidate1ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.FilterCandidate1ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FilterCandidate1ToolStripMenuItem.Tag = "1"
        Me.FilterCandidate1ToolStripMenuItem.Text = "Filter 1"
        '
        'Filter2ToolStripMenuItem
        '
        Me.Filter2ToolStripMenuItem.Name = "Filter2ToolStripMenuItem"
        Me.Filter2ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.Filter2ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter2ToolStripMenuItem.Tag = "2"
        Me.Filter2ToolStripMenuItem.Text = "Filter 2"
        '
        'Filter3ToolStripMenuItem
        '
        Me.Filter3ToolStripMenuItem.Name = "Filter3ToolStripMenuItem"
        Me.Filter3ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.Filter3ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter3ToolStripMenuItem.Tag = "3"
        Me.Filter3ToolStripMenuItem.Text = "Filter 3"
        '
        'Filter4ToolStripMenuItem
        '
        Me.Filter4ToolStripMenuItem.Name = "Filter4ToolStripMenuItem"
        Me.Filter4ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.Filter4ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter4ToolStripMenuItem.Tag = "4"
        Me.Filter4ToolStripMenuItem.Text = "Filter 4"
        '
        'Filter5ToolStripMenuItem
        '
        Me.Filter5ToolStripMenuItem.Name = "Filter5ToolStripMenuItem"
        Me.Filter5ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.Filter5ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter5ToolStripMenuItem.Tag = "5"
        Me.Filter5ToolStripMenuItem.Text = "Filter 5"
        '
        'Filter6ToolStripMenuItem
        '
        Me.Filter6ToolStripMenuItem.Name = "Filter6ToolStripMenuItem"
        Me.Filter6ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.Filter6ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter6ToolStripMenuItem.Tag = "6"
        Me.Filter6ToolStripMenuItem.Text = "Filter 6"
        '
        'Filter7ToolStripMenuItem
        '
        Me.Filter7ToolStripMenuItem.Name = "Filter7ToolStripMenuItem"
        Me.Filter7ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.Filter7ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter7ToolStripMenuItem.Tag = "7"
        Me.Filter7ToolStripMenuItem.Text = "Filter 7"
        '
        'Filter8ToolStripMenuItem
        '
        Me.Filter8ToolStripMenuItem.Name = "Filter8ToolStripMenuItem"
        Me.Filter8ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.Filter8ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter8ToolStripMenuItem.Tag = "8"
        Me.Filter8ToolStripMenuItem.Text = "Filter 8"
        '
        'Filter9ToolStripMenuItem
        '
        Me.Filter9ToolStripMenuItem.Name = "Filter9ToolStripMenuItem"
        Me.Filter9ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.Filter9ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Filter9ToolStripMenuItem.Tag = "9"
        Me.Filter9ToolStripMenuItem.Text = "Filter 9"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'HelpOnSolvingToolStripMenuItem
        '
        Me.HelpOnSolvingToolStripMenuItem.Name = "HelpOnSolvingToolStripMenuItem"
        Me.HelpOnSolvingToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.HelpOnSolvingToolStripMenuItem.Text = "Help On Solving Sudoku"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 572)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sudoku"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInput As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveGridAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpOnThisProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutThisProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsFilter As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NoFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterCandidate1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Filter9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpOnSolvingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
