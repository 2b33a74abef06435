''This class holds one square of the model SudokuGrid: its value and its candidate flags.
Public Class GridSquare
    Public Number As Integer = 0            '' Value of the square, 0 for empty.
    ''' <summary>
    ''' Index 0 to 8 of the square's 3x3 mini square in row-major order, as GridRefs in SudokuGrid expects.
    ''' </summary>
    Public ReadOnly MiniSquare As Integer
    ''' <summary>
    ''' Flags for candidates 1 to 9 (index 0 is unused): 0 while open, 1 once ruled out.
    ''' </summary>
    Private Candidates(9) As Integer

    Sub New(ByVal row As Integer, ByVal col As Integer)
        MiniSquare = ((row - 1) \ 3) * 3 + (col - 1) \ 3
    End Sub

    Default Public Property Value(ByVal k As Integer) As Integer
        Get
            Return Candidates(k)
        End Get
        Set(ByVal value As Integer)
            Candidates(k) = value
        End Set
    End Property

    Public Function NumCandidates() As Integer
        Dim n As Integer = 0
        For k As Integer = 1 To 9
            If Candidates(k) = 0 Then n += 1
        Next
        Return n
    End Function

    ''Open candidates in three rows of three, a space standing for each one ruled out.
    Public Function DisplayCandidates() As String
        Dim s As String = ""
        For k As Integer = 1 To 9
            If Candidates(k) = 0 Then s &= Trim(Str(k)) Else s &= " "
            If k = 3 Or k = 6 Then
                s &= vbCrLf
            ElseIf k < 9 Then
                s &= " "
            End If
        Next
        Return s
    End Function
End Class
