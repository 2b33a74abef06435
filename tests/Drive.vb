Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''Answers the dialogs that a handler opens, from a timer that ticks inside their modal loop.
Friend Class Dialogs
    Implements IDisposable
    Private ReadOnly replies As Queue(Of String)
    Private ReadOnly answered As New List(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 50}
    Public ReadOnly Captions As New List(Of String)     '' Caption of each dialog seen, in order.

    Sub New(ByVal ParamArray replies() As String)
        Me.replies = New Queue(Of String)(replies)
        ticker.Start()
    End Sub

    '' A file dialog gets the next reply as its file name and is accepted; any other dialog gets the
    '' button the reply names. One with no reply left is closed, so that no test hangs on it.
    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso answered.Contains(f) Then
                Captions.Add("left open: " & f.Text)
                f.Close()
            ElseIf f.Modal AndAlso f.Visible Then
                answered.Add(f)
                Captions.Add(f.Text)
                If replies.Count = 0 Then
                    f.Close()
                    Continue For
                End If
                Dim reply As String = replies.Dequeue()
                Dim fileName As ComboBox = AllControls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If fileName IsNot Nothing Then
                    fileName.Text = reply
                    CType(f.AcceptButton, Button).PerformClick()
                Else
                    AllControls(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
                End If
            End If
        Next
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) AllControls(child).Concat({child}))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class

''Works frmMain as a user does.
Friend Module Drive
    Public Const AllOpen As String = "1 2 3" & vbCrLf & "4 5 6" & vbCrLf & "7 8 9"
    Public Const OnlyNine As String = "     " & vbCrLf & "     " & vbCrLf & "    9"
    Public Const Solved As String = "123456789456789123789123456234567891567891234891234567345678912678912345912345678"

    Function StartForm() As frmMain
        Dim frm As New frmMain()
        frm.Show()
        Return frm
    End Function

    Function Square(ByVal frm As frmMain, ByVal r As Integer, ByVal c As Integer) As TextBox
        Return CType(frm.Controls(r & c), TextBox)
    End Function

    '' The square's MouseDown, then the message that opens its menu; gives the menu's items.
    Function RightClick(ByVal frm As frmMain, ByVal r As Integer, ByVal c As Integer) As List(Of String)
        Dim sq As TextBox = Square(frm, r, c)
        Raise(sq, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Dim at As Point = sq.PointToScreen(New Point(5, 5))
        Dim m As Message = Message.Create(sq.Handle, &H7B, sq.Handle, New IntPtr(at.Y << 16 Or at.X))  '' WM_CONTEXTMENU
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sq, {m})
        Return frm.mnuInput.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
    End Function

    Sub Choose(ByVal frm As frmMain, ByVal r As Integer, ByVal c As Integer, ByVal item As String)
        RightClick(frm, r, c)
        Dim clicked As ToolStripItem = frm.mnuInput.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = item)
        Raise(frm.mnuInput, "OnItemClicked", New ToolStripItemClickedEventArgs(clicked))
    End Sub

    '' Raises a control's event as a user's click would, through its protected On... method.
    Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    '' File > Open Grid on a .sud file with these contents; gives the captions of the dialogs after it.
    Function OpenGrid(ByVal frm As frmMain, ByVal contents As String, ByVal ParamArray replies() As String) As List(Of String)
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "open-test.sud")
        IO.File.WriteAllText(path, contents)
        Using d As New Dialogs({path}.Concat(replies).ToArray())
            frm.OpenToolStripMenuItem.PerformClick()
            Return d.Captions.Skip(1).ToList()
        End Using
    End Function
End Module
